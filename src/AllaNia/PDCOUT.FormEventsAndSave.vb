' Runs a post-dated cheque entry form: Enter-key navigation, startup setup of the branch and
' bank-account fields, checks of both codes against the data service, an optional balance chart,
' and saving. On load, the two Validating handlers are called directly with Nothing as their event
' argument, so their Catch blocks test e before touching it. Saving starts in CmdSave_Click, which
' checks branch, date window and code. SaveData then turns the grid rows into XML and sends them
' with the header fields in RctData through RctDataFn.AddPDCOUTVou. Fill_BillBack replaces a
' slot's bill adjustments from ColGrid, and ClearColgrid rebuilds the empty RtcColDt table.
Imports System.Math

Namespace allaNia
Partial Public Class PDCOUT
    Inherits System.Windows.Forms.Form

    Private Sub Paymentvoucher_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub



    ''' <summary>
    ''' Turning AutoValidate off stops a focus change from firing the TxtCode and TxtBc checks while
    ''' the form closes, since those checks cancel on blank or unknown codes; clearing e.Cancel then
    ''' lets the close go ahead.
    ''' </summary>
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter acts like Tab to reach the next control, except on buttons and grids, where Enter
    ''' keeps its own meaning.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is swallowed by replacing it with the null character.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    ''' <summary>
    ''' The save button follows the user's right m_PvRight, and the branch box starts with the
    ''' default branch before any branch-accounting override.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmdSave.Enabled = m_PvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""
            ' With branch accounting on, the branch fields are shown. A fixed m_BranchCode locks
            ' the box to that branch and fills its name, and a non-blank m_UserBranch disables the
            ' box entirely.
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Both checks run here with e as Nothing; any path that sets e.Cancel raises, and each
            ' handler's own Catch absorbs that.
            TxtBc_Validating(Me, Nothing)
            TxtCode_Validating(Me, Nothing)
            ClearColgrid()
            Get_Rpt(CmbRpt, "CHEQUE*.RPT")
            ' If no CHEQUE*.RPT file exists, the list is empty and this assignment raises, which
            ' the Catch below absorbs.
            CmbRpt.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the combo with the names of files in the Reports folder under the startup path that
    ''' match pattern Fl, stripping the folder prefix. For example, with startup path C:\App, the
    ''' prefix "C:\App\Reports\" has length r = 15, so Mid from position 16 of
    ''' C:\App\Reports\CHEQUE1.RPT yields "CHEQUE1.RPT".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim Dirc As String()
        Dirc = System.IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Dim leng, r As Integer
        Dim FileN As String

        Ctl.Items.Clear()
        For Each FileN In Dirc
            If System.IO.File.Exists(FileN) Then
                leng = Len(FileN)
                r = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(FileN, r + 1, leng - r))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Asks the service for rows of amt, mth and yr for account id between the two dates, and plots
    ''' each amt in the "Balance" series at X = 1, 2, 3 and so on, in row order.
    ''' </summary>
    Private Sub GETCHART(ByVal id As Double, ByVal Dtf As String, ByVal Dtt As String)
        Dim ds As DataSet
        Dim dt As New DataTable
        Dim ct As Integer = 1
        Dim dp As DataVisualization.Charting.DataPoint
        DbService1.Url = m_URL
        ds = DbService1.fvGetCHART(m_Constring, id, Dtf, Dtt, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        dt = ds.Tables(0)
        dp = New DataVisualization.Charting.DataPoint()
        Chart.Series.Clear()
        Chart.Series.Add("Balance")

        For Each r As DataRow In dt.Rows
            dp = New DataVisualization.Charting.DataPoint()
            dp.SetValueXY(ct, rnull(r.Item("amt")))
            ' Each row also adds an empty series named like "1-mth/yr", which carries no points
            ' and serves only as a labelled entry matching point number ct.
            Chart.Series.Add(ct & "-" & RnullS(r.Item("mth")) & "/" & RnullS(r.Item("yr")))
            Chart.Series("Balance").Points.Add(dp)
            ct += 1
        Next

    End Sub

    ''' <summary>
    ''' F3 opens the search for this code box.
    ''' </summary>
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                Call m_SrchPDCOUTSET(TxtCode, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Accepts only an existing account whose type is "1"; anything else cancels, keeping focus in
    ''' the box. Focus on the exit or close button skips the check so the user can leave.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Dim bal As Double = 0
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True : Exit Sub
            Else
                If Acdata.Actyp <> "1" Then
                    e.Cancel = True : Exit Sub
                Else
                    LblCabank.Text = Acdata.Acnm
                    ' The account id kept in Tag is read back by SaveData as RctData.Acid.
                    TxtCode.Tag = Acdata.Acid
                    KtFlex1.TextMatrix(0, 3) = "Cheque.No."
                    KtFlex1.ColWidth(4) = 1200
                    KtFlex1.Refresh()
                    If Chkchart.Checked = True Then
                        GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
                    End If
                    If ChkBalanc.Checked = True Then
                        bal = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                        ' The balance is shown as its absolute value, tagged " Cr" when negative
                        ' and " Dr" otherwise. For example, -1500 shows the formatted 1500 with "
                        ' Cr", and 0 shows " Dr".
                        LblCashbal.Text = Trim(TransformN(Abs(bal), 13, m_IDecpos, True, "")) & IIf(bal < 0, " Cr", " Dr")
                    End If
                End If
            End If
        Catch ex As Exception
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                Call m_SrchBranch(TxtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the account check: a blank or unknown branch cancels. The branch id in Tag
    ''' feeds RctData.Brid, and CmdExit.Tag holds the branch address lines joined by spaces.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True : Exit Sub
            Else
                LblBc.Text = Brdata.Brnm
                TxtBc.Tag = Brdata.Brid
                CmdExit.Tag = Brdata.Brad1 & " " & Brdata.Brad2 & " " & Brdata.Brpl
            End If
        Catch ex As Exception
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' A new entry with a zero total and no code in the first grid row is dropped silently,
            ' with focus returned to the voucher number.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' The date must lie from m_Backdays-1 days before m_Date up to m_Date itself; for
                ' example, m_Backdays = 3 with m_Date on the 10th allows the 8th to the 10th. The
                ' yyyyMMdd strings compare in the same order as the dates, and m_Backdays = 0
                ' skips the check.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, ((m_Backdays - 1) * -1), m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If
            ' The form is cleared only after a successful save; a failure raised inside SaveData
            ' reaches the Catch below and is shown as a message.
            If Not SaveData() Then Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Builds SpDt with one row per grid line that has a code in column 1, serialises it as XML,
    ''' fills RctData from the header fields and the first grid row, and returns the service result.
    ''' Returning early after a blank check yields False.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim dt As Date
        Dim edt As Date
        Try
            Dim sw As New System.IO.StringWriter
            Dim dtt As New DataTable
            Dim swt As New System.IO.StringWriter
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_amt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(Date)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))

            Dim i As Integer
            For i = 1 To KtFlex1.Rows - 1
                ' Len of the trimmed text is used as the condition, so any non-empty code counts
                ' as true.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 7)))) <> 0 Then
                        ' Cell text is converted to Date using the current culture; text that does
                        ' not convert raises, and the exception is rethrown to CmdSave_Click. A
                        ' blank cell falls back to the form date.
                        dt = KtFlex1.TextMatrix(i, 7)
                    Else
                        dt = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 4)))) <> 0 Then
                        edt = KtFlex1.TextMatrix(i, 4)
                    Else
                        edt = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If
                    ' le_sn is the grid row number i, and the Date value edt goes into the string
                    ' column le_chdt.
                    SpDt.Rows.Add(i, RnullS(KtFlex1.TextMatrix(i, 1)), RnullS(KtFlex1.TextMatrix(i, 2)), RnullS(KtFlex1.TextMatrix(i, 3)), edt, rnull(KtFlex1.TextMatrix(i, 5)), RnullS(KtFlex1.TextMatrix(i, 6)), dt, RnullS(KtFlex1.TextMatrix(i, 8)), RnullS(KtFlex1.TextMatrix(i, 9)), RnullS(KtFlex1.TextMatrix(i, 10)), RnullS(KtFlex1.TextMatrix(i, 11)), RnullS(KtFlex1.TextMatrix(i, 12)), rnull(KtFlex1.TextMatrix(i, 13)), rnull(KtFlex1.TextMatrix(i, 14)))
                End If
            Next
            ' Naming the table "Table" fixes the element name of each row in the XML sent as
            ' RctData.Det.
            SpDt.TableName = "Table"
            SpDt.WriteXml(sw)

            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If

            Calc_Total()

            RctData.Accod = Trim(TxtCode.Text)
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' An existing voucher is sent as an edit (editdata 1). A new one also gets the form
            ' date in LeCldt and a blank flag.
            If RctData.VouExists = True Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
            End If
            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            ' The cheque number, cheque date, code and code id in the header come from grid row 1
            ' only.
            RctData.Lern = Trim(RnullS(KtFlex1.TextMatrix(1, 3)))
            If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 4)))) = 0 Then
                RctData.Lechdt = Format(dtpdt.Value, "yyyy-MM-dd")
            Else
                RctData.Lechdt = Trim(RnullS(KtFlex1.TextMatrix(1, 4)))
            End If
            RctData.Leopc = Trim(RnullS(KtFlex1.TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 13))
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = sw.ToString()
            Return RctDataFn.AddPDCOUTVou(RctData, RctData.Det, DbService1)

        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Marks ColGrid.Tag as "Y" while working and resets it to "" on both success and failure. It
    ''' deletes the stored "PO" adjustments for this voucher and slot slno first, so calling it
    ''' again replaces rather than duplicates them.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double)

        Try
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("PO", Val(Txtvou.Text), slno, DbService1)
            For Each row As DataGridViewRow In ColGrid.Rows
                ' Rows whose adjusted plus discount amount is zero are not stored.
                If rnull(row.Cells("adjamt").Value) + rnull(row.Cells("disamt").Value) <> 0 Then
                    Try
                        ' The bill date must be text in dd/MM/yyyy form; a row that fails shows
                        ' its message and the loop moves on to the next row.
                        RctDataFn.AddHashcol("PO", Val(Txtvou.Text), ComputerName(), slno, RnullS(row.Cells("billno").Value), Date.ParseExact(Trim(RnullS(row.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(row.Cells("adjamt").Value), rnull(row.Cells("disamt").Value), 0, 0, Code, RnullS(row.Cells("avtyp").Value), rnull(row.Cells("avno").Value), rnull(row.Cells("asn").Value), Acid, Val(TxtBc.Tag), DbService1)
                    Catch ex As Exception
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next row
            ColGrid.Tag = ""
        Catch ex As Exception
            ColGrid.Tag = ""
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces RtcColDt with a fresh, empty table of the ten bill-adjustment columns.
    ''' </summary>
    Private Sub ClearColgrid()
        Try
            RtcColDt = New DataTable
            RtcColDt.Clear()
            RtcColDt.Columns.Add(New DataColumn("Billno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billdt", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Adjamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Disamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Avno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Avtyp", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Asn", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(String)))
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
