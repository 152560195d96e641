' Edits sales return vouchers: a grid of ledger lines (KtFlex1) holds the account code, name,
' reference, debit or credit amount and hidden ids, and the voucher header carries the branch,
' date and narration. Entering a voucher number loads it through RctDataFn.GetSRv into RctData and
' SpDt, and scatter copies both onto the form. Saving reverses this: SaveData rebuilds SpDt from
' the grid, serialises it to XML and passes it with the header to AddSRv. A credit on an "SD"
' account with bill outstanding enabled opens a bill panel (FraCol/ColGrid) to spread the credit
' over bills. Closing the panel writes the split through AddHashcol, keyed by "07", the voucher
' number and the grid row. ColGrid.Tag = "Y" mutes the panel's own events, and LastVou caps which
' voucher numbers can be reached.
Imports System
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Namespace allaNia
''' <summary>
''' Editing, RctData and SpDt carry one loaded voucher from Txtvou_Validating through scatter to
''' SaveData. The bill panel's handlers share Esc, RtcColDt and the labels Lblslno and LblCol.
''' </summary>
Public Class SalesReturnvoucher
    ''' <summary>
    ''' drag, mousex and mousey let the header panel move the form; the two offsets are the cursor's
    ''' distance from the form's top-left corner.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim LastCol As Integer
    ''' <summary>
    ''' Holds the grid row whose credit opened the bill panel.
    ''' </summary>
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    ''' <summary>
    ''' Set by Escape in ColGrid and cleared by Get_Bills. ColGrid_LostFocus takes it as a request
    ''' to write the bill split and close the panel.
    ''' </summary>
    Dim Esc As Boolean
    Dim sSrchFlg As String
    ''' <summary>
    ''' True only when the typed voucher number matched a stored voucher. scatter copies header
    ''' fields only in that case. CmdSave_Click's check for an empty voucher applies only when it is
    ''' False.
    ''' </summary>
    Dim Editing As Boolean
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    ''' <summary>
    ''' Header of the current voucher. Its VouExists flag, set by GetSRv, later chooses editdata 1
    ''' or 0 in SaveData.
    ''' </summary>
    Dim RctData As New ClassSR
    Dim RctDataFn As New ClassSRFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    ''' <summary>
    ''' Detail rows of the voucher. GetSRv fills it when loading, and SaveData rebuilds it from the
    ''' grid before saving.
    ''' </summary>
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    ''' <summary>
    ''' Data source of ColGrid. It is rebuilt by ClearColgrid each time the bill panel opens.
    ''' </summary>
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    ''' <summary>
    ''' Highest voucher number the user may reach. It is the next free number fetched in
    ''' Txtvou_GotFocus, or a number passed in through m_Gvouno. Both Txtvou_Validating and
    ''' NumUpdown refuse anything above it.
    ''' </summary>
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable
    Dim m_EditingRow, m_EditCol As Integer
    ''' <summary>
    ''' Calc_Total declares its own loop variable named i, so its loop does not change this shared
    ''' field.
    ''' </summary>
    Public Shared i As Integer
    Dim ChequeDt As DateTime
    ''' <summary>
    ''' Result of the last SaveData call. CmdSave_Click clears the form only when it is True.
    ''' </summary>
    Dim Saved As Boolean

    ''' <summary>
    ''' Restores the Normal window state each time the form is activated.
    ''' </summary>
    Private Sub SalesReturnvoucher_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Switching off AutoValidate lets the form close even when a field's Validating
            ' handler would cancel, for example a blank branch.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' While the bill panel is open, Escape belongs to ColGrid_KeyDown, so the exit
                ' prompt is shown only with the panel hidden.
                If FraCol.Visible = False Then
                    If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        Me.Close()
                    End If
                End If
            ElseIf e.KeyCode = Keys.Enter Then
                ' Buttons and grids keep Enter for their own action. Everywhere else Enter becomes
                ' Tab, so Enter steps from field to field.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then
                    Exit Sub
                End If
                System.Windows.Forms.SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' A semicolon typed anywhere on the form is replaced by the null character, so it never
        ' reaches a field.
        If e.KeyChar = ";" Then
            e.KeyChar = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Sets the save right, the service URL and the default branch. With branch accounting, a fixed
    ''' m_BranchCode locks the branch box and shows its name, and a user branch disables the box.
    ''' The final call validates the branch so that TxtBc.Tag gets the branch id.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmdSave.Enabled = m_SrRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            If m_Sysc.BranchAccounting Then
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
                If Len(Trim(m_UserBranch)) <> 0 Then
                    TxtBc.Enabled = False
                End If
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' This passes Nothing as the event args. If the branch is blank or unknown, setting
            ' e.Cancel throws, the Try in TxtBc_Validating absorbs it, and TxtBc.Tag keeps its old
            ' value.
            TxtBc_Validating(Me, Nothing)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Lists the files in the Reports folder that match the pattern and keeps each name after the
    ''' folder prefix. With a 6-character startup path, CutLen is 6 + 9 = 15, so a 21-character
    ''' entry gives Mid from position 16, which is its last 6 characters, the bare file name.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String) 'Get the reports from sub dir
        Dim Files() As String = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Dim intIndex As String
        Ctl.Items.Clear()  'The Add Item does not work if i don't clear
        For Each intIndex In Files
            If System.IO.File.Exists(intIndex) Then
                Dim LenFl As Integer = Len(intIndex)
                Dim CutLen As Integer = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add((Mid(intIndex, CutLen + 1, LenFl - CutLen)))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Asks the service for the period balances of one account between two dates. It builds a
    ''' "Balance" series with one point per returned row, and the x values run 1, 2, 3 and so on.
    ''' </summary>
    Private Sub GETCHART(ByVal id As Double, Dtf As String, Dtt As String)
        Dim dt As New DataTable
        Dim n As Integer = 1
        DbService1.Url = m_URL
        Dim ds As DataSet = DbService1.fvGetCHART(m_Constring, id, Dtf, Dtt, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        dt = ds.Tables(0)
        Dim p As New DataVisualization.Charting.DataPoint
        Chart.Series.Clear()

        Chart.Series.Add("Balance")
        For Each dr As DataRow In dt.Rows

            p = New DataVisualization.Charting.DataPoint
            p.SetValueXY(n, rnull((dr!amt)))
            ' Each row also adds an empty series named from the counter, month and year. Its name,
            ' such as "3-mth/yr", ties point 3 to its period in the legend.
            Chart.Series.Add(CStr(n) & "-" & RnullS(dr!mth) & "/" & RnullS(dr!yr))
            Chart.Series("Balance").Points.Add(p)
            n = n + 1
        Next
    End Sub
    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            ' F3 opens the branch search, which writes the chosen code back into TxtBc.
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try
    End Sub
    '''''''''''''''''''''''''''''''Branch code validating '''''''''''''''''''''''''''''''''''
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            ' Moving to Exit or Close skips validation so the user can always leave. A blank or
            ' unknown branch holds focus in the box.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm
            ' SaveData and the bill lookup read the branch id from this Tag through Val.
            TxtBc.Tag = Brdata.Brid
        Catch
        End Try
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Totals are recalculated first, so the checks below see the grid as it is now.
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                If TxtBc.Visible = True Then TxtBc.Focus()
                Exit Sub
            End If
            ' A new voucher with no credit and no code on the first line is taken as untouched,
            ' and focus goes back to the voucher number without a message.
            If Editing = False And Val(LblCrTotal.Text) = 0 And Len(RnullS(KtFlex1.get_TextMatrix(1, 1))) = 0 Then Me.Txtvou.Focus() : Exit Sub
            If m_Backdays <> 0 Then
                ' The yyyyMMdd strings sort in the same order as the dates. The window runs from
                ' m_Date minus (m_Backdays - 1) days up to m_Date. With m_Backdays = 3, that is
                ' m_Date and the two days before it.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    dtpdt.Focus()
                    Exit Sub
                End If
            End If
            ' Debit and credit totals must match. For example, Dr 1000 against Cr 600 + 400
            ' passes.
            If Val(LblCrTotal.Text) <> Val(LblDrtotal.Text) Then
                MessageBox.Show("Debit/Credit Not tallied ! Cannot Save")
                KtFlex1.Focus()
                Exit Sub
            End If
            ' SaveData shows its own errors. The form is cleared and a new number fetched only
            ' when the save went through, and ClearAll enables CmdSave again.
            CmdSave.Enabled = False
            SaveData()
            ' After a failed save, the button regains the user's right and the form keeps its data
            ' for correction.
            If Not Saved Then CmdSave.Enabled = m_SrRight : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Packs the grid into SpDt and sends it, with the header fields, to AddSRv. Saved becomes True
    ''' only when AddSRv returns True. Any exception is shown in a message box and leaves Saved
    ''' False.
    ''' </summary>
    Private Sub SaveData()
        Saved = False
        Try
            Dim j As Integer
            Dim Lndt As Date
            Dim Sw As New System.IO.StringWriter()
            Dim Dt As New DataTable
            Dim ssw As New System.IO.StringWriter()
            ' The 15 columns follow grid columns 0 to 14 in order. le_sn gets the grid row index
            ' rather than the text in column 0.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_DRamt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_CRamt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(Date)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))

            For j = 1 To KtFlex1.Rows - 1
                ' Lines with a blank account code are skipped. The kept lines still carry their
                ' own row index, so filled rows 1 and 3 are stored with serials 1 and 3.
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(j, 1)))) <> 0 Then
                    ' Column 7 is the clearing date. When it is blank, the voucher date is used
                    ' instead.
                    If Not Len(Trim(RnullS(KtFlex1.get_TextMatrix(j, 7)))) = 0 Then
                        Lndt = KtFlex1.get_TextMatrix(j, 7)
                    Else
                        Lndt = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If
                    SpDt.Rows.Add(j, RnullS(KtFlex1.get_TextMatrix(j, 1)), RnullS(KtFlex1.get_TextMatrix(j, 2)), RnullS(KtFlex1.get_TextMatrix(j, 3)), RnullS(KtFlex1.get_TextMatrix(j, 4)), rnull(KtFlex1.get_TextMatrix(j, 5)), rnull(KtFlex1.get_TextMatrix(j, 6)), Lndt, RnullS(KtFlex1.get_TextMatrix(j, 8)), RnullS(KtFlex1.get_TextMatrix(j, 9)), RnullS(KtFlex1.get_TextMatrix(j, 10)), RnullS(KtFlex1.get_TextMatrix(j, 11)), RnullS(KtFlex1.get_TextMatrix(j, 12)), rnull(KtFlex1.get_TextMatrix(j, 13)), rnull(KtFlex1.get_TextMatrix(j, 14)))
                End If
            Next j
            ' The table name "Table" is the element name WriteXml gives each row. The XML text
            ' becomes RctData.Det.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Sw)
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            Calc_Total()
            ' Updates the stored voucher when the loaded number already existed; otherwise it adds
            ' a new one.
            If RctData.VouExists Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
            End If
            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            ' Takes the account id from the first grid line, column 13.
            RctData.Opcid = rnull(KtFlex1.get_TextMatrix(1, 13))
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Sw.ToString
            Saved = RctDataFn.AddSRv(RctData, RctData.Det, DbService1)
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the loaded voucher onto the form. Header fields are copied only when Editing. The
    ''' lines from SpDt are always written, after ClearFlex has reset the grid to a heading row and
    ''' one blank row.
    ''' </summary>
    Sub scatter()
        Try
            Dim NarTag, BcTag, Acid As Integer
            Dim LeDt As Date
            Dim row As DataRow
            If Editing Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS((RctData.Nar)))
                ' Validating the branch again sets TxtBc.Tag to the loaded branch's id, which a
                ' later save needs.
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry window can be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False
            End If
            ClearFlex()
            For Each row In SpDt.Rows
                ' Each detail row fills the last grid row, and a new row is then added. The grid
                ' therefore always ends with one blank row for the next entry.
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, rnull(row!le_sn))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(row!le_cod))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(row!ac_nm))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, RnullS(row!le_rn))
                ' TxtRem is overwritten on every row, so it ends with the last line's reference.
                ' KtFlex1_KtValidate uses it as the default reference for new lines.
                TxtRem.Text = RnullS(row!le_rn)
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, TransformN(rnull(row!le_DRamt), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, TransformN(rnull(row!le_CRamt), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, Rnulld(row!le_cdt))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, RnullS(row!le_flg))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, RnullS(row!le_pc))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, RnullS(row!pr_nm))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, RnullS(row!ac_untyp))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, RnullS(row!le_rc))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, rnull(row!le_acid))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, rnull(row!le_prid))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next

            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the adjusted amounts of all bills into LblAdj, ticks Sel on rows with a non-zero
    ''' adjustment, and sets LblBal to the amount still to split. For example, LblCol 500 with
    ''' adjustments of 300 and 150 gives LblAdj 450 and LblBal 50.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim amt As Double
            Dim rowcount As Integer = 0
            Dim total As Double = 0
            For Each r As System.Windows.Forms.DataGridViewRow In ColGrid.Rows
                rowcount = rowcount + 1
                If rnull(r.Cells("adjamt").Value) <> 0 Then
                    amt = rnull(r.Cells("adjamt").Value)
                    total += amt
                End If
                If Not rnull(r.Cells("adjamt").Value) = 0 Then
                    r.Cells("Sel").Value = True
                Else
                    r.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(total, 13, m_IDecpos, True, "")
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Builds a fresh table with the 10 data columns for the bill panel. Get_Bills adds the Sel
    ''' column only after the rows are loaded.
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
        Catch
        End Try
    End Sub

    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Column 2 holds the bill amount, column 3 the adjustment and column 4 the discount.
    ''' Adjustment plus discount, as absolute values, may not exceed the rounded bill amount unless
    ''' both are zero. For a bill of 1000 with a discount of 50, an adjustment of 960 (total 1010)
    ''' is refused and 950 is accepted.
    ''' </summary>
    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            ' Tag "Y" means Fill_BillBack is reading the rows, so validation is skipped.
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                If Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub ColGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If e.KeyCode = Keys.Space Then
                ' Column index 10 is Sel, the eleventh column, added last by Get_Bills. Space on a
                ' ticked row clears its adjustment. On an unticked row it fills the smaller of the
                ' remaining balance and the bill amount. Balance 300 against a bill of 1000 gives
                ' 300; balance 1200 gives 1000.
                If ColGrid.CurrentCell.ColumnIndex = 10 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ' Nothing is filled when the whole amount has already been split.
                        If Val(LblBal.Text) > 0 Then
                            ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = IIf(Val(LblBal.Text) > rnull(ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value), ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value, LblBal.Text)
                        End If
                    End If
                    SendKeys.Send("{down}")
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            If e.KeyCode = Keys.F12 Then
                ' F12 in the adjustment column settles the bill in full by copying its amount.
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid.Item(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                Esc = True
                ' Escape closes the panel and returns to the voucher grid. Esc stays set, so the
                ' LostFocus that follows writes the split.
                If CheckColtotal() Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    KtFlex1.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' When the bills were adjusted by more than the credit, LblBal is negative. The credit cell of
    ''' the current voucher row is then raised to the adjusted total. For example, credit 500 with
    ''' adjustments of 600 becomes credit 600.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 6, TransformN(Val(LblAdj.Text), 12, m_IDecpos, True, ""))
                Return True
            End If
            Return True
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Replaces the stored bill split for one voucher line. It deletes the old entries for "07",
    ''' the voucher number and the serial, then adds one entry for each row whose adjustment plus
    ''' discount is non-zero.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double)
        Try
            ' Tag "Y" mutes the grid handlers while the rows are read. If an error ends the method
            ' early, the tag keeps that value.
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("07", Val(Txtvou.Text), slno, DbService1)
            For Each r As System.Windows.Forms.DataGridViewRow In ColGrid.Rows
                If Not rnull(r.Cells("adjamt").Value) + rnull(r.Cells("disamt").Value) = 0 Then
                    Try
                        ' Bill dates are parsed back from the dd/MM/yyyy text that Get_Bills
                        ' wrote. An error on one row is shown, and the loop goes on to the next
                        ' row.
                        RctDataFn.AddHashcol("07", Val(Txtvou.Text), ComputerName, slno, RnullS(r.Cells("billno").Value), Date.ParseExact(RnullS(r.Cells("billdt").Value), "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture), rnull(r.Cells("adjamt").Value), rnull(r.Cells("disamt").Value), 0, 0, Code, "1", RnullS(r.Cells("avtyp").Value), rnull(r.Cells("avno").Value), rnull(r.Cells("asn").Value), Acid, Val(TxtBc.Tag), DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ColGrid.Tag = ""
        Catch
        End Try
    End Sub
    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Escape, or focus moving off the grid, ends the split. The ?. guards the case where
            ' the form has no active control.
            If Esc = True Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() Then
                    ' Lblslno.Text, Lblslno.Tag and TxtNar.Tag were filled by Get_Bills with the
                    ' line's serial, account code and account id.
                    Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(TxtNar.Tag))
                    FraCol.Visible = False
                    Framain.Enabled = True
                    Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub ColGrid_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Fills the bill panel for one voucher line. First it loads the split already stored for this
    ''' voucher and serial. Then it merges in the account's outstanding bills, formats the grid and
    ''' opens the panel while the main frames are disabled.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim Dt1 As New DataTable
            Dim Billno As String
            Dim Billdt As DateTime
            Dim Billamt As Double
            Dim row As DataRow
            Dim rwcol As System.Windows.Forms.DataGridViewRow
            Dim dtc As DataColumn
            Try
                Esc = False
                ' Clears the mute flag so the grid's handlers work while the user edits the split.
                ColGrid.Tag = ""
                Lblslno.Text = (Slno)
                Lblslno.Tag = Code
                TxtNar.Tag = Acid
                ClearColgrid()
                RtcColDt.Clear()
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "07", Pbilldt, DbService1)
                For Each row In Pbilldt.Rows
                    ' Bills coded "OAC" are left out. The bill amount is rebuilt as amount plus
                    ' discount, so a stored 400 with a discount of 20 shows a bill of 420.
                    If Not Trim(RnullS(row!hc_bno)) = "OAC" Then RtcColDt.Rows.Add(RnullS(row!hc_bno), Format(row!hc_bdt, "dd/MM/yyyy"), rnull(row!hc_amt) + rnull(row!hc_dis), rnull(row!hc_amt), rnull(row!hc_dis), rnull(row!hc_avn), RnullS(row!hc_avtyp), rnull(row!hc_asn), rnull(row!hc_acid), rnull(row!hc_brid))
                Next
                ColGrid.DataSource = RtcColDt
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "07", Pbilldt, DbService1)
                For Each row In Pbilldt.Rows
                    ' Bills whose amount is within 0.001 of zero are skipped.
                    If Math.Abs(rnull(row!AMOUNT)) > 0.001 Then
                        Billamt = rnull(row!AMOUNT)
                        ' Bills with TTYP 2 are shown as negative, so 250 becomes -250.
                        If rnull(row!TTYP) = 2 Then
                            Billamt = -Billamt
                        End If
                        If Math.Abs(Billamt) > 0.001 Then
                            For Each rwcol In ColGrid.Rows
                                ' Both dates are compared as dd/MM/yyyy text. A bill already in
                                ' the stored split only has its amount refreshed, which keeps its
                                ' adjustment.
                                If Trim(RnullS(rwcol.Cells("Billno").Value)) = Trim(RnullS(row!billno)) And Trim(RnullS(rwcol.Cells("Billdt").Value)) = Format(row!bdate, "dd/MM/yyyy") Then
                                    rwcol.Cells("Billamt").Value = Billamt
                                    ' Jumps to the label at the end of the loop body, so the bill
                                    ' is not added a second time.
                                    GoTo flgFound
                                End If
                            Next
                            ' A new outstanding bill starts with zero adjustment and zero
                            ' discount.
                            RtcColDt.Rows.Add(RnullS(row!billno), Format(row!bdate, "dd/MM/yyyy"), Billamt, 0, 0, RnullS(row!le_vn), RnullS(row!vtyp), rnull(row!le_sn), Acid, brid)
                        End If
                    End If
flgFound:
                Next

                dtc = New DataColumn("Sel")
                dtc.DataType = Type.GetType("System.Boolean")
                dtc.DefaultValue = False
                RtcColDt.Columns.Add(dtc)
                ' Binding again makes the grid show the Sel column added above.
                ColGrid.DataSource = RtcColDt
                ColGrid.EnableHeadersVisualStyles = False
                ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                ColGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                With ColGrid.Columns
                    .Item("Billno").Width = 100
                    .Item("Billno").HeaderText = "Bill No."
                    .Item("Billno").DisplayIndex = 0
                    .Item("Billno").ReadOnly = True
                    '
                    .Item("Billdt").Width = 100
                    .Item("Billdt").HeaderText = "Date"
                    .Item("Billdt").DisplayIndex = 1
                    .Item("Billdt").ReadOnly = True
                    '
                    .Item("Billamt").Width = 110
                    .Item("Billamt").HeaderText = "Amount"
                    .Item("Billamt").DisplayIndex = 2
                    .Item("Billamt").ReadOnly = True
                    .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    ' m_IDecpos = 2 gives the format "N2". Str puts a leading space before the
                    ' digit, and LTrim removes it.
                    .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    '
                    .Item("Adjamt").Width = 110
                    .Item("Adjamt").HeaderText = "Adj.Amount"
                    .Item("Adjamt").DisplayIndex = 3
                    .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    '
                    .Item("Disamt").Width = 110
                    .Item("Disamt").HeaderText = "Discount"
                    .Item("Disamt").DisplayIndex = 4
                    .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                    .Item("Avno").Visible = False
                    .Item("Avtyp").Visible = False
                    .Item("Asn").Visible = False
                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                End With
                ' The panel acts like a dialog: the main and save frames stay disabled until
                ' ColGrid_LostFocus closes it.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()


            Catch
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets the voucher grid to a heading row and one blank row with 15 columns. Columns 4, 7, 8
    ''' and 11 to 14 have zero width but still hold their data. The profit centre columns 9 and 10
    ''' are shown only when Profitcentre is on.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &HAC7A3E
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 15
        KtFlex1.set_ColWidth(0, 500)
        KtFlex1.set_ColWidth(1, 2000)
        KtFlex1.set_ColWidth(2, 5500)
        KtFlex1.set_ColWidth(3, 2500)
        KtFlex1.set_ColWidth(4, 0)
        KtFlex1.set_ColWidth(5, 1800)
        KtFlex1.set_ColWidth(6, 1800)
        KtFlex1.set_ColWidth(7, 0)
        KtFlex1.set_ColWidth(8, 0)
        If Not m_Sysc.Profitcentre Then
            KtFlex1.set_ColWidth(9, 0)
            KtFlex1.set_ColWidth(10, 0)
        Else
            KtFlex1.set_ColWidth(9, 800)
            KtFlex1.set_ColWidth(10, 2000)
        End If
        KtFlex1.set_ColWidth(11, 0)
        KtFlex1.set_ColWidth(12, 0)
        KtFlex1.set_ColWidth(13, 0)
        KtFlex1.set_ColWidth(14, 0)


        ''''''''''''''''''''''''''''''''''''''''''''Flex Heading''''''''''''''''''''''''''''''''

        KtFlex1.set_TextMatrix(0, 0, "Sn")
        KtFlex1.set_TextMatrix(0, 1, "A/C Code")
        KtFlex1.set_TextMatrix(0, 2, "Description                 ")
        KtFlex1.set_TextMatrix(0, 3, "Ref.No.")
        KtFlex1.set_TextMatrix(0, 4, "Chq.Date")
        KtFlex1.set_TextMatrix(0, 5, "Dr.Amount")
        KtFlex1.set_TextMatrix(0, 6, "Cr.Amount")
        KtFlex1.set_TextMatrix(0, 7, "Cl.Date")
        KtFlex1.set_TextMatrix(0, 8, "Flg")
        KtFlex1.set_TextMatrix(0, 9, "P.Centre")
        KtFlex1.set_TextMatrix(0, 10, "Name")
        KtFlex1.set_TextMatrix(0, 11, "untyp")
        KtFlex1.set_TextMatrix(0, 12, "rc")
        KtFlex1.set_TextMatrix(0, 13, "acid")
        KtFlex1.set_TextMatrix(0, 14, "prid")
        KtFlex1.set_ColAlignment(1, 1)
        KtFlex1.set_ColAlignment(2, 1)
        KtFlex1.set_ColAlignment(3, 1)
        KtFlex1.set_ColAlignment(4, 3)
        KtFlex1.set_ColAlignment(5, 3)
        KtFlex1.set_ColAlignment(6, 3)


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''flex Format'''''''''''''''''''''''''
        KtFlex1.ValidChar = Valid_string
        ' The listed columns 0, 2 and 10 are the serial number, account name and profit centre
        ' name, which the code fills itself.
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        ' Widths are in characters: 15 for codes, 25 for references, 12 with m_IDecpos decimals
        ' for amounts and 3 for profit centres.
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.dd_mm_yyyy)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub

    ''' <summary>
    ''' Adds debit (column 5) and credit (column 6) over lines that have an account code, and writes
    ''' the two totals to labels. Column 0 is renumbered 1, 2, 3 on every row, including blank ones.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim cramt As Double = 0
            Dim dramt, amt As Double
            dramt = 0
            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) <> 0 Then
                    amt = rnull(KtFlex1.get_TextMatrix(i, 5))
                    dramt += amt
                    cramt += rnull(KtFlex1.get_TextMatrix(i, 6))
                End If
                KtFlex1.set_TextMatrix(i, 0, CStr(i))
            Next
            LblCrTotal.Text = TransformN(cramt, 12, m_IDecpos, True, "")
            LblDrtotal.Text = TransformN(dramt, 12, m_IDecpos, True, "")
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub

    Sub ClearAll()
        Try
            CmdSave.Enabled = m_SrRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            ' Each cleared form takes the next voucher number from the service.
            Txtvou.Text = RctDataFn.Get_Vou(DbService1)
            LblCrTotal.Text = ""
            LblDrtotal.Text = ""
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    '''''''''''''''''''''''''''voucher no'''''''''''''''''''''''''''''''''
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        ' Every visit to the voucher box clears the form and fetches the next free number. LastVou
        ' is set to that number, so the user can only move back to older vouchers.
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            NumUpdown.Value = LastVou
            ' A voucher number passed in through m_Gvouno is used once and then reset. The Tab
            ' sent here runs Txtvou_Validating, which loads that voucher.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub
    '''''''''''''''''''''''''''''for getting an existing voucher by voucher no '''''''''''''''''''''''''''''
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' A blank number, or one above LastVou, holds focus. A value of 0 becomes 1.
            If Len(Trim(Txtvou.Text)) = 0 Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) > LastVou Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            RctDataFn.GetSRv(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If Not RctData.VouExists Then
                Editing = False
            Else
                ' A user tied to a branch cannot open another branch's voucher.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' With m_Editvoucher = 0, stored vouchers can be viewed but not saved again.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_SrRight
                End If
            End If
            ' scatter runs for both new and stored numbers, filling the grid from whatever GetSRv
            ' put in SpDt.
            scatter()
        Catch
        End Try
    End Sub
    ''''''''''''''''''''''''''''''''date validating''''''''''''''''''''''''''''''''
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' The date must be inside the financial year and the entry window. The back-days rule
            ' is the same as in CmdSave_Click.
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then e.Cancel = True : Exit Sub
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then e.Cancel = True : Exit Sub
            If Not m_Backdays = 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim row As Double = KtFlex1.Row
        If e.keyCode = Keys.F3 Then
            ' The search helpers take a control, so LblError carries the text to the account or
            ' profit centre search and brings the chosen code back.
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                    ' After a chosen account code is validated, the method returns.
                    Exit Sub
                Else
                    LblError.Text = ""
                End If
            End If
            If KtFlex1.Col = 9 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchPROFIT(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        ElseIf e.keyCode = Keys.F2 Then

            ' F2 pastes the clipboard text into the current cell with carriage returns and line
            ' feeds removed, then validates it as if typed.
            KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, vbCr, ""))

            KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))


            KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, KtFlex1.CtlText)
            KtFlex1_KtValidate(Me, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Validates the cell just left in the voucher grid. Debit and credit cancel each other, so
    ''' each line carries one side only. A profit centre fills its name, and an account code fills
    ''' its name, type and id. A credit on an "SD" account with bill outstanding enabled opens the
    ''' bill panel.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim Dt1 As New DataTable
        If KtFlex1.Col = 5 Then
            If Not rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)) = 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 6, "")
            End If
            Calc_Total()
        End If
        If KtFlex1.Col = 6 Then

            If Not rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 6)) = 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 5, "")
                If m_Sysc.Boutstanding Then

                    ' LblCol receives the credit as the amount to split. Get_Bills gets the row,
                    ' account code, branch code, account id and branch id.
                    If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 11))) = "SD" Then
                        Billrow = KtFlex1.Row
                        LblCol.Text = TransformN(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 6)), 13, m_IDecpos, True, "")
                        Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Trim(TxtBc.Text), rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 13)), Val(TxtBc.Tag))
                        Calc_Total()
                        Exit Sub
                    End If
                End If
            End If
            Calc_Total()
        End If
        If KtFlex1.Col = 9 Then
            Dim objType As Object
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) = 0 Then

                Exit Sub
            End If
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            ' An unknown profit centre opens the search. Valid = False keeps the cell in error
            ' until a known code is entered. After a pick, Enter is sent to the grid.
            If Not Profitdata.PrExists Then
                If Not Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) = 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 9, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                    LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                    LblError.Text = ""
                    KtFlex1.Valid = False
                End If
            Else
                KtFlex1.Refresh()
                KtFlex1.set_TextMatrix(KtFlex1.Row, 10, Profitdata.Prnm)
            End If
        ElseIf KtFlex1.Col = 1 Then
            ' A lone "." as the account code ends line entry and moves to the narration.
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
                Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
            If Not Acdata.AcExists Then
                If Not Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))
                    m_SrchAcmas(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 1, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{enter}")
                    LblError.Text = ""
                    KtFlex1.Valid = False
                    Exit Sub
                End If
            Else
                KtFlex1.Refresh()
                ' The name column shows the account name and place. Column 11 gets the account
                ' type, which drives the "SD" check, and column 13 gets the account id used by
                ' save and bills.
                KtFlex1.set_TextMatrix(KtFlex1.Row, 2, Acdata.Acnm & " " & Acdata.Acpl)
                KtFlex1.set_TextMatrix(KtFlex1.Row, 11, Acdata.AcUntyp)
                KtFlex1.set_TextMatrix(KtFlex1.Row, 13, Acdata.Acid)
                ' A new line takes the last reference as its default.
                If Len(Trim(KtFlex1.get_TextMatrix(KtFlex1.Row, 3))) = 0 Then
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 3, Trim(TxtRem.Text))
                End If
                If Chkchart.Checked Then GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
            End If
            KtFlex1.Tag = "10"
        Else


        End If
    End Sub

    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        ' On a line with no account code, any column other than 0 jumps back to column 1, so the
        ' code is entered first.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        ' Closes the form at once, without the Escape prompt.
        Me.Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' With the cursor at X 400 and the form's Left at 300, mousex is 100. Moving the cursor to
        ' 450 then puts Left at 350.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    Private Sub LblCabank_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub NumUpdown_ValueChanged(sender As Object, e As EventArgs) Handles NumUpdown.ValueChanged
        ' A value above LastVou is set back to LastVou. That raises this event again, and the else
        ' branch loads that voucher. With LastVou 120, spinning to 121 loads voucher 120.
        If Convert.ToDouble(NumUpdown.Value) > LastVou Then
            NumUpdown.Value = LastVou
        Else
            Txtvou.Text = NumUpdown.Value
            ' Passing Nothing means a refused number throws when setting e.Cancel, and the Try in
            ' Txtvou_Validating absorbs the error.
            Txtvou_Validating(Me, Nothing)
        End If
    End Sub

End Class
End Namespace
