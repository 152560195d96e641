' Runs a receipt voucher form. It loads a ledger line's outstanding bills into a pop-up grid,
' copies an edited voucher into an entry grid, and keeps the form's totals. Get_OutBills fills
' RtcOUtdt in two passes from the shared Pbilldt table, first with saved adjustments and then with
' outstanding bills. It merges the two by bill number and date, then styles DgvOut. scatter copies
' RctData into the header controls and EditDt rows into SpDt, which ClearFlex rebuilds and
' Gridview binds to GridView2. Calc_Total and Calc_Coltotal turn grid amounts into the total,
' adjusted and balance labels.
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic
Imports DevExpress.XtraGrid.Columns.GridColumn
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports allaNia.DBService
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Namespace allaNia
Partial Public Class BRRctvouXgrid
    Inherits System.Windows.Forms.Form

    Private Sub Get_OutBills(Slno As Integer, Code As String, Bc As String, Acid As Double, brid As Double)
        Dim OutDt As DataTable = New DataTable()
        Dim Amt As Double
        Dim column As DataColumn
        ClearOutgrid()
        Try
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            ' The first pass fills Pbilldt with rows saved for this voucher number and serial.
            ' Each row's bill amount is hc_amt plus hc_dis, so an amount of 900 with a discount of
            ' 100 shows a bill of 1000, with 900 and 100 in the next two values.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)
            For Each drow As DataRow In Pbilldt.Rows
                ' Rows whose bill number is "OAC" are left out of the bill list.
                If Trim(RnullS(drow("hc_bno"))) <> "OAC" Then
                    ' These values are positional, so their order must follow the column order of
                    ' RtcOUtdt.
                    RtcOUtdt.Rows.Add(RnullS(drow("hc_bno")), Format(drow("hc_bdt"), "dd/MM/yyyy"), rnull(drow("hc_amt")) + rnull(drow("hc_dis")), rnull(drow("hc_amt")), rnull(drow("hc_dis")), RnullS(drow("hc_bc")), rnull(drow("hc_acid")), rnull(drow("hc_brid")), rnull(drow("hc_avn")), RnullS(drow("hc_avtyp")), rnull(drow("hc_asn")))

                End If
            Next
            DgvOut.DataSource = RtcOUtdt
            ' Pbilldt is reused and now holds the outstanding bills for this account code and
            ' branch, replacing the first pass's rows.
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)
            For Each prow As DataRow In Pbilldt.Rows
                ' Only amounts above 0.001 are used. When TTYP is 2, the sign flips, so 500
                ' becomes -500.
                If rnull(prow("AMOUNT")) > 0.001 Then
                    Amt = rnull(prow("AMOUNT"))
                    If rnull(prow("TTYP")) = 2 Then Amt *= -1
                    If (System.Math.Abs(Amt) > 0.001) Then
                        For Each brow As DataGridViewRow In DgvOut.Rows
                            ' Bills are matched on trimmed bill number and on the date as
                            ' dd/MM/yyyy text, the same format used when rows are added. On a
                            ' match, only Billamt is replaced with the current outstanding amount,
                            ' and the jump to Next1 stops the bill from also being appended.
                            If Trim(RnullS(brow.Cells("Billno").Value)) = Trim(RnullS(prow("billno"))) And Trim(RnullS(brow.Cells("Billdt").Value)) = Format(prow("bdate"), "dd/MM/yyyy") Then
                                brow.Cells("Billamt").Value = Amt
                                GoTo Next1
                            End If
                        Next
                        ' An unmatched bill is appended with zero adjustment and zero discount. It
                        ' takes Acid and brid from the method's arguments rather than from the
                        ' query row.
                        RtcOUtdt.Rows.Add(RnullS(prow("billno")), Format(prow("bdate"), "dd/MM/yyyy"), Amt, 0, 0, RnullS(prow("le_bc")), Acid, brid, RnullS(prow("le_vn")), RnullS(prow("vtyp")), rnull(prow("le_sn")))
                    End If
                End If
Next1:
            Next
            Try

                ' The Select column is dropped before it is re-added, so repeated calls end with
                ' one Select column. The empty Catch covers the case where the column does not
                ' exist yet.
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception

            End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            column = New DataColumn("Select")
            column.DataType = Type.[GetType]("System.Boolean")
            column.DefaultValue = False
            RtcOUtdt.Columns.Add(column)
            ' The grid is rebound after the schema change so it generates a grid column for the
            ' new Select field.
            DgvOut.DataSource = RtcOUtdt
            With DgvOut.Columns
                .Item("Billno").Width = 100
                .Item("Billno").HeaderText = "Bill No."
                .Item("Billno").DisplayIndex = 0
                .Item("Billno").ReadOnly = True
                .Item("Billdt").Width = 100
                .Item("Billdt").HeaderText = "Date"
                .Item("Billdt").DisplayIndex = 1
                .Item("Billdt").ReadOnly = True
                .Item("Billamt").Width = 110
                .Item("Billamt").HeaderText = "Amount"
                .Item("Billamt").DisplayIndex = 2
                .Item("Billamt").ReadOnly = True
                .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ' With m_IDecpos set to 2, the format becomes "N2" and 1234.5 shows as 1,234.50.
                ' LTrim removes the leading space that Str puts before a positive number.
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Adjamt").Width = 110
                .Item("Adjamt").HeaderText = "Adj.Amount"
                .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Disamt").Width = 110
                .Item("Disamt").Visible = False
                .Item("Disamt").HeaderText = "Discount"
                .Item("Disamt").DisplayIndex = 4
                .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("bc").Width = 60
                .Item("bc").HeaderText = "Branch"
                .Item("bc").DisplayIndex = 5
                .Item("bc").ReadOnly = True
                .Item("Avno").Visible = False
                .Item("Avtyp").Visible = False
                .Item("Asn").Visible = False
                .Item("Acid").Visible = False
                .Item("brid").Visible = False
                .Item("Select").Width = 60
            End With
            ' The bills panel is shown while the main and save frames are disabled, so the user
            ' works only in the bill grid until those frames are re-enabled.
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()
            ' The three Tab keystrokes are queued through SendKeys after DgvOut takes focus, so
            ' they move focus from the grid's current cell.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fills the form from the loaded voucher. The header part runs only when Editing is set, but
    ''' the entry grid is always rebuilt from EditDt.
    ''' </summary>
    Sub scatter()
        Try
            If Editing Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                TxtRc.Text = RctData.Rc
                DtpChdt.Value = RctData.Lechdt
                ' The validating handlers are called directly with no event args so their lookups
                ' run on the loaded values. The handler for TxtRc runs only when a value is
                ' present.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If Trim(TxtRc.Text) <> "" Then
                    TxtRc_Validating(Me, Nothing)
                End If
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True

                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the accounting entry period cannot be saved from here.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False
            End If
            ' ClearFlex gives a fresh SpDt, so rows from a previous voucher do not carry over.
            ClearFlex()

            For Each drow As DataRow In EditDt.Rows

                ' Sixteen values are supplied for SpDt's eighteen columns, so ChequeNo and
                ' ChequeDate are left empty.
                SpDt.Rows.Add(rnull(drow("le_sn")), RnullS(drow("le_cod")), RnullS(drow("ac_nm")), RnullS(drow("le_bc")), RnullS(drow("le_rn")), rnull(drow("le_amt")), RnullS(drow("le_rem")), Rnulld(drow("le_cdt")), RnullS(drow("le_flg")), RnullS(drow("le_pc")), RnullS(drow("pr_nm")), RnullS(drow("ac_untyp")), RnullS(drow("le_rc")), rnull(drow("le_acid")), rnull(drow("le_prid")), rnull(drow("le_brid")))
            Next
            Calc_Total()

        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the adjustment column of ColGrid and sets each row's Sel flag to True exactly when its
    ''' adjustment is nonzero, so the checkbox follows the amount.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Dim Damt As Double
        Dim Tc As Integer = 0
        Dim Tot As Double = 0
        Try
            For Each rowColumn As DataGridViewRow In ColGrid.Rows
                Tc += 1
                If rnull(rowColumn.Cells("adjamt").Value) <> 0 Then
                    Damt = rnull(rowColumn.Cells("adjamt").Value)
                    Tot += Damt
                End If
                If rnull(rowColumn.Cells("adjamt").Value) <> 0 Then
                    rowColumn.Cells("Sel").Value = True
                Else
                    rowColumn.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(Tot, 13, m_IDecpos, True, "")
            ' The balance is the numeric value of LblCol's text minus the value of LblAdj's text.
            ' For example, 1000 collected with 400 adjusted shows 600.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds SpDt with the column names and order that scatter's positional Rows.Add and
    ''' Gridview's column lookups rely on. It then calls Calc_Total and rebinds the grid.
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
    ''' Binding SpDt lets GridView2 create its columns from the table. Hidden columns are also
    ''' removed from the customization form, so users cannot bring them back.
    ''' </summary>
    Private Sub Gridview()
        Try
            GridControl2.MainView = GridView2
            GridControl2.DataSource = SpDt
            GridView2.Columns.Item("Untyp").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns.Item("Untyp").Visible = False
            GridView2.Columns.Item("Rc").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns.Item("Rc").Visible = False
            GridView2.Columns.Item("Acid").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns.Item("Acid").Visible = False
            GridView2.Columns.Item("Prid").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns.Item("Prid").Visible = False
            GridView2.Columns.Item("Brid").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns.Item("Brid").Visible = False
            GridView2.Columns.Item("ChequeNo").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns.Item("ChequeNo").Visible = False
            GridView2.Columns.Item("ChequeDate").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns.Item("ChequeDate").Visible = False
            GridView2.Columns.Item("ClDate").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns.Item("ClDate").Visible = False
            GridView2.Columns.Item("Flg").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns.Item("Flg").Visible = False
            ' The profit centre code and name columns appear only when profit centre accounting is
            ' switched on.
            If m_Sysc.Profitcentre = False Then
                GridView2.Columns.Item("PCentre").OptionsColumn.ShowInCustomizationForm = False
                GridView2.Columns.Item("PCentre").Visible = False
                GridView2.Columns.Item("Name").OptionsColumn.ShowInCustomizationForm = False
                GridView2.Columns.Item("Name").Visible = False
            End If
            ' With auto width on, the widths below act as proportions, so Sn at 5 takes about a
            ' sixth of AcCode's 30.
            GridView2.OptionsView.ColumnAutoWidth = True
            GridView2.Columns.Item("Description").OptionsColumn.AllowEdit = False
            GridView2.Columns.Item("Description").OptionsColumn.AllowFocus = False
            GridView2.Columns.Item("Sn").OptionsColumn.AllowEdit = False
            GridView2.Columns.Item("Sn").OptionsColumn.AllowFocus = False
            GridView2.Columns.Item("Sn").Caption = "SlNo"
            GridView2.Columns.Item("Name").OptionsColumn.AllowEdit = False
            GridView2.Columns.Item("Name").OptionsColumn.AllowFocus = False
            GridView2.Columns.Item("Sn").Width = 5
            GridView2.Columns.Item("AcCode").Width = 30
            GridView2.Columns.Item("Branch").Width = 20
            GridView2.Columns.Item("RefNo").Width = 45
            GridView2.Columns.Item("CrAmount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView2.Columns.Item("CrAmount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView2.Columns.Item("CrAmount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView2.Columns.Item("CrAmount").DisplayFormat.FormatString = "N" & Trim(Str((m_IDecpos)))
            GridView2.Columns.Item("CrAmount").Width = 40
            ' A sum of CrAmount is added both as a group summary and as a column summary,
            ' formatted like "{0:n2}" when m_IDecpos is 2. Clearing GroupSummary first stops
            ' repeated calls from stacking duplicates.
            Dim gridGroupSummaryItem1 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
            gridGroupSummaryItem1.FieldName = "CrAmount"
            gridGroupSummaryItem1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            gridGroupSummaryItem1.ShowInGroupColumnFooter = GridView2.Columns.Item("CrAmount")
            gridGroupSummaryItem1.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            GridView2.GroupSummary.Clear()
            GridView2.GroupSummary.Add(gridGroupSummaryItem1)
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowFilter = False
            GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds CrAmount over GridView2's rows, skipping rows with a blank account code. A half-filled
    ''' new row therefore does not count, and the result goes to LblTotal.
    ''' </summary>
    Private Sub Calc_Total()
        Dim Damt As Double
        Dim Trow As Long
        Dim Tot As Double = 0
        Dim Tc As Long = 0
        Try
            Trow = GridView2.DataRowCount
            For Tc = 0 To Trow
                If Trim(RnullS(GridView2.GetRowCellValue(Tc, "AcCode"))) <> "" Then
                    Damt = rnull(GridView2.GetRowCellValue(Tc, "CrAmount"))
                    Tot += Damt
                End If
            Next
            LblTotal.Text = TransformN(Tot, 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new voucher. Save is enabled only when the user holds m_MRvRight, and
    ''' the next voucher number is fetched from the database.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = m_MRvRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtChn.Text = ""
            Txtvou.Text = RctDataFn.Get_MVou(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each time the voucher box gets focus, the form is cleared and a fresh number is loaded, with
    ''' 0 replaced by 1.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            ' A pending m_Gvouno overrides the fetched number. It is reset to 0 so it is used only
            ' once, and Tab then moves focus on from the voucher box.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub
End Class
End Namespace
