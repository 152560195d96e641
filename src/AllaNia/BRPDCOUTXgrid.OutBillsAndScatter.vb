' Builds the bill-adjustment grid and the ledger grid of a voucher form from database lookups and
' loaded voucher data. For one line, saved adjustments and then the outstanding bills of that
' account are merged into the form-level table RtcOUtdt. That table is bound to DgvOut, and the
' main and save frames are disabled while FraOut is shown. When a voucher is opened, header fields
' come from RctData and ledger lines from EditDt. The ledger table SpDt is recreated and its
' DevExpress grid configured before those lines are added, and totals are recalculated afterwards.
' Pbilldt is reused as the result table for both bill lookups.
Imports DevExpress.Utils

Namespace allaNia
Partial Public Class BRPDCOUTXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slno and Code pick the line whose bills are shown, and Bc narrows the outstanding-bill
    ''' lookup. Acid and brid are used only as the ids of bills that have no saved adjustment.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim Outdt As New DataTable
        Dim BillAmt As Double
        ClearOutgrid()
        Try
            Esc = False
            DgvOut.Tag = ""
            ' Keeps the line number and code on Lblslno for the rest of this bill session.
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            ' Saved adjustments of this voucher and line, for type "70", are read into Pbilldt.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "70", Pbilldt, DbService1)
            For Each rr As DataRow In Pbilldt.Rows
                ' Rows whose bill number is "OAC" are left out of the bill list.
                If (Trim(RnullS(rr.Item("hc_bno"))) <> "OAC") Then
                    ' Billamt is amount plus discount and Adjamt is the amount alone; hc_amt 400
                    ' and hc_dis 10 give 410, 400 and 10. The date is stored as dd/MM/yyyy text
                    ' because the matching below compares that text.
                    RtcOUtdt.Rows.Add(RnullS(rr.Item("hc_bno")), Format(rr.Item("hc_bdt"), "dd/MM/yyyy"), _
                                                            rnull(rr.Item("hc_amt")) + rnull(rr.Item("hc_dis")), _
                                                            rnull(rr.Item("hc_amt")), rnull(rr.Item("hc_dis")), _
                                                            RnullS(rr.Item("hc_bc")), rnull(rr.Item("hc_acid")), _
                                                            rnull(rr.Item("hc_brid")), rnull(rr.Item("hc_avn")), _
                                                             RnullS(rr.Item("hc_avtyp")), rnull(rr.Item("hc_asn")))
                End If
            Next

            ' Binding here lets the matching loop below see the saved rows through DgvOut.Rows.
            DgvOut.DataSource = RtcOUtdt
            ' Pbilldt is refilled with the outstanding bills of Code in branch Bc.
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "70", Pbilldt, DbService1)
            For Each rr As DataRow In Pbilldt.Rows
                Dim R As DataGridViewRow
                ' Amounts of 0.001 or less count as settled and are skipped.
                If rnull(rr.Item("AMOUNT")) > 0.001 Then
                    BillAmt = rnull(rr.Item("AMOUNT"))
                    ' TTYP 2 makes the bill negative, so an AMOUNT of 1000 becomes -1000.
                    If rnull(rr.Item("TTYP")) = 2 Then
                        BillAmt = BillAmt * (-1)
                    End If

                    If Math.Abs(BillAmt) > 0.001 Then
                        For Each R In DgvOut.Rows
                            ' A saved bill is matched on its trimmed number and its date text. It
                            ' keeps its Adjamt while Billamt takes the current outstanding amount;
                            ' a saved 400 against an outstanding 1000 shows Amount 1000 and Adj
                            ' 400.
                            If (Trim(RnullS(R.Cells("Billno").Value)) = Trim(RnullS(rr.Item("billno"))) And Trim(RnullS(R.Cells("Billdt").Value)) = Format(rr.Item("bdate"), "dd/MM/yyyy")) Then
                                R.Cells("Billamt").Value = BillAmt
                                ' Jumping to Lnext stops the same bill from being added twice.
                                GoTo Lnext
                            End If
                        Next
                        ' Bills with no saved row start with zero adjustment and zero discount,
                        ' and they carry Acid and brid from the parameters.
                        RtcOUtdt.Rows.Add(RnullS(rr.Item("billno")), Format(rr.Item("bdate"), "dd/MM/yyyy"), BillAmt, 0, 0, _
                                                          RnullS(rr.Item("le_bc")), Acid, brid, RnullS(rr.Item("le_vn")), RnullS(rr.Item("vtyp")), rnull(rr.Item("le_sn")), _
                                                                     RnullS(rr.Item("Refno_chqno")), RnullS(rr.Item("Remark")))

                    End If
                End If
Lnext:
            Next

            Try
                ' Dropping any existing Select column lets the method run again without a
                ' duplicate-column error; when the column is missing, the exception is ignored.
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception

            End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            Dim ColGrid1 As New DataColumn("Select")
            ColGrid1.DataType = System.Type.GetType("System.Boolean")
            ' DefaultValue is set before the column is added, so rows already in the table also
            ' start with a Select value of False.
            ColGrid1.DefaultValue = False
            RtcOUtdt.Columns.Add(ColGrid1)
            ' Rebinding after the schema change makes DgvOut regenerate its columns, and the
            ' Boolean Select column appears as a check box.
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
                ' Str puts a leading space before a positive number, which LTrim removes. With
                ' m_IDecpos set to 2 the format becomes "N2", so 1234.5 shows as 1,234.50.
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                ' Unlike Billamt, Adjamt is left editable, so the user types the amount adjusted
                ' against each bill here.
                .Item("Adjamt").Width = 110
                .Item("Adjamt").HeaderText = "Adj.Amount"
                .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                .Item("Disamt").Width = 110
                ' The discount stays in each row but is not shown.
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

                ' These ids stay in the table but are hidden from the user.
                .Item("Avno").Visible = False
                .Item("Avtyp").Visible = False
                .Item("Asn").Visible = False
                .Item("Acid").Visible = False
                .Item("brid").Visible = False
                .Item("Select").Width = 60
            End With


            FraOut.Visible = True

            ' While the bill panel is open, the main entry frame and the save frame cannot be
            ' used.
            Framain.Enabled = False
            Frasave.Enabled = False

            DgvOut.Focus()
            ' SendKeys only queues the keystrokes, so the three Tabs move focus onward from DgvOut
            ' after this method returns.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        Catch
            ' Any error is only shown as a message, and setup stops where it failed, so the frames
            ' may still be enabled.
            MessageBox.Show(Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' Copies a loaded voucher into the form. The header is filled only while editing, but the
    ''' ledger lines from EditDt are always reloaded.
    ''' </summary>
    Sub scatter()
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
                ' Calling the validating handlers directly, with Nothing as event args, reruns
                ' what happens when the user leaves these boxes. This has to come after their text
                ' is set.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)

                ' The Rc handler is skipped when the box is blank.
                If Trim(TxtRc.Text) <> "" Then
                    TxtRc_Validating(Me, Nothing)
                End If

                ' The branch controls are shown only under branch accounting; this code never
                ' hides them.
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If

                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the AcEntryStartDate to AcEntryEndDate window can be
                ' viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ' ClearFlex replaces SpDt and rebinds the grid first. Rows must go into the new table,
            ' because the grid no longer shows the old one.
            ClearFlex()
            For Each Dr As DataRow In EditDt.Rows
                ' Values are added by position into the first 17 columns of SpDt, so their order
                ' must match ClearFlex; ChequeNo and ChequeDate stay empty.
                SpDt.Rows.Add(rnull(Dr.Item("le_sn")), RnullS(Dr.Item("le_cod")), _
                RnullS(Dr.Item("ac_nm")), RnullS(Dr.Item("le_bc")), RnullS(Dr.Item("le_rn")), _
                rnull(Dr.Item("le_dramt")), rnull(Dr.Item("le_cramt")), RnullS(Dr.Item("le_rem")), _
                Rnulld(Dr.Item("le_cdt")), RnullS(Dr.Item("le_flg")), RnullS(Dr.Item("le_pc")), RnullS(Dr.Item("pr_nm")), _
                RnullS(Dr.Item("ac_untyp")), RnullS(Dr.Item("le_rc")), _
                rnull(Dr.Item("le_acid")), rnull(Dr.Item("le_prid")), rnull(Dr.Item("le_brid")))
            Next
            ' Totals are recalculated only after every line is loaded.
            Calc_Total()
        Catch
            MessageBox.Show(Err.Description)
        End Try

    End Sub
    ''' <summary>
    ''' Totals the adjusted amounts in ColGrid and keeps each row's Sel tick in step with its
    ''' amount: ticked when nonzero, cleared when zero.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Dim Amt, Adjamt As Double
        Dim RowCount As Integer = 0
        Try
            Adjamt = 0
            For Each R As DataGridViewRow In ColGrid.Rows
                RowCount = RowCount + 1
                If rnull(R.Cells("adjamt").Value) <> 0 Then
                    Amt = rnull(R.Cells("adjamt").Value)
                    Adjamt = Adjamt + Amt
                End If
                If rnull(R.Cells("adjamt").Value) <> 0 Then
                    R.Cells("Sel").Value = True
                Else
                    R.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(Adjamt, 13, m_IDecpos, True, "")
            ' The balance is worked out from the label texts, so a collection of 1000 with 400
            ' adjusted shows 600.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Every call throws away the previous ledger table and all of its rows.
    ''' </summary>
    Private Sub ClearFlex()
        SpDt = New DataTable
        ' Clear has no effect on a freshly created table.
        SpDt.Clear()

        ' This column order is the positional order that scatter relies on when it adds rows.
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
        SpDt.Columns.Add(New DataColumn("ChequeNo", GetType(String)))
        SpDt.Columns.Add(New DataColumn("ChequeDate", GetType(Date)))

        ' Calc_Total runs here against the empty table.
        Calc_Total()
        ' Gridview has to come after the columns exist, because it looks each of them up by name.
        Gridview()


    End Sub

    Private Sub Gridview()
        Try
            ' Binding SpDt creates one grid column per table column, named as in ClearFlex.
            GridControl2.MainView = GridView2
            GridControl2.DataSource = SpDt

            ' Internal columns are hidden and also removed from the customization form, so the
            ' user cannot bring them back.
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

            ' The profit-centre code and name are shown only when profit centres are enabled.
            If m_Sysc.Profitcentre = False Then
                GridView2.Columns("PCentre").OptionsColumn.ShowInCustomizationForm = False
                GridView2.Columns("PCentre").Visible = False
                GridView2.Columns("Name").OptionsColumn.ShowInCustomizationForm = False
                GridView2.Columns("Name").Visible = False
            End If
            ' With ColumnAutoWidth on, the widths set below act as proportions that are scaled to
            ' fill the grid.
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


            GridView2.Columns("DrAmount").DisplayFormat.FormatType = FormatType.Numeric
            GridView2.Columns("DrAmount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView2.Columns("DrAmount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView2.Columns("DrAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView2.Columns("DrAmount").Width = 40

            GridView2.Columns("CrAmount").DisplayFormat.FormatType = FormatType.Numeric
            GridView2.Columns("CrAmount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView2.Columns("CrAmount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView2.Columns("CrAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView2.Columns("CrAmount").Width = 40

            ' Clearing first stops repeated calls from ClearFlex from piling up duplicate group
            ' summaries.
            GridView2.GroupSummary.Clear()
            Dim groupSum1 As New DevExpress.XtraGrid.GridGroupSummaryItem
            groupSum1.FieldName = "DrAmount"
            groupSum1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            ' Debit totals show in the group footer under the DrAmount column.
            groupSum1.ShowInGroupColumnFooter = GridView2.Columns("DrAmount")
            groupSum1.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            GridView2.GroupSummary.Add(groupSum1)
            ' The column summary adds a grand total of debits, formatted with the same number of
            ' decimals.
            GridView2.Columns.ColumnByFieldName("DrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("DrAmount").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"

            Dim groupSum2 As New DevExpress.XtraGrid.GridGroupSummaryItem
            groupSum2.FieldName = "CrAmount"
            groupSum2.SummaryType = DevExpress.Data.SummaryItemType.Sum
            groupSum2.ShowInGroupColumnFooter = GridView2.Columns("CrAmount")
            groupSum2.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            GridView2.GroupSummary.Add(groupSum2)
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"


            ' Sorting and filtering are turned off, so rows stay in the order they were added.
            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowFilter = False
            GridView2.OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.[True]

        Catch ex As Exception

        End Try

    End Sub

End Class
End Namespace
