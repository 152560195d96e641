' Opens the application's working windows from the main menu. Each handler creates a new form,
' makes it an MDI child by setting MdiParent to Me, and calls Show. Single menu items each get
' their own handler. ToolsMenu, TrnMenu, ViewMenu, InventoryMenu and InventoryReports each use one
' DropDownItemClicked handler that picks the form by comparing the clicked item's Name with a
' string literal. Only the TrnMenu handler asks ChkForm_Loaded before creating a form and sets the
' shared m_ flags, so everywhere else a second click opens a second window. Billing serves three
' modes, chosen by setting its combo index and caption before it is shown.
Namespace allaNia
Partial Public Class MainFormOLD
    Inherits System.Windows.Forms.Form








    Private Sub Un_Adjusted_Payments_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Un_Adjusted_Payments.DropDownItemClicked

    End Sub

    Private Sub AcPayable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accounts_Payable.Click

    End Sub

    Private Sub Unit_Selection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Unit_Selection.Click

    End Sub

    Private Sub ToolsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsMenu.Click

    End Sub



    Private Sub TrnMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrnMenu.Click

    End Sub

    Private Sub ChequeMnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChequeMnu.Click

    End Sub

    Private Sub ViewMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewMenu.Click

    End Sub

    Private Sub InventoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventoryMenu.Click

    End Sub


    Private Sub Day_Book_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Day_Book.Click

    End Sub




    Private Sub Account_Master_List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Account_Master_List.Click

    End Sub

    Private Sub Dept_Wise_Sales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Product_Master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Product_Master.Click

    End Sub

    Private Sub Purchase_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GRN_Entry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GRN_Entry.Click

    End Sub
    Private Sub InventoryReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventoryReports.Click

    End Sub



    Private Sub Payment_Voucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Payment_Voucher.Click

    End Sub


    Private Sub FileMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileMenu.Click

    End Sub




    Private Sub PurchaseReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseReturnToolStripMenuItem.Click
        ' Every opening handler in this class follows this pattern. New builds a fresh instance on
        ' each click, and MdiParent = Me comes before Show so the window opens inside this form
        ' rather than as a top-level window. Setting MdiParent throws ArgumentException if this
        ' form is not an MDI container, so IsMdiContainer must stay True for any of these handlers
        ' to work.
        Dim M As New PurchaseReturn
        M.MdiParent = Me
        M.Show()
    End Sub


    Private Sub StockAdjustmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockAdjustmentToolStripMenuItem.Click
        ' There is no check for an open StkAdj, so repeated clicks stack separate StkAdj windows,
        ' each with its own state.
        Dim M As New StkAdj
        M.MdiParent = Me
        M.Show()
    End Sub


    Private Sub Sales_Man_Wise_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sales_Man_Wise_Details.Click
        ' Sales_Man_Wise_Details opens RepSales, while SalesSummaryToolStripMenuItem opens
        ' Salesmanwise. These are two separate forms reached from two items.
        Dim M As New RepSales
        M.MdiParent = Me
        M.Show()
    End Sub



    Private Sub ProductInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductInfoToolStripMenuItem.Click
        ' ProductInfoToolStripMenuItem opens ProInfo, whereas Product_Info opens Pquery. Changing
        ' the form behind one entry does not affect the other.
        Dim M As New ProInfo
        M.MdiParent = Me
        M.Show()
    End Sub


    Private Sub Stock_Statement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stock_Statement.Click

    End Sub

    Private Sub Transfer_Bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Branch_Request_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Branch_Request.Click

    End Sub
    Private Sub Billing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Billing.Click

    End Sub

    Private Sub SchedulesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Schedules.Click

    End Sub

    Private Sub Account_Master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Account_Master.Click
        ' Account_Master opens AccMas directly. The item named Account_Master_List is instead
        ' routed through ViewMenu_DropDownItemClicked to Aclist.
        Dim M As New AccMas
        M.MdiParent = Me
        M.Show()
    End Sub





    Private Sub Delivery_Entry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delivery_Entry.Click
        ' Delivery_Entry opens DispatchUpdater here, and Delivery_Master opens DispatchMaster
        ' further down. They are two separate forms.
        Dim M As New DispatchUpdater
        M.MdiParent = Me
        M.Show()
    End Sub
    Private Sub ComboPackEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPackEntryToolStripMenuItem.Click
        Dim M As New CombopackNew
        M.MdiParent = Me
        M.Show()
    End Sub

    Private Sub Delivery_Master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delivery_Master.Click
        Dim M As New DispatchMaster
        M.MdiParent = Me
        M.Show()
    End Sub






    Private Sub SalesReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnToolStripMenuItem.Click
        ' SalesReturnToolStripMenuItem opens CreditNote. The TrnMenu item named "Sales_Return"
        ' opens SalesReturnvoucher instead, behind the ChkForm_Loaded check, so the two entries
        ' are independent paths.
        Dim M As New CreditNote
        M.MdiParent = Me
        M.Show()
    End Sub


    Private Sub Quotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quotation.Click
        Dim M As New QUOTE
        M.MdiParent = Me
        M.Show()
    End Sub


    ''' <summary>
    ''' Fires for clicks on items in ToolsMenu's drop-down; ToolsMenu_Click handles the top-level
    ''' menu itself. ClickedItem is the direct child of ToolsMenu that was clicked. Names are tested
    ''' in order with =, so renaming an item in the designer makes it fall into the empty Else and
    ''' open nothing.
    ''' </summary>
    Private Sub ToolsMenu_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolsMenu.DropDownItemClicked
        If e.ClickedItem.Name = "Entry_Period_Settings" Then
            Dim M As New ENTRYPERIOD
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Unit_Selection" Then
            ' Unit_Selection also has an item-level Click handler in this class, but UnitSel is
            ' created here. Moving the item out of ToolsMenu would stop this branch from running.
            Dim M As New UnitSel
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Balance_Transfer" Then
            Dim M As New BalanceTransfer
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Change_Password" Then
            ' ChangePswd is opened like the other tools, with no check for an existing window, so
            ' two password windows can be open at once.
            Dim M As New ChangePswd
            M.MdiParent = Me
            M.Show()
        Else
        End If
    End Sub

    Private Sub Product_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Product_Info.Click
        Dim M As New Pquery
        M.MdiParent = Me
        M.Show()
    End Sub








    Private Sub Un_Adjusted_Payments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Un_Adjusted_Payments.Click
        Dim M As New UnAdjPay
        M.MdiParent = Me
        M.Show()
    End Sub

    Private Sub OutstandingPaymentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutstandingPaymentToolStripMenuItem.Click
        Dim M As New OutPayNew
        M.MdiParent = Me
        M.Show()
    End Sub

    Private Sub Outstanding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Outstanding.Click
        Dim M As New OutNew
        M.MdiParent = Me
        M.Show()
    End Sub

    Private Sub Unadjusted_Receipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Unadjusted_Receipt.Click
        Dim M As New UnAdjRct
        M.MdiParent = Me
        M.Show()
    End Sub

    Private Sub PaymentStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentStatementToolStripMenuItem.Click
        Dim M As New SupPayNew
        M.MdiParent = Me
        M.Show()
    End Sub









    ''' <summary>
    ''' Dispatcher for voucher entry. Unlike the other dispatchers, every branch first calls
    ''' ChkForm_Loaded and creates the form only when it returns False. Most branches also set a
    ''' shared m_ flag to True before showing. A flag is touched only when a new window is actually
    ''' created; if ChkForm_Loaded returns True, nothing happens and no flag changes.
    ''' </summary>
    Private Sub TrnMenu_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TrnMenu.DropDownItemClicked
        'vouchers
        If e.ClickedItem.Name = "Branchwise_Journal_Voucher_MDR" Then
            ' The string passed to ChkForm_Loaded matches, letter for letter, the class created in
            ' the same branch; for example "BRJvouCedit" guards New BRJvouCedit. Keep each pair in
            ' step when renaming a form.
            If ChkForm_Loaded("BRanchJvDebitVoucher") = False Then
                Dim M As New BRanchJvDebitVoucher
                ' m_RvRight is set by this branch and by the CRNote, DRNote, BRJvouCedit,
                ' BRReceiptvoucher and ReceiptVoucher branches. m_PvRight is set by
                ' BRPaymentvoucher and Paymentvoucher. m_SrRight, m_PrRight, m_JvRight, m_PuRight
                ' and m_SvRight each belong to one voucher. No code in this class sets any of them
                ' back to False.
                m_RvRight = True
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Credit_Note" Then
            If ChkForm_Loaded("CRNote") = False Then
                Dim lform As New CRNote
                m_RvRight = True
                lform.MdiParent = Me
                lform.Show()
            End If
        ElseIf e.ClickedItem.Name = "Debit_Note" Then
            If ChkForm_Loaded("DRNote") = False Then
                Dim lform As New DRNote
                m_RvRight = True
                lform.MdiParent = Me
                lform.Show()
            End If
        ElseIf e.ClickedItem.Name = "Branchwise_Journal_Voucher_MCR" Then
            If ChkForm_Loaded("BRJvouCedit") = False Then
                Dim M As New BRJvouCedit
                m_RvRight = True
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Branchwise_Receipt_Voucher" Then
            If ChkForm_Loaded("BRReceiptvoucher") = False Then
                Dim M As New BRReceiptvoucher
                m_RvRight = True
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Branchwise_Payment_Voucher" Then
            ' The branchwise payment voucher shares m_PvRight with the plain Payment_Voucher
            ' branch rather than using its own flag.
            If ChkForm_Loaded("BRPaymentvoucher") = False Then
                Dim M As New BRPaymentvoucher
                m_PvRight = True
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Closing_Stock_Entry" Then
            ' The ClosingVoucher, ChequeReal and Opvoucher branches set no flag, so opening them
            ' leaves every m_ flag as it was.
            If ChkForm_Loaded("ClosingVoucher") = False Then
                Dim M As New ClosingVoucher
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Cheque_Clearing_Entry" Then
            If ChkForm_Loaded("ChequeReal") = False Then
                Dim M As New ChequeReal
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Receipt_Voucher" Then
            If ChkForm_Loaded("ReceiptVoucher") = False Then
                Dim M As New ReceiptVoucher
                m_RvRight = True
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Sales_Return" Then
            If ChkForm_Loaded("SalesReturnvoucher") = False Then
                Dim M As New SalesReturnvoucher
                m_SrRight = True
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Purchase_Return" Then
            If ChkForm_Loaded("PurchaseReturnvoucher") = False Then
                ' Here the flag is assigned before the form is constructed, whereas the other
                ' branches construct first. Anything PurchaseReturnvoucher's constructor reads
                ' from m_PrRight therefore already sees True.
                m_PrRight = True
                Dim M As New PurchaseReturnvoucher
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Payment_Voucher" Then
            ' The Payment_Voucher item also has an item-level Click handler in this class, but the
            ' Paymentvoucher window is created only in this branch, through TrnMenu's event.
            If ChkForm_Loaded("Paymentvoucher") = False Then
                Dim M As New Paymentvoucher
                m_PvRight = True
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Journal_Voucher" Then
            If ChkForm_Loaded("Journalvoucher") = False Then
                Dim M As New Journalvoucher
                m_JvRight = True
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Purchase_Voucher" Then
            If ChkForm_Loaded("Purchasevoucher") = False Then
                Dim M As New Purchasevoucher
                m_PuRight = True
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Sales_Voucher" Then
            If ChkForm_Loaded("Salesvoucher") = False Then
                Dim M As New Salesvoucher
                m_SvRight = True
                M.MdiParent = Me
                M.Show()
            End If
        ElseIf e.ClickedItem.Name = "Opening_Voucher" Then
            If ChkForm_Loaded("Opvoucher") = False Then
                Dim M As New Opvoucher
                M.MdiParent = Me
                M.Show()
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Report dispatcher for ViewMenu. There is no ChkForm_Loaded check and no flag, so each click
    ''' builds a new report window. Names are compared in order until one is equal, and with no Else
    ''' branch an unmatched name does nothing.
    ''' </summary>
    Private Sub ViewMenu_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ViewMenu.DropDownItemClicked
        '///////////////////////////////////////REPORTS ///////////////////////////////////
        If e.ClickedItem.Name = "Interest_Statement" Then
            Dim M As New IntSta
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Account_Extract" Then
            Dim M As New Extract
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "AcPurchase_Return_Register" Then
            Dim M As New AcPretRegNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Narration_Ledger" Then
            Dim M As New NarLedger
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Ac_Purchase_Register" Then
            Dim M As New AcPurRegNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "AcSales_Return_Register" Then
            Dim M As New AcSalesRetRegNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "AcSales_Register" Then
            Dim M As New AcSalesRegNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Interest_Calculation" Then
            Dim M As New IntcalNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Transaction_List" Then
            Dim M As New TrnListNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Schedules" Then
            Dim M As New SCHNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Account_Master_List" Then
            Dim M As New Aclist
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Cash_Flow" Then
            Dim M As New CashFlowNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Fund_Flow" Then
            Dim M As New Fundflow
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Branchwise_Trial_Balance" Then
            ' Branchwise_Trial_Balance opens BRBALNEW, which is separate from the TBNew form
            ' opened for Trial_Balance at the end of this chain.
            Dim M As New BRBALNEW
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Bank_Reconciliation_Report" Then
            Dim M As New BRSNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Day_Book" Then
            Dim M As New DaybookNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Balance_Sheet" Then
            Dim M As New BsheetNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Profit_And_Loss_Account" Then
            Dim M As New PNLNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Ledger" Then
            Dim M As New LedgerNew
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Trial_Balance" Then
            Dim M As New TBNew
            M.MdiParent = Me
            M.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same open pattern, but the calls go through DirectCast to Form and Control. This binds
    ''' MdiParent and Show to the base-class members, so any Shadows member of the same name
    ''' declared on Indent is bypassed.
    ''' </summary>
    Private Sub ReorderingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReorderingToolStripMenuItem.Click
        Dim M As New Indent
        DirectCast(M, System.Windows.Forms.Form).MdiParent = Me
        DirectCast(M, System.Windows.Forms.Control).Show()
    End Sub

    ''' <summary>
    ''' The handler is named LPOToolStripMenuItem_Click but is wired to LPO.Click; the Handles
    ''' clause, not the method name, decides which item opens LPONEW.
    ''' </summary>
    Private Sub LPOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LPO.Click
        Dim M As New LPONEW
        M.MdiParent = Me
        M.Show()
    End Sub

    Private Sub BillCancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillCancelToolStripMenuItem.Click
        ' Opens Billcancel for bills. Transfer bills use the separate Tfrcancel and Tfrcopy forms
        ' from InventoryMenu's dispatcher.
        Dim M As New Billcancel
        M.MdiParent = Me
        M.Show()
    End Sub

    Private Sub BillCopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillCopyToolStripMenuItem.Click
        Dim M As New Billcopy
        M.MdiParent = Me
        M.Show()
    End Sub

    Private Sub Sales_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sales_Register.Click
        ' Sales_Register opens SalesRegisterNew. BillWiseSalesToolStripMenuItem at the end of the
        ' class opens SalRegDet, a separate form.
        Dim M As New SalesRegisterNew
        M.MdiParent = Me
        M.Show()
    End Sub

    Private Sub SalesSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesSummaryToolStripMenuItem.Click
        Dim M As New Salesmanwise
        M.MdiParent = Me
        M.Show()
    End Sub

    ''' <summary>
    ''' Dispatcher for InventoryMenu covering billing, transfers and master data. "Billing",
    ''' "Branch_Transfer" and "DC" all create a Billing form and differ only in the settings applied
    ''' before Show. Every other name maps to one form with no extra setup, and unmatched names
    ''' reach the empty Else.
    ''' </summary>
    Private Sub InventoryToolStripMenuItem_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles InventoryMenu.DropDownItemClicked
        If e.ClickedItem.Name = "Billing" Then
            Dim M As New Billing
            M.MdiParent = Me
            ' Selects the bill type before showing; LblCaption is left as Billing defines it.
            ' Setting SelectedIndex throws ArgumentOutOfRangeException if CmbBtyp has fewer items
            ' than the index. It also raises the combo's SelectedIndexChanged before the form is
            ' visible, if Billing handles that event.
            M.CmbBtyp.SelectedIndex = 0
            M.Show()
        ElseIf e.ClickedItem.Name = "Sub_Category" Then
            Dim M As New ProductSubCat
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "Branch_Transfer" Then
            Dim M As New Billing
            M.MdiParent = Me
            ' For "Branch_Transfer", CmbBtyp goes to index 1 and the caption to "BRANCH TRANSFER".
            ' For "DC", CmbBtyp goes to index 2 and the caption to "DC". The combo needs at least
            ' three items for the DC branch to work.
            M.CmbBtyp.SelectedIndex = 1
            M.LblCaption.Text = "BRANCH TRANSFER"
            M.Show()
        ElseIf e.ClickedItem.Name = "DC" Then
            Dim M As New Billing
            M.MdiParent = Me
            M.CmbBtyp.SelectedIndex = 2
            M.LblCaption.Text = "DC"
            M.Show()
        ElseIf e.ClickedItem.Name = "Branch_Request" Then
            ' The item named Branch_Request opens DownloadOrder. Branch_Request also has an
            ' item-level Click handler in this class, but this branch is where the form is
            ' created.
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
            ' Transfer_Bill opens TFRBilling, which is a different form from the Billing instance
            ' put in index 1 mode by the Branch_Transfer branch above.
            Dim M As New TFRBilling
            M.MdiParent = Me
            M.Show()
        ElseIf e.ClickedItem.Name = "GRN_Entry" Then
            ' GRN_Entry maps to the Purchase form. GRN_Entry's item-level Click handler in this
            ' class does not create it.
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
            ' Product_Master opens ProctMaster here. The Product_Groups, Sub_Groups and
            ' Sub_Category branches above open their own master forms.
            Dim M As New ProctMaster
            M.MdiParent = Me
            M.Show()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for the inventory report drop-down. Each matched name opens a new report window
    ''' with no duplicate check, and unmatched names fall through to the empty Else. The
    ''' Dept_Wise_Sales and Purchase_Register handlers earlier in this class have no Handles clause,
    ''' so these report windows are created only from this dispatcher.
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
            ' Cancelled_Bills opens OLDCancelledReport, so the menu name and the form name differ;
            ' search by the form name when changing this report.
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
            ' Stock_Statement has its own item-level Click handler in this class, but
            ' StockStatementNEW is created only in this branch.
            Dim M As New StockStatementNEW
            M.MdiParent = Me
            M.Show()
        Else

        End If
    End Sub

    Private Sub BillWiseSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillWiseSalesToolStripMenuItem.Click
        ' BillWiseSalesToolStripMenuItem opens SalRegDet, which is distinct from the
        ' SalesRegisterNew form behind Sales_Register.
        Dim M As New SalRegDet
        M.MdiParent = Me
        M.Show()
    End Sub

End Class
End Namespace
