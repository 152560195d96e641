Namespace allaNia
''' <summary>
''' The stock batches of one product (F6 on Indent's grid). The caller puts the product's code in
''' m_Globalcode before Show.
''' </summary>
Public Class Stock
    ''' <summary>
    ''' Stodata is passed to GetStoMas together with Dt. Only Dt's rows are read here.
    ''' </summary>
    Private Stodata As New ClassStock
    Private StodataFn As New ClassStockFn

    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Dt As New DataTable
        Dim View As New DataTable
        LblProd.Text = m_Globalcode
        ' The batch rows come from Dt after this call. If Dt is empty, the grid shows only
        ' headers.
        StodataFn.GetStoMas(m_Globalcode, Stodata, Dt)
        ' Every column is String, so the values are formatted into text before binding, and the
        ' grid sorts them as text.
        View.Columns.Add(New DataColumn("Branch", GetType(String)))
        View.Columns.Add(New DataColumn("Batch", GetType(String)))
        View.Columns.Add(New DataColumn("Bill No.", GetType(String)))
        View.Columns.Add(New DataColumn("Date", GetType(String)))
        View.Columns.Add(New DataColumn("Supplier", GetType(String)))
        View.Columns.Add(New DataColumn("Rate", GetType(String)))
        View.Columns.Add(New DataColumn("Stock", GetType(String)))
        For Each VDR As DataRow In Dt.Rows
            ' Each field goes through RnullS or rnull before display. Rate and stock are passed to
            ' TransformN with width 12 and the decimal counts m_IDecpos and m_Iqtypos.
            View.Rows.Add(RnullS(VDR("st_brcod")), RnullS(VDR("st_bn")), RnullS(VDR("st_rn")), RnullS(VDR("st_bdt")), RnullS(VDR("su_nm")),
                          TransformN(rnull(VDR("st_srt")), 12, m_IDecpos, True, ""), TransformN(rnull(VDR("st_qty")), 12, m_Iqtypos, True, ""))
        Next
        DgvStock.DataSource = View
        DgvStock.EnableHeadersVisualStyles = False
        DgvStock.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.SteelBlue
        DgvStock.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.White
        ' The numbers are text here, so they are right-aligned explicitly.
        DgvStock.Columns("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvStock.Columns("Stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub Stock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes at once, with no confirmation.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
