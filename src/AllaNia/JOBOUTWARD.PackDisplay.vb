' Shows the packing choices for the product code in the current row of KtFlex1.
' ProDataFn.GetProMas fills the shared ProData from that code, and only its fields are read
' afterward. If the product has no alternate pack quantities, its unit values go straight into the
' grid row and Calc_Total runs. Otherwise DgvPack is shown with a base row plus one row for each
' nonzero pack quantity, with each rate scaled to that quantity.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Math
Namespace allaNia
Partial Public Class JOBOUTWARD
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

    Private Sub Packdisplay()
        ' Any runtime error skips to the next statement, so a failed lookup or a missing column
        ' leaves the grid partly set instead of raising.
        On Error Resume Next
        Dim dt As New DataTable
        Dim i As Integer
        dt.Clear()
        dt.Columns.Add(New DataColumn("p_qty", GetType(String)))
        dt.Columns.Add(New DataColumn("p_pac", GetType(String)))
        dt.Columns.Add(New DataColumn("P_prt", GetType(String)))
        dt.Columns.Add(New DataColumn("p_mrp", GetType(String)))

        dt = New DataTable
        ' Column 1 of the selected row holds the product code; it is trimmed before the lookup.
        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST = True Then
            ' With both pack quantities zero there is no choice to offer, so the unit, packing and
            ' rate are copied into columns 37, 5 and 10, and the totals are recalculated.
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 37) = ProData.CPM_UN
                KtFlex1.TextMatrix(KtFlex1.Row, 5) = ProData.CPM_UNP
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = ProData.CPM_PRT
                Calc_Total()
            Else
                DgvPack.Visible = True
                dt.Clear()
                dt.Columns.Add(New DataColumn("p_qty", GetType(String)))
                dt.Columns.Add(New DataColumn("p_pac", GetType(String)))
                dt.Columns.Add(New DataColumn("P_prt", GetType(String)))
                dt.Columns.Add(New DataColumn("p_mrp", GetType(String)))
                ' The first row is the base unit at the stored buying rate and M.R.P.
                dt.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_PRT), 9, m_IDecpos), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos))
                If rnull(ProData.CPM_Q1) <> 0 Then
                    ' Rates scale by pack quantity over unit quantity. For example, CPM_PRT 100,
                    ' CPM_UN 1 and CPM_Q1 12 give 1200. A zero unit quantity is treated as 1 to
                    ' avoid dividing by zero.
                    dt.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0), RnullS(ProData.CPM_P1), TransformN((rnull(ProData.CPM_PRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos))
                End If
                If rnull(ProData.CPM_Q2) <> 0 Then
                    dt.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0), RnullS(ProData.CPM_P2), TransformN((rnull(ProData.CPM_PRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos))
                End If
                ' Binding generates grid columns named after the DataTable columns, which the
                ' block below then styles by name.
                DgvPack.DataSource = dt
                DgvPack.EnableHeadersVisualStyles = False
                DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

                With DgvPack.Columns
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
                    ' Str puts a leading space before a positive number, and LTrim strips it, so
                    ' m_IDecpos 2 yields "N2".
                    .Item("p_prt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    .Item("p_mrp").Width = 85
                    .Item("p_mrp").HeaderText = "M.R.P"
                    .Item("p_mrp").ReadOnly = True
                    .Item("p_mrp").DisplayIndex = 3
                    .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_mrp").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                End With
            End If
        End If
    End Sub

End Class
End Namespace
