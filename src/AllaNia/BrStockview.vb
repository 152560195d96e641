Namespace allaNia
''' <summary>
''' The stock of one product in every branch, opened from Indent and LPONEW (Branch Stock button).
''' The caller puts the product's name in LblProd and its code in m_Globalcode before Show.
''' </summary>
Public Class BrStockview
    Private Stodata As New ClassStock
    Private StodataFn As New ClassStockFn

    Private Sub BrStockview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Dt As New DataTable
        StodataFn.GetBrStockView(m_Globalcode, Dt)
        DgvStock.DataSource = Dt
        DgvStock.EnableHeadersVisualStyles = False
        DgvStock.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.SteelBlue
        DgvStock.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.White
        With DgvStock.Columns
            .Item("Branch").Width = 250
            .Item("Stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("Stock").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))
            .Item("Loose").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub

    Private Sub BrStockview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
