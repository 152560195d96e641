' Runs the checkout and after-sale steps of a transfer bill. It covers saving and printing the
' bill once the cash panel balances, looking up, cancelling and reprinting earlier bills, entering
' settlement accounts in the payment grid, and reading a weight from a serial scale. The handlers
' share the form-level records Billdata, Cusdata and Userdata. Each panel fills one of these by
' lookup, and its OK button acts on it. The cancel and copy panels both write Billdata.Billno,
' Billtype and BillExists. Each opening handler therefore resets BillExists before a new lookup is
' made.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Partial Public Class TFRBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves and prints the current bill. It goes ahead only when nothing remains to pay, so a zero
    ''' or negative balance (overpayment) is accepted.
    ''' </summary>
    Private Sub BtnCashOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCashOk.Click
        Dim msg As String = ""
        If Val(LblBalancetopay.Text) > 0 Then
            MsgBox("Payment Not Tallying")
            TxtCashPaid.Focus()

        Else
            ' An empty customer code falls back to a typed name. Cancelling the prompt leaves Cunm
            ' blank and the save still goes ahead.
            Cunm = LblCrcode.Text
            If Len(Trim(Cunm)) = 0 Then
                Cunm = InputBox("Customer Name", "", "")
            End If
            ' The top, grid and bottom areas are enabled again here because CmdSrpay_Click
            ' disabled them when the cash panel opened.
            TxtPc.Enabled = True
            AltTop.Enabled = True
            Altbot.Enabled = True
            AltGrid.Enabled = True
            ' Nothing is saved or printed unless Setdata succeeds. In that case the cash panel
            ' stays open with the areas already re-enabled.
            If Setdata() Then
                BilldataFn.UpdateTFRBill(Billdata, msg)
                AltCash.Visible = False
                ' After UpdateTFRBill, a blank bill number means the save failed, and the message
                ' it filled in explains why. Printing and clearing are skipped so the entry is
                ' kept.
                If Len(LTrim(RTrim(Billdata.Billno))) = 0 Then
                    MsgBox(msg)
                    Return
                End If
                ' Hfil names the held-bill file this sale was recalled from. It is deleted once
                ' the bill is saved, and a failed delete is ignored so printing still happens.
                If Not Len(Trim(Hfil)) = 0 Then
                    Try
                        Kill(Application.StartupPath & "\hold\" & Hfil)
                    Catch ex As Exception

                    End Try

                End If
                ' The bill type is the combo index plus one, so the first entry is type 1.
                View_Bill(Billdata.Billno, Trim(txtBranch.Text), CmbType.SelectedIndex + 1, "BILL", Hd)
                ClearAll()
                ClearFlex()
                ClearItems()
                TxtPc.Focus()


                ' Each half is padded with 20 spaces and then cut to 20 characters, which gives
                ' the pole display two fixed 20-character lines. For example, "        NEXT" is 12
                ' characters and becomes those 12 plus 8 spaces.
                PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) & Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The combo text is read as fixed-width columns. Characters 41–48 give the currency code and
    ''' 49–60 give the rate. A non-numeric rate becomes 0 through Val.
    ''' </summary>
    Private Sub CmbCurrency_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbCurrency.Validating
        Billdata.Curcode = Mid(CmbCurrency.Text, 41, 8)
        Billdata.Currate = Val(Mid(CmbCurrency.Text, 49, 12))
    End Sub
    ''' <summary>
    ''' Loads the report chosen in CmbCopyFormat (names filled by Get_Rpt), fills it with the bill
    ''' rows, and then prints it or previews it. Opt and Hd go to the report parameters "cpy" and
    ''' "HD".
    ''' </summary>
    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        ' With On Error Resume Next, a failing step such as a missing report file is passed over
        ' and execution continues with the next statement.
        On Error Resume Next
        Dim frmrep As New Rpt_Viewer
        Dim dt, dt1, dt2 As DataTable
        Dim cReportDocument As New ReportDocument
        dt = New DataTable
        dt2 = New DataTable
        dt1 = New DataTable
        dt = BilldataFn.RPT_TFRBILL(Billno, Brcod, Typ)
        cReportDocument.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        cReportDocument.SetDataSource(dt)
        cReportDocument.SetParameterValue("cpy", Trim(Opt))
        cReportDocument.SetParameterValue("HD", Trim(Hd))
        ' The number of passes is Sysc.TopMargin, or 1 when that is 0. In print mode each pass
        ' prints one copy, so a TopMargin of 3 prints three copies. Preview shows the viewer once
        ' and leaves the loop.
        For I = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
            If ChkPrint.Checked Then
                cReportDocument.PrintToPrinter(1, False, 1, 999)
            Else
                frmrep.CrptV.ReportSource = cReportDocument

                frmrep.Show()
                Exit For
            End If
        Next
        ' The document is closed only after printing, because the preview viewer still holds it as
        ' its ReportSource.
        If ChkPrint.Checked Then cReportDocument.Close() : cReportDocument.Dispose()
    End Sub
    ''' <summary>
    ''' Prints the HDRCT.rpt receipt straight to the printer with no preview. Bill rows feed the
    ''' main report and payment rows feed its first subreport.
    ''' </summary>
    Private Sub View_HD(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String)
        Dim frmrep As New Rpt_Viewer
        Dim dt, dt1 As DataTable
        Dim cReportDocument As New ReportDocument
        dt = New DataTable
        dt1 = New DataTable
        dt = BilldataFn.RPT_BILL(Billno, Brcod, Typ)
        dt1 = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)

        cReportDocument.Load(Application.StartupPath & "\Reports\HDRCT.rpt")
        cReportDocument.SetDataSource(dt)
        cReportDocument.Subreports(0).SetDataSource(dt1)
        cReportDocument.SetParameterValue("cpy", Trim(Opt))
        cReportDocument.PrintToPrinter(1, False, 1, 999)
    End Sub
    Private Sub View_sales()
    End Sub

    Private Sub BtnCancelClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        GrpCancel.Visible = False
        TxtPc.Focus()
    End Sub

    ''' <summary>
    ''' Looks up the bill typed in the cancel panel. The check is skipped when focus is going to the
    ''' close button or the panel is hidden, so the user can always leave.
    ''' </summary>
    Private Sub TxtLno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Me.ActiveControl?.Name = "BtnCancelClose" Or GrpCancel.Visible = False Then Return
        Try
            Billdata.Billno = Trim(TxtLno.Text)
            ' Str puts a leading space before positive numbers, so Trim gives "1" for the first
            ' bill type rather than " 1".
            Billdata.Billtype = Trim(Str(CmbCtype.SelectedIndex + 1))
            BilldataFn.GetTFRBillHead(Billdata, Txtcancbrcod.Text)
            If Billdata.BillExists Then

                LblCancelAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
                LblCancelBdate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
                Exit Sub
            End If
            ' An unknown bill number keeps focus in the box. If the lookup throws, the exception
            ' is swallowed, Cancel stays unset and focus may move on.
            e.Cancel = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the cancel panel with every field cleared. BillExists is reset so that
    ''' BtnCancelOk_Click refuses to act until a fresh lookup succeeds.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        GrpCancel.Visible = True
        CmbCtype.SelectedIndex = 0
        CmbCtyp.SelectedIndex = 0
        TxtLno.Text = ""
        LblCancelAmt.Text = ""
        LblCancelBdate.Text = ""
        Billdata.BillExists = False
        txtPassword.Text = ""
        txtUserID.Text = ""
        Userdata.UsrName = ""
        Userdata.UsrPwd = ""

        CmbCtype.Focus()
    End Sub
    ''' <summary>
    ''' Lists the BILL*.RPT files in the Reports folder by file name only. The prefix length j is
    ''' cut off: with StartupPath "C:\App", j is 15, and "C:\App\Reports\BILL1.RPT" (24 characters)
    ''' yields Mid(fl, 16, 9) = "BILL1.RPT".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox)
        Dim fls() As String
        Dim fl As String
        Dim i, j As Integer
        fls = Directory.GetFiles(Application.StartupPath & "\Reports", "BILL*.RPT")
        Ctl.Items.Clear()
        For Each fl In fls
            If File.Exists(fl) Then
                i = Len(fl)
                j = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(fl, j + 1, i - j))
            End If
        Next


    End Sub
    ''' <summary>
    ''' Lists the held-bill XML files in the hold folder, stripping the path in the same way as
    ''' Get_Rpt.
    ''' </summary>
    Private Sub Get_hold(ByRef Ctl As ListBox)
        Dim fls() As String
        Dim fl As String
        Dim i, j As Integer
        fls = Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")
        Ctl.Items.Clear()
        For Each fl In fls
            If File.Exists(fl) Then
                i = Len(fl)
                j = Len(Application.StartupPath & "\hold\")
                Ctl.Items.Add(Mid(fl, j + 1, i - j))
            End If
        Next


    End Sub
    ''' <summary>
    ''' Cancels the bill found by TxtLno_Validating, and does nothing while BillExists is False.
    ''' DefaultButton2 makes No the default answer. The panel closes whether or not the bill was
    ''' cancelled.
    ''' </summary>
    Private Sub BtnCancelOk_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Msg As String
        If Not Billdata.BillExists = True Then Return
        If MsgBox("Do you want to Cancel this bill", MsgBoxStyle.YesNo + _
                  MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = vbYes Then
            ' Passes the bill type chosen in the cancel panel to CancelTFRBill.
            Billdata.Billtype = Trim(Str(CmbCtype.SelectedIndex + 1))
            Msg = BilldataFn.CancelTFRBill(Billdata, Trim(txtUserID.Text), Txtcancbrcod.Text)
            MsgBox(Msg)
        End If

        GrpCancel.Visible = False
        TxtPc.Focus()
    End Sub

    ''' <summary>
    ''' Opens the copy panel with the last bill number already filled in, and resets BillExists
    ''' ready for the TxtCno lookup.
    ''' </summary>
    Private Sub BtnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        GrpCopy.Visible = True
        TxtCno.Text = Billdata.Billno
        CmbCtyp.SelectedIndex = 0
        CmbCtype.SelectedIndex = 0
        LblCopyAmt.Text = ""
        LblCopydate.Text = ""
        Billdata.BillExists = False
        If TxtCopybranch.Visible = True Then TxtCopybranch.Focus() Else TxtCno.Focus()
    End Sub

    Private Sub AltCash_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub FraKey_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClear.Click

    End Sub

    Private Sub CmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdOk.Click

    End Sub

    Private Sub CmdA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdA.Click
        ' Sends the letter A to whichever control has focus, as if it were typed.
        SendKeys.Send("{A}")
    End Sub

    Private Sub CmdS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdS.Click

    End Sub

    Private Sub CmdMinus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdMinus.Click
        QtyMinus()
    End Sub

    Private Sub CmdPlus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdPlus.Click
        QtyPlus()
    End Sub
    Private Sub DgvPay_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPay.CellEndEdit

        ' The payment total is recomputed after every finished cell edit, so the balance label
        ' follows each change.
        Calc_PayTotal()
    End Sub

    Private Sub DgvPay_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvPay.CellValidating

    End Sub
    Private Sub DgvPay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvPay.GotFocus
        ' Clears the flag that TxtSod_LostFocus reads. This way only a deliberate Up-arrow move to
        ' the grid stops the jump to the cash box.
        TxtSod.Tag = ""

    End Sub

    Private Sub DgvPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPay.KeyDown
        ' Turns Enter into Tab so the user moves across payment cells instead of down rows.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")

    End Sub

    ''' <summary>
    ''' Sets the shared Stid and Qty before AddtoGrid(R) reads them. Stock is shown only when Inv is
    ''' 0. The function always returns True.
    ''' </summary>
    Private Function QtyEdit(ByVal Id As Double, ByVal Iqty As Double, ByVal Inv As Integer, ByVal R As Integer) As Boolean
        Dim DT As New DataTable
        Stid = Id
        QtyEdit = True
        If Inv = 0 Then
            Showstock(1, Id)
        End If
        Qty = Iqty
        AddtoGrid(R)
    End Function

    Private Sub TxtQty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtQty.Validating


    End Sub
    ''' <summary>
    ''' Reads one weight from the scale on port "COM" &amp; m_Wsport at 2400 baud, 8 data bits, no
    ''' parity. The port is closed and reopened on each attempt.
    ''' </summary>
    Function Get_Weight() As Double
        Dim I As Integer = 0

        Dim ch As Integer
        Dim Weight As String
        Try
LOOP_LEVEL1:
            If Mscomm1.IsOpen Then Mscomm1.Close()
            Mscomm1.PortName = "COM" & m_Wsport
            Mscomm1.Open()

            Mscomm1.BaudRate = 2400
            Mscomm1.Parity = IO.Ports.Parity.None
            Mscomm1.DataBits = 8
            Mscomm1.ReceivedBytesThreshold = 1
            Mscomm1.RtsEnable = 1
            Mscomm1.DtrEnable = 1
            Mscomm1.BreakState = 1
            Mscomm1.DiscardInBuffer()

            Mscomm1.DiscardNull = False
            Mscomm1.DiscardOutBuffer()
            ' ReadLine blocks until a line arrives. After line feeds and "/" are removed, the
            ' control and punctuation ranges below are stripped. What survives is mainly digits,
            ' "." and the carriage return tested next.
            Weight = Replace(Mscomm1.ReadLine(), Chr(10), "")
            Weight = Replace(Weight, "/", "")
            For ch = 1 To 11
                Weight = Replace(Weight, Chr(ch), "")
            Next
            For ch = 14 To 45
                Weight = Replace(Weight, Chr(ch), "")
            Next
            For ch = 58 To 255
                Weight = Replace(Weight, Chr(ch), "")
            Next


            ch = InStr(1, Weight, Chr(13))
            ' A reading with no carriage return, or one shorter than 7 characters, is discarded
            ' and read again. The loop has no limit.
            If ch = 0 Then GoTo LOOP_LEVEL1
            If Len(Weight) < 7 Then GoTo LOOP_LEVEL1
            ' Keeps the six characters just before the last one. For "012.500" plus a carriage
            ' return (8 characters), Mid(Weight, 2, 6) gives "12.500".
            Weight = Mid(Weight, Len(Weight) - 6, 6)
            ' A zero reading becomes 1, so a quantity is never zero. The result is rounded to 3
            ' decimals through TransformN.
            If Val(Weight) = 0 Then Weight = "1"
            Get_Weight = Val(TransformN(Val(Weight), 10, 3, True, ""))
            Mscomm1.Dispose()
            Mscomm1.Close()
        Catch ex As Exception
            ' On any error the message is shown and the function returns 0.
            MsgBox(Err.Description)
        End Try

    End Function

    ''' <summary>
    ''' Up sets Tag to "Y" and goes back to the payment grid. F3 opens the account search limited to
    ''' type BA.
    ''' </summary>
    Private Sub TxtSod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSod.KeyDown
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.F3 Then m_SrchAcmas(TxtSod, "(ac_untyp='BA')")
    End Sub

    Private Sub TxtSod_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSod.LostFocus
        ' Leaving an empty settlement box goes on to cash paid, unless the user is moving up to
        ' the grid.
        If Len(Trim(TxtSod.Text)) = 0 And TxtSod.Tag <> "Y" Then
            TxtCashPaid.Focus()
            Return
        End If

    End Sub


    ''' <summary>
    ''' A blank box goes to cash paid. Otherwise the account is loaded into Cusdata. An unknown code
    ''' keeps focus and opens a search over CA, BA and SD accounts, then tabs on with whatever was
    ''' picked.
    ''' </summary>
    Private Sub TxtSod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSod.Validating
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
        CusdataFn.GetAcmas(Trim(TxtSod.Text), Cusdata, DbService1)
        If Not Cusdata.AcExists Then
            e.Cancel = True
            TxtSod.Tag = "Y"
            If Not Len(Trim(TxtSod.Text)) = 0 Then
                m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
                SendKeys.Send("{tab}")
            End If

            Exit Sub

        End If
        ' Only CA, BA and SD accounts may settle a bill. Any other type keeps focus.
        If Not Cusdata.AcUntyp = "CA" And Not Cusdata.AcUntyp = "BA" And Not Cusdata.AcUntyp = "SD" Then
            e.Cancel = True
            Exit Sub
        End If
        LblSod.Text = Cusdata.Acnm
        ICardno = ""
        ' Code "C" keeps asking until a non-blank card number is entered. Only its first 20
        ' characters are kept.
        If UCase(Trim(TxtSod.Text)) = "C" Then
            While True
                ICardno = InputBox("Card No.")
                If Not Len(Trim(ICardno)) = 0 Then Exit While
            End While
            ICardno = Trim(Mid(ICardno, 1, 20))

        End If

        ' The quantity defaults to 1, so the amount equals the rate unless it is changed.
        TxtSodqty.Text = 1


    End Sub
    Private Sub TxtSodqty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodqty.GotFocus

        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If

    End Sub


    Private Sub TxtSodqty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSodqty.KeyDown
        If e.KeyCode = Keys.Up Then
            DgvPay.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub TxtSodqty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSodqty.Validating

    End Sub

    Private Sub TxtSodrate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodrate.GotFocus
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
        ' An empty rate starts at the remaining balance, so one account can settle the whole rest.
        If Val(TxtSodrate.Text) = 0 Then TxtSodrate.Text = LblBalancetopay.Text
    End Sub

    Private Sub TxtSodrate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSodrate.KeyDown

        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub TxtSodrate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSodrate.Validating
        ' Amount = rate × quantity, formatted to m_IDecpos decimals. For example, a rate of 250
        ' with quantity 1 gives 250. The row is then added to the payment grid.
        LblSodamt.Text = TransformN(Val(TxtSodrate.Text) * Val(TxtSodqty.Text), 10, m_IDecpos, True, "")
        AddtoPayGrid()
    End Sub

    Private Sub DgvItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TxtCno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The copy-panel lookup. It is skipped when focus moves to the type combo or the exit button,
    ''' or when the panel is hidden. An unknown bill keeps focus.
    ''' </summary>
    Private Sub TxtCno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If ActiveControl Is CmbCtyp Then Exit Sub
        If Me.ActiveControl?.Name = "BtnCopyExit" Or GrpCopy.Visible = False Then Exit Sub
        Billdata.Billno = Trim(TxtCno.Text)
        Billdata.Billtype = Trim(Str(CmbCtyp.SelectedIndex + 1))
        BilldataFn.GetTFRBillHead(Billdata, TxtCopybranch.Text)
        If Billdata.BillExists Then
            LblCopyAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
            LblCopydate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnCopyOk_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        GrpCopy.Visible = False
        ' Reprints the bill marked "DUPLICATE BILL COPY" with an empty HD parameter, using the
        ' branch and type from the copy panel.
        View_Bill(Trim(TxtCno.Text), TxtCopybranch.Text, CmbCtyp.SelectedIndex + 1, "DUPLICATE BILL COPY", "")
        TxtPc.Focus()
    End Sub
    Private Sub txtUserID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUserID.Validating

    End Sub

    Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
        ' The password must be non-blank and equal to Userdata.UsrPwd, or focus stays in the box.
        ' BtnCancel_Click clears UsrPwd each time the panel opens.
        If Len(Trim(txtPassword.Text)) = 0 Then e.Cancel = True : Exit Sub
        If Trim(txtPassword.Text) <> Userdata.UsrPwd Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    Private Sub ChkWeight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWeight.CheckedChanged
        ' In weight mode the quantity box is hidden because the quantity comes from the scale.
        If ChkWeight.Checked Then TxtQty.Visible = False Else TxtQty.Visible = True
    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' The held-bill list opens only while the item grid has at most two rows, so a recalled
        ' bill is not mixed into a sale already in progress.
        If DgvItem.Rows.Count > 2 Then MsgBox("Product Exis in Grid") : Exit Sub
        ListHold.Visible = True
        Get_hold(ListHold)
        ListHold.Focus()
    End Sub
    ''' <summary>
    ''' Moves the cursor by column: from 2 up to Lastcol it tabs right and stays on the row; at
    ''' Lastcol it returns to the row start; column 1 moves up and right. Edits past column 2 also
    ''' recompute totals.
    ''' </summary>
    Private Sub DgvItem_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        On Error Resume Next
        If e.ColumnIndex >= 2 And e.ColumnIndex < Lastcol Then
            SendKeys.Send("{TAB}")
            SendKeys.Send("{UP}")
        Else
            If e.ColumnIndex = Lastcol Then
                SendKeys.Send("{home}")
            Else
                If e.ColumnIndex = 1 Then
                    SendKeys.Send("{Up}")
                    SendKeys.Send("{RIGHT}")
                End If
            End If
        End If


        If e.ColumnIndex > 2 Then
            Calc_Total()
            ' Pole line: the product label padded or cut to 11 characters, a space, a zero amount
            ' 8 wide, "Total....." and the net 10 wide.
            PoleDisplay(Mid(lblpc.Text & StrDup(11, "."), 1, 11) & " " & TransformN(0, 8, m_IDecpos, True, "") & "Total....." & TransformN(Val(LblNet.Text), 10, m_IDecpos, True, ""), 0)
        End If
    End Sub


    Private Sub DgvItem_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub DgStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F12 Then
            ' F12 takes the stock id of the current stock row, hides the panel and adds that stock
            ' to the grid.
            Stid = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
            FraStock.Visible = False
            AddtoGrid(1)
        End If

    End Sub
    ''' <summary>
    ''' Opens the product search dialog and returns the selection to Pctrl. The names in Arr follow
    ''' the column order of Header, and pm_nm is both the search and sort field.
    ''' </summary>
    Sub m_srchpromasBILL(ByVal Pctrl As Control)

        Dim Arr(6) As String
        Dim Header As String
        Dim Sql As String


        Sql = "SELECT max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) "
        Header = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "

        Arr(0) = "pm_nm"
        Arr(1) = "cm_nm"
        Arr(2) = "pm_srt"
        Arr(3) = "pm_mrp"
        Arr(4) = "pm_mbcod"
        Arr(5) = "pm_cod"


        Dim zSrch As New Search_FrmNew
        zSrch.RtnControl = Pctrl
        zSrch.SearchData(Sql, "pm_nm", "pm_nm", Pctrl.Text, 5, Header, Arr, "D", "pm_cod", 0)

        zSrch.ShowDialog()
    End Sub



    Private Sub CmdCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the payment panel at the mobile number box.
        AltPayment.Visible = True
        TxtMob.Focus()
    End Sub

    Private Sub BtnCopyExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GrpCopy.Visible = False
        TxtPc.Focus()

    End Sub

    Private Sub TxtPc_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmdSr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FraSr.Visible = True
        TxtCrno.Focus()

    End Sub

    Private Sub TxtCrno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Characters 5–14 of the entered number are used as the return number, and the return amount
    ''' available for adjustment is fetched. Cash = bill − (redeemed + return); for example, 1000 −
    ''' (100 + 250) = 650.
    ''' </summary>
    Private Sub TxtCrno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim Val6 As String
        Val6 = Mid(TxtCrno.Text, 5, 10)
        LblRtn.Text = TransformN(BilldataFn.GET_SALESRETURNFORADJUST(Trim(Val6), Trim(txtBranch.Text), 1), 10, m_IDecpos, True, "")

        TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()
    End Sub

    Private Sub TxtCardNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub CmdSaleok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TxtCardNo.Text = ""
        Frasales.Visible = False
        TxtPc.Focus()

    End Sub

    Private Sub Altbot_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TxtRate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        AddtoGrid(1)

    End Sub

    Private Sub CmdSalesPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frasales.Visible = False
        View_sales()
        TxtPc.Focus()

    End Sub

    Private Sub CmdSrpayExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AltTop.Enabled = True
        AltGrid.Enabled = True
        Altbot.Enabled = True
        FrSrpay.Visible = False
        TxtPc.Focus()
    End Sub

    ''' <summary>
    ''' With a nonzero net, the cash panel opens with the whole net prefilled as cash and collected.
    ''' With a zero net, the sales-return payment panel opens instead. Both cases lock the top, grid
    ''' and bottom until BtnCashOk_Click or CmdSrpayExit_Click unlocks them.
    ''' </summary>
    Private Sub CmdSrpay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Val(LblNet.Text) = 0 Then
            Calc_Total()
            AltTop.Enabled = False
            AltGrid.Enabled = False
            Altbot.Enabled = False
            ClearPayFlex()
            LblColtot.Text = ""
            LblBalancetopay.Text = LblNet.Text
            LblBIllamt.Text = LblNet.Text
            TxtCashPaid.Text = LblNet.Text
            LblColtot.Text = LblNet.Text
            LblBalancetopay.Text = ""
            AltCash.Visible = True
            CmdSr.Focus()
        Else
            FrSrpay.Visible = True
            TxtSrpaycardno.Focus()
            AltTop.Enabled = False
            AltGrid.Enabled = False
            Altbot.Enabled = False
        End If
    End Sub
End Class
End Namespace
