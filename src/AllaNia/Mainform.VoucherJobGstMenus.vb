Imports allaNia.smarTReportClass
Imports allaNia.DevanagariTextBox
Imports System.Runtime.InteropServices
Imports allaNia.LedSumPrint
Imports Ionic.Zip
Imports System.IO.Ports
Namespace allaNia
Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Forms opened without an isOpened check get a fresh instance on every click, so repeated
    ''' choices open several copies of the same screen side by side.
    ''' </summary>
    Private Sub BarcodeFormatToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarcodeFormatToolStripMenuItem.Click
        ' Setting MdiParent before Show places the window inside this form's MDI area and adds it
        ' to MdiChildren. The Close All handler walks that collection and the Window layout
        ' commands arrange it, so a child created without a parent would escape both.
        Dim bc As New BarcodeForm
        bc.MdiParent = Me
        ' Show is modeless and returns at once. The handler ends while the window stays open, and
        ' only the local bc goes out of scope, not the form it points to.
        bc.Show()
    End Sub



    Private Sub StockDifferenceListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockDifferenceListToolStripMenuItem.Click
        Dim ds As New Difflist
        ds.MdiParent = Me
        ds.Show()

    End Sub

    Private Sub StockAdjustmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockAdjustmentToolStripMenuItem.Click
        ' StkAdj is the entry screen. The stock adjustment report item further down opens
        ' StkAdjListNew, a separate type, so the two menu items never share a window.
        Dim ds As New StkAdj
        ds.MdiParent = Me
        ds.Show()
    End Sub




    Private Sub RateAndRackUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RateAndRackUpdateToolStripMenuItem.Click
        Dim ds As New RackNRate
        ds.MdiParent = Me
        ds.Show()
    End Sub



    Private Sub JobInwardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobInwardToolStripMenuItem.Click
        ' The job screens each map to one form type whose name need not match the menu item.
        ' Production opens JOBCONVERSION, and Job Issue and Job Billing open JOBISSUE and JOBBILL
        ' further down.
        Dim jin As New JOBINWARD
        jin.MdiParent = Me
        jin.Show()
    End Sub

    Private Sub ProductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductionToolStripMenuItem.Click
        Dim jcon As New JOBCONVERSION
        jcon.MdiParent = Me
        jcon.Show()
    End Sub

    Private Sub JobOutwardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobOutwardToolStripMenuItem.Click
        Dim j As New JOBOUTWARD
        j.MdiParent = Me
        j.Show()

    End Sub


    Private Sub JobImportStockInToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobImportStockInToolStripMenuItem.Click
        ' The stock-in and stock-out imports open different types, JobImport and JobImportOutward.
        ' Only the menu items and their Handles clauses link them.
        Dim j As New JobImport
        j.MdiParent = Me
        j.Show()
    End Sub

    Private Sub JobImportStockOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobImportStockOutToolStripMenuItem.Click
        Dim j As New JobImportOutward
        j.MdiParent = Me
        j.Show()
    End Sub


    Private Sub Entryperioset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Entryperioset.Click
        ' ENTRYPERIOD opens as a plain child. This handler neither reads nor changes m_sPeriod,
        ' the period shown in the title.
        Dim d As New ENTRYPERIOD
        d.MdiParent = Me
        d.Show()
    End Sub


    Private Sub Purchase_Return_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Purchase_Return.Click
        ' When isOpened returns True, the handler exits before any window is created. The argument
        ' is the form class name used as a value, which Visual Basic resolves to that form's
        ' default instance. Keep it naming the same class as the New below, or the check and the
        ' window opened will not match.
        If isOpened(PurchaseReturnvoucher) = True Then
            ' Leaving here creates nothing, and it does not activate or bring forward the voucher
            ' already open. That window is left exactly as it was among the MDI children.
            Exit Sub
        End If
        ' The empty parentheses call the same parameterless constructor as New without them, as in
        ' the other handlers.
        Dim PV As New PurchaseReturnvoucher()
        PV.MdiParent = Me
        PV.Show()

    End Sub




    Private Sub MtyUnitTb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MtyUnitTb.Click
        ' MtyUnitTb opens BRBALNEW. The item name gives no hint of the form it opens, so trace a
        ' menu item to its screen through the Handles clause.
        Dim Mtyu As New BRBALNEW
        Mtyu.MdiParent = Me
        Mtyu.Show()
    End Sub






    ''' <summary>
    ''' The Handles clause, not the method name, binds this handler. It runs for
    ''' BranchwiseVoucherMCR.
    ''' </summary>
    Private Sub BranchwiseVoucherMCRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchwiseVoucherMCR.Click
        ' Same early exit as the purchase return voucher, here for BRMCRVOUXgrid.
        If isOpened(BRMCRVOUXgrid) = True Then
            ' Exiting here also skips the New below, so no second BRMCRVOUXgrid is built and the
            ' one already open is left untouched.
            Exit Sub
        End If
        Dim MCR As New BRMCRVOUXgrid
        MCR.MdiParent = Me
        MCR.Show()

    End Sub

    ''' <summary>
    ''' Whatever the method name says, this runs for the BranchwiseVoucher item because of its
    ''' Handles clause.
    ''' </summary>
    Private Sub BranchwiseVoucherMDRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchwiseVoucher.Click

        ' BRMDRVOUXgrid is checked on its own, apart from BRMCRVOUXgrid above, so one of each can
        ' be open at the same time.
        If isOpened(BRMDRVOUXgrid) = True Then
            Exit Sub
        End If
        Dim mdr As New BRMDRVOUXgrid
        mdr.MdiParent = Me
        mdr.Show()

    End Sub

    ''' <summary>
    ''' Bound to BranchwiseJournalVoucher through Handles. The guard and the New must both name
    ''' BrJVXgrid.
    ''' </summary>
    Private Sub BranchwiseJournalVoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchwiseJournalVoucher.Click
        If isOpened(BrJVXgrid) = True Then
            Exit Sub
        End If
        Dim bjv As New BrJVXgrid

        ' The blank line after New changes nothing. The window appears only on Show, after it has
        ' been parented.
        bjv.MdiParent = Me
        bjv.Show()
    End Sub





    Private Sub BranchwisePDCInToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchwisePDCInToolStripMenuItem.Click
        ' The same early exit on isOpened applies to the inward PDC grid. The check and the New
        ' must name the same class.
        If isOpened(BRPDCINXgrid) = True Then
            ' The inward and outward PDC grids are guarded separately, so one of each can be open
            ' together. Nothing is shown or focused when the guard trips.
            Exit Sub
        End If


        Dim ds As New BRPDCINXgrid
        ds.MdiParent = Me
        ds.Show()
    End Sub

    Private Sub BranchwisePDCOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchwisePDCOutToolStripMenuItem.Click
        ' The same guard applies to the outward PDC grid, BRPDCOUTXgrid.
        If isOpened(BRPDCOUTXgrid) = True Then
            Exit Sub
        End If


        Dim ds As New BRPDCOUTXgrid
        ds.MdiParent = Me
        ds.Show()
    End Sub

    ''' <summary>
    ''' Bound to ReceiptVocuherAdvanced through Handles; the spelling must match the menu field
    ''' exactly.
    ''' </summary>
    Private Sub ReceiptVocuherAdvancedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptVocuherAdvanced.Click

        ' BRRctvouAdvXgrid has its own guard, apart from the ReceiptVoucher screen opened by
        ' Receipt_Voucher. The advanced and plain receipt screens can therefore be open side by
        ' side.
        If isOpened(BRRctvouAdvXgrid) = True Then
            Exit Sub
        End If

        Dim Rct As New BRRctvouAdvXgrid
        Rct.MdiParent = Me
        Rct.Show()
    End Sub

    ''' <summary>
    ''' Bound to PaymentvoucherADV through Handles, not to any item named after the method.
    ''' </summary>
    Private Sub Paymentvoucheradvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentvoucherADV.Click
        ' Unlike the Payment_Voucher handler, this one leaves the status label alone. The F5
        ' cash-drawer hint appears only when the plain Paymentvoucher opens, not BRPayvouAdvXgrid.
        If isOpened(BRPayvouAdvXgrid) = True Then
            Exit Sub
        End If
        Dim Pay As New BRPayvouAdvXgrid
        Pay.MdiParent = Me
        Pay.Show()
    End Sub



    Private Sub Contravoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Contravoucher.Click
        ' ContraXgrid uses the same guard: isOpened is checked before a new window is built.
        If isOpened(ContraXgrid) = True Then
            Exit Sub
        End If
        ' This handler does not read m_ContraRight, which Load sets. Whether the screen can be
        ' reached depends on the menu state, not on a check here.
        Dim co As New ContraXgrid
        co.MdiParent = Me
        co.Show()
    End Sub

    Private Sub DrNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrNote.Click
        Dim d As New DRNote
        d.MdiParent = Me
        d.Show()
    End Sub

    Private Sub Crnote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Crnote.Click
        Dim co As New CRNote
        co.MdiParent = Me
        co.Show()
    End Sub



    Private Sub JobEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobEntryToolStripMenuItem.Click
        Dim j As New JobMas()
        j.MdiParent = Me
        j.Show()
    End Sub



    Private Sub JobRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobRegisterToolStripMenuItem.Click
        Dim j As New JobRegister
        j.MdiParent = Me
        j.Show()
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ' Starts the system calculator minimized but with focus. Shell returns its process ID,
        ' which is discarded here, and raises an exception if the program cannot be found.
        Shell("Calc.exe", AppWinStyle.MinimizedFocus)
    End Sub




    Private Sub profitCentreReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles profitCentreReport.Click
        ' ProIncExp is what this item opens. The Profit_Centre item opens ProfitCentre, a
        ' different type, so the two never share a window.
        Dim pft As New ProIncExp

        pft.MdiParent = Me
        pft.Show()

    End Sub







    Private Sub BranchChangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Brchnge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Brchnge.Click
        ' Nothing here refreshes the title, which shows m_DefaultBranch. If BranchSwap changes
        ' that value, the title catches up only on Load or on the next pick in the Report, PDC or
        ' Inventory menus.
        Dim frmBcnge As New BranchSwap
        frmBcnge.MdiParent = Me
        frmBcnge.Show()
    End Sub


    Private Sub RptMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RptMenu.Click
    End Sub

    Private Sub FileMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileMenu.Click

    End Sub

    ''' <summary>
    ''' Runs for any item picked in the Report menu's dropdown. It rebuilds the title from the
    ''' session values, so the title shows the current firm, branch, user, period and login date.
    ''' Format "dd/MM/yyyy" puts the day first, with day and month padded to two digits and a
    ''' four-digit year. The same title text is built in the PDC and Inventory handlers, so a change
    ''' to its layout must be made in all three.
    ''' </summary>
    Private Sub RptMenu_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles RptMenu.DropDownItemClicked
        ' String concatenation with + here relies on every operand being text or convertible to
        ' it; the date is formatted first so it joins as text.
        Me.Text = "allaNia - " + m_sFirm + " BRANCH " + m_DefaultBranch + "   User:" + m_LogedinUser + "  A/c Period: " + m_sPeriod + "  Login Date : " + Format(m_Date, "dd/MM/yyyy")
        ' Clearing the label also removes the F5 cash-drawer hint written when a payment voucher
        ' opens. That hint therefore vanishes after any Report menu pick, even while the voucher
        ' stays open.
        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' Same title rebuild and status clear as the Report menu, for picks in the PDC menu.
    ''' </summary>
    Private Sub PDCMenu_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles PDCMenu.DropDownItemClicked
        ' If a session value such as m_sPeriod or m_LogedinUser changes mid-session, the title
        ' shows it only after a pick in one of these three menus.
        Me.Text = "allaNia - " + m_sFirm + " BRANCH " + m_DefaultBranch + "   User:" + m_LogedinUser + "  A/c Period: " + m_sPeriod + "  Login Date : " + Format(m_Date, "dd/MM/yyyy")
        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' Clicking the Inventory heading itself does nothing. The title refresh is tied to
    ''' DropDownItemClicked below, which fires only for items in its dropdown.
    ''' </summary>
    Private Sub InvMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvMenu.Click

    End Sub

    ''' <summary>
    ''' Same title rebuild and status clear, for picks in the Inventory menu.
    ''' </summary>
    Private Sub InvMenu_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles InvMenu.DropDownItemClicked
        Me.Text = "allaNia - " + m_sFirm + " BRANCH " + m_DefaultBranch + "   User:" + m_LogedinUser + "  A/c Period: " + m_sPeriod + "  Login Date : " + Format(m_Date, "dd/MM/yyyy")
        ToolStripStatusLabel1.Text = ""
    End Sub







    Private Sub OfferMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OfferMasterToolStripMenuItem.Click
        ' FreeScheme is what the offer master item opens. OfferLink, opened by the offer settings
        ' item further down, is a separate type with its own window.
        Dim frm1 As New FreeScheme
        frm1.MdiParent = Me
        frm1.Show()
    End Sub


    Private Sub ClosingEntryCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClosingEntryCreationToolStripMenuItem.Click
        Dim I As New Closingentrycreation
        I.MdiParent = Me
        I.Show()


    End Sub





    Private Sub ACPOSTPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ACPOSTPO.Click
        Dim frm1 As New AcPost
        frm1.MdiParent = Me
        frm1.Show()
    End Sub




    Private Sub LoyaltyLedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoyaltyLedgerToolStripMenuItem.Click
        ' The loyalty screens LoyaltyLedger, LoyaltyType, LoyaltyMas, LoyaltyReport,
        ' LoyaltySummary, Loyaltylist and Redeem each have their own handler with no isOpened
        ' guard. None of these handlers reads m_Sysc.CusLoylty, the setting Load uses to hide
        ' LoyaltyMenu.
        Dim C As New LoyaltyLedger
        C.MdiParent = Me
        C.Show()
    End Sub





    Private Sub BalanceSheetConsolidatedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceSheetConsolidatedToolStripMenuItem.Click
        ' BRBSHEET, BRBALNEW, BRPNL and MTHPNL are four separate types with separate handlers.
        ' Opening one never reuses another's window.
        Dim C As New BRBSHEET
        C.MdiParent = Me
        C.Show()
    End Sub

    Private Sub MonthwiseProfitAndLossToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthwiseProfitAndLossToolStripMenuItem.Click
        Dim C As New MTHPNL
        C.MdiParent = Me
        C.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the designer components throws.
        ' The components field stays Nothing when the designer added no components, hence the
        ' check before disposing it.
        Try
            ' AndAlso leaves components alone when disposing is False, the finalizer path, where
            ' other managed objects must not be touched. Only the base cleanup runs then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and disposes the form's child
            ' controls, the menu strip included.
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private Sub ComboPackEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPackEntryToolStripMenuItem.Click
        ' The handler passes CombopackNew nothing but its MDI parent. Whatever the screen needs
        ' from the session, it does not receive it through this call.
        Dim ds As New CombopackNew
        ds.MdiParent = Me
        ds.Show()
    End Sub

    Private Sub RateContractToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RateContractToolStripMenuItem.Click
        Dim ds As New RTCont
        ds.MdiParent = Me
        ds.Show()
    End Sub

    Private Sub IncomeExpprofit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeExpprofit.Click
        ' Declaring the type before New gives the same kind of object as Dim with As New. The
        ' IncomeExpprofit item opens DashBoardFrm.
        Dim frmDashBoardFrm As DashBoardFrm = New DashBoardFrm()
        frmDashBoardFrm.MdiParent = Me
        frmDashBoardFrm.Show()
    End Sub

    Private Sub BusinessUnitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BusinessUnitToolStripMenuItem.Click
        Dim frm As New BunitMas
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub MPnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPnl.Click
        ' MPnl opens BRPNL, which is a different type from MTHPNL, the form the monthwise profit
        ' and loss item opens above.
        Dim Mtyu As New BRPNL
        Mtyu.MdiParent = Me
        Mtyu.Show()
    End Sub

    Private Sub DailyTrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DailyTrn.Click
        Dim postform As New DailyTrn
        postform.MdiParent = Me
        postform.Show()
    End Sub

    Private Sub Uncleared_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uncleared.Click
        Dim frm1 As New Unclearedcheques
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    Private Sub OfferSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OfferSettingsToolStripMenuItem.Click
        Dim frm1 As New OfferLink
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    Private Sub DisagreedVoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisagreedVoucherToolStripMenuItem.Click
        Dim ds As New Disagreed
        ds.MdiParent = Me
        ds.Show()
    End Sub

    Private Sub SalesmanMasterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesmanMasterToolStripMenuItem1.Click
        ' The field carries a 1 suffix. Handles must name that exact field, and a mismatch fails
        ' the build rather than silently unbinding the handler.
        Dim f As New SalesManMaster
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub BillEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillEditToolStripMenuItem.Click
        Dim EB As New BillEdit
        EB.MdiParent = Me
        EB.Show()
    End Sub



    Private Sub JobBillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobBillingToolStripMenuItem.Click
        Dim jbill As New JOBBILL
        jbill.MdiParent = Me
        jbill.Show()
    End Sub




    Private Sub PatchToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatchToolStripMenuItem.Click
        ' The _1 suffix on the method name has no effect. Only the Handles clause ties this method
        ' to PatchToolStripMenuItem.
        Dim frm1 As New Patch
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    Private Sub CollectionStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectionStatementToolStripMenuItem.Click
        Dim Ad As New ColSta
        Ad.MdiParent = Me
        Ad.Show()
    End Sub

    Private Sub BrwiseLedBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrwiseLedBal.Click
        Dim F As New BrLedBalance
        F.MdiParent = Me
        F.Show()
    End Sub

    Private Sub MacidSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MacidSettingToolStripMenuItem.Click
        ' The Macid screen opens like any other child. M_Macid, the id FormClosing uses to stamp
        ' the logout time, is neither read nor set here.
        Dim frm1 As New Macid
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    Private Sub LoyaltyTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoyaltyTypesToolStripMenuItem.Click
        Dim C As New LoyaltyType
        C.MdiParent = Me
        C.Show()
    End Sub

    Private Sub LoyaltyMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoyaltyMasterToolStripMenuItem.Click
        Dim C As New LoyaltyMas
        C.MdiParent = Me
        C.Show()
    End Sub

    Private Sub LoyaltyReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoyaltyReportToolStripMenuItem.Click
        Dim C As New LoyaltyReport
        C.MdiParent = Me
        C.Show()
    End Sub

    Private Sub LoyaltySumaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoyaltySumaryToolStripMenuItem.Click
        Dim C As New LoyaltySummary
        C.MdiParent = Me
        C.Show()
    End Sub

    Private Sub LoyaltyMasterListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoyaltyMasterListToolStripMenuItem.Click
        Dim C As New Loyaltylist
        C.MdiParent = Me
        C.Show()
    End Sub





















    Private Sub GSTR1HSNToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GSTR1HSNToolStripMenuItem.Click
        ' GSTR1HSNNEW, GSTR1B2B and GSTR1B2CS each get their own unguarded window. These handlers
        ' do not read m_Sysc.Tax, the setting Load uses to hide GSTMenu.
        Dim ds As New GSTR1HSNNEW
        ds.MdiParent = Me
        ds.Show()
    End Sub

    Private Sub Einv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Einv.Click
        ' EINVUpload here and EINV, opened by EinvCopy below, are separate types, so the upload
        ' and copy screens open independently of each other.
        Dim frm1 As New EINVUpload
        frm1.MdiParent = Me
        frm1.Show()
    End Sub



    Private Sub POSBillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles POSBillingToolStripMenuItem.Click
        ' POSNEW opens inside the maximized main window, like every form this file creates,
        ' because each handler here sets MdiParent to Me before Show.
        Dim frm1 As New POSNEW
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    Private Sub GSTR1B2BToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GSTR1B2BToolStripMenuItem.Click
        Dim ds As New GSTR1B2B
        ds.MdiParent = Me
        ds.Show()

    End Sub

    Private Sub GSTR1B2CSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GSTR1B2CSToolStripMenuItem.Click
        Dim ds As New GSTR1B2CS
        ds.MdiParent = Me
        ds.Show()
    End Sub

    Private Sub JobStockStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobStockStatementToolStripMenuItem.Click
        Dim j As New JobStockStatement
        j.MdiParent = Me
        j.Show()
    End Sub

    Private Sub StockAdjustmentReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockAdjustmentReportToolStripMenuItem.Click
        Dim ds As New StkAdjListNew
        ds.MdiParent = Me
        ds.Show()
    End Sub

    Private Sub BatchwiseStockStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchwiseStockStatementToolStripMenuItem.Click
        ' BatchstockNew, BranchwiseStock and GlobalStock (opened by FirmwiseStock below) are three
        ' separate stock views. Each item opens only its own type.
        Dim ds As New BatchstockNew
        ds.MdiParent = Me
        ds.Show()
    End Sub

    Private Sub BranchWiseStockToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranchWiseStockToolStripMenuItem1.Click
        Dim ds As New BranchwiseStock
        ds.MdiParent = Me
        ds.Show()
    End Sub

    Private Sub IndentReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndentReportToolStripMenuItem.Click
        ' IndentReport and IndentDeletion, opened by the next handler, are separate types with no
        ' guard. A deletion screen can therefore sit open next to a report.
        Dim s As New IndentReport
        s.MdiParent = Me
        s.Show()
    End Sub

    Private Sub IndentDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndentDel.Click
        Dim s As New IndentDeletion
        s.MdiParent = Me
        s.Show()
    End Sub

    Private Sub ReToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReToolStripMenuItem.Click
        ' ReToolStripMenuItem opens RFP. As elsewhere, the form type is fixed only by this New,
        ' not by the item name.
        Dim f As New RFP
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub JobIssueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobIssueToolStripMenuItem.Click
        Dim JI As New JOBISSUE
        JI.MdiParent = Me
        JI.Show()
    End Sub

    Private Sub StockMovementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockMovementToolStripMenuItem.Click
        Dim x As New StockMovement
        x.MdiParent = Me
        x.Show()
    End Sub

    Private Sub PendingOrderDeletionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingOrderDeletionToolStripMenuItem.Click
        ' The pending order deletion item opens LPODeletion, and PendingPurchaseOrder further down
        ' opens PendPuOrd. These are two unrelated types.
        Dim l As New LPODeletion
        l.MdiParent = Me
        l.Show()
    End Sub

    Private Sub BarcodePrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarcodePrintToolStripMenuItem.Click
        ' Barcode here differs from BarcodeForm, which the barcode format item at the top of this
        ' file opens.
        Dim bc As New Barcode
        bc.MdiParent = Me
        bc.Show()
    End Sub

    Private Sub DocumentNoInitilizationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentNoInitilizationToolStripMenuItem.Click
        Dim p As New VoucherInit
        p.MdiParent = Me
        p.Show()
    End Sub

    Private Sub BackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToolStripMenuItem.Click
        ' Backup opens as an ordinary child. End in Mainform_FormClosing stops the whole process,
        ' so a Backup window still open when the main window closes ends along with it.
        Dim frm1 As New Backup
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    Private Sub TypewiseSalesReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypewiseSalesReg.Click
        Dim X1 As New TypewiseSales
        X1.MdiParent = Me
        X1.Show()
    End Sub

    Private Sub SalesFlashToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesFlashToolStripMenuItem.Click
        Dim x As New SalesFlash
        x.MdiParent = Me
        x.Show()
    End Sub

    Private Sub PDTConversionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDTConversionToolStripMenuItem.Click
        ' PDTConversion opens StockEntry, and PurchaseApproval below opens Tracking. When tracing,
        ' go from the Handles clause to the New, not by name.
        Dim frm As New StockEntry
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub PackChangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PackChangeToolStripMenuItem.Click
        Dim P As New PackChange
        P.MdiParent = Me
        P.Show()
    End Sub

    Private Sub MinusAdjustmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinusAdjustmentToolStripMenuItem.Click
        Dim m As New Minus
        m.MdiParent = Me
        m.Show()
    End Sub

    Private Sub PurchaseApprovalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseApprovalToolStripMenuItem.Click
        Dim frm As New Tracking
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub GrnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrnCancel.Click
        Dim GRC As New GRNCancel
        GRC.MdiParent = Me
        GRC.Show()
    End Sub

    Private Sub FirmwiseStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirmwiseStock.Click
        Dim frmGS As New GlobalStock
        frmGS.MdiParent = Me
        frmGS.Show()
    End Sub

    Private Sub PendingTransferToUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingTransferToUpdateToolStripMenuItem.Click
        Dim f As New UnUpdReg
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub PendingPurchaseOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingPurchaseOrderToolStripMenuItem.Click
        Dim p As New PendPuOrd
        p.MdiParent = Me
        p.Show()
    End Sub

    Private Sub PurchaseRegisterImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseRegisterImportToolStripMenuItem.Click
        Dim p As New ImportPuReg
        p.MdiParent = Me
        p.Show()
    End Sub

    Private Sub ConsolidatedPOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsolidatedPOToolStripMenuItem.Click
        ' The explicit type before New is equivalent to As New. PoAnalysis is created and shown
        ' like the rest.
        Dim frm1 As PoAnalysis = New PoAnalysis()
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    Private Sub EinvCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinvCopy.Click
        Dim frm1 As New EINV
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    Private Sub Ecrncopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ecrncopy.Click
        Dim frm1 As New ECRN
        frm1.MdiParent = Me
        frm1.Show()
    End Sub

    Private Sub RedeemPointToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedeemPointToolStripMenuItem.Click
        Dim C As New Redeem
        C.MdiParent = Me
        C.Show()
    End Sub

    Private Sub QtnDetReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QtnDetReg.Click
        ' The blank line between creating QuotDetReg and parenting it has no effect. The window
        ' first appears at Show.
        Dim q As New QuotDetReg

        q.MdiParent = Me
        q.Show()
    End Sub

    Private Sub salesordrpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salesordrpt.Click
        ' This handler follows the same three steps as the others: create, parent to this form,
        ' show. After that it no longer touches the window.
        Dim s As New SalesOrderRegister
        s.MdiParent = Me
        s.Show()
    End Sub

End Class
End Namespace
