' Loads a voucher line's outstanding bills into an adjustment grid, refills the posting grid when
' a saved voucher is reopened, and keeps the adjusted and balance totals current. Get_OutBills
' builds the bill list in two passes. First it copies the adjustments already saved for the line
' into RtcOUtdt. Then it merges the open bills from a second query, overwriting the amount of any
' bill already listed and appending the rest. scatter copies RctData into the header controls and
' has ClearFlex rebuild SpDt, and ClearFlex binds that table to GridView2 through Gridview before
' scatter adds the EditDt rows. Pbilldt is reused by both queries, and m_IDecpos sets the decimal
' places of every amount format.
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing
Imports allaNia.Module1
Imports allaNia.DBService
Namespace allaNia
Partial Public Class BRPayvouAdvXgrid
    Inherits System.Windows.Forms.Form

#Region "Outbills"
    ''' <summary>
    ''' Slno and Code identify the voucher line whose bills are shown, while Acid and brid are
    ''' stamped only onto bills appended at step 52. The whole body sits in a Try with an empty
    ''' Catch, so any failure, such as a missing column name, silently leaves the panel half-built
    ''' or hidden.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim Dtable As DataTable = New DataTable()
        Dim Tbillamt As Double
        Dim Newcolu As DataColumn
        ClearOutgrid()
        Try

            ' Records which line and account code the bill panel was opened for.
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code

            ' Fills the shared Pbilldt with this voucher's saved adjustments for the line under
            ' type "55", and Val turns non-numeric voucher text into 0.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "55", Pbilldt, DbService1)
            For Each rpbillcol As DataRow In Pbilldt.Rows
                ' Rows whose trimmed bill number is "OAC" never enter the bill grid.
                If Trim(RnullS(rpbillcol("hc_bno"))) <> "OAC" Then
                    ' Values must follow RtcOUtdt's column order. The shown bill amount is amount
                    ' plus discount, so a saved 900 with a 100 discount shows 1000 until step 46
                    ' overwrites it. The date is stored as dd/MM/yyyy text, which is the form step
                    ' 45 compares against.
                    RtcOUtdt.Rows.Add(RnullS(rpbillcol("hc_bno")), Format(rpbillcol("hc_bdt"), "dd/MM/yyyy"), rnull(rpbillcol("hc_amt")) + rnull(rpbillcol("hc_dis")), rnull(rpbillcol("hc_amt")), rnull(rpbillcol("hc_dis")), RnullS(rpbillcol("hc_bc")), rnull(rpbillcol("hc_acid")), rnull(rpbillcol("hc_brid")), rnull(rpbillcol("hc_avn")), RnullS(rpbillcol("hc_avtyp")), rnull(rpbillcol("hc_asn")))
                End If
            Next


            DgvOut.DataSource = RtcOUtdt


            ' Overwrites Pbilldt with the open bills for this account code and branch.
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "55", Pbilldt, DbService1)
            For Each RPbill As DataRow In Pbilldt.Rows
                ' Only amounts above 0.001 are used. A TTYP of 2 flips the sign, so 250 becomes
                ' -250.
                If rnull(RPbill("AMOUNT")) > 0.001 Then

                    Tbillamt = rnull(RPbill("AMOUNT"))
                    If rnull(RPbill("TTYP")) = 2 Then
                        Tbillamt = Tbillamt * -1
                    End If
                    If Math.Abs(Tbillamt) > 0.001 Then

                        For Each row As DataGridViewRow In DgvOut.Rows()
                            ' A bill counts as already listed only when both the trimmed bill
                            ' number and the formatted date match, and the first matching row
                            ' wins.
                            If Trim(RnullS(row.Cells("Billno").Value)) = Trim(RnullS(RPbill("billno"))) And Trim(RnullS(row.Cells("Billdt").Value)) = Format(RPbill("bdate"), "dd/MM/yyyy") Then
                                ' The open amount replaces the amount-plus-discount figure, while
                                ' the saved adjusted and discount values stay.
                                row.Cells("Billamt").Value = Tbillamt
                                ' Jumping past the append keeps an already adjusted bill from
                                ' being listed twice.
                                GoTo br1
                            End If
                        Next


                        ' Unmatched bills start with zero adjusted and discount amounts and carry
                        ' the caller's Acid and brid. They also carry reference/cheque number and
                        ' remark values that the saved rows at step 26 lack.
                        RtcOUtdt.Rows.Add(RnullS(RPbill("billno")), Format(RPbill("bdate"), "dd/MM/yyyy"), Tbillamt, 0, 0, RnullS(RPbill("le_bc")), Acid, brid, RnullS(RPbill("le_vn")), RnullS(RPbill("vtyp")), rnull(RPbill("le_sn")), RnullS(RPbill("Refno_chqno")), RnullS(RPbill("Remark")))
br1:
                    End If
                End If
            Next

            Try

                ' Dropping any existing Select column lets the Add at step 72 succeed on repeat
                ' calls. The empty Catch absorbs the error when there is no such column yet.
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception

            End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            Newcolu = New DataColumn("Select")
            Newcolu.DataType = System.Type.GetType("System.Boolean")
            ' The default is set before the column is added, so rows already in the table start
            ' unselected.
            Newcolu.DefaultValue = False
            RtcOUtdt.Columns.Add(Newcolu)

            ' Rebinding after the schema change makes the grid create a column for Select.
            DgvOut.DataSource = RtcOUtdt

            ' With sorting off, rows stay in build order: saved adjustments first, then appended
            ' bills.
            For i As Integer = 0 To DgvOut.ColumnCount - 1
                DgvOut.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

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
                ' Str puts a leading space before positive numbers and LTrim strips it, so 2
                ' decimal places gives the format "N2".
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Adjamt").Width = 110
                .Item("Adjamt").HeaderText = "Adj.Amount"
                .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Disamt").Width = 110
                ' Discount stays in the data but is hidden from the user.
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

            ' Shows the bill panel and disables the main and save frames, so the rest of the form
            ' cannot be used while bills are picked.
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()
            ' Three Tab keystrokes are queued after focusing the grid, so where focus ends depends
            ' on the form's tab order.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Transaction Display"
    ''' <summary>
    ''' Header fields are filled only when Editing is True, but the detail grid is always rebuilt
    ''' from EditDt and re-totalled. Any error is shown in a message box.
    ''' </summary>
    Public Sub scatter()

        Try

            If Editing = True Then

                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                TxtAmt.Text = TransformN(RctData.LeAmt, 12, m_IDecpos, True, "")
                TxtRc.Text = RctData.Rc
                DtpChdt.Value = RctData.Lechdt
                ' The Validating handlers are called directly with no event args so their lookups
                ' run as if the user had left each field. Rc validation is skipped when Rc is
                ' blank.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If Trim(TxtRc.Text) <> "" Then TxtRc_Validating(Me, Nothing)

                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If

                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the accounting entry period has Save disabled, and
                ' nothing here turns it back on.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If

            End If

            ' ClearFlex swaps in a new SpDt and rebinds it, so rows from any earlier voucher are
            ' gone before the EditDt rows are added.
            ClearFlex()
            For Each rEditDt As DataRow In EditDt.Rows
                ' The 17 values fill ClearFlex's first 17 columns in order, so ChequeNo and
                ' ChequeDate stay null for loaded rows.
                SpDt.Rows.Add(rnull(rEditDt("le_sn")), RnullS(rEditDt("le_cod")), RnullS(rEditDt("ac_nm")), RnullS(rEditDt("le_bc")), RnullS(rEditDt("le_rn")), rnull(rEditDt("le_dramt")), rnull(rEditDt("le_cramt")), RnullS(rEditDt("le_rem")), Rnulld(rEditDt("le_cdt")), RnullS(rEditDt("le_flg")), RnullS(rEditDt("le_pc")), RnullS(rEditDt("pr_nm")), RnullS(rEditDt("ac_untyp")), RnullS(rEditDt("le_rc")), rnull(rEditDt("le_acid")), rnull(rEditDt("le_prid")), rnull(rEditDt("le_brid")))
            Next

            Calc_Total()

        Catch

            MessageBox.Show(Err.Description)

        End Try


    End Sub
#End Region

#Region "Calculate Column Total"
    ''' <summary>
    ''' Totals the adjusted amounts in ColGrid and ticks Sel on exactly the rows with a nonzero
    ''' adjustment.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Dim TQty As Double
        Dim SNo As Integer
        Dim row As DataGridViewRow


        Try

            SNo = 0
            TQty = 0
            For Each row In ColGrid.Rows
                SNo = SNo + 1

                ' Negative adjustments count too: rows of 300, 0 and -50 give a total of 250, with
                ' Sel ticked on the first and third rows only.
                If rnull(row.Cells("adjamt").Value) <> 0.0 Then
                    Dim iQty As Double = rnull(row.Cells("adjamt").Value)
                    TQty = TQty + iQty
                End If

                If rnull(row.Cells("adjamt").Value) <> 0.0 Then
                    row.Cells("Sel").Value = True
                Else
                    row.Cells("Sel").Value = False
                End If

            Next row

            LblAdj.Text = TransformN(TQty, 13, m_IDecpos, True, "")
            ' The balance is read back from label text through Val. For example, a collection of
            ' 1000 and adjustments of 250 show a balance of 750.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")

        Catch
        End Try

    End Sub

#End Region

#Region "Clear Flexi"
    ''' <summary>
    ''' Builds a fresh empty SpDt each call, so earlier references to the old table no longer see
    ''' the grid's rows.
    ''' </summary>
    Private Sub ClearFlex()

        SpDt = New DataTable()
        SpDt.Clear()

        ' These names must match the GridView2 column lookups in Gridview and the value order
        ' scatter adds.
        SpDt.Columns.Add(New DataColumn("Sn", GetType(System.Int32)))
        SpDt.Columns.Add(New DataColumn("AcCode", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Description", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Branch", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("RefNo", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("DrAmount", GetType(System.Double)))
        SpDt.Columns.Add(New DataColumn("CrAmount", GetType(System.Double)))
        SpDt.Columns.Add(New DataColumn("Remark", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("ClDate", GetType(System.DateTime)))
        SpDt.Columns.Add(New DataColumn("Flg", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("PCentre", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Name", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Untyp", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Rc", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Acid", GetType(System.Double)))
        SpDt.Columns.Add(New DataColumn("Prid", GetType(System.Double)))
        SpDt.Columns.Add(New DataColumn("Brid", GetType(System.Double)))
        SpDt.Columns.Add(New DataColumn("ChequeNo", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("ChequeDate", GetType(System.DateTime)))

        ' Totals are recalculated on the empty table before Gridview binds it.
        Calc_Total()
        Gridview()

    End Sub

#End Region

#Region "Implement Gridview"
    ''' <summary>
    ''' Binds SpDt to GridView2 and sets column visibility, widths, formats and sums by column name.
    ''' The empty Catch means a missing name silently stops the rest of the setup.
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
            ' Profit centre code and name are hidden unless profit centres are enabled.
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
            ' Because ColumnAutoWidth is on, these widths act as proportions of the grid width
            ' rather than pixel sizes.
            GridView2.Columns("Sn").Width = 5
            GridView2.Columns("AcCode").Width = 30
            GridView2.Columns("Branch").Width = 20
            GridView2.Columns("RefNo").Width = 45
            GridView2.Columns("DrAmount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView2.Columns("DrAmount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView2.Columns("DrAmount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView2.Columns("DrAmount").DisplayFormat.FormatString = "N" & Trim(Str(Module1.m_IDecpos))
            GridView2.Columns("DrAmount").Width = 40
            GridView2.Columns("CrAmount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView2.Columns("CrAmount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView2.Columns("CrAmount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView2.Columns("CrAmount").DisplayFormat.FormatString = "N" & Trim(Str(Module1.m_IDecpos))
            GridView2.Columns("CrAmount").Width = 40

            ' Clearing first stops each ClearFlex call from stacking duplicate group sums.
            GridView2.GroupSummary.Clear()
            Dim gc As New DevExpress.XtraGrid.GridGroupSummaryItem()
            gc.FieldName = "DrAmount"
            gc.SummaryType = DevExpress.Data.SummaryItemType.Sum
            gc.ShowInGroupColumnFooter = GridView2.Columns("DrAmount")
            gc.DisplayFormat = "{0:n" & m_IDecpos.ToString() & "}"

            GridView2.GroupSummary.Add(gc)
            ' Footer totals use the same decimal count, so m_IDecpos 2 gives "{0:n2}".
            GridView2.Columns.ColumnByFieldName("DrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("DrAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString() & "}"

            Dim gc1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
            gc1.FieldName = "CrAmount"
            gc1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            gc1.ShowInGroupColumnFooter = GridView2.Columns("CrAmount")
            gc1.DisplayFormat = "{0:n" & m_IDecpos.ToString() & "}"
            GridView2.GroupSummary.Add(gc1)
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString() & "}"
            ' Sorting and filtering are off so the displayed order matches SpDt's serial numbers.
            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowFilter = False
            GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True


        Catch ex As Exception

        End Try

    End Sub
#End Region

End Class
End Namespace
