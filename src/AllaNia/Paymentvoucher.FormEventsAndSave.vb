' Handles the payment voucher screen's form events, the checks on its cash or bank account and
' branch, and saving. Load fills in the default branch and cash account, then calls both
' Validating handlers directly with a Nothing argument so their name labels and Tag ids are set
' before any typing. CmdSave_Click checks the branch, the date range and the account before
' calling SaveData. SaveData turns each grid row that has an account into a row of SpDt,
' serializes the rows to XML and sends them with the header in RctData through AddPayVou.
' Fill_BillBack stores one line's bill adjustments from ColGrid, and ClearColgrid builds the empty
' table behind those bills.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO

Namespace allaNia
Partial Public Class Paymentvoucher
    Inherits System.Windows.Forms.Form

#Region "   FORM EVENT  "
    Private Sub Paymentvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so a minimized or maximized voucher screen comes back at
        ' normal size whenever it regains focus.
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' AutoValidate is switched off and e.Cancel forced to False, so a blank or refused account
        ' or branch box cannot keep the screen from closing.
        Try
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape asks before closing, and only while the FraCol panel is hidden. Enter is
            ' turned into Tab so it moves to the next control.
            If e.KeyCode = Keys.Escape Then
                If Not FraCol.Visible Then
                    If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = vbYes Then
                        Me.Close() : Exit Sub
                    End If
                End If
            ElseIf e.KeyCode = Keys.Enter Then
                ' Buttons and grids keep Enter for their own use, such as a click or a row move,
                ' so only other controls see it as Tab.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced before any control receives it, so it cannot be entered
        ' anywhere on the form.
        If CStr(e.KeyChar) = ";" Then e.KeyChar = ""
    End Sub

    Private Sub AccMas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Saving is allowed only with the payment voucher right.
            CmdSave.Enabled = m_PvRight

            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch : LblBc.Text = ""
            TxtCode.Text = m_Sysc.CashCode : LblCabank.Text = ""
            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True : TxtBc.Visible = True : LblBr.Visible = True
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

            ' The handlers are called with e = Nothing. A refusal then raises inside the handler,
            ' and its Catch only sets Cancel when e is present, so Load goes on.
            TxtBc_Validating(Me, Nothing)

            ' The account is checked after the branch because its balance lookup reads TxtBc.Text.
            TxtCode_Validating(Me, Nothing)

            ClearColgrid()
            ' The cheque layouts the cheque print offers, as PDC Out lists them.
            CmbRpt.Items.Clear()
            ' Each CHEQUE*.RPT file in the Reports folder under the start folder becomes one
            ' entry. With no match, SelectedIndex = 0 raises and the Catch ends Load there.
            For Each Fl As String In Directory.GetFiles(Application.StartupPath & "\Reports", "CHEQUE*.RPT")
                CmbRpt.Items.Add(Path.GetFileName(Fl))
            Next
            CmbRpt.SelectedIndex = 0

        Catch
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Fetches the account's rows between two yyyy-MM-dd dates and plots each row's amt as one
    ''' point of the Balance series, with x running 1, 2, 3 in row order. For each row it also adds
    ''' a series named from that number, mth and yr, such as 2-mth/yr.
    ''' </summary>
    Private Sub GETCHART(id As Double, Dtf As String, Dtt As String)
        Dim DtTmp As DataTable = New DataTable()
        Dim snd As Integer = 1
        Dim Ds As DataSet

        DbService1.Url = m_URL

        Ds = DbService1.fvGetCHART(m_Constring, id, Dtf, Dtt, "SERVICE_USER", "SERVICE_PASSWORD")

        DtTmp = Ds.Tables(0)
        Dim dp As DataPoint = New DataPoint()

        ' Clearing first keeps a second validation from stacking the previous account's series on
        ' the chart.
        Chart.Series.Clear()
        Chart.Series.Add("Balance")


        For Each row As DataRow In DtTmp.Rows
            dp = New DataPoint()
            dp.SetValueXY(snd, rnull(row("amt")))
            Chart.Series.Add(snd & "-" & RnullS(row("mth")) & "/" & RnullS(row("yr")))
            Chart.Series("Balance").Points.Add(dp)
            snd += 1
        Next
    End Sub

    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the account search limited to types CA and BA, the same two types
                ' TxtCode_Validating accepts.
                m_SrchAcmas(TxtCode, "(ac_untyp='CA' or ac_untyp='BA')")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Accepts only an existing account of type CA or BA and puts its name in LblCabank and its
    ''' Acid in the Tag, which SaveData sends as RctData.Acid. Leaving for the exit or header close
    ''' button skips the check.
    ''' </summary>
    Private Sub TxtCode_Validating(sender As Object, e As CancelEventArgs) Handles TxtCode.Validating

        Dim cb As Double = 0
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            ' A blank, unknown or wrong-type code is refused without a message, so focus stays in
            ' the box.
            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True : Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists Then
            Else
                e.Cancel = True
                Exit Sub
            End If
            If Acdata.AcUntyp <> "CA" And Acdata.AcUntyp <> "BA" Then
                e.Cancel = True
                Exit Sub
            End If
            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid

            If ChkBalanc.Checked Then
                ' Shows the balance as of the voucher date in the current branch as an absolute
                ' value, marked Cr when negative and Dr otherwise. For example, -1500 shows as
                ' 1500 (at m_IDecpos decimals) followed by Cr.
                cb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "SERVICE_USER", "SERVICE_PASSWORD")
                LblCashbal.Text = Trim(TransformN(Math.Abs(cb), 13, m_IDecpos, True, "")) & IIf(cb < 0, " Cr", " Dr")
            End If

            ' Any type other than CA gets a Cheque.No. heading on column 3 and shows column 4,
            ' which SaveData reads as le_chdt, at width 1200. For CA that column is hidden at
            ' width 0.
            If Acdata.AcUntyp <> "CA" Then
                KtFlex1.TextMatrix(0, 3) = "Cheque.No."
                KtFlex1.ColWidth(4) = 1200
            Else
                KtFlex1.TextMatrix(0, 3) = "Ref.No."
                KtFlex1.ColWidth(4) = 0
            End If
            KtFlex1.Refresh()
            ' The chart runs from the accounting start date to the voucher date, and is drawn only
            ' while Chkchart is ticked.
            If Chkchart.Checked Then GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
        Catch
            ' Any failure, a service error included, refuses the value unless the handler was
            ' called directly with Nothing.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same pattern for the branch: blank or unknown is refused silently. Otherwise Brid
    ''' goes into the Tag, which SaveData and Fill_BillBack send with the voucher.
    ''' </summary>
    Private Sub TxtBc_Validating(sender As Object, e As CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If

            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True : Exit Sub
            End If

            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists Then
            Else
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Calc_Total runs first so LblTotal reflects the grid before the empty-voucher test
            ' below.
            Call Calc_Total()

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If

            ' A new voucher with a zero total and no account in row 1 is not saved, and focus
            ' returns to the voucher number without a message.
            If Editing = False And ((Val(LblTotal.Text)) = 0) And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            ' With m_Backdays = N, dates from N-1 days before m_Date up to m_Date are allowed. For
            ' example, N = 3 allows m_Date-2, m_Date-1 and m_Date. The yyyyMMdd strings sort the
            ' same way as the dates, and 0 turns the check off.
            If m_Backdays <> 0 Then
                If (Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd")) Or (Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd")) Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If

            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If

            ' The button is disabled while saving. A False result or an exception sets it back to
            ' m_PvRight, while success clears the screen for the next voucher.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_PvRight : Exit Sub
            ClearAll() : Txtvou.Focus()

        Catch
            ' Errors rethrown by SaveData land here, are shown, and re-enable the button.
            MsgBox(Err.Description)
            CmdSave.Enabled = m_PvRight
        End Try
    End Sub

    ''' <summary>
    ''' Builds the detail XML and header and returns AddPayVou's result. Errors are rethrown to
    ''' CmdSave_Click, and Exit Function on a blank code or branch returns False.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim sw As StringWriter = New StringWriter
            Dim ldate As DateTime
            Dim Dt1 As DataTable
            Dim swdet As StringWriter = New StringWriter

            Dt1 = New DataTable()
            SpDt = New DataTable()
            SpDt.Clear()
            ' The column order must match the argument order of Rows.Add below, because values are
            ' placed by position.
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_amt", GetType(System.String)))

            SpDt.Columns.Add(New DataColumn("le_rem", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(System.DateTime)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(System.String)))

            Dim dt As DateTime
            ' Row 0 is the grid's header, so data starts at 1. Rows with a blank account are
            ' skipped, and le_sn keeps the grid index, so numbers can have gaps.
            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then

                    ' An empty date cell in column 7 or 4 defaults to the voucher date. A filled
                    ' one goes through VB's implicit date conversion, so it must be a date text
                    ' the current culture reads.
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 7)))) <> 0 Then
                        dt = KtFlex1.TextMatrix(i, 7)
                    Else
                        dt = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 4)))) <> 0 Then
                        ldate = KtFlex1.TextMatrix(i, 4)
                    Else
                        ldate = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If
                    ' The account code is upper-cased. The amount (column 5) and the ids (columns
                    ' 13 and 14) pass through rnull, and the rest pass as text through RnullS.
                    SpDt.Rows.Add(i, UCase(RnullS(KtFlex1.TextMatrix(i, 1))), RnullS(KtFlex1.TextMatrix(i, 2)), RnullS(KtFlex1.TextMatrix(i, 3)), ldate, rnull(KtFlex1.TextMatrix(i, 5)), RnullS(KtFlex1.TextMatrix(i, 6)), dt, RnullS(KtFlex1.TextMatrix(i, 8)), RnullS(KtFlex1.TextMatrix(i, 9)), RnullS(KtFlex1.TextMatrix(i, 10)), RnullS(KtFlex1.TextMatrix(i, 11)), RnullS(KtFlex1.TextMatrix(i, 12)), rnull(KtFlex1.TextMatrix(i, 13)), rnull(KtFlex1.TextMatrix(i, 14)))
                End If
            Next
            ' DataTable.WriteXml throws if the table has no name, so one is set before serializing
            ' the payment lines.
            SpDt.TableName = "Table"
            ' The serialized rows become RctData.Det below.
            SpDt.WriteXml(sw)
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save") : Exit Function
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Function
            End If
            Call Calc_Total()

            RctData.Accod = Trim(TxtCode.Text)
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' An existing voucher is sent with editdata 1 and keeps its stored LeCldt and Leflg. A
            ' new one gets editdata 0, the voucher date as LeCldt and an empty Leflg.
            If RctData.VouExists Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""

            End If
            If Format(RctData.LeCldt, "yyyy-MM-dd") = "1899-12-30" Then
                RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd")
            End If
            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            ' The header's reference, cheque date and opposite account come from grid row 1 only.
            ' Later rows travel only inside Det.
            RctData.Lern = Trim(RnullS(KtFlex1.TextMatrix(1, 3)))
            If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 4)))) = 0 Then
                RctData.Lechdt = Format(dtpdt.Value, "yyyy-MM-dd")
            Else
                RctData.Lechdt = Trim(RnullS(KtFlex1.TextMatrix(1, 4)))
            End If
            RctData.Leopc = Trim(RnullS(KtFlex1.TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 13))

            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = sw.ToString

            Return RctDataFn.AddPayVou(RctData, RctData.Det, DbService1)
        Catch
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Replaces the adjustments stored under "03" for this voucher number and line slno: it deletes
    ''' them, then adds one record per ColGrid row. ColGrid.Tag is "Y" while this runs and is
    ''' cleared afterwards, on error too.
    ''' </summary>
    Private Sub Fill_BillBack(slno As Integer, Code As String, Acid As Double)
        Try
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("03", Val(Txtvou.Text), slno, DbService1)

            For Each row As DataGridViewRow In ColGrid.Rows
                ' A row is kept when adjamt + disamt is not zero. For example, 0 + 10 is kept,
                ' while 200 + (-200) is skipped.
                If rnull(row.Cells("adjamt").Value) + rnull(row.Cells("disamt").Value) <> 0 Then
                    Try
                        ' billdt must be text in dd/MM/yyyy. A row that fails to parse or save
                        ' shows its error, and the loop continues with the next row.
                        RctDataFn.AddHashcol("03", Val(Txtvou.Text), ComputerName(), slno, RnullS(row.Cells("billno").Value), Date.ParseExact(Trim(RnullS(row.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(row.Cells("adjamt").Value), rnull(row.Cells("disamt").Value), 0, 0, Code, RnullS(row.Cells("avtyp").Value), rnull(row.Cells("avno").Value), CInt(rnull(row.Cells("asn").Value)), Acid, Val(TxtBc.Tag), DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try

                End If
            Next
            ColGrid.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
            ColGrid.Tag = ""
        End Try
    End Sub


    Private Sub ClearColgrid()
        Try
            ' Replaces RtcColDt with a new empty table for a line's bills: number, date as text,
            ' bill, adjusted and discount amounts, and the identifying fields. Load calls it
            ' before the first voucher is entered.
            RtcColDt = New DataTable()
            RtcColDt.Clear()
            RtcColDt.Columns.Add(New DataColumn("Billno", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("Billdt", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("Billamt", GetType(System.Double)))
            RtcColDt.Columns.Add(New DataColumn("Adjamt", GetType(System.Double)))
            RtcColDt.Columns.Add(New DataColumn("Disamt", GetType(System.Double)))
            RtcColDt.Columns.Add(New DataColumn("Avno", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("Avtyp", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("Asn", GetType(System.Double)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(System.String)))
        Catch

        End Try

    End Sub
End Class
End Namespace
