' Lets the user pick a pack size for the product in the current row of KtFlex1. Packdisplay looks
' up the code from column 1 into the shared ProData. If the product has no alternate pack
' quantities, it fills the row directly. Otherwise it shows DgvPack with one row per pack, and
' pressing Enter there copies the chosen pack back into the same KtFlex1 row. Both paths finish
' with Showstock and Calc_Total. The handoff relies on KtFlex1.Row not moving while the grid is
' open.
Namespace allaNia
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Private Sub Packdisplay()
        On Error Resume Next
        Dim Proview As DataTable = New DataTable
        Proview = New DataTable
        Searchshown = True
        ' Column 1 of the current row holds the product code, and GetProMas fills ProData, which
        ' the later steps read.
        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.get_TextMatrix(CInt(CDbl(KtFlex1.Row)), 1))), ProData)
        If ProData.CPM_EXIST = True Then
            ' With both alternate quantities zero there is nothing to choose, so the unit packing
            ' and unit quantity go straight into columns 4 and 23 and the grid is never shown.
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                Me.KtFlex1.set_TextMatrix(CInt(CDbl(KtFlex1.Row)), 4, RnullS(ProData.CPM_UNP))
                Me.KtFlex1.set_TextMatrix(CInt(CDbl(KtFlex1.Row)), 23, ProData.CPM_UN)

                Showstock()
                Calc_Total()
                Exit Sub
            End If
            DgvPack.Visible = True
            ' Every column is a string because each value is pre-formatted by TransformN before
            ' display.
            Proview.Clear()
            Proview.Columns.Add(New DataColumn("p_qty", GetType(String)))
            Proview.Columns.Add(New DataColumn("p_pac", GetType(String)))
            Proview.Columns.Add(New DataColumn("P_prt", GetType(String)))
            Proview.Columns.Add(New DataColumn("p_mrp", GetType(String)))
            ' The first row is the base unit, with the buy rate CPM_PRT and CPM_SRT taken as
            ' stored.
            Proview.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0, True, ""), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_PRT), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True, ""))
            If rnull(ProData.CPM_Q1) <> 0 Then
                ' Rates are scaled by pack quantity over unit quantity. For example, with UN 1,
                ' PRT 10 and Q1 12, the buy rate is 120. A UN of 0 is treated as 1 so the division
                ' cannot fail.
                Proview.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0, True, ""), RnullS(ProData.CPM_P1), TransformN(rnull(ProData.CPM_PRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""))
            End If
            ' This row is added only for a nonzero Q2, so the grid ends up with two or three rows.
            If rnull(ProData.CPM_Q2) <> 0 Then
                Proview.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0, True, ""), RnullS(ProData.CPM_P2), TransformN(rnull(ProData.CPM_PRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""))
            End If
            Me.DgvPack.DataSource = Proview
            Me.DgvPack.EnableHeadersVisualStyles = False
            Me.DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            Me.DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With Me.DgvPack.Columns
                .Item("p_qty").Width = 50
                .Item("p_qty").HeaderText = "Qty"
                .Item("p_qty").DisplayIndex = 0
                .Item("p_qty").ReadOnly = True
                .Item("p_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_qty").DefaultCellStyle.Format = "N0"

                .Item("p_pac").Width = 50
                .Item("p_pac").HeaderText = "Packing"
                .Item("p_pac").DisplayIndex = 1
                .Item("p_pac").ReadOnly = True

                .Item("p_prt").Width = 85
                .Item("p_prt").HeaderText = "Buy.Rate"
                .Item("p_prt").ReadOnly = True
                .Item("p_prt").DisplayIndex = 2
                .Item("p_prt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_prt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ' If m_IDecpos is 2 the format becomes "N2". Str puts a leading space before
                ' positive numbers, and LTrim removes it.
                .Item("p_prt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                .Item("p_mrp").Width = 85
                .Item("p_mrp").HeaderText = "M.R.P"
                .Item("p_mrp").ReadOnly = True
                .Item("p_mrp").DisplayIndex = 3
                .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
            End With
        End If
    End Sub
    Private Sub DgvPack_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPack.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Return Then
            ' Column 3 is read before the copy and then written back through CtlText and the cell,
            ' so it keeps its value after the pack is chosen.
            Dim msrt As Double = rnull(KtFlex1.get_TextMatrix(CInt(CDbl(KtFlex1.Row)), 3))
            ' Grid columns 0, 1 and 2 are read by position as quantity, packing and buy rate, and
            ' they go into row columns 23, 4 and 7. The rate is rounded to m_IDecpos places.
            KtFlex1.set_TextMatrix(CInt(KtFlex1.Row), 23, rnull(DgvPack.Item(0, DgvPack.CurrentRow.Index).Value))
            KtFlex1.set_TextMatrix(CInt(KtFlex1.Row), 4, RnullS(DgvPack.Item(1, DgvPack.CurrentRow.Index).Value))
            KtFlex1.set_TextMatrix(CInt(KtFlex1.Row), 7, System.Math.Round(rnull(DgvPack.Item(2, DgvPack.CurrentRow.Index).Value), m_IDecpos))
            KtFlex1.CtlText = msrt
            KtFlex1.set_TextMatrix(CInt(KtFlex1.Row), 3, msrt)
            ' Hiding the grid and recomputing matches the single-pack path in Packdisplay.
            DgvPack.Visible = False
            Showstock()
            Calc_Total()
        End If
    End Sub
End Class
End Namespace
