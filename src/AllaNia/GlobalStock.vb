Namespace allaNia
''' <summary>
''' Inventory's Firmwise Stock: one product's stock in each branch of this firm and of each firm
''' linked to it (the firms Updmas lists, each asked through its own service).
''' </summary>
Public Class GlobalStock
    Private ProData As New ClassProduct
    Private ProDataFn As New ClassProductFn
    Private Srv As New DBService.DBService
    Private StockDt As New DataTable
    Private Refused As String

    Private Sub GlobalStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Srv.Url = m_URL
    End Sub

    Private Sub TxtPc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchpromas(TxtPc, "")
    End Sub

    Private Sub TxtPc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPc.Validating
        If ActiveControl Is BtnClose Or Len(Trim(TxtPc.Text)) = 0 Then Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a product already refused is refused again without another message.
        If Trim(TxtPc.Text) = Refused Then e.Cancel = True : Exit Sub
        ProDataFn.GetProMas(Trim(TxtPc.Text), ProData)
        If Not ProData.CPM_EXIST Then
            Refused = Trim(TxtPc.Text)
            MsgBox("Invalid Product")
            e.Cancel = True
            Exit Sub
        End If
        Refused = ""
        LblProduct.Text = ProData.CPM_NM
    End Sub

    ''' <summary>Adds the rows of one firm's branch stock under the firm's name.</summary>
    Private Sub AddFirm(ByVal Firm As String, ByVal Ds As DataSet)
        For Each dr As DataRow In Ds.Tables(0).Rows
            StockDt.Rows.Add(Firm, RnullS(dr("BranchCode")), RnullS(dr("Branch")), rnull(dr("Stock")))
        Next
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim Ds As New DataSet
        Dim Conf() As String
        Dim Cs As String
        If Not ProData.CPM_EXIST Or Len(Trim(TxtPc.Text)) = 0 Then
            MsgBox("Enter the Product")
            TxtPc.Focus()
            Exit Sub
        End If
        StockDt = New DataTable
        StockDt.Columns.Add(New DataColumn("Firm", GetType(String)))
        StockDt.Columns.Add(New DataColumn("BranchCode", GetType(String)))
        StockDt.Columns.Add(New DataColumn("Branch", GetType(String)))
        StockDt.Columns.Add(New DataColumn("Stock", GetType(Double)))
        Try
            Srv.Url = m_URL
            AddFirm(m_sFirm, Srv.fvGetVIEWBRSTOCK(m_InvConstring, ProData.CPM_COD, "SERVICE_USER", "SERVICE_KEY_STOCK"))
            Ds = Srv.fvGetUPDMASall(m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
            For Each dataRow As DataRow In Ds.Tables(0).Rows
                ' As the masters are copied to the linked firms: each firm's service gives its
                ' server and login, and its year's catalogs.
                Srv.Url = Trim(RnullS(dataRow("m_url")))
                Conf = Split(Srv.fsGetCs("SERVICE_USER", "SERVICE_KEY"), "|")
                Cs = "Server=" + Conf(0) + ";Initial Catalog=accunit;User Id=" + Conf(1) + ";Pwd=" + Conf(2)
                Dim dss As DataSet = Srv.fvGetUPDMASCS(Cs, CInt(rnull(dataRow("M_FIRMCOD"))), CInt(rnull(dataRow("M_YEARCOD"))), "SERVICE_USER", "SERVICE_PASSWORD")
                If dss.Tables(0).Rows.Count > 0 Then
                    Cs = "Server=" + Trim(RnullS(dss.Tables(0).Rows(0).Item("yr_server"))) + ";Initial Catalog=" + Trim(RnullS(dss.Tables(0).Rows(0).Item("i_data"))) + ";User Id=sa;Pwd=" + Trim(RnullS(dss.Tables(0).Rows(0).Item("yr_pwd")))
                    AddFirm(Trim(RnullS(dataRow("M_FIRMCOD"))), Srv.fvGetVIEWBRSTOCK(Cs, ProData.CPM_COD, "SERVICE_USER", "SERVICE_KEY_STOCK"))
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
        Srv.Url = m_URL
        DgvStock.DataSource = StockDt
        DgvStock.Columns.Item("Firm").Width = 200
        DgvStock.Columns.Item("Branch").Width = 200
        DgvStock.Columns.Item("Stock").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))
        DgvStock.Columns.Item("Stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        LblTotal.Text = TransformN(rnull(StockDt.Compute("sum(Stock)", "")), 12, m_Iqtypos, True, "")
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub GlobalStock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The product box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub GlobalStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
