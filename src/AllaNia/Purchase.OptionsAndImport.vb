' Supports the purchase form's side panels: the add/less adjustment grid, keyboard handling for
' the account grid, a selling-rate panel built from the purchase lines in KtFlex1, column
' show/hide toggles, tax-code checks and importing pending transfer bills. In the rate panel, rows
' flow from KtFlex1 into DgBarcode, the user edits margins there, and BtnPrint writes the
' resulting rates back into KtFlex1. Import runs in two steps: CmdImport_Click lists pending
' bills, then a double-click loads one into ImpData and hands off to CmdIok_Click. The handlers
' share form state such as AddLessDt, RctData, Txdata, ImpData, ImportId and ImportType.
Imports System.ComponentModel
Imports System.Data.OleDb

Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the adjustment grid for the voucher in txtVouNo, loads adjustments through
    ''' GetRctAdj into dt4, binds the result and then recomputes the add/less total; an exception
    ''' anywhere stops the rest of the setup without notice.
    ''' </summary>
    Private Sub AddLess_Scatter()
        Try
            Dim dt4 As New DataTable
            Dim dr4 As DataRow
            ' A fresh table on each call keeps rows and columns from an earlier voucher from
            ' piling up; every column is a string, so amounts are held as formatted text.
            AddLessDt = New DataTable
            AddLessDt.Clear()
            AddLessDt.Columns.Add(New DataColumn("ac_cod", GetType(String)))
            AddLessDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            AddLessDt.Columns.Add(New DataColumn("ac_amt", GetType(String)))
            AddLessDt.Columns.Add(New DataColumn("ac_opc", GetType(String)))
            AddLessDt.Columns.Add(New DataColumn("ac_opcnm", GetType(String)))
            AddLessDt.Columns.Add(New DataColumn("ac_rem", GetType(String)))
            AddLessDt.Columns.Add(New DataColumn("ac_typ", GetType(String)))
            AddLessDt.Columns.Add(New DataColumn("ac_acid", GetType(String)))
            AddLessDt.Columns.Add(New DataColumn("ac_opcid", GetType(String)))

            ' Val turns non-numeric voucher text into 0, which is then passed as the voucher
            ' number.
            RctdataFn.GetRctAdj(Val(txtVouNo.Text), RctData, dt4)

            For Each dr4 In dt4.Rows
                ' Only adjustments of type 1 go into the grid; each added row gets ac_typ 1,
                ' ac_opcid 0 and empty ac_opc and ac_opcnm values.
                If rnull(dr4("ra_typ")) = 1 Then
                    AddLessDt.Rows.Add(RnullS(dr4("ra_accod")), RnullS(dr4("ac_nm")), TransformN(rnull(dr4("ra_amt")), 10, m_IDecpos, True),
                                        "", "", RnullS(dr4("ra_rem")), 1, RnullS(dr4("ra_acid")), 0)
                End If
            Next

            ' Binding has to come before the column setup below, because the named columns exist
            ' only once DataSource has generated them.
            DgvAddLess.DataSource = AddLessDt
            DgvAddLess.EnableHeadersVisualStyles = False
            DgvAddLess.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvAddLess.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With DgvAddLess.Columns
                .Item("ac_cod").Width = 120
                .Item("ac_cod").HeaderText = "A/c Code"
                .Item("ac_cod").DisplayIndex = 0

                ' The cast relies on the generated column being a text box column; it limits
                ' account codes to 15 characters.
                CType(DgvAddLess.Columns("ac_cod"), DataGridViewTextBoxColumn).MaxInputLength = 15
                .Item("ac_nm").Width = 300
                .Item("ac_nm").HeaderText = "Description"
                .Item("ac_nm").ReadOnly = True
                .Item("ac_nm").DisplayIndex = 1
                .Item("ac_amt").Width = 100
                .Item("ac_amt").HeaderText = "Amount"
                .Item("ac_amt").DisplayIndex = 2

                .Item("ac_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ' With m_IDecpos = 2, Str gives " 2", LTrim drops the space, and the format
                ' becomes "N2".
                .Item("ac_amt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                .Item("ac_rem").Width = 200
                .Item("ac_rem").HeaderText = "Remark"
                .Item("ac_rem").DisplayIndex = 3

                CType(DgvAddLess.Columns("ac_rem"), DataGridViewTextBoxColumn).MaxInputLength = 25
                ' These hidden columns keep the type and id values with each row without showing
                ' them.
                .Item("ac_typ").Visible = False
                .Item("ac_acid").Visible = False
                .Item("ac_opcid").Visible = False
                .Item("ac_opc").Visible = False
                .Item("ac_opcnm").Visible = False
            End With
            Calc_Addlesstotal()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Delete removes the current row after confirmation, with Cancel as the default button, and
    ''' then refreshes the account total. F3 in column 0 runs an account search, and Enter moves the
    ''' cursor with queued keystrokes.
    ''' </summary>
    Private Sub AcGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles AcGrid.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Delete Row", MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                AcGrid.Rows.Remove(AcGrid.CurrentRow)
                Calc_Actotal()
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If AcGrid.CurrentCell.ColumnIndex = 0 Then
                ' LblError serves as the carrier for the search: the cell value goes in,
                ' m_SrchAcmas fills it, and the result is written back before the label is
                ' cleared.
                LblError.Text = RnullS(AcGrid.Item(0, AcGrid.CurrentRow.Index).Value)
                m_SrchAcmas(LblError, "")
                AcGrid.Item(0, AcGrid.CurrentRow.Index).Value = LblError.Text
                ' The Enter keystroke is sent only when the search returned a code, so a cancelled
                ' search leaves the cursor where it was.
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{Enter}")
                End If
                LblError.Text = ""
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' In columns 1 and 2, Tab moves right, and Up cancels the grid's own move down on
            ' Enter; Up is skipped on the last row, where the grid has no row below.
            If AcGrid.CurrentCell.ColumnIndex > 0 And AcGrid.CurrentCell.ColumnIndex < 3 Then
                SendKeys.Send("{TAB}")
                If AcGrid.CurrentRow.Index + 1 < AcGrid.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If
            ElseIf AcGrid.CurrentCell.ColumnIndex = 3 Then
                SendKeys.Send("{HOME}")
            ElseIf AcGrid.CurrentCell.ColumnIndex = 0 Then
                ' In column 0 the same Up correction applies, and then two Right presses jump to
                ' column 2, passing over column 1.
                If AcGrid.CurrentRow.Index + 1 < AcGrid.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If
                SendKeys.Send("{RIGHT}")
                SendKeys.Send("{RIGHT}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputing here keeps the account total current each time the user leaves a row.
    ''' </summary>
    Private Sub AcGrid_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles AcGrid.RowValidating
        On Error Resume Next
        Call Calc_Actotal()
    End Sub

    Private Sub TxtExpPer_TextChanged(sender As Object, e As EventArgs) Handles TxtExpPer.TextChanged
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Opens the selling-rate panel with one row per purchase line. Line value (column 11 minus
    ''' column 24) is scaled by bill net over total less discount and divided by column 4 plus
    ''' column 17. Example: total 1000, add 50, discount 100 gives 950/900; a line value of 90
    ''' becomes 95, and over 10 units the cost is 9.5.
    ''' </summary>
    Private Sub BtnSeRate_Click(sender As Object, e As EventArgs) Handles BtnSeRate.Click
        On Error Resume Next
        FraBarcode.Visible = True
        Dim dbldap, dblmargin As Double
        Dim DtGst As New DataTable
        DgBarcode.Refresh()

        DtGst = New DataTable
        DtGst.Columns.Add(New DataColumn("rt_slno", GetType(String)))
        DtGst.Columns.Add(New DataColumn("rt_pc", GetType(String)))
        DtGst.Columns.Add(New DataColumn("rt_pn", GetType(String)))
        DtGst.Columns.Add(New DataColumn("rt_prt", GetType(String)))
        DtGst.Columns.Add(New DataColumn("rt_mrp", GetType(String)))
        DtGst.Columns.Add(New DataColumn("rt_nrt", GetType(String)))
        DtGst.Columns.Add(New DataColumn("rt_mar", GetType(String)))
        DtGst.Columns.Add(New DataColumn("rt_srt", GetType(String)))
        DtGst.Columns.Add(New DataColumn("rt_tax", GetType(String)))
        Dim i As Integer
        ' Row 0 of KtFlex1 is the header row, so the loop starts at 1.
        For i = 1 To KtFlex1.Rows - 1
            ' Lines where columns 4 and 17 add up to zero are skipped, which also keeps the
            ' per-unit division below from dividing by zero.
            If rnull(KtFlex1.TextMatrix(i, 4)) + rnull(KtFlex1.TextMatrix(i, 17)) = 0 Then Continue For
            dbldap = rnull(KtFlex1.TextMatrix(i, 11)) - rnull(KtFlex1.TextMatrix(i, 24))
            dblmargin = Val(LblTot.Text) + Val(TxtAdd.Text) - Val(TxtLess.Text) - Val(LblDis.Text) + Val(TxtExp.Text)
            dbldap = dblmargin / (Val(LblTot.Text) - Val(LblDis.Text)) * dbldap
            dbldap = Math.Round(dbldap / (rnull(KtFlex1.TextMatrix(i, 4)) + rnull(KtFlex1.TextMatrix(i, 17))), m_IDecpos)
            ' rt_slno keeps the KtFlex1 row index so BtnPrint can write back to the same line; the
            ' margin starts at Sysc.Margper.
            DtGst.Rows.Add(i, Trim(RnullS(KtFlex1.TextMatrix(i, 1))), Trim(RnullS(KtFlex1.TextMatrix(i, 2))),
                           Trim(RnullS(KtFlex1.TextMatrix(i, 10))), Trim(RnullS(KtFlex1.TextMatrix(i, 13))), dbldap,
                           Sysc.Margper, Trim(RnullS(KtFlex1.TextMatrix(i, 15))), Trim(RnullS(KtFlex1.TextMatrix(i, 9))))
        Next

        DgBarcode.DataSource = DtGst
        DgBarcode.EnableHeadersVisualStyles = False
        DgBarcode.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
        DgBarcode.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgBarcode.Columns
            .Item("rt_slno").Width = 50
            .Item("rt_slno").HeaderText = "No."
            .Item("rt_slno").DisplayIndex = 0
            .Item("rt_slno").ReadOnly = True
            .Item("rt_pc").Width = 100
            .Item("rt_pc").HeaderText = "Code"
            .Item("rt_pc").DisplayIndex = 1
            .Item("rt_pc").ReadOnly = True
            .Item("rt_pn").Width = 200
            .Item("rt_pn").HeaderText = "Name"
            .Item("rt_pn").DisplayIndex = 2
            .Item("rt_pn").ReadOnly = True
            .Item("rt_prt").Width = 80
            .Item("rt_prt").HeaderText = "By.Rate"
            .Item("rt_prt").DisplayIndex = 3
            .Item("rt_prt").ReadOnly = True
            .Item("rt_mrp").Width = 80
            .Item("rt_mrp").HeaderText = "MRP"
            .Item("rt_mrp").DisplayIndex = 4
            .Item("rt_mrp").ReadOnly = True
            .Item("rt_nrt").Width = 80
            .Item("rt_nrt").HeaderText = "Cost"
            .Item("rt_nrt").DisplayIndex = 5
            .Item("rt_nrt").ReadOnly = True
            .Item("rt_mar").Width = 80
            .Item("rt_mar").HeaderText = "Marg%"
            .Item("rt_mar").DisplayIndex = 6
            .Item("rt_srt").Width = 100
            .Item("rt_srt").HeaderText = "Se.Rate"
            .Item("rt_srt").DisplayIndex = 7
            .Item("rt_tax").Visible = False
        End With
    End Sub

    Private Sub BtnBarclose_Click(sender As Object, e As EventArgs) Handles BtnBarclose.Click
        On Error Resume Next
        FraBarcode.Visible = False
        KtFlex1.Focus()
    End Sub

    ''' <summary>
    ''' Uses FormattedValue because the edited margin is not yet committed while validating. A
    ''' margin of zero leaves Se.Rate unchanged. Math.Round to 0 digits rounds halves to even, so
    ''' 12.5 becomes 12.
    ''' </summary>
    Private Sub DgBarcode_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DgBarcode.CellValidating
        On Error Resume Next
        If e.ColumnIndex = 6 Then
            If Not rnull(e.FormattedValue) = 0 Then
                If ChkMrp.Checked = True Then
                    ' With ChkMrp checked, the rate is MRP less the margin percentage, for example
                    ' MRP 200 at 10% gives 180.
                    DgBarcode.Item(7, e.RowIndex).Value = TransformN(Math.Round(rnull(DgBarcode.Item(4, e.RowIndex).Value) - rnull(DgBarcode.Item(4, e.RowIndex).Value) * rnull(e.FormattedValue) / 100, 0), 10, m_IDecpos, True)
                Else
                    If m_Incl = 1 Then
                        ' When m_Incl is 1, the hidden tax percentage in column 8 is added to the
                        ' margin: a cost of 9.5 at 20% plus 5% tax gives 11.875, which rounds to
                        ' 12.
                        DgBarcode.Item(7, e.RowIndex).Value = TransformN(Math.Round(rnull(DgBarcode.Item(5, e.RowIndex).Value) + rnull(DgBarcode.Item(5, e.RowIndex).Value) * (rnull(e.FormattedValue) + rnull(DgBarcode.Item(8, e.RowIndex).Value)) / 100, 0), 10, m_IDecpos, True)
                    Else
                        DgBarcode.Item(7, e.RowIndex).Value = TransformN(Math.Round(rnull(DgBarcode.Item(5, e.RowIndex).Value) + rnull(DgBarcode.Item(5, e.RowIndex).Value) * rnull(e.FormattedValue) / 100, 0), 10, m_IDecpos, True)
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies every nonzero Se.Rate into column 15 of the KtFlex1 row stored in column 0, then
    ''' closes the panel; rows with a zero rate leave their line untouched.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        On Error Resume Next
        Dim i As Integer
        For i = 0 To DgBarcode.Rows.Count - 1
            If Not rnull(DgBarcode.Item(7, i).Value) = 0 Then
                KtFlex1.TextMatrix(CInt(rnull(DgBarcode.Item(0, i).Value)), 15) = Trim(TransformN(rnull(DgBarcode.Item(7, i).Value), 12, m_IDecpos, True))
            End If
        Next
        FraBarcode.Visible = False
        KtFlex1.Focus()
    End Sub

    ''' <summary>
    ''' Each toggle sets the column to its display width and then sets it back to 0 when the box is
    ''' unchecked; a width of 0 hides the column. Here the column is 6.
    ''' </summary>
    Private Sub ChkBatch_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBatch.CheckedChanged
        On Error Resume Next
        KtFlex1.ColWidth(6) = 1200
        If ChkBatch.Checked = False Then KtFlex1.ColWidth(6) = 0
        KtFlex1.Refresh()
    End Sub

    ''' <summary>
    ''' Same show/hide pattern for column 18.
    ''' </summary>
    Private Sub ChkRepl_CheckedChanged(sender As Object, e As EventArgs) Handles ChkRepl.CheckedChanged
        On Error Resume Next
        KtFlex1.ColWidth(18) = 1200
        If ChkRepl.Checked = False Then KtFlex1.ColWidth(18) = 0
        KtFlex1.Refresh()
    End Sub

    ''' <summary>
    ''' Same show/hide pattern for column 17, the second quantity column that the rate panel adds to
    ''' column 4.
    ''' </summary>
    Private Sub ChkFree_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFree.CheckedChanged
        On Error Resume Next
        KtFlex1.ColWidth(17) = 1200
        If ChkFree.Checked = False Then KtFlex1.ColWidth(17) = 0
        KtFlex1.Refresh()
    End Sub

    ''' <summary>
    ''' Same show/hide pattern for column 22.
    ''' </summary>
    Private Sub ChkShort_CheckedChanged(sender As Object, e As EventArgs) Handles ChkShort.CheckedChanged
        On Error Resume Next
        KtFlex1.ColWidth(22) = 1200
        If ChkShort.Checked = False Then KtFlex1.ColWidth(22) = 0
        KtFlex1.Refresh()
    End Sub

    ''' <summary>
    ''' Totals are recomputed when the discount percentage box loses focus, not on every keystroke.
    ''' </summary>
    Private Sub Txtdisper_LostFocus(sender As Object, e As EventArgs) Handles Txtdisper.LostFocus
        On Error Resume Next
        Call Calc_Total()
    End Sub

    ''' <summary>
    ''' Same show/hide pattern for column 3, at 1500 wide.
    ''' </summary>
    Private Sub ChkBarcode_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBarcode.CheckedChanged
        On Error Resume Next
        KtFlex1.ColWidth(3) = 1500
        If ChkBarcode.Checked = False Then KtFlex1.ColWidth(3) = 0
        KtFlex1.Refresh()
    End Sub

    ''' <summary>
    ''' Looks up the tax code through GetPTxMas into the shared Txdata; an unknown code cancels
    ''' validation, which keeps focus in the box.
    ''' </summary>
    Private Sub TxtGptax_Validating(sender As Object, e As CancelEventArgs) Handles TxtGptax.Validating
        On Error Resume Next
        TxdataFn.GetPTxMas(Val(TxtGptax.Text), Txdata)
        If Txdata.Txexists = False Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Same check as TxtGptax, and it overwrites the same Txdata.
    ''' </summary>
    Private Sub TxtStper_Validating(sender As Object, e As CancelEventArgs) Handles TxtStper.Validating
        On Error Resume Next
        TxdataFn.GetPTxMas(Val(TxtStper.Text), Txdata)
        If Txdata.Txexists = False Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Same show/hide pattern for column 7, at 1000 wide.
    ''' </summary>
    Private Sub Chkexp_CheckedChanged(sender As Object, e As EventArgs) Handles Chkexp.CheckedChanged
        On Error Resume Next
        KtFlex1.ColWidth(7) = 1000
        If Chkexp.Checked = False Then KtFlex1.ColWidth(7) = 0
        KtFlex1.Refresh()
    End Sub

    ''' <summary>
    ''' Clears the import fields, shows both panels and lists the pending transfer bills for the
    ''' branch in LblBranch.Tag. The column setup expects the returned table to contain Branch,
    ''' SH_ID, BillNo, Br_Cod and Type, and this handler has no error handling.
    ''' </summary>
    Private Sub CmdImport_Click(sender As Object, e As EventArgs) Handles CmdImport.Click
        TxtBrFrom.Text = ""
        TxtIbno.Text = ""
        LblBrfrom.Text = ""
        ' Setting index 0 requires CmbCtyp to contain at least one item.
        CmbCtyp.SelectedIndex = 0

        FraImport.Visible = True
        FraPending.Visible = True

        Dim dt As New DataTable
        dt = New DataTable
        dt.Clear()
        ' The returned table replaces the empty one created above.
        dt = RctdataFn.GET_TFRBILLPENDING(LblBranch.Tag)

        DgvPend.DataSource = dt
        DgvPend.EnableHeadersVisualStyles = False
        DgvPend.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPend.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvPend.Columns
            .Item("Branch").Width = 200
            .Item("SH_ID").Visible = False
            .Item("BillNo").Width = 100
            .Item("Br_Cod").HeaderText = "Br.Code"
            .Item("Type").Visible = True
        End With
        DgvPend.Focus()
    End Sub

    Private Sub DgvPend_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPend.CellDoubleClick
        ' A zero SH_ID means the clicked row holds no bill, and nothing happens.
        If Not rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("SH_ID").Value) = 0 Then

            ' The bill number and source branch are put into the text boxes first, because
            ' GET_TFRBILL reads them from there.
            TxtIbno.Text = Trim(RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("BillNo").Value))
            TxtBrFrom.Text = Trim(RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Br_Cod").Value))

            ImpData = RctdataFn.GET_TFRBILL(TxtIbno.Text, TxtBrFrom.Text, rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Type").Value), LblBranch.Tag, RctData)
            FraImport.Visible = False

            ' Type 1 selects the first purchase type and leaves CmbRtyp editable; any other type
            ' forces the second purchase type and fixes CmbRtyp at index 0.
            If rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Type").Value) = 1 Then
                CmbType.SelectedIndex = 0
                CmbRtyp.Enabled = True
            Else
                CmbType.SelectedIndex = 1
                CmbRtyp.SelectedIndex = 0
                CmbRtyp.Enabled = False
            End If
            ' ImportId and ImportType have to be set, and CmbType locked, before CmdIok_Click runs
            ' with the loaded ImpData.
            ImportId = rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("SH_ID").Value)
            ImportType = rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Type").Value)
            CmbType.Enabled = False
            ' Nothing is passed as the event arguments, so CmdIok_Click gets no event data from
            ' this call.
            CmdIok_Click(Me, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Only the import panel is hidden here; FraPending keeps whatever visibility it had.
    ''' </summary>
    Private Sub CmdIexit_Click(sender As Object, e As EventArgs) Handles CmdImpclose.Click
        FraImport.Visible = False
    End Sub

    Private Sub TxtBrFrom_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBrFrom.KeyDown
        ' F3 opens the branch search, which fills TxtBrFrom.
        If e.KeyCode = Keys.F3 Then m_SrchBranch(TxtBrFrom, "")
    End Sub

    Private Sub TxtBrFrom_TextChanged(sender As Object, e As EventArgs) Handles TxtBrFrom.TextChanged

    End Sub

    Private Sub TxtIbno_TextChanged(sender As Object, e As EventArgs) Handles TxtIbno.TextChanged

    End Sub

End Class
End Namespace
