' Handles the buttons, panels and input checks of the bill form: cancelling a bill, printing a
' duplicate copy, holding and recalling a bill, and entering how a bill is paid. The cancel and
' copy panels share Billdata, and the lookup in TxtLno_Validating or TxtCno_Validating must set
' Billdata.BillExists before the panel's OK button will act. Payment entry runs from the tender
' account (TxtSod) to the quantity and rate boxes and into the pay grid, with sales returns and
' redemptions subtracted from the cash to be paid. Bills are printed or shown by loading a Crystal
' Reports file from the Reports folder and binding tables from BilldataFn to it and its
' subreports.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Partial Public Class DCtoInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the cancel panel with both type combos at their first entry and the bill, amount and
    ''' user fields blank, so nothing from an earlier cancel carries over.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        GrpCancel.Visible = True
        CmbCtype.SelectedIndex = 0
        CmbCtyp.SelectedIndex = 0
        TxtLno.Text = ""
        LblCancelAmt.Text = ""
        LblCancelBdate.Text = ""
        ' With this false, BtnCancelOk_Click returns at once until TxtLno_Validating finds a bill.
        Billdata.BillExists = False
        txtPassword.Text = ""
        txtUserID.Text = ""
        Userdata.UsrName = ""
        Userdata.UsrPwd = ""

        CmbCtype.Focus()
    End Sub

    Private Sub BtnCancelClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelClose.Click
        GrpCancel.Visible = False
        TxtMob.Focus()

    End Sub

    ''' <summary>
    ''' Cancels only after a bill has been found and the user answers Yes; No is the default button,
    ''' so pressing Enter declines.
    ''' </summary>
    Private Sub BtnCancelOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelOk.Click
        If Not Billdata.BillExists Then Exit Sub
        If MsgBox("Do you want to Cancel this bill", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

            Dim Errmessage As String
            ' The combo index is zero-based and bill types start at 1, so the first entry sends
            ' type 1 and the second sends type 2.
            Billdata.Billtype = CmbCtype.SelectedIndex + 1
            ' CancelBill gets the entered user ID and the cancel branch code, and whatever message
            ' it returns is shown as it is.
            Errmessage = BilldataFn.CancelBill(Billdata, Trim(txtUserID.Text), Txtcancbrcod.Text)
            MsgBox(Errmessage)

        End If
        ' The panel closes whether the user answered Yes or No.
        GrpCancel.Visible = False
        TxtCrCode.Focus()
    End Sub

    ''' <summary>
    ''' Opens the copy panel with the current Billdata.Billno already in the bill box and BillExists
    ''' reset, so BtnCopyOk_Click depends on a fresh lookup in TxtCno_Validating.
    ''' </summary>
    Private Sub BtnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopy.Click
        GrpCopy.Visible = True
        TxtCno.Text = Billdata.Billno
        CmbCtyp.SelectedIndex = 0
        CmbCtype.SelectedIndex = 0
        LblCopyAmt.Text = ""
        LblCopydate.Text = ""
        Billdata.BillExists = False
        ' The branch box takes focus first only when it is shown, so a bill of another branch can
        ' be picked before its number.
        If TxtCopybranch.Visible Then
            TxtCopybranch.Focus()
        Else
            TxtCno.Focus()
        End If
    End Sub

    Private Sub BtnCopyExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        TxtCrCode.Focus()
    End Sub

    Private Sub BtnCopyOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyOk.Click
        GrpCopy.Visible = False
        ' Prints or shows the bill with the copy caption "DUPLICATE BILL COPY" and an empty HD
        ' parameter, passing the zero-based type index plus one as the bill type.
        View_Bill(Trim(TxtCno.Text), TxtCopybranch.Text, (CmbCtyp.SelectedIndex + 1), "DUPLICATE BILL COPY", "")
        TxtCrCode.Focus()
    End Sub

    ''' <summary>
    ''' A recall is refused while the grid has more than two rows, so a held bill is never loaded
    ''' over lines already entered.
    ''' </summary>
    Private Sub BtnRecall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRecall.Click
        On Error Resume Next
        If KtFlex1.Rows > 2 Then
            MsgBox("Product Exis in Grid") : Exit Sub
        End If
        ListHold.Visible = True
        ' Fills the list with the names of the XML files that Btnsave_Click writes to the hold
        ' folder.
        Get_hold(ListHold)
        ListHold.Focus()
    End Sub

    Private Sub BtnRedeem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRedeem.Click
        FraRedeem.Visible = True
        TxtRedeem.Focus()
    End Sub

    ''' <summary>
    ''' Nothing is recomputed while the discount voucher label holds a non-zero value; otherwise
    ''' offers are checked first so that Calc_Total includes them.
    ''' </summary>
    Private Sub BtnWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWeight.Click
        If Val(lblDisvoucher.Text) <> 0 Then Exit Sub
        CheckOffer()
        Calc_Total()
    End Sub

    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        ' Holds the bill: the grid lines go into an XML file in the hold folder, which the hold
        ' list reads back, and the screen is cleared for the next bill.
        If Val(LblNet.Text) = 0 Then KtFlex1.Focus() : Exit Sub
        ' SetGrid runs before the write, and the table name is set to "Table" so the written XML
        ' names its rows that way.
        SetGrid()
        SpDt.TableName = "Table"
        ' CreateDirectory does nothing when the folder already exists, so the first hold on a new
        ' install also works.
        Directory.CreateDirectory(Application.StartupPath & "\hold")
        ' A bill recalled from the hold list is written back under its own file name.
        If Len(Trim(Hfil)) = 0 Then Hfil = Trim(txtBranch.Text) & Format(Now, "ddMMyyHHmmss") & ".xml"
        ' A new name is the branch code followed by day, month, two-digit year, hour, minute and
        ' second, so two holds from one branch within the same second get the same name.
        SpDt.WriteXml(Application.StartupPath & "\hold\" & Hfil)
        ' The header, the grid and the item entry fields are all cleared only after the file is
        ' written.
        ClearAll()
        ClearFlex()
        ClearItems()
    End Sub

    Private Sub CmdCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCust.Click
        Get_Pending()
    End Sub

    Private Sub CmdSr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSr.Click
        FraSr.Visible = True
        TxtCrno.Focus()
    End Sub

    Private Sub DgStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgStock.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 takes the st_id of the current stock row into Stid and closes the stock panel.
            Stid = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
            FraStock.Visible = False
        End If
    End Sub

    Private Sub DgvPay_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPay.CellEndEdit
        ' The pay total is recomputed after every edited cell, so the balance stays current while
        ' amounts are typed.
        Calc_PayTotal()
    End Sub

    Private Sub DgvPay_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvPay.CellValidating

    End Sub

    Private Sub DgvPay_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DgvPay.GotFocus
        ' Clearing the tag means the next time TxtSod loses focus while empty, it sends focus on
        ' to TxtCashPaid.
        TxtSod.Tag = ""
    End Sub

    Private Sub DgvPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPay.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter acts as Tab, so the user moves to the next pay cell instead of the next row.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Looks up the bill to copy; the lookup is skipped while focus moves to the type combo or the
    ''' exit button, or while the copy panel is hidden.
    ''' </summary>
    Private Sub TxtCno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCno.Validating
        If ActiveControl Is CmbCtyp Then
            Exit Sub
        End If
        If Me.ActiveControl?.Name = "BtnCopyExit" Or GrpCopy.Visible = False Then
            Exit Sub
        End If
        Billdata.Billno = Trim(TxtCno.Text)
        ' Billtype is set as text here, for example "2" for the second entry of the combo.
        Billdata.Billtype = Trim(Str(CmbCtyp.SelectedIndex + 1))
        BilldataFn.GetBillHead(Billdata, TxtCopybranch.Text)
        If Billdata.BillExists = True Then
            LblCopyAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
            LblCopydate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
        Else
            ' Focus stays in the box until a number that exists is entered, and the amount and
            ' date keep their last values.
            e.Cancel = True
        End If
    End Sub

    Private Sub TxtCrno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCrno.TextChanged

    End Sub

    ''' <summary>
    ''' Takes ten characters from the fifth position as the sales return number; for "SR010000123"
    ''' that is "0000123".
    ''' </summary>
    Private Sub TxtCrno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrno.Validating
        Dim tmp As String
        tmp = Mid(TxtCrno.Text, 5, 10)
        LblRtn.Text = TransformN(BilldataFn.GET_SALESRETURNFORADJUST(Trim(tmp), Trim(txtBranch.Text), 1), 10, m_IDecpos, True, "")
        ' Cash to pay is the bill amount less redeemed and returned amounts: a bill of 500 with 50
        ' redeemed and 100 returned leaves 350.
        TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()
    End Sub

    ''' <summary>
    ''' Cancel-panel counterpart of TxtCno_Validating: the lookup uses the cancel branch code, and
    ''' the amount is formatted with Decpos rather than m_IDecpos.
    ''' </summary>
    Private Sub TxtLno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtLno.Validating

        ' Moving to the close button, or validating while the panel is hidden, skips the lookup.
        If Me.ActiveControl?.Name = "BtnCancelClose" Or GrpCancel.Visible = False Then Exit Sub
        Try
            Billdata.Billno = Trim(TxtLno.Text)
            Billdata.Billtype = Trim(Str(CmbCtype.SelectedIndex + 1))
            BilldataFn.GetBillHead(Billdata, Txtcancbrcod.Text)
            If Billdata.BillExists = True Then
                LblCancelAmt.Text = TransformN(Billdata.Netamt, 12, Decpos, True, "")
                LblCancelBdate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
            Else
                e.Cancel = True
            End If
        Catch er As Exception
        End Try
    End Sub

    Private Sub TxtPc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPc.TextChanged

    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' The representative check is skipped when focus moves to the exit button or the customer
        ' button.
        If ActiveControl Is btnexit Or ActiveControl Is CmdCust Then
            Exit Sub
        End If
        ' GetRepMas fills RepData; an unknown code keeps focus and, if anything was typed, opens
        ' the search, then sends Tab to move on from the box.
        Repdatafn.GetRepMas(TxtRc.Text, RepData)

        If RepData.CRM_EXIST = False Then
            e.Cancel = True
            If Len(Trim(TxtRc.Text)) <> 0 Then
                m_srchRepMas(TxtRc)
                SendKeys.Send("{tab}")
            End If

        Else
            LblRc.Text = RepData.CRM_NM
        End If
    End Sub

    Private Sub TxtRedeem_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRedeem.Validating
        Dim tmp As String
        tmp = Mid(TxtRedeem.Text, 5, 10)
        ' Same number rule as TxtCrno_Validating: ten characters from the fifth position name the
        ' redemption.
        Lblredeemed.Text = TransformN(BilldataFn.GET_REDEEMEDFORADJUST(Trim(tmp), Trim(txtBranch.Text), 1), 10, m_IDecpos, True, "")
        Application.DoEvents()
        TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()

    End Sub

    ''' <summary>
    ''' Up sets the tag to "Y" so that TxtSod_LostFocus leaves focus in the pay grid; F3 searches
    ''' only accounts of unit type CA, BA or SD.
    ''' </summary>
    Private Sub TxtSod_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSod.KeyDown
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()

        ElseIf e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If
    End Sub

    Private Sub TxtSod_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSod.LostFocus
        ' Only an empty box with no "Y" tag sends focus on to TxtCashPaid.
        If Len(Trim(TxtSod.Text)) = 0 And TxtSod.Tag <> "Y" Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' An empty box is accepted and focus goes to cash paid; otherwise the code must be an existing
    ''' account of unit type CA, BA or SD.
    ''' </summary>
    Private Sub TxtSod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSod.Validating
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
        CusdataFn.GetAcmas(Trim(TxtSod.Text), Cusdata, DbService1)
        If Cusdata.AcExists = False Then
            e.Cancel = True
            TxtSod.Tag = "Y"
            If Len(Trim(TxtSod.Text)) <> 0 Then
                m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
                SendKeys.Send("{tab}")
            End If
        Else
            If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
                e.Cancel = True
            Else
                Dim O_B As Double
                ' A credit limit of zero skips the check. Otherwise the account balance at m_Date
                ' plus this bill's net is compared with the limit: a balance of 9500 plus a net of
                ' 800 gives 10300, which exceeds a limit of 10000.
                If Cusdata.Adcrllimit <> 0 Then
                    O_B = DbService1.fDGetbalance(m_Constring, Trim(TxtSod.Text), Format(m_Date, "yyyy-MM-dd"), Trim(txtBranch.Text), "app_user", "<password>")
                    O_B += Val(LblNet.Text)
                    If O_B > Cusdata.Adcrllimit Then
                        MsgBox("Outsanding Limit Exceeds" & " " & "- Outsanding is " & Trim(TransformN(O_B, 12, m_IDecpos, True, "")) & _
                                " " & "Limit is " & Trim(TransformN(Cusdata.Adcrllimit, 12, m_IDecpos, True, "")))
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                LblSod.Text = Cusdata.Acnm
                ICardno = ""
                ' For account code "C" the input box repeats until a card number that is not blank
                ' is entered, and only its first 20 characters are kept.
                If UCase(Trim(TxtSod.Text)) = "C" Then
                    Do While True
                        ICardno = InputBox("Card No.", "", "")
                        If Len(Trim(ICardno)) Then
                            Exit Do
                        End If
                    Loop
                    ICardno = Trim(Mid(ICardno, 1, 20))
                End If
                ' Quantity defaults to 1, so the tender amount equals the rate unless it is
                ' changed.
                TxtSodqty.Text = 1

            End If
        End If
    End Sub

    ''' <summary>
    ''' With no tender account there is no quantity to enter, so focus goes straight to cash paid.
    ''' </summary>
    Private Sub TxtSodqty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodqty.GotFocus
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub TxtSodqty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSodqty.KeyDown
        If e.KeyCode = Keys.Up Then
            DgvPay.Focus()
        End If
    End Sub

    Private Sub TxtSodqty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSodqty.Validating

    End Sub

    Private Sub TxtSodrate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodrate.GotFocus

        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub

        Else
            ' An empty or zero rate is filled from the balance still to pay, so accepting it
            ' tenders the whole remaining amount.
            If Val(TxtSodrate.Text) = 0 Then
                TxtSodrate.Text = LblBalancetopay.Text
            End If
        End If
    End Sub

    Private Sub TxtSodrate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSodrate.KeyDown
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()
        End If
    End Sub

    Private Sub TxtSodrate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSodrate.Validating
        ' The tender amount is rate times quantity, for example 250 × 2 = 500, and the line is
        ' then added to the pay grid.
        LblSodamt.Text = TransformN(Val(TxtSodrate.Text) * Val(TxtSodqty.Text), 10, m_IDecpos, True, "")
        AddtoPayGrid()
    End Sub

    ''' <summary>
    ''' Focus stays in the box until the entered password matches Userdata.UsrPwd.
    ''' </summary>
    Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
        If Len(Trim(txtPassword.Text)) = 0 Then
            e.Cancel = True
        Else
            If Trim(txtPassword.Text) <> Userdata.UsrPwd Then
                e.Cancel = True
            Else

            End If
        End If
    End Sub

    Private Sub txtUserID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUserID.Validating

    End Sub

    ''' <summary>
    ''' Gets the bill lines, the payments, the offers and the add/less amounts from BilldataFn,
    ''' loads the report file named in CmbCopyFormat, and binds the tables to the report and to its
    ''' TOFFER, ADDLESS and SODOX subreports.
    ''' </summary>
    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next
        Dim Crv As New Rpt_Viewer
        Dim Rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Ada As New DataTable
        Dim BillDS As New DataTable
        Dim OFerDS As New DataTable
        Dim AddLessDS As New DataTable
        Ada = BilldataFn.RPT_BILL(Billno, Brcod, Typ)
        BillDS = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        OFerDS = BilldataFn.RPT_BILLOFFER(Billno, Brcod)
        AddLessDS = BilldataFn.RPT_BILLADDLESS(Billno, Brcod, Typ)
        Rptdoc.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        Rptdoc.SetDataSource(Ada)
        Rptdoc.SetParameterValue("cpy", Trim(Opt))
        Rptdoc.SetParameterValue("HD", Trim(Hd))
        Rptdoc.Subreports("TOFFER").SetDataSource(OFerDS)
        Rptdoc.Subreports("ADDLESS").SetDataSource(AddLessDS)
        Rptdoc.Subreports("SODOX").SetDataSource(BillDS)
        If ChkPrint.Checked = True Then
            ' The copy count is Sysc.TopMargin, or 1 when it is zero; a value of 3 sends three
            ' print jobs, each printing pages 1 to 999.
            For j As Object = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                Rptdoc.PrintToPrinter(1, False, 1, 999)
            Next
        Else ' View the report
            Crv.CrptV.ReportSource = Rptdoc
            Crv.Show()

        End If
    End Sub

    ''' <summary>
    ''' Same flow as View_Bill, but the main data comes from RPT_DCBILL and only offers are bound,
    ''' to the first subreport by position.
    ''' </summary>
    Private Sub View_DCBill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next
        Dim Crv As New Rpt_Viewer
        Dim Rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Ada As New DataTable
        Dim BillDS As New DataTable
        Dim OFerDS As New DataTable
        Ada = BilldataFn.RPT_DCBILL(Billno, Brcod, Typ)
        BillDS = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        OFerDS = BilldataFn.RPT_BILLOFFER(Billno, Brcod)

        Rptdoc.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        Rptdoc.SetDataSource(Ada)
        Rptdoc.SetParameterValue("cpy", Trim(Opt))
        Rptdoc.SetParameterValue("HD", Trim(Hd))
        Rptdoc.Subreports(0).SetDataSource(OFerDS)
        If ChkPrint.Checked = True Then
            For j As Object = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                Rptdoc.PrintToPrinter(1, False, 1, 999)
            Next
        Else ' View the report
            Crv.CrptV.ReportSource = Rptdoc
            Crv.Show()

        End If
    End Sub

    ''' <summary>
    ''' Builds one hex-encoded field: a two-digit hex UTF-8 byte count, then each UTF-8 byte in
    ''' hex, all lower-case. For "AB" the result is "024142". A length of 12 gives "0C".
    ''' </summary>
    Private Function getTLV(ByVal tag As Integer, ByVal Data As String) As String
        Dim tlvdata As String = ""
        Dim Msg As String = Trim(Str(System.Text.Encoding.UTF8.GetByteCount(Data)))
        Dim hexstr As String = Hex(Msg)
        If Len(Trim(hexstr)) = 1 Then
            hexstr = "0" & hexstr
        End If
        tlvdata = tlvdata & hexstr
        For Each b As Byte In System.Text.Encoding.UTF8.GetBytes(Data)
            hexstr = b.ToString("X2")
            tlvdata = tlvdata & hexstr
        Next
        tlvdata = LCase(tlvdata)
        Return tlvdata
    End Function

    ''' <summary>
    ''' Turns each pair of hex digits into one byte: "0C41" gives the bytes 12 and 65. Input shorter
    ''' than two characters returns Nothing.
    ''' </summary>
    Private Function HexToByte(ByVal HexStr As String) As Byte()
        Dim TmpByte() As Byte = Nothing
        Dim RetByte() As Byte = Nothing
        Dim HexLen As Long
        Dim Cnt As Long
        If Len(HexStr) > 1 Then
            HexLen = Len(HexStr) / 2
            ReDim RetByte(HexLen - 1)
            For Cnt = 0 To UBound(RetByte)
                ' Val reads "&H0C" as the hex number 12.
                RetByte(Cnt) = Val("&H" & Mid(HexStr, (Cnt * 2) + 1, 2))
            Next
            HexToByte = RetByte
        Else
            HexToByte = TmpByte
        End If
    End Function

    ''' <summary>
    ''' Opens a modal product search that writes the chosen row back into Pctrl. When Sysc.Partno is
    ''' 0 it searches by name and shows company, rates and barcode; otherwise it searches by part
    ''' number and shows the branch stock and rack.
    ''' </summary>
    Sub m_srchpromasBILL(ByVal Pctrl As System.Windows.Forms.Control)
        Dim Strsql As String
        Dim Strhead As String
        Dim strOutput(6) As String
        Dim srch As New Search_FrmNew
        If Sysc.Partno = 0 Then
            ' Products with pm_inv equal to 3 never appear in the search, and a missing pm_inv
            ' counts as 0.
            Strsql = "SELECT max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) where isnull(pm_inv,0)<>3 "
            Strhead = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "
            strOutput(0) = "pm_nm"
            strOutput(1) = "cm_nm"
            strOutput(2) = "pm_srt"
            strOutput(3) = "pm_mrp"
            strOutput(4) = "pm_mbcod"
            strOutput(5) = "pm_cod"

            srch.RtnControl = Pctrl
            srch.SearchData(Strsql, "pm_nm", "pm_nm", Pctrl.Text, 5, Strhead, strOutput, "D", "pm_cod", 0)

        Else
            ' Stock is joined only for the branch whose ID is in txtBranch.Tag, read as a number,
            ' and products with no stock row show 0.
            Strsql = "SELECT max(pm_barcode) pm_barcode,max(pm_nm) pm_nm ,MAX(ISNULL(VST_QTY,0)) Stock,max(str(pm_srt,9,2)) pm_srt,max(str(pm_crt,9,2)) pm_crt,max(VBK_RACKNO) RACK, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN VIEWBRSTOCK ON (PM_ID=VST_PMID AND VST_BRID=" & Val(txtBranch.Tag) & ") where isnull(pm_inv,0)<>3 "
            Strhead = "Part No                        |Name                                 |Stock            |Se.Rate   |C.Price     |Rack         |Code        "
            strOutput(0) = "pm_barcode"
            strOutput(1) = "pm_nm"
            strOutput(2) = "Stock"
            strOutput(3) = "pm_srt"
            strOutput(4) = "pm_crt"
            strOutput(5) = "RACK"
            strOutput(6) = "pm_cod"
            srch.RtnControl = Pctrl
            srch.Width = Me.Width
            srch.SearchData(Strsql, "pm_barcode", "pm_barcode", Pctrl.Text, 6, Strhead, strOutput, "D", "pm_cod", 0)
        End If

        srch.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lists the names of the report files in the Reports folder: DCBIL*.RPT files when the third
    ''' bill type is selected, otherwise BILL*.RPT files.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox)
        Dim fls() As String
        Dim fstr As String
        Dim ext As Integer
        Dim st As Integer
        Dim fpn As String
        If CmbBtyp.SelectedIndex = 2 Then fpn = "DCBIL" Else fpn = "BILL"
        fls = Directory.GetFiles(Application.StartupPath & "\Reports", fpn & "*.RPT")
        Ctl.Items.Clear()
        For Each fstr In fls
            If File.Exists(fstr) Then
                ext = Len(fstr)
                st = Len(Application.StartupPath & "\Reports" & "\")
                ' Strips the folder prefix: with the start folder C:\App, a prefix of 15
                ' characters is removed from C:\App\Reports\BILL1.RPT, leaving BILL1.RPT.
                Ctl.Items.Add(Mid(fstr, st + 1, ext - st))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same check and hold list as BtnRecall_Click; this method has no Handles clause.
    ''' </summary>
    Private Sub BtnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If KtFlex1.Rows > 2 Then
            MsgBox("Product Exis in Grid")
            Exit Sub
        End If
        ListHold.Visible = True
        Get_hold(ListHold)
        ListHold.Focus()
    End Sub

    ''' <summary>
    ''' Lists the hold files by name only, without the folder, in the order GetFiles returns them.
    ''' </summary>
    Private Sub Get_hold(ByRef Ctl As ListBox)
        Dim fils() As String
        Dim bmax As Integer
        Dim iLen As Integer
        fils = System.IO.Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")
        Ctl.Items.Clear()
        For Each iFName In fils

            If System.IO.File.Exists(iFName) = True Then
                iLen = Len(iFName)
                bmax = Len(Application.StartupPath & "\hold\")
                Ctl.Items.Add(Mid(iFName, bmax + 1, iLen - bmax))
            End If
        Next
    End Sub

    ''' <summary>
    ''' These properties read the current ProData values each time they are used.
    ''' </summary>
    Private ReadOnly Property CPM_UN() As Double
        Get
            Return ProData.CPM_UN
        End Get
    End Property

    Private ReadOnly Property CPM_Q1() As Double
        Get
            Return ProData.CPM_Q1
        End Get
    End Property

    Private ReadOnly Property CPM_Q2() As Double
        Get
            Return ProData.CPM_Q2
        End Get
    End Property

    Private ReadOnly Property CPM_UNP() As String
        Get
            Return ProData.CPM_UNP
        End Get
    End Property

    Private ReadOnly Property CPM_P1() As String
        Get
            Return ProData.CPM_P1
        End Get
    End Property

    Private ReadOnly Property CPM_P2() As String
        Get
            Return ProData.CPM_P2
        End Get
    End Property

    ''' <summary>
    ''' Columns of KtFlex1, as ClearFlex heads them.
    ''' </summary>
    Private Enum grpcol
        Slno = 0
        ItemCode = 1
        ItemName = 2
        qty = 3
        bonus = 4
        Free = 5
        srate = 6
        mrp = 7
        disount = 8
        Tax = 9
        Total = 10
        stid = 11
        Batch = 12
        DisAmt = 13
        Taxamt = 14
        Deprt = 15
        Netamnt = 16
        Nar = 17
        pc = 18
        cesspc = 19
        cess2pc = 20
        art = 21
        cessamt = 22
        pmid = 23
        ''' <summary>
        ''' The numbering skips 24, so Pack and uom are columns 25 and 26.
        ''' </summary>
        Pack = 25
        uom = 26
    End Enum

End Class
End Namespace
