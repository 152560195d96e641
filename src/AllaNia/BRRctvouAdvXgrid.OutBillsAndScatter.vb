' Loads, edits and totals the outstanding-bill and posting grids of a receipt voucher form.
' Get_OutBills merges saved adjustments with pending bills into RtcOUtdt and shows it in DgvOut.
' Scatter copies the loaded voucher into the entry controls and rebuilds SpDt from EditDt through
' ClearFlex. The two Calc_Coltotal routines sum the adjusted amounts of a grid and tick the rows
' that carry one. Pbilldt, RtcOUtdt and SpDt are form-level tables shared by these routines.
Namespace allaNia
Partial Public Class BRRctvouAdvXgrid
    Inherits System.Windows.Forms.Form

#Region "Functions"
    ''' <summary>
    ''' Builds the outstanding list in two passes over Pbilldt: first the voucher's saved adjustment
    ''' rows, then the pending bills of the account and branch. A pending bill that matches a saved
    ''' row updates it; one that does not is appended. Any error is shown in a message box.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim rectdt2 As New DataTable
        Dim amt As Double
        ClearOutgrid()
        Try
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            ' Pbilldt is reused here and again for the pending-bill query further down. Rows whose
            ' bill number is "OAC" are skipped. Each kept row gets amount plus discount as its
            ' bill amount, e.g. amount 400 with discount 25 gives 425.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "50", Pbilldt, DbService1)
            For Each dr As DataRow In Pbilldt.Rows
                If Trim(RnullS(dr("hc_bno"))) <> "OAC" Then
                    RtcOUtdt.Rows.Add(RnullS(dr("hc_bno")), Format(dr("hc_bdt"), "dd/MM/yyyy"), rnull(dr("hc_amt")) + rnull(dr("hc_dis")), rnull(dr("hc_amt")), rnull(dr("hc_dis")), RnullS(dr("hc_bc")), rnull(dr("hc_acid")), rnull(dr("hc_brid")), rnull(dr("hc_avn")), RnullS(dr("hc_avtyp")), rnull(dr("hc_asn")))
                End If
            Next
            DgvOut.DataSource = RtcOUtdt
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "50", Pbilldt, DbService1)
            For Each bdr As DataRow In Pbilldt.Rows
                ' Only positive amounts are taken. A TTYP of 2 flips the sign, so 1000 is shown as
                ' -1000.
                If rnull(bdr("AMOUNT")) > 0.001 Then
                    amt = rnull(bdr("AMOUNT"))
                    If rnull(bdr("TTYP")) = 2 Then amt *= -1
                    If Math.Abs(amt) > 0.001 Then
                        For Each dgrow As DataGridViewRow In DgvOut.Rows
                            ' Rows are matched on the trimmed bill number plus the date text. Both
                            ' passes format dates as dd/MM/yyyy, so the text comparison lines up.
                            If Trim(RnullS(dgrow.Cells("Billno").Value)) = Trim(RnullS(bdr("billno"))) And
                            Trim(RnullS(dgrow.Cells("Billdt").Value)) = Format(bdr("bdate"), "dd/MM/yyyy") Then
                                dgrow.Cells("Billamt").Value = amt
                                dgrow.Cells("RefNo").Value = RnullS(bdr("le_chn"))
                                dgrow.Cells("Remark").Value = RnullS(bdr("le_rem"))
                                ' Jumps past the append, so a bill found in both sets appears only
                                ' once. It keeps its saved adjustment and gets the current amount,
                                ' reference and remark.
                                GoTo exitloop
                            End If
                        Next

                        ' A new bill starts with zero adjustment and zero discount. It takes the
                        ' account and branch ids passed in, not ids from the query row.
                        RtcOUtdt.Rows.Add(RnullS(bdr("billno")), Format(bdr("bdate"), "dd/MM/yyyy"), amt, 0, 0, RnullS(bdr("le_bc")), Acid, brid, RnullS(bdr("le_vn")), RnullS(bdr("vtyp")), rnull(bdr("le_sn")), RnullS(bdr("le_chn")), RnullS(bdr("le_rem")))
                    End If
                End If
exitloop:
            Next
            ' Drops a Select column left from an earlier call; the exception when it is absent is
            ' ignored. The column is then re-added last.
            Try : RtcOUtdt.Columns.Remove("Select") : Catch ex As Exception : End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            Dim show As New DataColumn("Select")
            show.DataType = Type.GetType("System.Boolean")
            ' DefaultValue set before the column is added also fills the rows already in the table.
            show.DefaultValue = False
            RtcOUtdt.Columns.Add(show)
            ' Rebinds so the grid shows the newly added Select column.
            DgvOut.DataSource = RtcOUtdt

            ' Turns off header sorting, so the rows stay in the order they were built.
            For j = 0 To DgvOut.ColumnCount - 1
                DgvOut.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            With DgvOut.Columns
                .Item("Billno").Width = 100 : .Item("Billno").HeaderText = "Bill No." : .Item("Billno").DisplayIndex = 0 : .Item("Billno").ReadOnly = True
                .Item("Billdt").Width = 100 : .Item("Billdt").HeaderText = "Date" : .Item("Billdt").DisplayIndex = 1 : .Item("Billdt").ReadOnly = True
                .Item("Billamt").Width = 110 : .Item("Billamt").HeaderText = "Amount" : .Item("Billamt").DisplayIndex = 2 : .Item("Billamt").ReadOnly = True
                .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ' Str gives a leading space for positive numbers and LTrim removes it. With
                ' m_IDecpos 2 the format is "N2", and 1234.5 shows as 1,234.50.
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Adjamt").Width = 110 : .Item("Adjamt").HeaderText = "Adj.Amount" : .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Disamt").Width = 110 : .Item("Disamt").Visible = False : .Item("Disamt").HeaderText = "Discount" : .Item("Disamt").DisplayIndex = 4
                .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("bc").Width = 60 : .Item("bc").HeaderText = "Branch" : .Item("bc").DisplayIndex = 5 : .Item("bc").ReadOnly = True
                .Item("Avno").Visible = False : .Item("Avtyp").Visible = False : .Item("Asn").Visible = False
                .Item("Acid").Visible = False : .Item("brid").Visible = False
                .Item("Select").Width = 60

            End With
            ' Shows the outstanding panel and disables the main and save frames while it is open.
            FraOut.Visible = True : Framain.Enabled = False : Frasave.Enabled = False
            DgvOut.Focus()
            ' Sends three Tab keystrokes to the focused grid, moving its current cell forward.
            SendKeys.Send("{Tab}") : SendKeys.Send("{Tab}") : SendKeys.Send("{Tab}")
        Catch : MessageBox.Show(Err.Description) : End Try
    End Sub
    ''' <summary>
    ''' Fills the entry controls from RctData only when Editing is set. The posting lines are
    ''' rebuilt from EditDt in every case.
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
                TxtAmt.Text = TransformN(RctData.LeAmt, 12, m_IDecpos, True)
                TxtRc.Text = RctData.Rc
                DtpChdt.Value = RctData.Lechdt
                ' Calls the validating handlers directly so labels and values that depend on the
                ' code and branch are refreshed. The Rc handler runs only when Rc is not blank.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If Trim(TxtRc.Text) <> "" Then TxtRc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting = True Then LblBc.Visible = True : TxtBc.Visible = True
                dtpdt.Value = RctData.Ledt
                ' Disables saving when the voucher date falls outside the accounting entry start
                ' and end dates.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > (m_Sysc.AcEntryEndDate) Then CmdSave.Enabled = False
            End If
            ' ClearFlex replaces SpDt with an empty table of the fixed columns. The rows below are
            ' therefore added to a fresh table.
            ClearFlex()
            For Each dr As DataRow In EditDt.Rows
                ' Values are added by position in ClearFlex's column order. Only the first 17
                ' columns are supplied, so ChequeNo and ChequeDate stay empty.
                SpDt.Rows.Add(rnull(dr("le_sn")), RnullS(dr("le_cod")), RnullS(dr("ac_nm")), RnullS(dr("le_bc")), RnullS(dr("le_rn")), rnull(dr("le_dramt")), rnull(dr("le_cramt")),
                            RnullS(dr("le_rem")), Rnulld(dr("le_cdt")), RnullS(dr("le_flg")), RnullS(dr("le_pc")), RnullS(dr("pr_nm")), RnullS(dr("ac_untyp")), RnullS(dr("le_rc")), rnull(dr("le_acid")), rnull(dr("le_prid")), rnull(dr("le_brid")))
            Next
            ' Totals are recomputed once the rows are in place. ClearFlex's own call ran on the
            ' empty table.
            Calc_Total()
        Catch : MessageBox.Show(Err.Description) : End Try
    End Sub
    ''' <summary>
    ''' Sums adjamt over ColGrid and ticks Sel on each row with a nonzero adjustment, clearing it on
    ''' the rest. The balance is collected minus adjusted: LblCol 1000 with adjustments 300 and 200
    ''' gives LblAdj 500 and LblBal 500. Errors are ignored.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim i As Integer = 0
            Dim tot, adjval As Double : tot = 0
            For Each dr As DataGridViewRow In ColGrid.Rows
                i += 1
                If rnull(dr.Cells("adjamt").Value) <> 0 Then
                    adjval = rnull(dr.Cells("adjamt").Value) : tot += adjval
                End If
                If rnull(dr.Cells("adjamt").Value) <> 0 Then
                    dr.Cells("Sel").Value = True
                Else
                    dr.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(tot, 13, m_IDecpos, True)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True)
        Catch : End Try
    End Sub
    ''' <summary>
    ''' Same summing as Calc_Coltotal, but over DgvOut and its Select column. The total goes to
    ''' LblColTot2 and no balance is computed. Errors are ignored.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Try
            Dim i As Integer = 0
            Dim tot, val As Double : tot = 0
            For Each dr As DataGridViewRow In DgvOut.Rows
                i += 1
                If rnull(dr.Cells("adjamt").Value) <> 0 Then
                    val = rnull(dr.Cells("adjamt").Value) : tot += val
                End If
                If rnull(dr.Cells("adjamt").Value) <> 0 Then
                    dr.Cells("Select").Value = True
                Else
                    dr.Cells("Select").Value = False
                End If
            Next
            LblColTot2.Text = TransformN(tot, 13, m_IDecpos, True)
        Catch : End Try
    End Sub
    ''' <summary>
    ''' Replaces SpDt with a new table rather than clearing the old one, and then refreshes totals
    ''' and the grid. The column order here is what the positional Rows.Add in scatter relies on.
    ''' </summary>
    Private Sub ClearFlex()
        SpDt = New DataTable
        SpDt.Clear()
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
        Calc_Total()
        Gridview()
    End Sub
#End Region
End Class
End Namespace
