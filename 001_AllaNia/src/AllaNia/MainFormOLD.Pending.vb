' The menu handlers below open screens that aren't written yet: no class of the name they create
' exists in the program. They were moved here from the other MainFormOLD pieces, lines unchanged; this
' piece stays out of the build (a Compile Remove line in App.vbproj) until those screens exist.
Namespace allaNia
Partial Public Class MainFormOLD
    Inherits System.Windows.Forms.Form

    ' from MainFormOLD.4.vb: CompanyMaster, ProductGroupMaster, ProductGroupSubMaster, SalesManMaster, Tfrcancel, Tfrcopy
    ''' <summary>
    ''' Billing, Branch_Transfer and DC all open the same Billing form and differ only in CmbBtyp
    ''' index and caption.
    ''' </summary>
    Private Sub InventoryToolStripMenuItem_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles InventoryMenu.DropDownItemClicked
        If e.ClickedItem.Name = "Billing" Then
            Dim M As New Billing
            M.MdiParent = Me
            ' The index must lie within CmbBtyp's items, else ArgumentOutOfRangeException. Setting
            ' it raises SelectedIndexChanged before Show and Load. Index 0 keeps the caption set
            ' in the designer.
            M.CmbBtyp.SelectedIndex = 0
            M.Show()
        ElseIf e.ClickedItem.Name = "Sub_Category" Then
            Dim M As New ProductSubCat
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Branch_Transfer" Then
            Dim M As New Billing
            M.MdiParent = Me
            ' Index 1 is set before the caption. Any caption the combo's change event writes is
            ' then replaced by "BRANCH TRANSFER".
            M.CmbBtyp.SelectedIndex = 1
            M.LblCaption.Text = "BRANCH TRANSFER"
            M.Show()
        ElseIf e.ClickedItem.Name = "DC" Then
            Dim M As New Billing
            M.MdiParent = Me
            ' Same order as the branch transfer case, with index 2 and caption "DC".
            M.CmbBtyp.SelectedIndex = 2
            M.LblCaption.Text = "DC"
            M.Show()
        ElseIf e.ClickedItem.Name = "Branch_Request" Then
            Dim M As New DownloadOrder
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Transfer_Bill_Copy" Then
            Dim M As New Tfrcopy
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Transfer_Bill_Cancel" Then
            Dim M As New Tfrcancel
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Transfer_Bill" Then
            Dim M As New TFRBilling
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "GRN_Entry" Then
            Dim M As New Purchase
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Sales_Man_Details" Then
            Dim M As New SalesManMaster
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Tax_Details" Then
            Dim M As New PtaxMaster
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Sub_Groups" Then
            Dim M As New ProductGroupSubMaster
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Product_Groups" Then
            Dim M As New ProductGroupMaster
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Company_Master" Then
            Dim M As New CompanyMaster
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Product_Master" Then
            Dim M As New ProctMaster
            M.MdiParent = Me
            M.Show()
        Else

        End If
    End Sub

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

    ' from MainFormOLD.5.vb: Locissue
    Private Sub Location_Issue_Click(sender As Object, e As EventArgs) Handles Location_Issue.Click
        Dim newiss As New Locissue
        newiss.MdiParent = Me
        newiss.Show()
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
