' The menu handlers below open screens that aren't written yet: no class of the name they create
' exists in the program. They were moved here from the other Mainform pieces, lines unchanged; this
' piece stays out of the build (a Compile Remove line in App.vbproj) until those screens exist.
Namespace allaNia
Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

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

    ' from Mainform.5.vb: QuotDetReg
    Private Sub QtnDetReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QtnDetReg.Click
        Dim q As New QuotDetReg

        q.MdiParent = Me
        q.Show()
    End Sub

    ' from Mainform.5.vb: SalesOrderRegister
    Private Sub salesordrpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salesordrpt.Click
        Dim s As New SalesOrderRegister
        s.MdiParent = Me
        s.Show()
    End Sub

End Class
End Namespace
