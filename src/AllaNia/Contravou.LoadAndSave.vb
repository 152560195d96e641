' Runs a contra voucher entry form that moves money between cash and bank accounts: it sets up
' branch and account fields on load, checks each entry as focus leaves it, and posts the voucher
' through the DbService1 web service. Validating handlers keep account and branch ids in the text
' boxes' Tag properties, and SaveData reads them from there when it builds the voucher. Grid rows
' in KtFlex1 become an XML detail table sent with the header values. Bill adjustment rows in
' ColGrid are written separately by Fill_BillBack.
Imports System.IO

Namespace allaNia
Partial Public Class Contravou
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes Enter act like Tab to move between fields, so data can be keyed without the mouse.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = System.Windows.Forms.Keys.Enter Then
                ' Buttons and grids keep their own Enter behaviour: a button clicks and a grid
                ' keeps the key for its cells.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The semicolon is swapped for an empty character, so it never reaches the control that
        ' has focus.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Sets up the form from the shared settings. Save is allowed only when m_ContraRight is set,
    ''' and the branch fields show only when branch accounting is on.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmdSave.Enabled = m_ContraRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""
            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' A user tied to a branch gets that branch fixed and left out of the tab order.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode : BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm : TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' With Nothing as e, a blank or unknown branch leaves the labels unchanged, because
            ' setting Cancel fails and the Catch skips it.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid()
        Catch
        End Try
    End Sub
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        ' Lists the report files in the Reports folder under the startup path that match the
        ' pattern Fl. There is no Try here, so a missing folder throws to the caller.
        Dim fileEntries As String() = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Dim FileName As String, Fln As Integer, Rf As Integer
        Ctl.Items.Clear()
        For Each FileName In fileEntries
            If (System.IO.File.Exists(FileName)) Then
                ' Strips the folder prefix. For a startup path of C:\App the prefix
                ' "C:\App\Reports\" has 15 characters, so "C:\App\Reports\contra.rpt" (25
                ' characters) gives Mid from 16 for 10 characters, which is "contra.rpt".
                Fln = Len(FileName) : Rf = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(FileName, Rf + 1, Fln - Rf))
            End If
        Next
    End Sub
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            ' F3 opens the account search, limited to cash (CA) and bank (BA) account types.
            If e.KeyCode = Windows.Forms.Keys.F3 Then m_SrchAcmas(TxtCode, "Ac_untyp IN('CA','BA')")
        Catch
        End Try
    End Sub
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving to Exit or Close skips the check, so the form can be left with a blank or
            ' wrong code.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' Setting Cancel keeps focus in the box until it holds an existing cash or bank
            ' account.
            If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Not Acdata.AcExists Then e.Cancel = True : Exit Sub
            If Acdata.AcUntyp <> "BA" And Acdata.AcUntyp <> "CA" Then e.Cancel = True : Exit Sub
            ' The account id in Tag is what SaveData sends as Acid, so it must be set before
            ' saving.
            LblCabank.Text = Acdata.Acnm : TxtCode.Tag = Acdata.Acid
            If ChkBalanc.Checked Then
                ' The balance is fetched only when ChkBalanc is ticked, for the voucher date and
                ' the branch in TxtBc.
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                ' A negative balance means credit. For example, Clb = -1500 shows 1500, formatted
                ' by TransformN, followed by " Cr".
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            ' F3 opens the branch search with no filter.
            If e.KeyCode = Windows.Forms.Keys.F3 Then m_SrchBranch(TxtBc, "")
        Catch
        End Try
    End Sub
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then e.Cancel = True : Exit Sub
            ' TxtBc.Tag keeps the branch id that SaveData sends as Brid. LblBc.Tag holds the two
            ' address lines and the place, joined by spaces.
            LblBc.Text = Brdata.Brnm : TxtBc.Tag = Brdata.Brid : LblBc.Tag = Brdata.Brad1 + " " + Brdata.Brad2 + " " + Brdata.Brpl
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim RInt As Integer
        Try
            ' Totals are worked out first, so the empty-voucher test below sees the current
            ' LblTotal.
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' A new voucher with a zero total and no code in the first row is dropped without a
            ' message, and focus goes back to the voucher number.
            If Not Editing And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then Txtvou.Focus() : Exit Sub
            ' Dates are compared as yyyyMMdd strings, so text order matches date order. With
            ' m_Backdays = 3 the earliest allowed date is two days before m_Date, and no date
            ' after m_Date is allowed. A value of 0 turns the check off.
            If m_Backdays <> 0 Then If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd("d", (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") _
            Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' When m_Flex_Bcode is set, each grid row that has a code in column 1 must also have a
            ' branch code in column 3.
            For RInt = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(RInt, 1)))) <> 0 Then
                    If m_Flex_Bcode Then If Len(Trim(RnullS(KtFlex1.TextMatrix(RInt, 3)))) = 0 Then MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.TextMatrix(RInt, 2))) : Exit Sub
                End If
            Next
            ' Me.Enabled is True while the form is in use, so Save is switched off before SaveData
            ' runs. SaveData passes its errors on, so a failed save is shown here, and answers False
            ' when the service did not save; either way the voucher stays on screen.
            CmdSave.Enabled = Not Me.Enabled
            If Not SaveData() Then CmdSave.Enabled = m_ContraRight : Exit Sub
            ' Only a successful save clears the form for the next voucher.
            ClearAll() : Txtvou.Focus()
        Catch
            MsgBox(Err.Description)
            CmdSave.Enabled = m_ContraRight
        End Try
    End Sub
    Private Function SaveData() As Boolean
        Try
            Dim NIntCtr As Integer, SwStr As New StringWriter, Rs As New DataTable, Sw As New StringWriter
            ' A new table is built on each save, with one column per grid column 1 to 17, plus
            ' le_sn placed first.
            SpDt = New DataTable : SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_bc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_amt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_brid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(String)))
            For NIntCtr = 1 To Me.KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(NIntCtr, 1)))) <> 0 Then
                    ' le_sn takes the grid row number, so skipped blank rows leave gaps: rows 1
                    ' and 3 filled give serials 1 and 3.
                    SpDt.Rows.Add(NIntCtr, RnullS(KtFlex1.TextMatrix(NIntCtr, 1)), RnullS(KtFlex1.TextMatrix(NIntCtr, 2)), RnullS(KtFlex1.TextMatrix(NIntCtr, 3)), RnullS(KtFlex1.TextMatrix(NIntCtr, 4)), rnull(KtFlex1.TextMatrix(NIntCtr, 5)), RnullS(KtFlex1.TextMatrix(NIntCtr, 6)), RnullS(KtFlex1.TextMatrix(NIntCtr, 7)), RnullS(KtFlex1.TextMatrix(NIntCtr, 8)), RnullS(KtFlex1.TextMatrix(NIntCtr, 9)), RnullS(KtFlex1.TextMatrix(NIntCtr, 10)), RnullS(KtFlex1.TextMatrix(NIntCtr, 11)), RnullS(KtFlex1.TextMatrix(NIntCtr, 12)), rnull(KtFlex1.TextMatrix(NIntCtr, 13)), rnull(KtFlex1.TextMatrix(NIntCtr, 14)), rnull(KtFlex1.TextMatrix(NIntCtr, 15)), RnullS(KtFlex1.TextMatrix(NIntCtr, 16)), RnullS(KtFlex1.TextMatrix(NIntCtr, 17)))
                End If
            Next NIntCtr
            ' The table name and the hierarchy flag shape the XML that is sent as RctData.Det.
            SpDt.TableName = "Table"
            Call SpDt.WriteXml(Sw, True)
            ' Exit Function returns False here, so CmdSave_Click switches Save back on.
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Function
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Function
            Calc_Total()
            RctData.Accod = Trim(Me.TxtCode.Text)
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(Me.TxtRem.Text)
            ' An existing voucher is sent with editdata 1. Only a new one gets a creation date and
            ' an empty flag.
            If RctData.VouExists Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(Me.dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
            End If
            RctData.Brcod = Trim(Me.TxtBc.Text) : RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            ' Header fields such as reference, cheque date and opposite code are taken from the
            ' first grid row only.
            RctData.Lern = Trim(RnullS(KtFlex1.TextMatrix(1, 4)))
            If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 7)))) = 0 Then
                RctData.Lechdt = Format(dtpdt.Value, "yyyy-MM-dd")
            Else
                RctData.Lechdt = Trim(RnullS(KtFlex1.TextMatrix(1, 7)))
            End If
            RctData.Leopc = Trim(RnullS(KtFlex1.TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 13))
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            ' Val turns a blank voucher number into 0.
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Sw.ToString
            ' The service's answer becomes SaveData's result.
            Return RctDataFn.AddCONTRAVou(RctData, RctData.Det, DbService1)
        Catch exp As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Replaces the bill adjustments stored for voucher line slno: it deletes the old "M1" rows,
    ''' then adds one row for each ColGrid row.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Dim Row As System.Windows.Forms.DataGridViewRow
        Try
            ' ColGrid.Tag stays "Y" while the rows are written, and it is reset on both the normal
            ' path and the error path.
            ColGrid.Tag = "Y" : RctDataFn.DelHashcol("M1", Val(Txtvou.Text), slno, DbService1)
            For Each Row In ColGrid.Rows
                ' A row is skipped when adjusted plus discount amount is 0. That includes 100 and
                ' -100, not only two empty cells.
                If Rnull(Row.Cells("adjamt").Value) + Rnull(Row.Cells("disamt").Value) = 0 Then Continue For
                ' Errors are caught per row, so a bill date that is not in dd/MM/yyyy form shows a
                ' message and the remaining rows are still written.
                Try
                    RctDataFn.AddMHashcol("M1", Val(Txtvou.Text), ComputerName(), slno, RnullS(Row.Cells("billno").Value), Date.ParseExact(Trim(RnullS(Row.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), Rnull(Row.Cells("adjamt").Value), Rnull(Row.Cells("disamt").Value), 0, 0, Code, RnullS(Row.Cells("bc").Value), Rnull(Row.Cells("acid").Value), Rnull(Row.Cells("brid").Value), DbService1)
                Catch
                    MessageBox.Show(Err.Description)
                End Try
            Next
            ColGrid.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
            ColGrid.Tag = ""
        End Try
    End Sub
    Private Sub ClearColgrid()
        Try
            ' Each call builds a new table, which drops the earlier bill rows and columns instead
            ' of emptying the old table.
            RtcColDt = New DataTable : RtcColDt.Clear()
            RtcColDt.Columns.Add(New DataColumn("Billno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billdt", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Adjamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Disamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("bc", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(String)))
        Catch
        End Try
    End Sub
End Class
End Namespace
