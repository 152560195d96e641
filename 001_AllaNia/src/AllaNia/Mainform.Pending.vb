' The menu handlers below open screens that aren't written yet: no class of the name they create
' exists in the program. They were moved here from the other Mainform pieces, lines unchanged; this
' piece stays out of the build (a Compile Remove line in App.vbproj) until those screens exist.
Namespace allaNia
Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    ' from Mainform.2.vb: PurchaseRegNew
    Private Sub PurchaseRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim Lobj As New PurchaseRegNew
        Lobj.MdiParent = Me
        Lobj.Show()

    End Sub

    ' from Mainform.4.vb: gpbill
    Private Sub BillwiseGPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' gpbill differs from GpBil, which the BillWiseGP menu opens, by more than case, so they
        ' are two different types.
        Dim form As gpbill
        form = New gpbill
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: Billsale
    Private Sub BillwiseSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens Billsale, a different type from SalRegDet, which the bill-wise sales menu item
        ' opens.
        Dim billsale As New Billsale
        billsale.MdiParent = Me
        billsale.Show()
    End Sub

    ' from Mainform.4.vb: AdhocRegNew
    Private Sub Adhoc_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' AdhocRegNew is also opened by the AdhocPendingRegister menu item.
        Dim product As New AdhocRegNew
        product.MdiParent = Me
        product.Show()
    End Sub

    ' from Mainform.4.vb: purchaseregbillwise
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' purchaseregbillwise is the same type as PurchaseRegBillwise, which the BillWisePurhase
        ' menu also opens.
        Dim form As New purchaseregbillwise
        form.MdiParent = Me
        form.Show()

    End Sub

    ' from Mainform.4.vb: Tfrcopy
    Private Sub TransferCopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferCopyToolStripMenuItem.Click
        Dim form As New Tfrcopy
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: Tfrcancel
    Private Sub TransferCancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferCancelToolStripMenuItem.Click
        Dim form As New Tfrcancel
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: SalRegDet
    Private Sub BillwiseSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillwiseSalesToolStripMenuItem.Click
        ' Bill-wise sales opens SalRegDet.
        Dim form As New SalRegDet
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: SalesRetRegisterNew
    Private Sub SalesReturnRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnRegisterToolStripMenuItem.Click
        ' Separate from the accounts sales return register, which opens AcSalesRetRegNew.
        Dim form As New SalesRetRegisterNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: SRetRegDet
    Private Sub SalesReturnDetailedRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnDetailedRegisterToolStripMenuItem.Click
        Dim form As New SRetRegDet
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: DcRegister
    Private Sub DCRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DCRegisterToolStripMenuItem.Click
        Dim form As New DcRegister
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: DCRegDet
    Private Sub DCRegisterDetailedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DCRegisterDetailedToolStripMenuItem.Click
        Dim form As New DCRegDet
        form.MdiParent = Me
        form.Show()

    End Sub

    ' from Mainform.4.vb: QTNRegNew
    Private Sub QuotationRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuotationRegisterToolStripMenuItem.Click
        Dim form As New QTNRegNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: QuoteStatus
    Private Sub QuotationStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuotationStatusToolStripMenuItem.Click
        Dim form As New QuoteStatus
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: QuotDetReg
    Private Sub ToolStripMenuquotdetreg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuquotdetreg.Click
        Dim form As New QuotDetReg
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: TfrRegisterNew
    Private Sub TransferRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferRegisterToolStripMenuItem.Click
        Dim form As New TfrRegisterNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: TfrRegDet
    ''' <summary>
    ''' Like Aclist, TfrRegDet names both the menu field and the form type created here.
    ''' </summary>
    Private Sub TfrRegDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TfrRegDet.Click
        Dim form As New TfrRegDet
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: PurchaseRegNew
    Private Sub PurchaseRegisterToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseRegisterToolStripMenuItem.Click
        ' The purchase register in the purchase menu opens PurchaseRegNew. The accounts purchase
        ' register opens AcPurRegNew.
        Dim form As New PurchaseRegNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: AdhocRegNew
    Private Sub AdhocPendingRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdhocPendingRegisterToolStripMenuItem.Click
        Dim form As New AdhocRegNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: PurchaseRegBillwise
    Private Sub BillWisePurhaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillWisePurhaseToolStripMenuItem.Click
        Dim form As New PurchaseRegBillwise
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.4.vb: UPDStocklist
    Private Sub UpdatedPDTStockReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdatedPDTStockReportToolStripMenuItem.Click
        Dim form As New UPDStocklist
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.5.vb: StockEntry
    Private Sub PDTConversionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDTConversionToolStripMenuItem.Click
        Dim frm As New StockEntry
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ' from Mainform.5.vb: PackChange
    Private Sub PackChangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PackChangeToolStripMenuItem.Click
        Dim P As New PackChange
        P.MdiParent = Me
        P.Show()
    End Sub

    ' from Mainform.5.vb: Minus
    Private Sub MinusAdjustmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinusAdjustmentToolStripMenuItem.Click
        Dim m As New Minus
        m.MdiParent = Me
        m.Show()
    End Sub

    ' from Mainform.5.vb: QuotDetReg
    Private Sub QtnDetReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QtnDetReg.Click
        Dim q As New QuotDetReg

        q.MdiParent = Me
        q.Show()
    End Sub

    ' from Mainform.5.vb: Tracking
    Private Sub PurchaseApprovalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseApprovalToolStripMenuItem.Click
        Dim frm As New Tracking
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ' from Mainform.5.vb: UnUpdReg
    Private Sub PendingTransferToUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingTransferToUpdateToolStripMenuItem.Click
        Dim f As New UnUpdReg
        f.MdiParent = Me
        f.Show()
    End Sub

    ' from Mainform.5.vb: PendPuOrd
    Private Sub PendingPurchaseOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingPurchaseOrderToolStripMenuItem.Click
        Dim p As New PendPuOrd
        p.MdiParent = Me
        p.Show()
    End Sub

    ' from Mainform.5.vb: GRNCancel
    Private Sub GrnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrnCancel.Click
        Dim GRC As New GRNCancel
        GRC.MdiParent = Me
        GRC.Show()
    End Sub

    ' from Mainform.5.vb: ImportPuReg
    Private Sub PurchaseRegisterImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseRegisterImportToolStripMenuItem.Click
        Dim p As New ImportPuReg
        p.MdiParent = Me
        p.Show()
    End Sub

    ' from Mainform.5.vb: SalesOrderRegister
    Private Sub salesordrpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salesordrpt.Click
        Dim s As New SalesOrderRegister
        s.MdiParent = Me
        s.Show()
    End Sub

    ' from Mainform.5.vb: GlobalStock
    Private Sub FirmwiseStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirmwiseStock.Click
        Dim frmGS As New GlobalStock
        frmGS.MdiParent = Me
        frmGS.Show()
    End Sub

    ' from Mainform.5.vb: PoAnalysis
    Private Sub ConsolidatedPOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsolidatedPOToolStripMenuItem.Click
        Dim frm1 As PoAnalysis = New PoAnalysis()
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    ' from Mainform.5.vb: EINV
    Private Sub EinvCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinvCopy.Click
        Dim frm1 As New EINV
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    ' from Mainform.5.vb: ECRN
    Private Sub Ecrncopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ecrncopy.Click
        Dim frm1 As New ECRN
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    ' from Mainform.5.vb: Redeem
    Private Sub RedeemPointToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedeemPointToolStripMenuItem.Click
        Dim C As New Redeem
        C.MdiParent = Me
        C.Show()
    End Sub

End Class
End Namespace
