Namespace allaNia
Partial Public Class JOBOUTWARD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows in the stock grid the party's job stock of the current line's product (what its job
    ''' inwards left), as JOBCONVERSION's Showstock does; Enter on a row (DgStock_KeyDown) takes its
    ''' st_id into column 8.
    ''' </summary>
    Private Sub Showstock(ByVal Id As Object)
        Dim dt1 As New DataTable
        Dim dtpack As New DataTable
        Tstock = 0 : TUstock = 0
        BilldataFn.GetStockshowFORPRODUCTION(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Trim(txtSupCode.Text), dt1, Id, Trim(txtBranch.Text))
        dtpack.Columns.Add(New DataColumn("ST_VN", GetType(String)))
        dtpack.Columns.Add(New DataColumn("ST_DT", GetType(String)))
        dtpack.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        dtpack.Columns.Add(New DataColumn("ST_RN", GetType(String)))
        dtpack.Columns.Add(New DataColumn("st_id", GetType(String)))
        For Each Roww As DataRow In dt1.Rows
            TUstock += rnull(Roww.Item("ST_QTY"))
            dtpack.Rows.Add(RnullS(Roww.Item("ST_VN")), Format(Roww.Item("ST_DT"), "dd-MM-yyyy"), TransformN(rnull(Roww.Item("ST_QTY")), 10, m_Iqtypos, True, ""), RnullS(Roww.Item("ST_RN")), rnull(Roww.Item("ST_ID")))
        Next
        DgStock.DataSource = dtpack
        With DgStock.Columns
            .Item("ST_VN").HeaderText = "Inward"
            .Item("ST_DT").HeaderText = "Date"
            .Item("ST_QTY").HeaderText = "Qty"
            .Item("ST_RN").HeaderText = "DC No."
            .Item("st_id").Visible = False
        End With
        LblStock.Text = TransformN(TUstock, 10, m_Iqtypos, True, "")
        FraStock.Visible = True
        DgStock.Focus()
    End Sub

    ''' <summary>
    ''' A product code in column 1 fills the line's name, rate, product id and last code (as
    ''' JOBCONVERSION's KtFlex1_KtValidate does); a quantity in column 3 opens the stock grid to
    ''' pick the job stock it goes out of; a quantity or rate recalculates the totals.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        If KtFlex1.Col = 1 Then
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = "." Then
                Btnsave.Focus()
                Exit Sub
            End If
            ProDataFn.GetProMas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), ProData)
            If Not ProData.CPM_EXIST Then
                KtFlex1.Valid = False
                Exit Sub
            End If
            KtFlex1.set_TextMatrix(KtFlex1.Row, 2, ProData.CPM_NM)
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 7))) Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 4, TransformN(rnull(ProData.CPM_PRT), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Row, 6, CStr(ProData.CPM_ID))
                KtFlex1.set_TextMatrix(KtFlex1.Row, 8, CStr(0))
            End If
            KtFlex1.set_TextMatrix(KtFlex1.Row, 7, Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))))
            Exit Sub
        End If
        If KtFlex1.Col = 3 Then Showstock(Stid)
        If KtFlex1.Col = 3 Or KtFlex1.Col = 4 Then Calc_Total()
    End Sub

End Class
End Namespace
