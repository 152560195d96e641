' Runs the stock and payment steps of a bill-entry form. Showstock fills the stock grid with the
' unexpired batches of the product code in TxtPc and splits the total quantity into pack units for
' the current grid row. Print starts payment either through the cash panel or by filling one
' payment row for the full net and calling BtnCashOk_Click directly. BtnCashOk_Click saves the
' bill, prints it with the viewer for the bill type, and resets the form. The customer-code
' handlers check the account or branch against the bill type and credit limit, and they refill the
' shared BRdata and Cusdata records that later steps read.
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Imports DevExpress.XtraRichEdit.Model
Imports System.Data.SqlClient
Imports DevExpress.XtraRichEdit.API.Native

Namespace allaNia
Partial Public Class DCtoInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the totals, fetches the stock rows for the product and branch, and copies only the
    ''' usable batches into a new string-typed table bound to DgStock. TUstock ends as the summed
    ''' quantity of the rows kept, and Multirate ends True when their selling rates differ.
    ''' </summary>
    Private Sub Showstock(Opt, Id)
        Dim Tdt As New DataTable
        Dim Tsubitem As New DataTable
        Dim Brst As Double
        Dim Dtrow As DataRow
        Dim Expdt As Boolean
        FraStock.BringToFront()
        Me.DgStock.Refresh()
        Tsubitem = New DataTable

        Tstock = 0
        TUstock = 0
        Multirate = False
        BilldataFn.GetStockshow(TxtPc.Text, Opt, Tdt, Id, Trim(txtBranch.Text))
        Tsubitem.Columns.Add(New DataColumn("ST_BN", GetType(String)))
        Tsubitem.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
        Tsubitem.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        Tsubitem.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
        Tsubitem.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
        Tsubitem.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        Tsubitem.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
        Tsubitem.Columns.Add(New DataColumn("ST_DT", GetType(String)))
        Me.DgStock.DataSource = Tsubitem
        Brst = 0
        For Each Dtrow In Tdt.Rows
            ' Expiry dates that format as 1900-01-01 or 1899-12-31 count as having no expiry, so
            ' such batches are never skipped as expired.
            Expdt = Format(Rnulld(Dtrow("ST_EXP")), "yyyy-MM-dd") <> "1900-01-01" And Format(Rnulld(Dtrow("ST_EXP")), "yyyy-MM-dd") <> "1899-12-31"

            ' Both dates are compared as yyyy-MM-dd strings, whose text order matches date order.
            ' A batch expiring on or before m_Date is left out of the grid and the total.
            If Expdt Then If Format(Dtrow("ST_EXP"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then GoTo flow

            ' Brst keeps the previous row's rate. The first row only seeds it, and any later row
            ' with a different rate sets Multirate.
            If Brst = 0 Then Brst = rnull(Dtrow("ST_SRT"))
            If Brst <> rnull(Dtrow("st_srt")) Then Multirate = True
            Brst = rnull(Dtrow("ST_SRT"))
            TUstock = TUstock + rnull(Dtrow("ST_QTY"))
            Tsubitem.Rows.Add(RnullS(Dtrow("ST_BN")), RnullS(Dtrow("ST_EXP")), TransformN(rnull(Dtrow("ST_QTY")), 10, 3), TransformN(rnull(Dtrow("ST_SRT")), 10, Decpos), TransformN(rnull(Dtrow("ST_mrp")), 10, Decpos), rnull(Dtrow("ST_ID")), RnullS(Dtrow("ST_BARCODE")), Format(Rnulld(Dtrow("ST_DT")), "dd/MM/yyyy"))
flow:
        Next Dtrow
        ' The label shows the formatted total, and its Tag keeps the raw number for other code to
        ' read.
        LblStock.Text = TransformN(TUstock, 8, 0)
        LblStock.Tag = TUstock
        Me.DgStock.EnableHeadersVisualStyles = False

        Me.DgStock.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Me.DgStock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With Me.DgStock.Columns
            .Item("ST_BN").Width = 70
            .Item("ST_BN").HeaderText = "Batch"
            .Item("ST_BN").DisplayIndex = 0
            .Item("ST_BN").ReadOnly = True
            .Item("ST_EXP").Width = 60
            .Item("ST_EXP").HeaderText = "Ex.Dt"
            .Item("ST_EXP").DisplayIndex = 1
            .Item("ST_EXP").ReadOnly = True
            .Item("ST_EXP").Visible = False
            .Item("ST_QTY").Width = 100
            .Item("ST_QTY").HeaderText = ".Qty"
            .Item("ST_QTY").DisplayIndex = 2
            .Item("ST_QTY").ReadOnly = True
            .Item("ST_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Format = "N3"
            .Item("ST_SRT").Width = 100
            .Item("ST_SRT").HeaderText = "Se.Rate"
            .Item("ST_SRT").DisplayIndex = 3
            .Item("ST_SRT").ReadOnly = True
            .Item("ST_SRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_SRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_SRT").DefaultCellStyle.Format = "N" & Trim(Str(Decpos))

            .Item("ST_MRP").Width = 100
            .Item("ST_MRP").HeaderText = "M.R.P"
            .Item("ST_MRP").DisplayIndex = 4
            .Item("ST_MRP").ReadOnly = True
            .Item("ST_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Format = "N" & Trim(Str(Decpos))

            .Item("ST_ID").Width = 100
            .Item("ST_ID").HeaderText = "Pack"
            .Item("ST_ID").DisplayIndex = 5
            .Item("ST_ID").ReadOnly = True
            .Item("ST_ID").Visible = False
            .Item("ST_BARCODE").Width = 70
            .Item("ST_BARCODE").HeaderText = "Batch"
            .Item("ST_BARCODE").DisplayIndex = 0
            .Item("ST_BARCODE").Visible = False
            .Item("ST_DT").HeaderText = "Date"
        End With
        Dim Hq As Double
        Dim Hq1 As Double
        Dim Hq2 As Double
        Hq = 0
        Hq1 = 0
        Hq2 = 0
        ' Splits TUstock into counts of three pack sizes. The largest of CPM_UN, CPM_Q1 and CPM_Q2
        ' is filled first, and each smaller size takes what is left. Example: UN=12, Q1=6, Q2=1
        ' takes this branch with Q1>Q2, so Hq is ConInt(TUstock/12), Hq1 is ConInt of the
        ' remainder over 6, and Hq2 is ConInt of what remains over 1. Sizes of zero are skipped to
        ' avoid dividing by zero.
        If CPM_UN > CPM_Q1 And CPM_UN > CPM_Q2 Then
            Hq = ConInt(TUstock / CPM_UN)
            If CPM_Q1 > CPM_Q2 Then
                Hq1 = Hq * CPM_UN
                Hq1 = TUstock - Hq1
                Hq1 = ConInt(Hq1 / CPM_Q1)
                If CPM_Q2 <> 0 Then
                    Hq2 = Hq * CPM_UN
                    Hq2 = Hq2 + (Hq1 * CPM_Q1)
                    Hq2 = TUstock - Hq2
                    Hq2 = ConInt(Hq2 / CPM_Q2)
                End If
            Else
                If CPM_Q2 <> 0 Then
                    Hq2 = Hq * CPM_UN
                    Hq2 = TUstock - Hq2
                    Hq2 = ConInt(Hq2 / CPM_Q2)
                End If
                If CPM_Q1 <> 0 Then
                    Hq1 = Hq * CPM_UN
                    Hq1 = Hq1 + (Hq2 * CPM_Q2)
                    Hq1 = TUstock - Hq1
                    Hq1 = ConInt(Hq1 / CPM_Q1)
                End If
            End If
        End If
        ' This is the same split when CPM_Q1 is the largest size. Each condition needs a strict
        ' maximum, so when two sizes tie for largest, none of the three blocks runs and all counts
        ' stay 0.
        If CPM_Q1 > CPM_UN And CPM_Q1 > CPM_Q2 Then
            Hq1 = ConInt(TUstock / CPM_Q1)
            If CPM_UN > CPM_Q2 Then
                Hq = Hq1 * CPM_Q1
                Hq = TUstock - Hq
                Hq = ConInt(Hq / CPM_UN)
                If CPM_Q2 <> 0 Then
                    Hq2 = Hq * CPM_UN
                    Hq2 = Hq2 + (Hq1 * CPM_Q1)
                    Hq2 = TUstock - Hq2
                    Hq2 = ConInt(Hq2 / CPM_Q2)
                End If
            Else
                If CPM_Q2 <> 0 Then
                    Hq2 = Hq1 * CPM_Q1
                    Hq2 = TUstock - Hq2
                    Hq2 = ConInt(Hq2 / CPM_Q2)
                End If
                If CPM_UN <> 0 Then
                    Hq = Hq2 * CPM_Q2
                    Hq = Hq + (Hq1 * CPM_Q1)
                    Hq = TUstock - Hq
                    Hq = ConInt(Hq / CPM_UN)
                End If
            End If
        End If
        ' This is the same split again when CPM_Q2 is the largest size.
        If CPM_Q2 > CPM_UN And CPM_Q2 > CPM_Q1 Then
            Hq2 = ConInt(TUstock / CPM_Q2)
            If CPM_UN > CPM_Q1 Then
                Hq = Hq2 * CPM_Q2
                Hq = TUstock - Hq
                Hq = ConInt(Hq / CPM_UN)
                If CPM_Q1 <> 0 Then
                    Hq1 = Hq * CPM_UN
                    Hq1 = Hq1 + (Hq2 * CPM_Q2)
                    Hq1 = TUstock - Hq1
                    Hq1 = ConInt(Hq1 / CPM_Q1)
                End If
            Else
                If CPM_Q1 <> 0 Then
                    Hq1 = Hq2 * CPM_Q2
                    Hq1 = TUstock - Hq1
                    Hq1 = ConInt(Hq1 / CPM_Q1)
                End If
                If CPM_UN <> 0 Then
                    Hq = Hq2 * CPM_Q2
                    Hq = Hq + (Hq1 * CPM_Q1)
                    Hq = TUstock - Hq
                    Hq = ConInt(Hq / CPM_UN)
                End If
            End If
        End If
        ' Builds text such as "2 BOX(12) -  1 STRIP(6) - ..." and leaves out any size whose count
        ' is zero. A zero stock, or a split that gives only zero counts, becomes "NIL".
        Dim Ss As String
        Ss = ""
        If TUstock <> 0 Then
            If Hq <> 0 Then Ss = Trim(Str(Hq)) & " " & CPM_UNP & "(" & Trim(Str(CPM_UN)) & ") - "
            If Hq1 <> 0 Then Ss = Ss & " " & Trim(Str(Hq1)) & " " & CPM_P1 & "(" & Trim(Str(CPM_Q1)) & ") - "
            If Hq2 <> 0 Then Ss = Ss & " " & Trim(Str(Hq2)) & " " & CPM_P2 & "(" & Trim(Str(CPM_Q2)) & ")  "
        Else
            Ss = "NIL"
        End If
        If Len(Trim(Ss)) = 0 Then Ss = "NIL"
        ' The summary is written to column 25 of the row currently selected in KtFlex1.
        KtFlex1.TextMatrix(KtFlex1.Row, 25) = Ss
    End Sub


    ''' <summary>
    ''' Closes the cash panel without saving and clears the entered payment so the next attempt
    ''' starts empty.
    ''' </summary>
    Private Sub BtnCashExit_Click(sender As Object, e As EventArgs) Handles BtnCashExit.Click
        TxtCashPaid.Text = "" : Lblredeemed.Text = "" : LblRtn.Text = ""
        TxtPc.Enabled = True
        AltCash.Visible = False
        KtFlex1.Focus()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        ' A zero net on bill type 0 does nothing. Other types may continue with a zero amount.
        If Val(LblNet.Text) = 0 And CmbBtyp.SelectedIndex = 0 Then KtFlex1.Focus() : Exit Sub
        Calc_Total()
        If Len(Trim(TxtRc.Text)) = 0 Then MsgBox("Salesman Code blank") : TxtRc.Focus() : Exit Sub

        ' A customer code is required only when the branch is not in cashier mode. In cashier mode
        ' a name can be asked for later in BtnCashOk_Click.
        If Len(Trim(TxtCrCode.Text)) = 0 And BRdata.Brcashier = 0 Then MsgBox("Customer Code Not Entered") : TxtCrCode.Focus() : Exit Sub
        ' In cashier mode a type-0 bill opens the cash panel, and the user enters the payment
        ' there.
        If BRdata.Brcashier = 1 And CmbBtyp.SelectedIndex = 0 Then
            AltCash.Visible = True
            ClearPayFlex()
            LblColtot.Text = ""
            LblBalancetopay.Text = LblNet.Text
            LblBIllamt.Text = LblNet.Text
            LblSod.Text = ""
            TxtSod.Text = ""
            TxtSod.Focus()
        Else
            ClearPayFlex()
            ' Every other case records the whole net as one payment line against the customer
            ' code. The balance is then blanked, so the tally check in BtnCashOk_Click passes
            ' (Val("") is 0), and saving proceeds at once.
            Paydt.Rows.Add(Trim(TxtCrCode.Text), "", Val(LblNet.Text), 1, Val(LblNet.Text), "")
            Me.DgvPay.DataSource = Paydt

            LblColtot.Text = ""
            LblBalancetopay.Text = LblNet.Text
            LblBIllamt.Text = LblNet.Text ' Store bill amt

            TxtCashPaid.Text = 0
            LblColtot.Text = LblNet.Text
            LblBalancetopay.Text = ""
            BtnCashOk_Click(Me, e)
        End If ' BRdata.Brca
    End Sub


    ''' <summary>
    ''' The payment totals are recalculated both while typing and on leaving the box, so the balance
    ''' labels stay current.
    ''' </summary>
    Private Sub TxtCashPaid_LostFocus(sender As Object, e As EventArgs) Handles TxtCashPaid.LostFocus
        Calc_PayTotal()
    End Sub

    Private Sub TxtCashPaid_TextChanged(sender As Object, e As EventArgs) Handles TxtCashPaid.TextChanged
        Calc_PayTotal()
    End Sub

    Private Sub TxtCashPaid_Validating(sender As Object, e As CancelEventArgs) Handles TxtCashPaid.Validating
        If Me.ActiveControl?.Name = "CmbCurrency" Then Exit Sub
    End Sub

    ''' <summary>
    ''' The customer becomes read-only once the first item row has content, so the customer cannot
    ''' change under lines already entered.
    ''' </summary>
    Private Sub TxtCrCode_GotFocus(sender As Object, e As EventArgs) Handles TxtCrCode.GotFocus
        If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 1)))) <> 0 Then
            TxtCrCode.Enabled = False
        Else
            TxtCrCode.Enabled = True
        End If
    End Sub

    Private Sub TxtCrCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCrCode.KeyDown

        ' F3 opens a lookup. Bill types 0 and 2 search accounts of unit type CA, BA or SD, and
        ' type 1 searches branches other than this one. Quotes in the branch code are doubled so
        ' the filter text stays valid.
        If e.KeyCode = Keys.F3 Then
            If CmbBtyp.SelectedIndex = 0 Or CmbBtyp.SelectedIndex = 2 Then
                m_SrchAcmas(TxtCrCode, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
            Else
                m_SrchBranch(TxtCrCode, "br_cod<>'" & Replace(Trim(txtBranch.Text), "'", "''") & "'")
            End If
        End If
    End Sub

    Private Sub TxtCrCode_Validating(sender As Object, e As CancelEventArgs) Handles TxtCrCode.Validating
        ' Focus moving to cancel, exit, copy, recall, bill type or header close skips validation
        ' so the user can leave the field.
        If ActiveControl Is BtnCancel Or ActiveControl Is btnexit Or ActiveControl Is BtnCopy Or ActiveControl Is BtnRecall Or ActiveControl Is CmbBtyp Or ActiveControl Is BtnHeaderClose Then
            Exit Sub
        End If
        If Len(Trim(TxtCrCode.Text)) = 0 And BRdata.Brcashier = 1 Then Exit Sub
        If Me.ActiveControl?.Name = "BtnPayexit" Then Exit Sub
        ' For bill type 1 the code names a branch. It cannot be this branch, and it is replaced by
        ' that branch's account code. BRdata is then reloaded with this branch, because the lookup
        ' overwrote the shared record that cashier mode and QRstring read.
        If CmbBtyp.SelectedIndex = 1 Then
            If Trim(TxtCrCode.Text) = Trim(txtBranch.Text) Then e.Cancel = True : Exit Sub
            BRdataFn.GetBrmas(TxtCrCode.Text, BRdata, DbService1)

            If Not BRdata.BrExists Then e.Cancel = True : Exit Sub
            TxtCrCode.Text = BRdata.BrAcCode
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
        End If
        CusdataFn.GetAcmas(TxtCrCode.Text, Cusdata, DbService1)
        If Cusdata.AcExists Then
            ' Only accounts whose Actyp is "1" are accepted, and type-0 bills also need unit type
            ' CA, BA or SD. The same rule is used by the F3 lookup.
            If Cusdata.Actyp <> "1" Then e.Cancel = True : Exit Sub
            If CmbBtyp.SelectedIndex = 0 Then
                If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then e.Cancel = True : Exit Sub
            End If
            If Cusdata.Adftyp = 2 Then
                Export = True
            Else
                Export = False
            End If

            lblDisvoucher.Text = 0
            LblCrcode.Text = Cusdata.Acnm
            TxtCrCode.Tag = Cusdata.Acid
            If Trim(TxtRc.Text) = "" Then TxtRc.Text = Cusdata.Adrc
            If Trim(Cusdata.AdPh) <> "" Then TxtMob.Text = Cusdata.AdPh
            ' A non-zero credit limit is checked against the ledger balance at m_Date plus this
            ' bill's net. Example: balance 900, net 200 and limit 1000 gives 1100, which is
            ' rejected.
            If Cusdata.Adcrllimit <> 0 Then
                Dim OutStanding As Double
                OutStanding = DbService1.fDGetbalance(m_Constring, Trim(TxtCrCode.Text), Format(m_Date, "yyyy-MM-dd"), Trim(txtBranch.Text), "YOUR_DB_USER", "YOUR_DB_PASSWORD")
                OutStanding = OutStanding + Val(LblNet.Text)
                If OutStanding > Cusdata.Adcrllimit Then
                    MsgBox("Outsanding Limit Exceeds - Outsanding is " & Trim(TransformN(OutStanding, 12, Decpos)) & " Limit is " & Trim(TransformN(Cusdata.Adcrllimit, 12, Decpos)))
                    e.Cancel = True : Exit Sub
                End If
            End If

            CmbRtyp.SelectedIndex = 0
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Net is total minus discount. When Syrouoff is 100 the net is rounded to a whole number, and
    ''' LblNet.Tag keeps the round-off. Example: 105.40 becomes 105, Tag −0.40. Math.Round rounds
    ''' halves to even, so 104.5 becomes 104.
    ''' </summary>
    Private Sub LblDis_TextChanged(sender As Object, e As EventArgs) Handles lblDis.TextChanged
        LblNet.Text = TransformN(Val(Lbltot.Text) - Val(lblDis.Text), 12, Decpos)
        If m_Sysc.Syrouoff = 100 Then
            LblNet.Tag = LblNet.Text
            LblNet.Text = TransformN(Math.Round(Val(LblNet.Text), 0), 12, Decpos)
            LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
        End If
    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnCashOk_Click(sender As Object, e As EventArgs) Handles BtnCashOk.Click

        Dim Book As String = ""
        ' Any unpaid balance blocks saving. A zero or overpaid balance continues.
        If Val(LblBalancetopay.Text) > 0 Then MsgBox("Payment Not Tallying") : TxtCashPaid.Focus() : Exit Sub
        Cunm = LblCrcode.Text
        If Len(Trim(Cunm)) = 0 Then Cunm = InputBox("Customer Name")
        TxtPc.Enabled = True
        ' Setdata must succeed before anything is saved. UpdateOFFERBill fills Book with a
        ' message, and a bill number whose first two characters are blank counts as a failed save.
        ' In that case the message is shown and the form is not cleared.
        If Setdata() Then
            BilldataFn.UpdateOFFERBill(Billdata, Book)
            AltCash.Visible = False
            If Len(Trim(Mid(Billdata.Billno, 1, 2))) = 0 Then MsgBox(Book) : Exit Sub
            ' The held-bill file is deleted once the bill is saved. Any error during deletion is
            ' ignored so printing still happens.
            If Len(Trim(Hfil)) <> 0 Then
                Try
                    Kill(Application.StartupPath & "\hold\" & Hfil)
                Catch ex As Exception
                End Try
            End If

            ' Bill type picks the print layout: 0 for sale, 1 for transfer, and any other type for
            ' delivery. The report type passed is the index plus one.
            If CmbBtyp.SelectedIndex = 0 Then
                View_Bill(Billdata.Billno, Trim(txtBranch.Text), CmbBtyp.SelectedIndex + 1, "BILL", Hd)
            ElseIf CmbBtyp.SelectedIndex = 1 Then
                View_TFRBill(Billdata.Billno, Trim(txtBranch.Text), CmbBtyp.SelectedIndex + 1, "BILL", Hd)
            Else
                View_DCBill(Billdata.Billno, Trim(txtBranch.Text), CmbBtyp.SelectedIndex + 1, "BILL", Hd)
            End If
            ClearAll()
            ClearFlex()
            ClearItems()
            TxtCrCode.Focus()
            ' Each half is padded and cut to 20 characters, making two 20-character lines for the
            ' customer display.
            PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) & Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0)
        End If ' Setdata

    End Sub


    ''' <summary>
    ''' Prints or previews the transfer bill from TRANSFER.RPT with the copy label and header as
    ''' parameters.
    ''' </summary>
    Private Sub View_TFRBill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        Dim Rptdocument As New ReportDocument
        Dim Shown As Boolean = False
        Try
            Dim Obj As New Rpt_Viewer
            Dim Adt, Cdt, dtt As DataTable
            Adt = New DataTable
            Cdt = New DataTable
            dtt = New DataTable
            Adt = BilldataFn.RPT_TFRBILL(Billno, Brcod, Typ)
            Rptdocument.Load(System.Windows.Forms.Application.StartupPath & "\Reports\TRANSFER.RPT")
            Rptdocument.SetDataSource(Adt)
            Rptdocument.SetParameterValue("cpy", Trim(Opt))
            Rptdocument.SetParameterValue("HD", Trim(Hd))
            If ChkPrint.Checked = True Then
                ' The copy count is Sysc.TopMargin, or 1 when that is 0.
                For i = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin) Step 1
                    Rptdocument.PrintToPrinter(1, False, 1, 999)
                Next i
            Else
                Obj.CrptV.ReportSource = Rptdocument
                ' Once the viewer owns the report, the report is closed when the viewer form
                ' closes. Shown stops the Finally block from disposing it while it is still
                ' displayed.
                AddHandler Obj.FormClosed, Sub(s, ev)
                                               Rptdocument.Close()
                                               Rptdocument.Dispose()
                                           End Sub
                Obj.Show()
                Shown = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If Not Shown Then
                Rptdocument.Close()
                Rptdocument.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds the bill's QR payload from five numbered fields: branch name, GSTN, bill date and
    ''' time, net amount and tax amount. Each field is formed by getTLV and prefixed with its
    ''' two-digit tag. The joined string is turned into bytes by HexToByte and returned as Base64.
    ''' If anything fails, a message is shown and an empty string is returned.
    ''' </summary>
    Private Function QRstring() As String
        Dim Tlv As String
        Dim ARX As String
        Dim Byt As Byte()
        Dim Fname As String
        Dim Gsid As String
        Dim Dt As String
        Dim Netamt As String
        Dim Taxamt As String
        QRstring = ""
        ARX = ""
        Try
            Fname = getTLV(1, BRdata.Brnm)
            Gsid = getTLV(2, BRdata.GSTN)
            Dt = getTLV(3, Format(Billdata.BillDate, "yyyy-MM-dd") & " " & Billdata.Billtime)
            Netamt = getTLV(4, Trim(TransformN(Billdata.Netamt, 12, Decpos)))
            Taxamt = getTLV(5, Trim(TransformN(Billdata.Taxamt, 12, Decpos, False)))
            Tlv = "01" & Fname & "02" & Gsid & "03" & Dt & "04" & Netamt & "05" & Taxamt
            Byt = HexToByte(Tlv)
            ARX = Convert.ToBase64String(Byt)
            QRstring = ARX
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

End Class
End Namespace
