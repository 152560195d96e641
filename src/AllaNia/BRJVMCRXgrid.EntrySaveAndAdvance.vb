' Runs a credit journal voucher form with a header account and branch, a DevExpress grid of credit
' lines (SpDt bound to GridView2), and side panels (ColGrid, DgvAdv, DgvOut) for setting bill and
' advance adjustments against a line. Txtvou's GotFocus and Validating either start the next
' voucher number or load an existing voucher through RctDataFn into RctData and EditDt, and
' scatter copies that into the controls and the grid. CmdSave and CmdPrint run the same checks,
' then SaveData writes the grid lines to XML and passes RctData to AddMJVCREDITVou. SpDt is
' shared: ClearFlex rebuilds it with the grid's column names and binds it, while SaveData replaces
' it with a table of le_* columns used only for the XML. Calc_Total copies the grid's credit total
' into LblTotal, which the save, print and SaveData steps read back.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel

Namespace allaNia
Partial Public Class BRJVMCRXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F3 opens the account search for TxtCode; any exception from the search is swallowed so the
    ''' key press does nothing.
    ''' </summary>
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.F3 Then m_SrchAcmas(TxtCode, "")
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Moving to CmdExit or BtnHeaderClose skips every check so the form can be left with a bad
    ''' code. A blank or unknown code cancels, which keeps focus in the box. On success the account
    ''' id goes into TxtCode.Tag, and SaveData reads it back as RctData.Acid.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Not Acdata.AcExists Then e.Cancel = True : Exit Sub
            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid
            If ChkBalanc.Checked Then
                ' The balance is looked up for this code, the voucher date and the branch text, so
                ' it changes with both fields. Its absolute value is shown with " Cr" when
                ' negative and " Dr" otherwise, so a balance of -1500 shows 1500 followed by Cr.
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "<service-user>", "<service-password>")
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch ex As Exception
            ' Load and scatter call this handler with e as Nothing. A failed lookup then throws on
            ' e.Cancel and ends here, so e is tested before use.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            ' F3 opens the branch search for TxtBc; exceptions are swallowed.
            If e.KeyCode = Windows.Forms.Keys.F3 Then m_SrchBranch(TxtBc, "")
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Follows the same rules as TxtCode_Validating. The branch id stored in TxtBc.Tag becomes
    ''' RctData.Brid in SaveData and is passed to Get_Bills by BtnAdvsave.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm : TxtBc.Tag = Brdata.Brid
        Catch ex As Exception
            If e IsNot Nothing Then e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' The collection and outstanding panels are brought in front of the main grid, and Save
    ''' follows the credit journal right. When branch accounting is on, a session branch code (set
    ''' at login only for a user tied to a branch) fixes the branch box to that code. Without branch
    ''' accounting the default branch is used.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            CmdSave.Enabled = m_MJvCrRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = "" : TxtCode.Text = "" : LblCabank.Text = ""
            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True : TxtBc.Visible = True : LblBr.Visible = True
                ' Len is used here as a Boolean: any non-zero length counts as True.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True : TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1) : LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Run directly with e as Nothing to fill LblBc and TxtBc.Tag for the branch now in the
            ' box.
            TxtBc_Validating(Me, Nothing)
            ' ClearFlex creates and binds the empty line table, so the grid has its columns before
            ' any voucher is loaded.
            ClearColgrid() : ClearFlex()
        Catch : End Try
    End Sub

    ''' <summary>
    ''' The total is recalculated first because the empty-voucher check below reads LblTotal.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Call Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' A new voucher with a zero total and no account on its first line has nothing to
            ' save, so focus returns to the voucher number without a message.
            If Not Editing And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus() : Exit Sub
            End If
            ' When m_Backdays is non-zero, the date must fall in the m_Backdays days that end on
            ' m_Date. With 3 back days and m_Date on the 10th, the earliest date is the 10th minus
            ' 2, so the 8th, 9th and 10th pass. The fixed-width yyyyMMdd strings compare in the
            ' same order as the dates.
            If Not (m_Backdays = 0) AndAlso (Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd")) Then
                MsgBox("Date out of range") : Exit Sub
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            ' Every line that has an account code must also have a branch. The message names the
            ' line by its Sn value.
            For Ro As Integer = 0 To GridView2.DataRowCount - 1
                If ((Trim(RnullS(GridView2.GetRowCellValue(Ro, "AcCode"))) <> "")) Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(Ro, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(Ro, "Sn"))) : Exit Sub
                    End If
                End If
            Next Ro
            ' Save is disabled while saving so a second click cannot post the voucher twice. It is
            ' enabled again on failure or exception.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MJvCrRight : Exit Sub
            ' After a successful save the form clears and takes the next voucher number.
            ClearAll() : Txtvou.Focus()
        Catch
            CmdSave.Enabled = m_MJvCrRight
        End Try
    End Sub

    ''' <summary>
    ''' Returns the service's result. Each exit without a Return yields False, so callers treat it
    ''' as a failed save. The new SpDt holds only the XML columns. GridView2 stays bound to the
    ''' earlier table, so the reads below still see the entered lines.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try

            Dim StringWriter As New IO.StringWriter
            Dim tmpDt As New DataTable
            Dim strwr As New IO.StringWriter

            SpDt = New DataTable
            SpDt.Clear()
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
            ' Lines with a blank account are skipped, but le_sn is the grid position plus one.
            ' With rows 0 and 2 filled, the lines go out as 1 and 3.
            For Ro As Integer = 0 To GridView2.DataRowCount - 1
                If Len(Trim(RnullS(GridView2.GetRowCellValue(Ro, "AcCode")))) <> 0 Then
                    ' A line with no clearing date takes the voucher date. The header cheque
                    ' number and cheque date are copied onto every line.
                    SpDt.Rows.Add((Ro + 1), UCase(RnullS(GridView2.GetRowCellValue(Ro, "AcCode"))), RnullS(GridView2.GetRowCellValue(Ro, "Description")), UCase(RnullS(GridView2.GetRowCellValue(Ro, "Branch"))), RnullS(GridView2.GetRowCellValue(Ro, "RefNo")), rnull(GridView2.GetRowCellValue(Ro, "CrAmount")),
                                  RnullS(GridView2.GetRowCellValue(Ro, "Remark")), IIf(IsDBNull(GridView2.GetRowCellValue(Ro, "ClDate")), Format(dtpdt.Value, "yyyy-MM-dd"), Format(Rnulld(GridView2.GetRowCellValue(Ro, "ClDate")), "yyyy-MM-dd")), RnullS(GridView2.GetRowCellValue(Ro, "Flg")), RnullS(GridView2.GetRowCellValue(Ro, "PCentre")), RnullS(GridView2.GetRowCellValue(Ro, "Name")), RnullS(GridView2.GetRowCellValue(Ro, "Untyp")), RnullS(GridView2.GetRowCellValue(Ro, "Rc")),
                                  rnull(GridView2.GetRowCellValue(Ro, "Acid")), rnull(GridView2.GetRowCellValue(Ro, "Prid")), rnull(GridView2.GetRowCellValue(Ro, "Brid")), Trim(TxtChn.Text), Format(DtpChdt.Value, "yyyy-MM-dd"))
                End If
            Next Ro
            ' The table name sets the element name of each row in the XML.
            SpDt.TableName = "Table"
            SpDt.WriteXml(StringWriter)
            Dim Sw As New IO.StringWriter
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Function
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Function
            Call Calc_Total()

            ' The header amount is the grid total just written to LblTotal, and the account id
            ' comes from TxtCode.Tag.
            RctData.Accod = UCase(Trim(TxtCode.Text)) : RctData.Acid = Val(TxtCode.Tag) : RctData.LeAmt = Val(LblTotal.Text) : RctData.Remark = Trim(TxtRem.Text)

            ' VouExists comes from the last GetMJVCREDITVou in Txtvou_Validating. An existing
            ' voucher is sent as an update. A new voucher gets the voucher date as its clearing
            ' date and a blank flag.
            If RctData.VouExists Then
                RctData.editdata = 1 '1=Update
            Else
                RctData.editdata = 0 : RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd") : RctData.Leflg = ""
            End If

            RctData.Brcod = UCase(Trim(TxtBc.Text)) : RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            ' The reference, the contra account code and its id are taken from the first grid line
            ' only.
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd") : RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(0, "RefNo"))) : RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode"))) : RctData.Opcid = RnullS(GridView2.GetRowCellValue(0, "Acid"))
            RctData.Lechdt = (Format(DtpChdt.Value, "yyyy-MM-dd"))

            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            ' The line XML is set on RctData and also passed as a separate argument.
            RctData.Det = StringWriter.ToString

            Return RctDataFn.AddMJVCREDITVou(RctData, RctData.Det, DbService1)

        Catch ex As Exception
            ' The message is shown and the exception is rethrown. CmdSave's Catch then restores
            ' Save, and BtnPrint's Catch shows the message a second time.
            MsgBox(Err.Description)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Copies the voucher loaded by GetMJVCREDITVou into the form. Header fields are filled only
    ''' when Editing, but the grid is always rebuilt from EditDt, so a new number shows whatever
    ''' lines the service returned.
    ''' </summary>
    Public Sub scatter()
        Try
            If Editing Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                DtpChdt.Value = RctData.Lechdt
                ' These calls refresh the names and the Tag ids from the masters, so SaveData
                ' saves the current ids rather than the stored ones.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                ' The date is set after the lookups. A voucher dated outside the entry window can
                ' be viewed but not saved.
                dtpdt.Value = RctData.Ledt
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If

            End If
            ' ClearFlex gives SpDt its grid columns again. Each EditDt row is added by position
            ' with 16 values, so ChequeNo and ChequeDate stay empty; the cheque is shown in TxtChn
            ' and DtpChdt.
            ClearFlex()
            Dim DR As DataRow
            For Each DR In EditDt.Rows
                SpDt.Rows.Add(
                   rnull(DR("le_sn")),
                   RnullS(DR("le_cod")),
                   RnullS(DR("ac_nm")),
                   RnullS(DR("le_bc")),
                   RnullS(DR("le_rn")),
                   rnull(DR("le_amt")),
                   RnullS(DR("le_rem")),
                   Rnulld(DR("le_cdt")),
                   RnullS(DR("le_flg")),
                   RnullS(DR("le_pc")),
                   RnullS(DR("pr_nm")),
                   RnullS(DR("ac_untyp")),
                   RnullS(DR("le_rc")),
                   rnull(DR("le_acid")),
                   rnull(DR("le_prid")),
                   rnull(DR("le_brid")))
            Next
            ' Refreshes LblTotal from the loaded lines.
            Calc_Total()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Sums adjamt over ColGrid, ticks Sel on each row with a non-zero adjustment and clears it on
    ''' the others. LblBal is the collected amount minus the adjusted total: 400 collected with 150
    ''' and 100 adjusted gives 250 adjusted and a balance of 150.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim SlNo As Integer
            Dim ColTotal As Double
            ColTotal = 0
            SlNo = 0
            For Each Row As DataGridViewRow In ColGrid.Rows
                Dim amt As Double
                SlNo = SlNo + 1
                If rnull(Row.Cells("adjamt").Value) <> 0 Then
                    amt = rnull(Row.Cells("adjamt").Value)
                    ColTotal = ColTotal + amt
                End If
                If rnull(Row.Cells("adjamt").Value) <> 0 Then
                    Row.Cells("Sel").Value = True
                Else
                    Row.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(ColTotal, 13, m_IDecpos, True, "")
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Replaces SpDt with an empty table that has the grid's column names, then refreshes the total
    ''' and rebinds the grid through Gridview.
    ''' </summary>
    Private Sub ClearFlex()

        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("Sn", GetType(Integer)))
        SpDt.Columns.Add(New DataColumn("AcCode", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Description", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Branch", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RefNo", GetType(String)))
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
        SpDt.Columns.Add(New DataColumn("ChequeNo", GetType(String)))
        SpDt.Columns.Add(New DataColumn("ChequeDate", GetType(Date)))
        Calc_Total()
        Gridview()
    End Sub
    ''' <summary>
    ''' Binds SpDt to GridView2 and hides the id, flag, cheque and clearing-date columns, including
    ''' from the column chooser. Profit centre columns show only when profit centres are on. Any
    ''' exception is swallowed, so a missing column leaves the setup half done.
    ''' </summary>
    Private Sub Gridview()

        Try

            GridControl2.MainView = GridView2
            GridControl2.DataSource = SpDt
            GridView2.Columns("Untyp").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Untyp").Visible = False
            GridView2.Columns("Rc").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Rc").Visible = False
            GridView2.Columns("Acid").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Acid").Visible = False
            GridView2.Columns("Prid").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Prid").Visible = False
            GridView2.Columns("Brid").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Brid").Visible = False

            GridView2.Columns("ChequeNo").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("ChequeNo").Visible = False
            GridView2.Columns("ChequeDate").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("ChequeDate").Visible = False
            GridView2.Columns("ClDate").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("ClDate").Visible = False
            GridView2.Columns("Flg").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Flg").Visible = False

            If m_Sysc.Profitcentre = False Then
                GridView2.Columns("PCentre").OptionsColumn.ShowInCustomizationForm = False
                GridView2.Columns("PCentre").Visible = False
                GridView2.Columns("Name").OptionsColumn.ShowInCustomizationForm = False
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
            GridView2.Columns("Sn").Width = 5
            GridView2.Columns("AcCode").Width = 30
            GridView2.Columns("Branch").Width = 20
            GridView2.Columns("RefNo").Width = 45
            GridView2.Columns("CrAmount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView2.Columns("CrAmount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView2.Columns("CrAmount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            ' With m_IDecpos of 2 this builds "N2", and the summaries below use "{0:n2}".
            GridView2.Columns("CrAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView2.Columns("CrAmount").Width = 40
            Dim AmtCol As DevExpress.XtraGrid.Columns.GridColumn = GridView2.Columns("CrAmount")
            GridView2.GroupSummary.Clear()
            Dim item1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
            item1.FieldName = "CrAmount"
            item1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            item1.ShowInGroupColumnFooter = AmtCol
            item1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            ' The group summary and column footer both total CrAmount at the same precision.
            GridView2.GroupSummary.Add(item1)
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            ' Sorting and filtering are turned off.
            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowFilter = False
            GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Adds CrAmount for each line that has an account code and writes the total to LblTotal. Lines
    ''' of 100 and 250.5 plus a blank line give 350.5. Errors are swallowed, which leaves the
    ''' earlier total in place.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim Amt As Double
            Dim Tot As Double
            Dim ctr As Long
            Tot = 0
            For ctr = 0 To GridView2.DataRowCount
                If Trim(RnullS(GridView2.GetRowCellValue(ctr, "AcCode"))) <> "" Then
                    Amt = rnull(GridView2.GetRowCellValue(ctr, "CrAmount"))
                    Tot = Tot + Amt
                End If
            Next ctr
            LblTotal.Text = TransformN(Tot, 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets the header text, asks the service for the next credit journal number and rebuilds the
    ''' empty grid. Save follows the right again, because an existing voucher may have disabled it.
    ''' </summary>
    Public Sub ClearAll()

        Try
            ' A new voucher can be saved only with the credit journal right.
            CmdSave.Enabled = m_MJvCrRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtChn.Text = ""
            Txtvou.Text = RctDataFn.Get_MJVouCREDIT(DbService1)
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
    ''' Each time the number box gets focus the form is cleared, so returning to it drops unsaved
    ''' lines. LastVou holds the next free number, which Validating treats as the upper limit.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = 1
            End If
            LastVou = Val(Txtvou.Text)
            ' A voucher number left in m_Gvouno is opened once: it is cleared so it is not reused,
            ' and TAB moves focus on, which runs Validating to load that voucher.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Accepts only existing numbers or the next free one, because anything above LastVou cancels.
    ''' A zero is turned into 1 before lookup.
    ''' </summary>
    Private Sub Txtvou_Validating(sender As Object, e As CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = "1"
            End If

            ' Fills RctData and EditDt; VouExists tells a new voucher from an existing one.
            RctDataFn.GetMJVCREDITVou(Val(Txtvou.Text), RctData, EditDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
            Else
                ' A user tied to a branch cannot open another branch's voucher; focus stays on the
                ' number.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                Editing = True
                ' When m_Editvoucher is zero, existing vouchers stay read-only. Otherwise saving
                ' follows m_MJvCrRight, the right of this voucher.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MJvCrRight
                End If
            End If

            ' Runs for both new and existing vouchers so the grid matches EditDt.
            scatter()

        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' The date must fall inside the accounting year, then inside the entry window, and then inside
    ''' the back-days window. Only the back-days check shows a message; the other two just keep
    ''' focus.
    ''' </summary>
    Private Sub dtpdt_Validating(sender As Object, e As CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If

            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If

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

    ''' <summary>
    ''' Recalculates the adjusted total and Sel ticks after each cell edit.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' When ColGrid.Tag is "Y", this handler and the other ColGrid handlers do nothing. For columns
    ''' 3 and 4, the new value plus the other column must not exceed column 2 rounded to m_IDecpos,
    ''' in absolute terms. With 500 in column 2 and 100 in column 4, entering 450 in column 3 gives
    ''' 550 and is refused. A zero sum always passes.
    ''' </summary>
    Private Sub ColGrid_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                If ((Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos))) <
                (Math.Abs(rnull(e.FormattedValue))) + (Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)))) And
                ((Math.Abs(rnull(e.FormattedValue))) + (Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value))) <> 0) Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If ((Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos))) <
                (Math.Abs(rnull(e.FormattedValue))) + (Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)))) And
                ((Math.Abs(rnull(e.FormattedValue))) + (Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value))) <> 0) Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Space on column 8 toggles the row: a ticked row's adjustment becomes 0, and an unticked row
    ''' takes the full BillAmt. F12 on column 3 copies column 2 into it. Escape sets Esc and, when
    ''' CheckColtotal passes, closes the panel and returns to the main grid.
    ''' </summary>
    Private Sub ColGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                Esc = True
                If CheckColtotal() Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    GridView2.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub
    Private Function CheckColtotal() As Boolean
        Try
            ' A negative balance means more was adjusted than collected, so the focused voucher
            ' line's CrAmount is raised to the adjusted total. With 400 collected and 450 adjusted
            ' it becomes 450. Returns False only on an exception, which keeps focus in ColGrid.
            If Val(LblBal.Text) < 0 Then
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), Val(LblAdj.Text))
                Return True
            End If
            Return True
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Runs on Escape or when focus has left ColGrid. After CheckColtotal, Fill_BillBack gets the
    ''' line number from Lblslno.Text, the key in Lblslno.Tag and the ids in LblCabank.Tag and
    ''' TxtNar.Tag, and the panel closes.
    ''' </summary>
    Private Sub ColGrid_LostFocus(sender As Object, e As EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            If Esc = True Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() Then
                    Fill_BillBack(CInt(Val(Lblslno.Text)), Trim(Lblslno.Tag), Val(LblCabank.Tag), Val(TxtNar.Tag))
                    FraCol.Visible = False
                    Framain.Enabled = True
                    Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Recalculates before the row change, so the totals include the row being left.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then
            Exit Sub
        End If
        Calc_Coltotal()
    End Sub


    ''' <summary>
    ''' Runs the same checks as CmdSave. The voucher is saved only while Save is enabled, so a
    ''' read-only voucher prints as stored and a failed save stops the print.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdPrint.Click
        Try
            If (Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0) Then
                Txtvou.Focus()
                Exit Sub
            End If
            If (m_Backdays <> 0) Then
                If (Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd")) Or (Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd")) Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            'Check Account code
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If
            'Check Branch code
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If

            For lnRow As Long = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(lnRow, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(lnRow, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(lnRow, "Sn")))
                        Exit Sub
                    End If
                End If
            Next
            Calc_Total()
            If CmdSave.Enabled = True Then
                If Not SaveData() Then Exit Sub
            End If
            Dim Printpre As New Rpt_Viewer
            Dim rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim dt2 As New DataTable
            Dim Repdt As New DataTable
            ' The report is read back by the voucher number in Txtvou with type "JX", so it shows
            ' what was saved.
            dt2 = RctDataFn.GetRPTMRVVou(Val(Txtvou.Text), "JX", DbService1)
            ' The report file is loaded from the Reports folder under the program's start folder.
            ' The firm, payment mode and cheque fields are passed as parameters, and the cheque
            ' date stays blank when there is no cheque number.
            rptdoc.Load(Application.StartupPath & "\Reports\MJVVOUCR.RPT")
            rptdoc.SetDataSource(dt2)
            rptdoc.SetParameterValue("FIRM", m_sFirm) 'Firm NAME
            rptdoc.SetParameterValue("ADD", m_sFirmAdd) 'Firm ADD
            rptdoc.SetParameterValue("Mode", LblCabank.Text)
            rptdoc.SetParameterValue("Chequeno", TxtChn.Text)
            rptdoc.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))

            Printpre.CrptV.ReportSource = rptdoc
            Printpre.Show()
            ' After the preview opens, the form clears and moves to the next voucher number.
            ClearAll()
            Txtvou.Focus()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the advance panel for the current ColGrid bill. Its open amount is billamt minus
    ''' adjamt minus disamt: 1000 minus 300 minus 50 gives 650. The bill date goes into
    ''' LblBillamt.Tag.
    ''' </summary>
    Private Sub BtnAdv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdv.Click
        Dim dt As New DataTable, AdvDt As New DataTable, dc As DataColumn
        Dim Ds As DataSet, UnadjXml As String, TotBAmt As Double
        FraCol.Enabled = False
        TotBAmt = 0
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos)
        LblBillamt.Tag = Format(CDate(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value))), "yyyy-MM-dd")
        DbService1.Url = m_URL
        ' Unadjusted entries are fetched from a fixed start date up to the voucher date, for the
        ' branch and the key in Lblslno.Tag.
        UnadjXml = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "SERVICE_USER", "SERVICE_PASSWORD")
        Ds = XMLToDataSet(UnadjXml, "")
        dt = New DataTable
        dt.Columns.Add(New DataColumn("Date", GetType(String)))
        dt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        dt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        dt.Columns.Add(New DataColumn("Amount", GetType(String)))
        dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        dt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        dt.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        dt.Columns.Add(New DataColumn("lesn", GetType(String)))
        AdvDt = Ds.Tables(0)
        Dim vr As DataRow, s As String
        For Each vr In AdvDt.Rows
            TotBAmt = TotBAmt + rnull(vr("co_amt"))
            s = RnullS(vr("co_vtyp"))
            ' Type codes 01 to 07 become two-letter prefixes for the VouNo column; any other code
            ' is shown unchanged.
            Select Case RnullS(vr("co_vtyp"))
                Case "01"
                    s = "Rv"
                Case "02"
                    s = "Sv"
                Case "03"
                    s = "Pv"
                Case "04"
                    s = "Pu"
                Case "05"
                    s = "Jv"
                Case "06"
                    s = "Pr"
                Case "07"
                    s = "Sr"
            End Select
            ' The date uses the first ten characters of co_dt. Adjamt starts at 0, and the raw
            ' type and number are kept in hidden columns.
            dt.Rows.Add(Format(CDate(Mid(RnullS(vr("co_dt")), 1, 10)), "yyyy/MM/dd"), s & " " & RnullS(vr("co_vn")), RnullS(vr("le_rn")), TransformN(rnull(vr("co_amt")), 13, m_IDecpos), RnullS(vr("co_vtyp")), RnullS(vr("co_vn")), 0, rnull(vr("le_sn")))
        Next
        ' Sel is added after the rows, so every row gets its default of False.
        Dim DC1 As DataColumn
        DC1 = New DataColumn("Sel")
        DC1.DataType = System.Type.GetType("System.Boolean")
        DC1.DefaultValue = False
        dt.Columns.Add(DC1)
        DgvAdv.DataSource = dt
        DgvAdv.EnableHeadersVisualStyles = False
        DgvAdv.ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
        DgvAdv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvAdv.Columns
            .Item("s_VOU").Visible = False
            .Item("S_VTYP").Visible = False
            .Item("adjamt").Visible = False
            .Item("lesn").Visible = False
            .Item("sel").Width = 40
        End With

        ' The grid is read-only, so rows are picked by clicking, which toggles Sel in
        ' DgvAdv_MouseClick.
        DgvAdv.ReadOnly = True
        FraAdv.Visible = True
        Calc_Advtotal()
    End Sub

    ''' <summary>
    ''' Follows the same rules as Calc_Coltotal but for DgvOut: sums adjamt, sets Select on rows
    ''' with a non-zero adjustment, and shows the total in LblColTot2.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Dim Row As Integer, value1 As Double, Tot As Double
        Dim dg As DataGridView
        Try
            dg = DgvOut
            value1 = 0
            Tot = 0
            For Each dr As DataGridViewRow In dg.Rows
                Row = Row + 1
                If rnull(dr.Cells("adjamt").Value) <> 0 Then
                    value1 = rnull(dr.Cells("adjamt").Value)
                    Tot = Tot + value1
                End If
                If rnull(dr.Cells("adjamt").Value) <> 0 Then
                    dr.Cells("Select").Value = True
                Else
                    dr.Cells("Select").Value = False
                End If
            Next
            LblColTot2.Text = TransformN(Tot, 13, m_IDecpos)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Works through the rows in order. Each selected row takes its amount, capped at the bill
    ''' balance still open, and that balance shrinks as it goes. With 650 open and selected rows of
    ''' 400 and 500, the rows adjust 400 and then 250, leaving 0. Unselected rows are set to 0.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Dim Row As Integer, value1 As Double, Tot As Double
        Dim dg As DataGridView
        Try
            dg = DgvAdv
            value1 = 0
            Row = 0
            Tot = 0
            LblBillbal.Text = LblBillamt.Text
            For Each dr As DataGridViewRow In dg.Rows
                Row = Row + 1
                If dr.Cells("sel").Value = True Then
                    dr.Cells("adjamt").Value = rnull(dr.Cells("amount").Value)
                Else
                    dr.Cells("adjamt").Value = 0
                End If
                value1 = rnull(dr.Cells("adjamt").Value)
                If value1 > 0 Then
                    If value1 > Val(LblBillbal.Text) Then
                        value1 = Val(LblBillbal.Text)
                        dr.Cells("adjamt").Value = value1
                    End If
                End If
                Tot = Tot + value1
                LblBilladjust.Text = TransformN(Tot, 13, m_IDecpos)
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos)
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Closes the advance panel without applying anything and gives control back to the collection
    ''' grid.
    ''' </summary>
    Private Sub BtnAdvExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub

    ''' <summary>
    ''' Closes the advance panel and reloads the bills through Get_Bills for the focused grid line.
    ''' The line number passed is the row handle plus one, so the first line is 1.
    ''' </summary>
    Private Sub BtnAdvsave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdvsave.Click
        Dim writer As New System.IO.StringWriter(), writer1 As New System.IO.StringWriter()
        Dim Dt As New DataTable
        Dt = DgvAdv.DataSource
        Dt.TableName = "Table"
        Dt.WriteXml(writer)
        FraAdv.Visible = False
        FraCol.Enabled = True
        Get_Bills(GridView2.FocusedRowHandle + 1, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub

    ''' <summary>
    ''' A click anywhere toggles Sel on the current row, and the totals are recalculated at once.
    ''' </summary>
    Private Sub DgvAdv_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DgvAdv.MouseClick
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If
        Calc_Advtotal()
    End Sub

    ''' <summary>
    ''' A click on column 11 toggles the row's adjustment between 0 and the full BillAmt, in the
    ''' same way as Space on column 8.
    ''' </summary>
    Private Sub ColGrid_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        If e.ColumnIndex = 11 Then
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub

    Private Sub txtcode_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdDelete.Click

    End Sub

End Class
End Namespace
