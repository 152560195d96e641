Imports System.ComponentModel
Imports DevExpress.XtraEditors

Namespace allaNia
''' <summary>
''' The branch journal's missing piece (after its twins BRJVMDRXgrid, BRRctvouAdvXgrid and Journalvoucher): Load,
''' the voucher number, date and branch checks, the line grid's table and layout, loading a
''' journal into the grid and saving it. Each line is debit or credit; a journal is saved as type MJ.
''' </summary>
Partial Public Class BrJVXgrid
    Inherits System.Windows.Forms.Form

    Private Sub BrJVXgrid_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Automatic validation is switched off first, so the Validating handlers, which cancel on a
    ''' blank or unknown value, cannot keep the form open.
    ''' </summary>
    Private Sub BrJVXgrid_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BrJVXgrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter is left alone on buttons, grids, DevExpress editor boxes and GridControl2,
                ' so they keep their own Enter handling. The grid's own Enter is handled in
                ' GridView2_KeyDown.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl2" Then
                    Return
                End If
                ' On every other control, Enter is turned into Tab so the header fields are filled
                ' in order.
                SendKeys.Send("{tab}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BrJVXgrid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            ' Saving is allowed only when m_mjvRight is set, and ClearAll applies the same rule
            ' again for each new voucher.
            CmdSave.Enabled = m_mjvRight
            ' The service URL is set before the branch lookups below, because every master lookup
            ' on this form goes through DbService1.
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True : TxtBc.Visible = True : LblBr.Visible = True
                ' Len returns a number, so any non-blank m_BranchCode counts as true. That branch
                ' is then fixed: it is read-only, its name is shown, and it is skipped in the tab
                ' order.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True : TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1) : LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                ' A user with a home branch cannot change the branch box at all.
                If Len(Trim(m_UserBranch)) Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' The validating handler is called directly with no event arguments. When the starting
            ' branch exists, this fills LblBc and the Brid in TxtBc.Tag that SaveData later reads.
            TxtBc_Validating(Me, Nothing)
            ' The grid starts with an empty line table, bound and laid out by ClearFlex.
            ClearColgrid() : ClearFlex()
        Catch : End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            ' F3 opens the branch search. The chosen code is written back into TxtBc.
            If e.KeyCode = Keys.F3 Then m_SrchBranch(TxtBc, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            ' Validation is skipped when focus has moved to Exit or Close, so the form can still
            ' be left with a blank or invalid branch.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then e.Cancel = True : Exit Sub
            ' The branch id is kept in the Tag and later becomes RctData.Brid when saving.
            LblBc.Text = Brdata.Brnm : TxtBc.Tag = Brdata.Brid
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Totals are recalculated first, so the comparisons below use the grid's current
            ' amounts.
            Call Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' A new voucher with a zero total and no account on its first row counts as empty.
            ' Focus goes back to the voucher number and nothing is saved.
            If Not Editing And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus() : Exit Sub
            End If
            ' As in Journalvoucher, a journal whose debits and credits differ is not saved.
            If Val(LblTotal.Text) <> Val(LblDrTotal.Text) Then
                MessageBox.Show("Debit/Credit Not tallied ! Cannot Save") : Exit Sub
            End If
            ' When m_Backdays is non-zero, only the last m_Backdays days up to m_Date are allowed.
            ' For example, with m_Backdays 3 and m_Date the 10th, dates from the 8th to the 10th
            ' pass. The yyyyMMdd strings compare in date order.
            If Not (m_Backdays = 0) AndAlso (Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd")) Then
                MsgBox("Date out of range") : Exit Sub
            End If
            ' Lines without an account code are skipped, just as SaveData skips them, but every
            ' line that has one needs a branch.
            For Ro As Integer = 0 To GridView2.DataRowCount - 1
                If ((Trim(RnullS(GridView2.GetRowCellValue(Ro, "AcCode"))) <> "")) Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(Ro, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(Ro, "Sn"))) : Exit Sub
                    End If
                End If
            Next Ro
            ' Save stays disabled while saving. It is re-enabled if SaveData returns False or
            ' throws.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = True : Exit Sub
            ' ClearAll loads the next voucher number from the server for the next entry.
            ClearAll() : Txtvou.Focus()
        Catch : CmdSave.Enabled = True : End Try
    End Sub

    ''' <summary>
    ''' Each grid line with an account code becomes a row of an XML detail table. That XML is sent
    ''' with the header fields to AddMJV, and the result of AddMJV is returned as the success flag.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim StringWriter As New IO.StringWriter
            Dim Det As New DataTable
            Det.Columns.Add(New DataColumn("le_sn", GetType(String)))
            Det.Columns.Add(New DataColumn("le_cod", GetType(String)))
            Det.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            Det.Columns.Add(New DataColumn("le_bc", GetType(String)))
            Det.Columns.Add(New DataColumn("le_rn", GetType(String)))
            Det.Columns.Add(New DataColumn("le_dramt", GetType(String)))
            Det.Columns.Add(New DataColumn("le_cramt", GetType(String)))
            Det.Columns.Add(New DataColumn("le_rem", GetType(String)))
            Det.Columns.Add(New DataColumn("le_cdt", GetType(String)))
            Det.Columns.Add(New DataColumn("le_flg", GetType(String)))
            Det.Columns.Add(New DataColumn("le_pc", GetType(String)))
            Det.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            Det.Columns.Add(New DataColumn("le_rc", GetType(String)))
            Det.Columns.Add(New DataColumn("le_acid", GetType(String)))
            Det.Columns.Add(New DataColumn("le_prid", GetType(String)))
            Det.Columns.Add(New DataColumn("le_brid", GetType(String)))
            ' le_sn is the grid position plus one, as the bill panel numbers its lines.
            For Ro As Integer = 0 To GridView2.DataRowCount - 1
                If Len(Trim(RnullS(GridView2.GetRowCellValue(Ro, "AcCode")))) Then
                    ' Values are added by position, in the column order declared above. Account
                    ' and branch codes are uppercased. A missing ClDate falls back to the voucher
                    ' date.
                    Det.Rows.Add(Ro + 1, UCase(RnullS(GridView2.GetRowCellValue(Ro, "AcCode"))), RnullS(GridView2.GetRowCellValue(Ro, "Description")), UCase(RnullS(GridView2.GetRowCellValue(Ro, "Branch"))), RnullS(GridView2.GetRowCellValue(Ro, "RefNo")),
                                 rnull(GridView2.GetRowCellValue(Ro, "DrAmount")), rnull(GridView2.GetRowCellValue(Ro, "CrAmount")), RnullS(GridView2.GetRowCellValue(Ro, "Remark")),
                                 IIf(IsDBNull(GridView2.GetRowCellValue(Ro, "ClDate")), Format(dtpdt.Value, "yyyy-MM-dd"), Format(Rnulld(GridView2.GetRowCellValue(Ro, "ClDate")), "yyyy-MM-dd")), RnullS(GridView2.GetRowCellValue(Ro, "Flg")),
                                 RnullS(GridView2.GetRowCellValue(Ro, "PCentre")), RnullS(GridView2.GetRowCellValue(Ro, "Untyp")), RnullS(GridView2.GetRowCellValue(Ro, "Rc")),
                                 rnull(GridView2.GetRowCellValue(Ro, "Acid")), rnull(GridView2.GetRowCellValue(Ro, "Prid")), rnull(GridView2.GetRowCellValue(Ro, "Brid")))
                End If
            Next
            ' The table name becomes the element name of each row in the XML, so it must stay
            ' "Table".
            Det.TableName = "Table"
            Det.WriteXml(StringWriter)

            ' editdata is 1 when GetMJV found the voucher, which makes this save an edit, and 0
            ' when the voucher is new.
            RctData.editdata = IIf(RctData.VouExists, 1, 0)
            RctData.Brcod = UCase(Trim(TxtBc.Text))
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            ' Val turns a blank or non-numeric voucher number into 0.
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = StringWriter.ToString
            Return RctDataFn.AddMJV(RctData, RctData.Det, DbService1)
        Catch
            ' The error is shown and then rethrown, so CmdSave_Click's Catch re-enables the Save
            ' button.
            MsgBox(Err.Description)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Copies a loaded journal onto the form. The header is filled only when editing. The grid is
    ''' always rebuilt from EditDt, whose le_ columns map to SpDt's columns by position and whose
    ''' pr_nm becomes Name.
    ''' </summary>
    Public Sub scatter()
        Try
            If Editing Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                ' Re-validating looks the branch up again, which refreshes its name and its Brid
                ' in the Tag.
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry window can still be viewed, but it cannot be
                ' saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ' ClearFlex replaces SpDt and rebinds the grid before the rows are added, so no lines
            ' from the previous voucher remain.
            ClearFlex()
            For Each DR As DataRow In EditDt.Rows
                SpDt.Rows.Add(rnull(DR("le_sn")), RnullS(DR("le_cod")), RnullS(DR("ac_nm")), RnullS(DR("le_bc")), RnullS(DR("le_rn")), rnull(DR("le_dramt")), rnull(DR("le_cramt")),
                              RnullS(DR("le_rem")), Rnulld(DR("le_cdt")), RnullS(DR("le_flg")), RnullS(DR("le_pc")), RnullS(DR("pr_nm")), RnullS(DR("ac_untyp")), RnullS(DR("le_rc")),
                              rnull(DR("le_acid")), rnull(DR("le_prid")), rnull(DR("le_brid")))
            Next
            ' Totals are recalculated from the loaded lines.
            Calc_Total()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>The line table; Get_OutPAYBills adds its rows by position in this column order.</summary>
    Private Sub ClearFlex()
        ' A fresh table is created each time. The grid is rebound to it in Gridview, so the layout
        ' settings are applied again.
        SpDt = New DataTable
        SpDt.Columns.Add(New DataColumn("Sn", GetType(Integer)))
        SpDt.Columns.Add(New DataColumn("AcCode", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Description", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Branch", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        SpDt.Columns.Add(New DataColumn("DrAmount", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("CrAmount", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("Remark", GetType(String)))
        SpDt.Columns.Add(New DataColumn("ClDate", GetType(Date)))
        SpDt.Columns.Add(New DataColumn("Flg", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PCentre", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Name", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Untyp", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Rc", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Acid", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("Prid", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("Brid", GetType(Double)))
        Calc_Total()
        Gridview()
    End Sub

    ''' <summary>
    ''' Binds SpDt to GridView2 and sets up the columns. It expects every column name used here to
    ''' exist in SpDt, and any missing one ends the setup early through the empty Catch.
    ''' </summary>
    Private Sub Gridview()
        Try
            GridControl2.MainView = GridView2
            GridControl2.DataSource = SpDt
            ' The internal columns are hidden and kept out of the customization form, so users
            ' cannot bring them back.
            For Each Hidden As String In New String() {"Untyp", "Rc", "Acid", "Prid", "Brid", "ClDate", "Flg"}
                GridView2.Columns(Hidden).OptionsColumn.ShowInCustomizationForm = False
                GridView2.Columns(Hidden).Visible = False
            Next
            ' Profit-centre code and name are shown only when profit centres are enabled.
            If m_Sysc.Profitcentre = False Then
                GridView2.Columns("PCentre").Visible = False
                GridView2.Columns("Name").Visible = False
            End If
            GridView2.OptionsView.ColumnAutoWidth = True
            GridView2.Columns("Description").OptionsColumn.AllowEdit = False
            GridView2.Columns("Description").OptionsColumn.AllowFocus = False
            GridView2.Columns("Sn").OptionsColumn.AllowEdit = False
            GridView2.Columns("Sn").OptionsColumn.AllowFocus = False
            GridView2.Columns("Sn").Caption = "SlNo"
            GridView2.Columns("Name").OptionsColumn.AllowEdit = False
            GridView2.Columns("Name").OptionsColumn.AllowFocus = False
            For Each Amt As String In New String() {"DrAmount", "CrAmount"}
                GridView2.Columns(Amt).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Str returns a leading space for positive numbers, which Trim removes. For
                ' example, m_IDecpos 2 gives "N2", two decimal places.
                GridView2.Columns(Amt).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView2.Columns(Amt).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView2.Columns(Amt).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            Next
            ' Sorting and filtering are turned off because rows are identified by position: le_sn
            ' is saved as the grid position plus one.
            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowFilter = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new voucher and loads the next voucher number from the server.
    ''' </summary>
    Public Sub ClearAll()
        Try
            CmdSave.Enabled = m_mjvRight
            TxtNar.Text = ""
            Txtvou.Text = RctDataFn.Get_MVou(DbService1)
            ' Clearing VouExists makes the next save a new voucher (editdata 0) unless a voucher
            ' is loaded again.
            RctData.VouExists = False
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Each time the voucher box gets focus, the form is reset. LastVou then caps the numbers that
    ''' can be entered.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            ' A pending m_Gvouno opens that voucher. It is used only once because it is reset to
            ' 0, and the Tab moves focus on, which runs Txtvou_Validating to load the voucher.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub

    Private Sub Txtvou_Validating(sender As Object, e As CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then e.Cancel = True : Exit Sub
            ' No number above LastVou is accepted. For example, with LastVou 12, typing 15 keeps
            ' focus in the box.
            If Val(Txtvou.Text) > LastVou Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            ' GetMJV fills RctData with the header and EditDt with the lines. RctData.VouExists
            ' tells an existing voucher from a new number.
            RctDataFn.GetMJV(Val(Txtvou.Text), RctData, EditDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
                CmdSave.Enabled = m_mjvRight
            Else
                ' A user fixed to one branch cannot open another branch's voucher.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' When m_Editvoucher is 0, existing vouchers can be viewed but not saved.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_mjvRight
                End If
            End If
            ' This also runs for a new number, where Editing is False and only the grid is rebuilt
            ' from EditDt.
            scatter()
        Catch
        End Try
    End Sub

    Private Sub dtpdt_Validating(sender As Object, e As CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' The date must first lie within the accounting year, then within the entry window,
            ' and then within the same back-days window that CmdSave_Click checks.
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then e.Cancel = True : Exit Sub
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then e.Cancel = True : Exit Sub
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") _
                    Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub
End Class
End Namespace
