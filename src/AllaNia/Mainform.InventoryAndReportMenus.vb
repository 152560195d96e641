' Routes the main window's menu commands to the application's screens. Nearly every handler
' creates a new form, sets Mainform as its MdiParent so it opens as a child window inside this
' frame, and calls Show, which returns at once so several screens can stay open together. Six
' handlers first pass a form type to isOpened and create nothing when it returns True; the others
' open another instance on every click. A few DropDownItemClicked handlers clear the status label,
' and for the File and TrnMenu menus they also rebuild the title bar from the m_sFirm,
' m_DefaultBranch, m_LogedinUser, m_sPeriod and m_Date values. The Billing form serves three menu
' entries, which preselect its CmbBtyp index before showing it.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.Skins
Imports DevExpress.XtraPrinting
Imports DevExpress.LookAndFeel
Namespace allaNia
Partial Public Class Mainform
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Opens gpdate as a new MDI child. Visual Basic identifiers are case-insensitive, so gpdate is
    ''' the same type that DateWiseGPToolStripMenuItem_Click_1 creates as GpDate, and both handlers
    ''' produce independent windows of it.
    ''' </summary>
    Private Sub DatewiseGPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim form As New gpdate
        ' MdiParent must be set before Show so the form appears inside Mainform's client area.
        ' WinForms throws an ArgumentException when the assigned parent is not an MDI container,
        ' so this pattern depends on Mainform keeping IsMdiContainer enabled.
        form.MdiParent = Me
        ' Show is non-modal. It returns immediately, so the user can go back to the menus, and
        ' each click builds a separate instance with its own state and controls.
        form.Show()
    End Sub


    Private Sub Mainform_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
    End Sub

    Private Sub Mainform_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub FileMenu_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles FileMenu.DropDownItemClicked
        ' Rebuilds the caption from the current firm, branch, user, period and login date at the
        ' moment a File item is picked. Format with dd/MM/yyyy pads day and month to two digits,
        ' so day 5 of month 3 prints as 05/03 followed by the four-digit year.
        Me.Text = "allaNia - " & m_sFirm & " BRANCH " & m_DefaultBranch & "   User:" & m_LogedinUser & "  A/c Period: " & m_sPeriod & "  Login Date : " & Format(m_Date, "dd/MM/yyyy")
        ' Clears any message left by an earlier action so that it does not sit beside the screen
        ' just chosen.
        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' Bound to Payment_Voucher's DropDownItemClicked, not to a Redo item, whatever the method name
    ''' says. It only clears the status label and leaves the title unchanged, unlike the File and
    ''' TrnMenu handlers.
    ''' </summary>
    Private Sub RedoToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Payment_Voucher.DropDownItemClicked
        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' Runs when an entry in ToolsMenu's drop-down is chosen. ToolsMenu_Click below is a separate
    ''' handler for clicking the top-level item itself.
    ''' </summary>
    Private Sub ToolsMenu_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolsMenu.DropDownItemClicked

        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub TrnMenu_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TrnMenu.DropDownItemClicked
        ' Same caption string as in FileMenu_DropDownItemClicked. The two copies must be edited
        ' together, or the title will read differently depending on which menu was used last.
        Me.Text = "allaNia - " & m_sFirm & " BRANCH " & m_DefaultBranch & "   User:" & m_LogedinUser & "  A/c Period: " & m_sPeriod & "  Login Date : " & Format(m_Date, "dd/MM/yyyy")
        ToolStripStatusLabel1.Text = ""
    End Sub


    ''' <summary>
    ''' Unitselection's Click opens UnitSel without setting MdiParent. Unlike the other screens
    ''' here, it appears as a separate top-level window that can leave the main frame and is not one
    ''' of Mainform's MDI children.
    ''' </summary>
    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Unitselection.Click
        Dim f As New UnitSel
        f.Show()

    End Sub
    Private Sub ToolsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsMenu.Click

    End Sub

    ''' <summary>
    ''' Wired to Baltfr's Click. The local variable has the same name as its type, so inside this
    ''' method BalanceTransfer means the new instance rather than the form's default instance.
    ''' </summary>
    Private Sub PatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Baltfr.Click
        Dim BalanceTransfer As New BalanceTransfer
        BalanceTransfer.MdiParent = Me
        BalanceTransfer.Show()

    End Sub


    ''' <summary>
    ''' Opens the same StockStatementNEW type as StockStatementToolStripMenuItem_Click. The local
    ''' again shadows the type name for the rest of the method.
    ''' </summary>
    Private Sub StockStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim StockStatementNEW As New StockStatementNEW
        StockStatementNEW.MdiParent = Me
        StockStatementNEW.Show()
    End Sub



    ''' <summary>
    ''' Subscribed to PDCMenu's Click but empty. The forms under that menu are opened by the pdcout,
    ''' PDCIN and Pdcset handlers and by the register items instead.
    ''' </summary>
    Private Sub EwfBranchMnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDCMenu.Click
    End Sub




    ''' <summary>
    ''' Handles Account_Master's Click and opens AccMas. The local name mon plays no other role.
    ''' </summary>
    Private Sub Mnu11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Account_Master.Click
        Dim mon As New AccMas
        mon.MdiParent = Me
        mon.Show()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub



    ''' <summary>
    ''' Bound to BranchwisePaymentvoucher rather than to any GRN item. It is one of the six handlers
    ''' that consult isOpened before creating a window.
    ''' </summary>
    Private Sub GrnCancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchwisePaymentvoucher.Click
        ' isOpened receives BRPayvouXgrid itself. When it returns True, the empty Then branch
        ' leaves things as they are and no second window is created.
        If isOpened(BRPayvouXgrid) Then

        Else
            ' Declaring the variable and assigning New on the next line is equivalent to Dim ...
            ' As New. The variable name payment_voucher has no effect outside this method.
            Dim payment_voucher As BRPayvouXgrid
            payment_voucher = New BRPayvouXgrid
            payment_voucher.MdiParent = Me
            payment_voucher.Show()
        End If

    End Sub

    Private Sub ProductMovementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim form As New entryperiod
        form.MdiParent = Me
        form.Show()
    End Sub


    ''' <summary>
    ''' Handles branchwisereceiptvoucher, not a GRN edit item. The same isOpened guard protects
    ''' BRRctvouXgrid, and the instance is built only inside the Else branch, so nothing is
    ''' constructed when the check returns True.
    ''' </summary>
    Private Sub GrnEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles branchwisereceiptvoucher.Click
        If isOpened(BRRctvouXgrid) Then

        Else
            Dim form As New BRRctvouXgrid
            form.MdiParent = Me
            form.Show()
        End If

    End Sub


    ''' <summary>
    ''' Handles pdcout's Click and opens PDCOut. The local name save is only a label; this method
    ''' stores nothing itself.
    ''' </summary>
    Private Sub UploadPurchaseReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pdcout.Click
        Dim save As New PDCOut
        save.MdiParent = Me
        save.Show()

    End Sub

    ''' <summary>
    ''' Handles Ledgerclosing and opens LedgerClosing, regardless of the PDT conversion wording in
    ''' the method name.
    ''' </summary>
    Private Sub PDTConvertionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ledgerclosing.Click
        Dim form As New LedgerClosing
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Starts Calc.exe through the Visual Basic Shell function. vbMinimizedFocus runs it minimized
    ''' but focused, and Wait set to False makes Shell return immediately with the process ID, which
    ''' is discarded, so Mainform keeps responding while the calculator runs.
    ''' </summary>
    Private Sub Calculater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Open calculator
        Call Shell("Calc.exe", vbMinimizedFocus, False)
    End Sub

    ''' <summary>
    ''' Handles BranchwiseJvMdr's Click. The guard passes BRJVMDRXgrid to isOpened, and the local
    ''' name fuel has no bearing on which form opens.
    ''' </summary>
    Private Sub Branch_Billing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchwiseJvMdr.Click
        If isOpened(BRJVMDRXgrid) Then

        Else
            Dim fuel As BRJVMDRXgrid
            fuel = New BRJVMDRXgrid
            fuel.MdiParent = Me
            fuel.Show()
        End If
    End Sub

    ''' <summary>
    ''' Subscribed to BranchwiseJvMdr's DisplayStyleChanged as well as its Click. This handler does
    ''' nothing, so style changes on that item trigger no work here.
    ''' </summary>
    Private Sub Branch_Billing_DisplayStyleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchwiseJvMdr.DisplayStyleChanged

    End Sub

    Private Sub ToolStripStatusLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolVersion.Click

    End Sub














    Private Sub BranchwiseTrialBalanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mgmnrpt.Click
    End Sub















    ''' <summary>
    ''' Opens ProctMaster. Nothing checks for an existing copy, so repeated clicks leave several
    ''' instances open side by side.
    ''' </summary>
    Private Sub ProductMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductMasterToolStripMenuItem.Click
        Dim form As New ProctMaster
        form.MdiParent = Me
        form.Show()
    End Sub



    ''' <summary>
    ''' Opens ProductSubCat as another independent child window for each click.
    ''' </summary>
    Private Sub SubCategoryMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubCategoryMasterToolStripMenuItem.Click
        Dim form As New ProductSubCat
        form.MdiParent = Me
        form.Show()
    End Sub





    ''' <summary>
    ''' The _1 suffix only makes the method name unique. What connects it to the menu is the Handles
    ''' clause on TaxFileToolStripMenuItem.Click, and it opens PtaxMaster.
    ''' </summary>
    Private Sub TaxFileToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaxFileToolStripMenuItem.Click
        Dim form As New PtaxMaster
        form.MdiParent = Me
        form.Show()
    End Sub


    ''' <summary>
    ''' Opens DCReturn. Its sibling DCToInvoiceToolStripMenuItem_Click opens DCtoInv, and the DC
    ''' entry itself is handled through the Billing form.
    ''' </summary>
    Private Sub DCReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DCReturnToolStripMenuItem.Click
        Dim form As New DCReturn
        form.MdiParent = Me
        form.Show()
    End Sub






    ''' <summary>
    ''' Opens PurchaseReturn. The matching register is
    ''' PurchaseReturnRegisterToolStripMenuItem_Click, which opens PurchaseRetReg.
    ''' </summary>
    Private Sub PurchaseReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseReturnToolStripMenuItem.Click
        Dim form As New PurchaseReturn
        form.MdiParent = Me
        form.Show()
    End Sub


    ''' <summary>
    ''' Opens DownloadOrder with the same child-window pattern, passing it no arguments.
    ''' </summary>
    Private Sub BranchRequestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim form As New DownloadOrder
        form.MdiParent = Me
        form.Show()
    End Sub







    ''' <summary>
    ''' Opens Cuslist. The customer master itself is CustomerMasterToolStripMenuItem_Click_1, which
    ''' opens Cusmas.
    ''' </summary>
    Private Sub CustomerListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerListToolStripMenuItem.Click
        Dim form As New Cuslist
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens Suplist. Its master counterpart is Supmas, opened by
    ''' SupplierMasterToolStripMenuItem_Click.
    ''' </summary>
    Private Sub SupplierListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierListToolStripMenuItem.Click
        Dim form As New Suplist
        form.MdiParent = Me
        form.Show()
    End Sub






    ''' <summary>
    ''' Opens CancelledReport. Cancelling a bill is a different screen, Billcancel, reached through
    ''' BillCancelToolStripMenuItem_Click.
    ''' </summary>
    Private Sub CancelledBillsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelledBillsToolStripMenuItem.Click
        Dim form As New CancelledReport
        form.MdiParent = Me
        form.Show()
    End Sub


    ''' <summary>
    ''' Opens DcPending. Any filtering is left to that form, since nothing is set on it here apart
    ''' from MdiParent.
    ''' </summary>
    Private Sub PendingDCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingDCToolStripMenuItem.Click
        Dim form As New DcPending

        form.MdiParent = Me
        form.Show()
    End Sub









    ''' <summary>
    ''' Opens CussalesNew for the customer-wise sales menu entry.
    ''' </summary>
    Private Sub CustomerWiseSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerWiseSalesToolStripMenuItem.Click
        Dim form As New CussalesNew
        form.MdiParent = Me
        form.Show()
    End Sub



    ''' <summary>
    ''' Handles Repprosale's Click and opens RepwiseCusSales.
    ''' </summary>
    Private Sub Repprosale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repprosale.Click
        Dim form As New RepwiseCusSales
        form.MdiParent = Me
        form.Show()
    End Sub




    ''' <summary>
    ''' Opens PurchaseRetReg, the register counterpart of PurchaseReturn.
    ''' </summary>
    Private Sub PurchaseReturnRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseReturnRegisterToolStripMenuItem.Click
        Dim form As New PurchaseRetReg
        form.MdiParent = Me
        form.Show()
    End Sub



    ''' <summary>
    ''' Creates the same StockStatementNEW type as StockStatement_Click. The two entry points give
    ''' separate instances rather than sharing one window.
    ''' </summary>
    Private Sub StockStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockStatementToolStripMenuItem.Click
        Dim form As New StockStatementNEW
        form.MdiParent = Me
        form.Show()
    End Sub






    ''' <summary>
    ''' Opens Nonmov as a new child window.
    ''' </summary>
    Private Sub NonMovingItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NonMovingItemsToolStripMenuItem.Click
        Dim form As New Nonmov
        form.MdiParent = Me
        form.Show()
    End Sub


    ''' <summary>
    ''' Opens GpDate, the same type as the gpdate created in DatewiseGPToolStripMenuItem_Click. The
    ''' two method names differ only in case and the _1 suffix.
    ''' </summary>
    Private Sub DateWiseGPToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateWiseGPToolStripMenuItem.Click
        Dim form As New GpDate
        form.MdiParent = Me
        form.Show()
    End Sub


    ''' <summary>
    ''' Opens GpBil for the bill-wise GP entry. The product-wise and customer-wise GP entries open
    ''' GPProdNew and GPCUS.
    ''' </summary>
    Private Sub BillWiseGPToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillWiseGPToolStripMenuItem.Click
        Dim form As New GpBil
        form.MdiParent = Me
        form.Show()
    End Sub



    ''' <summary>
    ''' The delivery entry item opens DispatchUpdater. The delivery master item opens
    ''' DispatchMaster.
    ''' </summary>
    Private Sub DeliveryEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeliveryEntryToolStripMenuItem.Click
        Dim frm As New DispatchUpdater
        frm.MdiParent = Me
        frm.Show()
    End Sub



    ''' <summary>
    ''' LocationIssueToolStripMenuItem1, with the trailing 1, opens LocReturn. The item without the
    ''' suffix opens Locissue, so the two menu fields must not be swapped.
    ''' </summary>
    Private Sub LocationIssueToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocationIssueToolStripMenuItem1.Click
        Dim form As New LocReturn
        form.MdiParent = Me
        form.Show()
    End Sub





    ''' <summary>
    ''' Handles the Aclist menu item's Click, despite the SalesReports method name, and opens the
    ''' Aclist form.
    ''' </summary>
    Private Sub SalesReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aclist.Click
        Dim frm As New Aclist
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' Handles Closing_Stoc_Entry, not an expiry item. ClosingVoucher is guarded by isOpened, so a
    ''' True result means the click opens nothing new.
    ''' </summary>
    Private Sub ExpiryUpdationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Closing_Stoc_Entry.Click
        If isOpened(ClosingVoucher) Then

        Else
            Dim form As New ClosingVoucher
            form.MdiParent = Me
            form.Show()
        End If
    End Sub

    ''' <summary>
    ''' Handles Cheque_clearing_entry and guards ChequeReal the same way. Only the Else branch
    ''' creates and shows a window.
    ''' </summary>
    Private Sub Re_Ordering_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cheque_clearing_entry.Click
        If isOpened(ChequeReal) Then

        Else
            Dim form As New ChequeReal
            form.MdiParent = Me
            form.Show()
        End If
    End Sub

    ''' <summary>
    ''' Trialbalance, Pnl and Balancesheet each open their own form type: TBNew, PNLNew and
    ''' BsheetNew. No period or branch is passed in from here.
    ''' </summary>
    Private Sub Trialbalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trialbalance.Click
        Dim form As New TBNew

        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub Pnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pnl.Click
        Dim form As New PNLNew

        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub Balancesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Balancesheet.Click
        Dim form As New BsheetNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens SDOUTNew. The other outstanding entries below open OutNew, AgeOutNew and OutPayNew.
    ''' </summary>
    Private Sub LedgerOutstandingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerOutstandingToolStripMenuItem.Click
        Dim form As New SDOUTNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens Passbook. The reconciliation report beside it is the separate BRSNew form.
    ''' </summary>
    Private Sub BankPassBookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankPassBookToolStripMenuItem.Click
        Dim form As New Passbook
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub BankReconciliationReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankReconciliationReportToolStripMenuItem.Click
        Dim form As New BRSNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens CashFlowNew. The fund flow entry below opens Fundflow, a different type.
    ''' </summary>
    Private Sub CashFlowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashFlowToolStripMenuItem.Click
        Dim form As New CashFlowNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub FundFlowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FundFlowToolStripMenuItem.Click
        Dim form As New Fundflow
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens SalesManMaster. Several salesman-based reports later in this class open salesmanwise
    ''' and SalesmanwiseDetails.
    ''' </summary>
    Private Sub SalesmanMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesmanMasterToolStripMenuItem.Click
        Dim form As New SalesManMaster
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Product grouping is maintained through three separate masters: ProductGroupMaster here,
    ''' ProductGroupSubMaster and CompanyMaster below. ComGrpSgrplist lists them.
    ''' </summary>
    Private Sub GroupMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupMasterToolStripMenuItem.Click
        Dim form As New ProductGroupMaster
        form.MdiParent = Me
        form.Show()

    End Sub

    Private Sub SubGroupMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubGroupMasterToolStripMenuItem.Click
        Dim form As New ProductGroupSubMaster
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub CompanyMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyMasterToolStripMenuItem.Click
        Dim form As New CompanyMaster
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens Cusmas. The _1 suffix does not affect wiring, which comes from the Handles clause.
    ''' </summary>
    Private Sub CustomerMasterToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerMasterToolStripMenuItem.Click
        Dim form As New Cusmas
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub SupplierMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierMasterToolStripMenuItem.Click
        Dim form As New Supmas
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens ProductlistNew for the item list. Product information is a separate form, Pquery.
    ''' </summary>
    Private Sub ItemListToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemListToolStripMenuItem.Click
        Dim form As New ProductlistNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub CompanyGroupSubGroupListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyGroupSubGroupListToolStripMenuItem.Click
        Dim form As New ComGrpSgrplist
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens Combolist. ComboLedgerToolStripMenuItem_Click opens the related ComboLedger form.
    ''' </summary>
    Private Sub ComboListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboListToolStripMenuItem.Click
        Dim form As New Combolist
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub SubstituteListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubstituteListToolStripMenuItem.Click
        Dim form As New Sublist
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub DeliveryMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeliveryMasterToolStripMenuItem.Click
        Dim frm As New DispatchMaster
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' Opens Location. The issue and return movements between locations are handled by Locissue and
    ''' LocReturn.
    ''' </summary>
    Private Sub LocationMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocationMasterToolStripMenuItem.Click
        Dim form As New Location
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Handles BranchwiseJvmcr, not a barcode item. IsOpened here is the same method as isOpened
    ''' elsewhere because Visual Basic ignores case in identifiers.
    ''' </summary>
    Private Sub MOHBarcodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchwiseJvmcr.Click
        If IsOpened(BRJVMCRXgrid) Then

        Else
            ' The local name barcode_printing only labels the new BRJVMCRXgrid instance.
            Dim barcode_printing As BRJVMCRXgrid
            barcode_printing = New BRJVMCRXgrid
            barcode_printing.MdiParent = Me
            barcode_printing.Show()
        End If
    End Sub




















    ''' <summary>
    ''' Opens DCtoInv as a fresh child window on every click.
    ''' </summary>
    Private Sub DCToInvoiceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DCToInvoiceToolStripMenuItem.Click
        Dim form As New DCtoInv
        form.MdiParent = Me
        form.Show()
    End Sub


    ''' <summary>
    ''' The sales return menu entry opens the CreditNote form.
    ''' </summary>
    Private Sub SalesReturnToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnToolStripMenuItem.Click
        Dim form As New CreditNote
        form.MdiParent = Me
        form.Show()
    End Sub



    ''' <summary>
    ''' Opens QUOTE. The quotation register, status and detailed register are QTNRegNew, QuoteStatus
    ''' and QuotDetReg near the end of this class.
    ''' </summary>
    Private Sub QuotationToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuotationToolStripMenuItem.Click
        Dim form As New QUOTE
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' RentalIssue and RentalReturn open the separate RentIssue and RentReturn forms.
    ''' </summary>
    Private Sub RentalIssueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RentalIssueToolStripMenuItem.Click
        Dim form As New RentIssue
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub RentalReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RentalReturnToolStripMenuItem.Click
        Dim form As New RentReturn
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' The local is named ChangePswd like its type, so within this method the name refers to the
    ''' new instance. It opens inside the MDI frame like the other screens.
    ''' </summary>
    Private Sub ChangePasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangePasswordToolStripMenuItem.Click
        Dim ChangePswd As New ChangePswd
        ChangePswd.MdiParent = Me
        ChangePswd.Show()
    End Sub

    ''' <summary>
    ''' Handles Pdcset despite the PurchaseDownload method name, and opens PDCSetting through a
    ''' local of the same name.
    ''' </summary>
    Private Sub PurchaseDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pdcset.Click
        Dim PDCSetting As New PDCSetting
        PDCSetting.MdiParent = Me
        PDCSetting.Show()
    End Sub

    ''' <summary>
    ''' Handles the PDCIN menu item and creates a PDCIn form. Because identifiers ignore case, the
    ''' two are told apart only by context: the Handles clause names the menu field, and New names
    ''' the type.
    ''' </summary>
    Private Sub UpdateMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDCIN.Click
        Dim save As New PDCIn
        save.MdiParent = Me
        save.Show()
    End Sub

    ''' <summary>
    ''' Opens TrnListNew. Transaction entry itself goes through other menus, whose
    ''' DropDownItemClicked handler refreshes the title.
    ''' </summary>
    Private Sub TransactionListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionListToolStripMenuItem.Click
        Dim form As New TrnListNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens IntcalNew. Intsta_Click below opens IntSta, a separate form.
    ''' </summary>
    Private Sub InterestCalculationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterestCalculationToolStripMenuItem.Click
        Dim form As New IntcalNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Handles accextract's Click and opens Extract.
    ''' </summary>
    Private Sub accextract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles accextract.Click
        Dim form As New Extract
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens PDCInreg. Its outgoing counterpart is PDCOutreg, opened by
    ''' PDCOutRegisterToolStripMenuItem_Click.
    ''' </summary>
    Private Sub PDCINRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDCINRegisterToolStripMenuItem.Click
        Dim form As New PDCInreg
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens PDCReal. Cheque_clearing_entry instead opens ChequeReal, with an isOpened guard.
    ''' </summary>
    Private Sub PDCRealisationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDCRealisationToolStripMenuItem.Click
        Dim form As New PDCReal
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens Pquery, with no guard, so each click adds another query window.
    ''' </summary>
    Private Sub ProductInfoToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductInfoToolStripMenuItem.Click
        Dim form As New Pquery
        form.MdiParent = Me
        form.Show()


    End Sub
















    Private Sub PDCOutRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDCOutRegisterToolStripMenuItem.Click
        Dim form As New PDCOutreg
        form.MdiParent = Me
        form.Show()
    End Sub







    ''' <summary>
    ''' Opens DaybookNew. Ledger_Click and Narled_Click open LedgerNew and NarLedNew.
    ''' </summary>
    Private Sub daybook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles daybook.Click
        Dim form As New DaybookNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub Ledger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ledger.Click
        Dim form As New LedgerNew
        form.MdiParent = Me
        form.Show()

    End Sub

    Private Sub OutstandingPaymentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutstandingPaymentToolStripMenuItem.Click
        Dim form As New OutPayNew

        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub PaymentStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentStatementToolStripMenuItem.Click
        Dim form As New SupPayNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' The local is written FORM in capitals. Since case does not matter, it behaves like the form
    ''' variables elsewhere.
    ''' </summary>
    Private Sub UnadjustedPaymentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnadjustedPaymentToolStripMenuItem.Click
        Dim FORM As New UnAdjPay
        FORM.MdiParent = Me
        FORM.Show()
    End Sub

    Private Sub OutstandingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutstandingToolStripMenuItem.Click
        Dim form As New OutNew


        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens AgeOutNew. Unadjusted receipts and payments have their own forms, UnAdjRct and
    ''' UnAdjPay.
    ''' </summary>
    Private Sub AgewiseOutstandingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgewiseOutstandingToolStripMenuItem.Click
        Dim form As New AgeOutNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub UnadjustedReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnadjustedReceiptToolStripMenuItem.Click
        Dim form As New UnAdjRct
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens SCHNew.
    ''' </summary>
    Private Sub SchedulesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchedulesToolStripMenuItem.Click
        Dim form As New SCHNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' The accounting registers use the Ac-prefixed forms: AcSalesRegNew, AcSalesRetRegNew,
    ''' AcPurRegNew and AcPretRegNew. The inventory registers further down use SalesRegisterNew and
    ''' PurchaseRegNew.
    ''' </summary>
    Private Sub SalesRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesRegisterToolStripMenuItem.Click
        Dim form As New AcSalesRegNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub SalesreturnREgister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesreturnREgister.Click
        Dim form As New AcSalesRetRegNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub Purchaseregsiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Purchaseregsiter.Click
        Dim form As New AcPurRegNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub PurchaseRegturnREg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseRegturnREg.Click
        Dim form As New AcPretRegNew

        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub Narled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Narled.Click
        Dim form As New NarLedNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub Intsta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Intsta.Click
        Dim form As New IntSta
        form.MdiParent = Me
        form.Show()
    End Sub



















    ''' <summary>
    ''' The GRN entry menu item opens the Purchase form.
    ''' </summary>
    Private Sub GRNEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GRNEntryToolStripMenuItem.Click
        Dim form As New Purchase
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' One Billing form serves three menu entries, which differ only in the CmbBtyp index and
    ''' caption set before Show.
    ''' </summary>
    Private Sub BillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillingToolStripMenuItem.Click
        Dim form As New Billing
        form.MdiParent = Me
        ' Index 0 is used for plain billing, 1 for branch transfer and 2 for DC. These numbers
        ' follow the order of CmbBtyp's items and must be kept in step if that list is reordered.
        form.CmbBtyp.SelectedIndex = 0
        form.Show()
    End Sub

    Private Sub DCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DCToolStripMenuItem.Click
        Dim form As New Billing
        form.MdiParent = Me
        form.CmbBtyp.SelectedIndex = 2
        ' Only the DC and branch transfer entries overwrite LblCaption. Plain billing keeps
        ' whatever caption Billing itself sets.
        form.LblCaption.Text = "DC"
        form.Show()
    End Sub

    Private Sub BranchTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchTransfer.Click
        Dim form As New Billing
        form.MdiParent = Me
        ' Branch transfer selects index 1 and labels the form BRANCH TRANSFER, before Show, so
        ' both values are in place when the form first appears.
        form.CmbBtyp.SelectedIndex = 1
        form.LblCaption.Text = "BRANCH TRANSFER"
        form.Show()
    End Sub



    ''' <summary>
    ''' Opens StockLedger. BranchwiseStock and ExpList below follow the same pattern.
    ''' </summary>
    Private Sub StockLedgerToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockLedgerToolStripMenuItem.Click
        Dim form As New StockLedger
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub BranchWiseStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchWiseStockToolStripMenuItem.Click
        Dim form As New BranchwiseStock
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub ExpiryListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpiryListToolStripMenuItem.Click
        Dim form As New ExpList
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens LPONEW. BranchIndentToolStripMenuItem_Click opens Indent.
    ''' </summary>
    Private Sub LPOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LPOToolStripMenuItem.Click
        Dim form As New LPONEW
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub BranchIndentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchIndentToolStripMenuItem.Click
        Dim form As New Indent
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Bill copy and bill cancel open Billcopy and Billcancel. Transfer copy and cancel use Tfrcopy
    ''' and Tfrcancel.
    ''' </summary>
    Private Sub BillCopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillCopyToolStripMenuItem.Click
        Dim form As New Billcopy
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub BillCancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillCancelToolStripMenuItem.Click
        Dim form As New Billcancel
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub ComboLedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboLedgerToolStripMenuItem.Click
        Dim form As New ComboLedger
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens SalesRegisterNew. Bill-wise and detailed variants are SalRegDet, SalesRetRegisterNew
    ''' and SRetRegDet.
    ''' </summary>
    Private Sub SalesRegisterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesRegisterToolStripMenuItem1.Click
        Dim form As New SalesRegisterNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' The local here is named forms, but it is used exactly like the form variables elsewhere.
    ''' </summary>
    Private Sub DeptWiseSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeptWiseSalesToolStripMenuItem.Click
        Dim forms As New deptwisesales
        forms.MdiParent = Me
        forms.Show()
    End Sub

    Private Sub SalesSummaryToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesSummaryToolStripMenuItem.Click
        Dim form As New salesmanwise
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub ProductwiseCustomerwiseMonthwisesales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductwiseCustomerwiseMonthwisesales.Click
        Dim form As New ProCusMthSales
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub ProductWiseGPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductWiseGPToolStripMenuItem.Click
        Dim form As New GPProdNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens SalesmanwiseDetails, the same type that SalesManWiseSalesToolStripMenuItem_Click
    ''' opens. Each call gives a separate window.
    ''' </summary>
    Private Sub SalesmanwiseDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim form As New SalesmanwiseDetails
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub SalesManWiseSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesManWiseSalesToolStripMenuItem.Click
        Dim form As New SalesmanwiseDetails
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub ToolStripMthsale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMthsale.Click
        Dim form As New MthSalesNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub CustomerWiseGPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerWiseGPToolStripMenuItem.Click
        Dim frm As New GPCUS
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' AdhocRegNew is also opened by AdhocPendingRegisterToolStripMenuItem_Click. The local name
    ''' product does not change what opens.
    ''' </summary>
    Private Sub Adhoc_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim product As New AdhocRegNew
        product.MdiParent = Me
        product.Show()
    End Sub

    ''' <summary>
    ''' purchaseregbillwise is the same type as PurchaseRegBillwise in
    ''' BillWisePurhaseToolStripMenuItem_Click, since case is ignored.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim form As New purchaseregbillwise
        form.MdiParent = Me
        form.Show()

    End Sub

    Private Sub PurchaseRegisterToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseRegisterToolStripMenuItem.Click
        Dim form As New PurchaseRegNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub AdhocPendingRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdhocPendingRegisterToolStripMenuItem.Click
        Dim form As New AdhocRegNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub BillWisePurhaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillWisePurhaseToolStripMenuItem.Click
        Dim form As New PurchaseRegBillwise
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens UPDStocklist.
    ''' </summary>
    Private Sub UpdatedPDTStockReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdatedPDTStockReportToolStripMenuItem.Click
        Dim form As New UPDStocklist
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub LocationIssueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocationIssueToolStripMenuItem.Click
        Dim form As New Locissue
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub TransferCopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferCopyToolStripMenuItem.Click
        Dim form As New Tfrcopy
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub TransferCancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferCancelToolStripMenuItem.Click
        Dim form As New Tfrcancel
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub BillwiseSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillwiseSalesToolStripMenuItem.Click
        Dim form As New SalRegDet
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub SalesReturnRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnRegisterToolStripMenuItem.Click
        Dim form As New SalesRetRegisterNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub SalesReturnDetailedRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnDetailedRegisterToolStripMenuItem.Click
        Dim form As New SRetRegDet
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' DcRegister and DCRegDet give the summary and detailed DC registers as separate forms.
    ''' </summary>
    Private Sub DCRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DCRegisterToolStripMenuItem.Click
        Dim form As New DcRegister
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub DCRegisterDetailedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DCRegisterDetailedToolStripMenuItem.Click
        Dim form As New DCRegDet
        form.MdiParent = Me
        form.Show()

    End Sub

    Private Sub QuotationRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuotationRegisterToolStripMenuItem.Click
        Dim form As New QTNRegNew
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub QuotationStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuotationStatusToolStripMenuItem.Click
        Dim form As New QuoteStatus
        form.MdiParent = Me
        form.Show()
    End Sub

    Private Sub ToolStripMenuquotdetreg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuquotdetreg.Click
        Dim form As New QuotDetReg
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' Opens TfrRegisterNew. The detailed transfer register is TfrRegDet below.
    ''' </summary>
    Private Sub TransferRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferRegisterToolStripMenuItem.Click
        Dim form As New TfrRegisterNew
        form.MdiParent = Me
        form.Show()
    End Sub

    ''' <summary>
    ''' The method, the menu field in its Handles clause and the form type created are all named
    ''' TfrRegDet. Context decides which one each mention means.
    ''' </summary>
    Private Sub TfrRegDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TfrRegDet.Click
        Dim form As New TfrRegDet
        form.MdiParent = Me
        form.Show()
    End Sub

End Class
End Namespace
