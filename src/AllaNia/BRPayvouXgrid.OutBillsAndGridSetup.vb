' Runs the entry grids of a voucher form. One is a DevExpress grid of voucher lines bound to SpDt;
' the other is a bill-adjustment grid, DgvOut, bound to RtcOUtdt. ClearFlex rebuilds SpDt, totals
' it and rebinds GridView2, and scatter then loads an edited voucher's header fields from RctData
' and its lines from EditDt. Get_OutBills fills RtcOUtdt with bills already adjusted for one line,
' merges in outstanding bills, adds a check-box column and opens the bill panel with the main and
' save frames disabled. Calc_Total and Calc_Coltotal sum amounts into labels, and ClearAll with
' Txtvou_GotFocus resets the form for a new voucher number.
Namespace allaNia
Partial Public Class BRPayvouXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists bills for the party: the ones this voucher line has already adjusted, plus every bill
    ''' still outstanding. It then hands input to the outstanding-bill grid. Any error is shown in a
    ''' message box.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim currentrcamount As Double
        Dim dt As New DataTable
        ClearOutgrid()
        Try
            Esc = False
            DgvOut.Tag = ""

            ' The line's serial number and party code are kept on Lblslno, in Text and Tag, while
            ' the bill panel is open.
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            ' Fills Pbilldt with the bills already adjusted for this voucher number and line.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M3", Pbilldt, DbService1)

            ' Rows whose bill number is OAC are skipped. The bill amount shown is hc_amt plus
            ' hc_dis, so an adjusted 900 with a 100 discount shows 1000, with 900 and 100 in the
            ' next two columns. Values are added by position, so they must follow RtcOUtdt's
            ' column order.
            For Each dr As DataRow In Pbilldt.Rows
                If Trim(RnullS(dr("hc_bno"))) <> "OAC" Then
                    RtcOUtdt.Rows.Add(RnullS(dr("hc_bno")), Format(dr("hc_bdt"), "dd/MM/yyyy"), rnull(dr("hc_amt")) + rnull(dr("hc_dis")), rnull(dr("hc_amt")), rnull(dr("hc_dis")), RnullS(dr("hc_bc")), rnull(dr("hc_acid")), rnull(dr("hc_brid")), rnull(dr("hc_avn")), RnullS(dr("hc_avtyp")), rnull(dr("hc_asn")))
                End If
            Next
            ' Binding here lets the merge loop below search the rows already listed through
            ' DgvOut.Rows.
            DgvOut.DataSource = RtcOUtdt
            ' Pbilldt is read again, now for the outstanding bills of the party code and branch.
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M3", Pbilldt, DbService1)
            For Each dr As DataRow In Pbilldt.Rows
                ' Only amounts above 0.001 are taken. A TTYP of 2 flips the sign, so an
                ' outstanding 500 becomes -500.
                If rnull(dr("AMOUNT")) > 0.001 Then
                    currentrcamount = rnull(dr("AMOUNT"))
                    If rnull(dr("TTYP")) = 2 Then currentrcamount = -currentrcamount
                    If Math.Abs(currentrcamount) > 0.001 Then
                        ' A match needs the same trimmed bill number and the same date text, in
                        ' the dd/MM/yyyy form used when the row was added. On a match, only
                        ' Billamt is replaced by the outstanding amount, keeping the adjusted and
                        ' discount values, and GoTo skip moves on to the next outstanding bill.
                        For Each RowR As DataGridViewRow In DgvOut.Rows
                            If Trim(RnullS(RowR.Cells("Billno").Value)) = Trim(RnullS(dr("billno"))) And Trim(RnullS(RowR.Cells("Billdt").Value)) = Format(dr("bdate"), "dd/MM/yyyy") Then
                                RowR.Cells("Billamt").Value = currentrcamount
                                GoTo skip
                            End If
                        Next
                        ' A bill not yet listed is added with zero adjusted and discount amounts,
                        ' and its Acid and brid come from the method's parameters.
                        RtcOUtdt.Rows.Add(RnullS(dr("billno")), Format(dr("bdate"), "dd/MM/yyyy"), currentrcamount, 0, 0, RnullS(dr("le_bc")), Acid, brid, RnullS(dr("le_vn")), RnullS(dr("vtyp")), rnull(dr("le_sn")))
                    End If
                End If
skip:
            Next
            ' Drops a Select column left by an earlier call; the exception raised when no such
            ' column exists is swallowed.
            Try : RtcOUtdt.Columns.Remove("Select") : Catch ex As Exception : End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            ' Select is re-added as a Boolean defaulting to False, so every row, old or new,
            ' starts unchecked.
            Dim chk As New DataColumn("Select")
            chk.DataType = System.Type.GetType("System.Boolean")
            chk.DefaultValue = False
            RtcOUtdt.Columns.Add(chk)
            ' Rebinding after the schema change makes the grid generate a column for Select.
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
                ' Bill number, date, amount and branch are read-only, leaving Adjamt and Select as
                ' the cells the user edits.
                .Item("Billamt").ReadOnly = True
                .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ' The format is N plus m_IDecpos; LTrim strips the leading space Str gives
                ' positive numbers, so 2 becomes N2 and 1234.5 displays as 1,234.50 under a
                ' comma-grouping culture.
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Adjamt").Width = 110
                .Item("Adjamt").HeaderText = "Adj.Amount"
                .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Disamt").Width = 110
                ' Discount stays in the table and keeps its format but is hidden from view.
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
            ' Disabling the main and save frames while the bill panel is visible keeps input on
            ' the bill grid.
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            ' Three queued Tab presses move focus on from the grid; where it lands depends on the
            ' form's tab order.
            DgvOut.Focus()
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    Sub scatter()
        Try
            ' Only in edit mode are the header fields loaded from RctData. The Validating handlers
            ' are then called directly with Nothing so that names and lookups are filled in as if
            ' the user had left each field; TxtRc is validated only when it is non-blank.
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
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If Trim(TxtRc.Text) <> "" Then TxtRc_Validating(Me, Nothing)

                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True : TxtBc.Visible = True
                End If

                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the accounting entry window, for example before
                ' AcEntryStartDate, opens with saving disabled.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False
            End If
            ' ClearFlex runs in both modes and replaces SpDt, so the EditDt rows land in a fresh
            ' table.
            ClearFlex()

            For Each dr As DataRow In EditDt.Rows
                ' Values follow SpDt's column order from ClearFlex. ChequeNo and ChequeDate are
                ' left unset, because DataRowCollection.Add fills missing trailing values with
                ' defaults.
                SpDt.Rows.Add(rnull(dr("le_sn")), RnullS(dr("le_cod")), RnullS(dr("ac_nm")), RnullS(dr("le_bc")), RnullS(dr("le_rn")), rnull(dr("le_amt")), RnullS(dr("le_rem")), Rnulld(dr("le_cdt")), RnullS(dr("le_flg")), RnullS(dr("le_pc")), RnullS(dr("pr_nm")), RnullS(dr("ac_untyp")), RnullS(dr("le_rc")), rnull(dr("le_acid")), rnull(dr("le_prid")), rnull(dr("le_brid")))
            Next

            Calc_Total()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    Private Sub Calc_Coltotal()
        Dim Amt As Double
        Dim Cnt As Integer
        Dim Tot As Double
        Try
            Cnt = 0 : Tot = 0
            For Each ColRowD As DataGridViewRow In ColGrid.Rows
                Cnt = Cnt + 1
                ' Any row with a nonzero adjusted amount adds to the total and gets Sel ticked,
                ' and any other row is unticked, so the check box always follows the amount.
                If rnull(ColRowD.Cells("adjamt").Value) <> 0 Then
                    Amt = rnull(ColRowD.Cells("adjamt").Value)
                    Tot = Tot + Amt
                End If

                If rnull(ColRowD.Cells("adjamt").Value) <> 0 Then
                    ColRowD.Cells("Sel").Value = True
                Else
                    ColRowD.Cells("Sel").Value = False
                End If

            Next
            LblAdj.Text = TransformN(Tot, 13, m_IDecpos, True, "")
            ' Balance is the collected amount minus the adjusted amount, read back from the labels
            ' with Val; for example 1000 collected and 600 adjusted gives 400.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub
    Private Sub ClearFlex()
        ' A new DataTable is built each time, so the old rows and the old grid binding are dropped
        ' rather than reused.
        SpDt = New DataTable
        SpDt.Clear()

        SpDt.Columns.Add(New DataColumn("Sn", GetType(System.Int32)))
        SpDt.Columns.Add(New DataColumn("AcCode", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Description", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Branch", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("RefNo", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("DrAmount", GetType(System.Double)))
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
        ' Calc_Total runs before Gridview rebinds GridControl2 to the new table.
        Calc_Total()
        Gridview()
    End Sub

    Private Sub Gridview()
        Try
            GridControl2.MainView = GridView2
            GridControl2.DataSource = SpDt
            With GridView2
                ' Internal id, cheque, clearing-date and flag columns are hidden and kept out of
                ' the customization form, so users cannot bring them back.
                .Columns("Untyp").OptionsColumn.ShowInCustomizationForm = False
                .Columns("Untyp").Visible = False
                .Columns("Rc").OptionsColumn.ShowInCustomizationForm = False
                .Columns("Rc").Visible = False
                .Columns("Acid").OptionsColumn.ShowInCustomizationForm = False
                .Columns("Acid").Visible = False
                .Columns("Prid").OptionsColumn.ShowInCustomizationForm = False
                .Columns("Prid").Visible = False
                .Columns("Brid").OptionsColumn.ShowInCustomizationForm = False
                .Columns("Brid").Visible = False
                .Columns("ChequeNo").OptionsColumn.ShowInCustomizationForm = False
                .Columns("ChequeNo").Visible = False
                .Columns("ChequeDate").OptionsColumn.ShowInCustomizationForm = False
                .Columns("ChequeDate").Visible = False
                .Columns("ClDate").OptionsColumn.ShowInCustomizationForm = False
                .Columns("ClDate").Visible = False
                .Columns("Flg").OptionsColumn.ShowInCustomizationForm = False
                .Columns("Flg").Visible = False
                ' Profit-centre code and name are shown only when the system uses profit centres.
                If m_Sysc.Profitcentre = False Then
                    .Columns("PCentre").OptionsColumn.ShowInCustomizationForm = False
                    .Columns("PCentre").Visible = False
                    .Columns("Name").OptionsColumn.ShowInCustomizationForm = False
                    .Columns("Name").Visible = False

                End If
                Me.GridView2.OptionsView.ColumnAutoWidth = True
                .Columns("Description").OptionsColumn.AllowEdit = False
                .Columns("Description").OptionsColumn.AllowFocus = False
                .Columns("Sn").OptionsColumn.AllowEdit = False
                .Columns("Sn").OptionsColumn.AllowFocus = False
                .Columns("Sn").Caption = "SlNo"
                .Columns("Name").OptionsColumn.AllowEdit = False
                .Columns("Name").OptionsColumn.AllowFocus = False
                .Columns("Sn").Width = 5
                .Columns("AcCode").Width = 30
                .Columns("Branch").Width = 20
                .Columns("RefNo").Width = 45
                .Columns("DrAmount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                .Columns("DrAmount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                .Columns("DrAmount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                .Columns("DrAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                .Columns("DrAmount").Width = 40

                ' Group summaries are cleared first so that repeated calls, one per ClearFlex, do
                ' not stack duplicate sum items.
                Me.GridView2.GroupSummary.Clear()
                Dim OrderValueGridItem As New DevExpress.XtraGrid.GridGroupSummaryItem()
                OrderValueGridItem.FieldName = "DrAmount"
                OrderValueGridItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                OrderValueGridItem.ShowInGroupColumnFooter = .Columns("DrAmount")
                OrderValueGridItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                Me.GridView2.GroupSummary.Add(OrderValueGridItem)
                ' DrAmount also gets a column footer sum using the same decimal places as its
                ' cells.
                .Columns.ColumnByFieldName("DrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                .Columns.ColumnByFieldName("DrAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


                .OptionsCustomization.AllowSort = False
                GridView2.OptionsCustomization.AllowFilter = False
                GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
            End With
        Catch ex As Exception
        End Try

    End Sub


    Private Sub Calc_Total()
        Dim Amt As Double
        Dim i As Long
        Dim Tot As Double
        Tot = 0 : i = 0

        Try
            ' Only rows with a non-blank AcCode are summed, so an empty entry row adds nothing.
            ' Any error leaves LblTotal unchanged.
            For i = 0 To GridView2.DataRowCount
                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    Amt = rnull(GridView2.GetRowCellValue(i, "DrAmount"))
                    Tot = Tot + Amt
                End If
            Next
            LblTotal.Text = TransformN(Tot, 12, m_IDecpos, True, "")
        Catch : End Try
    End Sub
    Sub ClearAll()
        Try
            ' Save is enabled according to m_MPvRight, and the voucher number box gets the number
            ' that Get_MVou returns.
            CmdSave.Enabled = m_MPvRight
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
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            ' Every time the voucher box gains focus, the form is cleared. A blank or zero number
            ' becomes 1.
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            ' A positive m_Gvouno takes priority and is then reset to 0, so it applies only once,
            ' and a Tab moves focus past the voucher box.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch : End Try
    End Sub
End Class
End Namespace
