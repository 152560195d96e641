' The menu handlers below open screens that aren't written yet: no class of the name they create
' exists in the program. They were moved here from the other MainFormOLD pieces, lines unchanged; this
' piece stays out of the build (a Compile Remove line in App.vbproj) until those screens exist.
Namespace allaNia
Partial Public Class MainFormOLD
    Inherits System.Windows.Forms.Form

    ' from MainFormOLD.4.vb: DeptwiseSales, ExpList, GPProdNew, ProductlistNew, PurchaseRegNew, SalesRetRegisterNew
    ''' <summary>
    ''' Inventory report windows also open a new instance on each click, with no loaded check.
    ''' </summary>
    Private Sub InventoryReports_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles InventoryReports.DropDownItemClicked
        If e.ClickedItem.Name = "Expiry_List" Then
            Dim M As New ExpList
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Dept_Wise_Sales" Then
            Dim M As New DeptwiseSales
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Sales_Return_Register" Then
            Dim M As New SalesRetRegisterNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Purchase_Register" Then
            Dim M As New PurchaseRegNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Productwise_GP" Then
            Dim M As New GPProdNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Cancelled_Bills" Then
            ' The Cancelled_Bills item opens OLDCancelledReport.
            Dim M As New OLDCancelledReport
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Datewise_GP" Then
            Dim M As New GpDate
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Item_List" Then
            Dim M As New ProductlistNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Stock_Statement" Then
            Dim M As New StockStatementNEW
            M.MdiParent = Me
            M.Show()
        Else

        End If
    End Sub

    ' from MainFormOLD.4.vb: SalRegDet
    Private Sub BillWiseSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillWiseSalesToolStripMenuItem.Click
        Dim M As New SalRegDet
        M.MdiParent = Me
        M.Show()
    End Sub

    ' from MainFormOLD.5.vb: QTNRegNew
    Private Sub Quotation_Register_Click(sender As Object, e As EventArgs) Handles Quotation_Register.Click
        Dim Newquotationreg As New QTNRegNew
        Newquotationreg.MdiParent = Me
        Newquotationreg.Show()
    End Sub

    ' from MainFormOLD.5.vb: TfrRegisterNew
    Private Sub Transfer_Register_Click(sender As Object, e As EventArgs) Handles Transfer_Register.Click
        Dim Newtranregfrm As New TfrRegisterNew
        Newtranregfrm.MdiParent = Me
        Newtranregfrm.Show()
    End Sub

    ' from MainFormOLD.5.vb: QuoteStatus
    Private Sub QuotStatus_Click(sender As Object, e As EventArgs) Handles QuotStatus.Click
        Dim n As New QuoteStatus()
        n.MdiParent = Me
        n.Show()
    End Sub

    ' from MainFormOLD.5.vb: DcRegister
    Private Sub dcreg_Click(sender As Object, e As EventArgs) Handles dcreg.Click
        Dim n As New DcRegister()
        n.MdiParent = Me
        n.Show()
    End Sub

    ' from MainFormOLD.5.vb: QuotDetReg
    Private Sub Quotation_Register_Detailed_Click(sender As Object, e As EventArgs) Handles Quotation_Register_Detailed.Click
        Dim n As New QuotDetReg()
        n.MdiParent = Me
        n.Show()
    End Sub

    ' from MainFormOLD.5.vb: DCRegDet
    Private Sub DC_Register_Detailed_Click(sender As Object, e As EventArgs) Handles DC_Register_Detailed.Click
        Dim n As New DCRegDet()
        n.MdiParent = Me
        n.Show()
    End Sub

    ' from MainFormOLD.5.vb: TfrRegDet
    Private Sub Transfer_Register_Detailed_Click(sender As Object, e As EventArgs) Handles Transfer_Register_Detailed.Click
        Dim n As New TfrRegDet()
        n.MdiParent = Me
        n.Show()
    End Sub

End Class
End Namespace
