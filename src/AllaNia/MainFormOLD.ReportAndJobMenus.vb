' Opens child windows inside this main form from its menu. Each click handler builds a new
' instance of one form class, sets this form as its MDI parent and shows it without waiting. The
' handlers share no state and need no call order. Two handlers add a step: the ledger closing
' handler first checks the user type in Userdata, and the DC-to-invoice handler presets a combo
' box on the new form. Handlers with empty bodies leave their menu items with no visible effect.
Namespace allaNia
Partial Public Class MainFormOLD
    Inherits System.Windows.Forms.Form

    Private Sub Bill_Wise_GP_Click(sender As Object, e As EventArgs) Handles Bill_Wise_GP.Click
        ' A fresh form object is built on every click and nothing is cached. Clicking the same
        ' item twice therefore opens two independent windows of the same report.
        Dim Newbillwisegpfrm As New GpBil
        ' MdiParent is set before Show so the window opens inside this form's client area rather
        ' than as a separate top-level window. WinForms throws ArgumentException on this
        ' assignment if this form is not an MDI container.
        Newbillwisegpfrm.MdiParent = Me
        ' Show is modeless and returns at once. The child stays open after the local variable goes
        ' out of scope, because the parent's MDI children and Application.OpenForms still
        ' reference it.
        Newbillwisegpfrm.Show()
    End Sub
    Private Sub Customer_Wise_Sales_Click(sender As Object, e As EventArgs) Handles Customer_Wise_Sales.Click
        Dim Newcusalesfrm As New CussalesNew
        Newcusalesfrm.MdiParent = Me
        Newcusalesfrm.Show()
    End Sub
    ''' <summary>
    ''' The click is handled but the body is empty, so choosing this item has no effect. The same
    ''' holds for every other handler in this class whose body is empty.
    ''' </summary>
    Private Sub Bank_Reconciliation_Report_Click(sender As Object, e As EventArgs) Handles Bank_Reconciliation_Report.Click
    End Sub
    Private Sub Sales_Return_Register_Click(sender As Object, e As EventArgs) Handles Sales_Return_Register.Click
    End Sub
    Private Sub Purchase_Return_Register_Click(sender As Object, e As EventArgs) Handles Purchase_Return_Register.Click
        Dim New_Purchase_Return_Register As New PurchaseRetReg
        New_Purchase_Return_Register.MdiParent = Me
        New_Purchase_Return_Register.Show()
    End Sub
    Private Sub Non_Moving_Items_Click(sender As Object, e As EventArgs) Handles Non_Moving_Items.Click
        ' The explicit As Nonmov = New Nonmov() form builds the same object as the shorter As New
        ' Nonmov used elsewhere. Optional parentheses likewise make no difference; both call the
        ' parameterless constructor.
        Dim New_Non_Moving_Items_frm As Nonmov = New Nonmov()
        New_Non_Moving_Items_frm.MdiParent = Me
        New_Non_Moving_Items_frm.Show()
    End Sub
    Private Sub Rep_Wise_Customer_Wise_Product_WiseSales_Click(sender As Object, e As EventArgs) Handles Rep_Wise_Customer_Wise_Product_WiseSales.Click
        Dim New_Rep_Wise_Customer_Wise_Product_WiseSales_frm As New RepwiseCusSales()
        New_Rep_Wise_Customer_Wise_Product_WiseSales_frm.MdiParent = Me
        New_Rep_Wise_Customer_Wise_Product_WiseSales_frm.Show()
    End Sub
    Private Sub Transaction_List_Click(sender As Object, e As EventArgs) Handles Transaction_List.Click
    End Sub
    Private Sub Trial_Balance_Click(sender As Object, e As EventArgs) Handles Trial_Balance.Click
    End Sub
    Private Sub Location_Return_Click(sender As Object, e As EventArgs) Handles Location_Return.Click
        Dim newret As New LocReturn
        newret.MdiParent = Me
        newret.Show()
    End Sub
    Private Sub Barcode_Format_Click(sender As Object, e As EventArgs) Handles Barcode_Format.Click
        Dim newbarcodefrm As New BarcodeForm
        newbarcodefrm.MdiParent = Me
        newbarcodefrm.Show()
    End Sub
    Private Sub AcPurchase_Return_Register_Click(sender As Object, e As EventArgs) Handles AcPurchase_Return_Register.Click
    End Sub
    Private Sub Narration_Ledger_Click(sender As Object, e As EventArgs) Handles Narration_Ledger.Click
    End Sub
    '' #####JOB CONVERSION & IMPORT        #######
    Private Sub JobInwardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JobInwardToolStripMenuItem.Click
        ' The job inward, conversion and outward handlers all reuse the local name job. Each is
        ' scoped to its own method, so the names do not clash.
        Dim job As New JOBINWARD
        job.MdiParent = Me
        job.Show()
    End Sub
    Private Sub ProductionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProductionToolStripMenuItem.Click
        Dim job As New JOBCONVERSION
        job.MdiParent = Me
        job.Show()
    End Sub

    Private Sub JobOutwardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JobOutwardToolStripMenuItem.Click
        Dim job As New JOBOUTWARD
        job.MdiParent = Me
        job.Show()
    End Sub
    Private Sub Balance_Sheet_Click(sender As Object, e As EventArgs) Handles Balance_Sheet.Click
    End Sub
    Private Sub Ledger_Closing_Click(sender As Object, e As EventArgs) Handles Ledger_Closing.Click
        ' Only a user whose Userdata.UsrTyp equals 0 gets the ledger closing form. Any other value
        ' leaves without a message, so the menu item just appears to do nothing. For example,
        ' UsrTyp 2 returns here before anything is built.
        If (Userdata.UsrTyp <> 0) Then
            Return
        End If
        ' Because the Return comes before New, a refused user never triggers this form's
        ' constructor or any of its load logic.
        Dim new_ledg_clos As New LedgerClosing()
        new_ledg_clos.MdiParent = Me
        new_ledg_clos.Show()
    End Sub
    Private Sub PDC_Out_Click(sender As Object, e As EventArgs) Handles PDC_Out.Click
        Dim new_pdc_out_frm As New PDCOUT()
        new_pdc_out_frm.MdiParent = Me
        new_pdc_out_frm.Show()
    End Sub
    Private Sub Branchwise_Journal_Voucher_MCR_Click(sender As Object, e As EventArgs) Handles Branchwise_Journal_Voucher_MCR.Click
    End Sub
    ''' <summary>
    ''' The method name differs from the menu item it handles, Job_Import_Stock_In. The Handles
    ''' clause, not the name, decides which click runs this.
    ''' </summary>
    Private Sub Job_Import_Click(sender As Object, e As EventArgs) Handles Job_Import_Stock_In.Click
        Dim New_Job_Import As New JobImport()
        New_Job_Import.MdiParent = Me
        New_Job_Import.Show()
    End Sub
    Private Sub Job_Import_Stock_Out_Click(sender As Object, e As EventArgs) Handles Job_Import_Stock_Out.Click
        Dim New_Job_Imp_Out As New JobImportOutward()
        New_Job_Imp_Out.MdiParent = Me
        New_Job_Imp_Out.Show()
    End Sub
    Private Sub User_Admin_Click(sender As Object, e As EventArgs) Handles User_Admin.Click
    End Sub
    Private Sub Product_Groups_Click(sender As Object, e As EventArgs) Handles Product_Groups.Click
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is bound to Master_List. The Item_List menu item is handled
    ''' by Item_List_Click1 further down, which opens a product list.
    ''' </summary>
    Private Sub Item_List_Click(sender As Object, e As EventArgs) Handles Master_List.Click
    End Sub
    Private Sub AcSales_Register_Click(sender As Object, e As EventArgs) Handles AcSales_Register.Click
    End Sub

    Private Sub AcSales_Return_Register_Click(sender As Object, e As EventArgs) Handles AcSales_Return_Register.Click
    End Sub
    Private Sub RateAndRackUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub RateChange_Click(sender As Object, e As EventArgs) Handles RateChange.Click
        ' RateChange opens RackNRate. The class created here, not the menu item's name, decides
        ' which window appears, so search by class when tracing a menu entry to its screen.
        Dim n As New RackNRate()
        n.MdiParent = Me
        n.Show()
    End Sub
    Private Sub DC_Click(sender As Object, e As EventArgs) Handles DC.Click
    End Sub
    ''' <summary>
    ''' ItemClicked fires for items placed directly on the MenuStrip. With an empty body, each
    ''' item's own Click handler remains the only response.
    ''' </summary>
    Private Sub MenuStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip.ItemClicked
    End Sub
    Private Sub DcReturn_Click(sender As Object, e As EventArgs) Handles DcReturn.Click
        Dim n As New DCReturn()
        n.MdiParent = Me
        n.Show()
    End Sub
    Private Sub Productwise_GP_Click(sender As Object, e As EventArgs) Handles Productwise_GP.Click
    End Sub
    Private Sub Purchase_Register_Click_1(sender As Object, e As EventArgs) Handles Purchase_Register.Click
    End Sub
    Private Sub PendingDc_Click(sender As Object, e As EventArgs) Handles PendingDc.Click
        Dim n As New DcPending()
        n.MdiParent = Me
        n.Show()
    End Sub
    Private Sub Stock_Difference_List_Click(sender As Object, e As EventArgs) Handles Stock_Difference_List.Click
        Dim n As New Difflist()
        n.MdiParent = Me
        n.Show()
    End Sub
    Private Sub Customer_List_Click(sender As Object, e As EventArgs) Handles Customer_List.Click
        Dim n As New Cuslist()
        n.MdiParent = Me
        n.Show()
    End Sub
    Private Sub Supplier_List_Click(sender As Object, e As EventArgs) Handles Supplier_List.Click
        Dim n As New Suplist()
        n.MdiParent = Me
        n.Show()
    End Sub
    Private Sub Interest_Calculation_Click(sender As Object, e As EventArgs) Handles Interest_Calculation.Click
    End Sub
    Private Sub Fund_Flow_Click(sender As Object, e As EventArgs) Handles Fund_Flow.Click
    End Sub

    Private Sub Location_Master_Click(sender As Object, e As EventArgs) Handles Location_Master.Click
        Dim newloc As New Location
        newloc.MdiParent = Me
        newloc.Show()
    End Sub

    Private Sub Ledger_Outstanding_Click(sender As Object, e As EventArgs) Handles Ledger_Outstanding.Click
        ' Ledger outstanding opens SDOUTNew, and the agewise outstanding item further down opens
        ' AgeOutNew. These are two separate classes, not two modes of one form.
        Dim new_ledg_outst As New SDOUTNew()
        new_ledg_outst.MdiParent = Me
        new_ledg_outst.Show()
    End Sub

    Private Sub Rate_Contract_Click(sender As Object, e As EventArgs) Handles Rate_Contract.Click
        Dim new_contfrm As New RTCont()
        new_contfrm.MdiParent = Me
        new_contfrm.Show()
    End Sub

    Private Sub DashBoardToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim new_dash_frm As New DashBoardFrm()
        new_dash_frm.MdiParent = Me
        new_dash_frm.Show()
    End Sub

    Private Sub SupplierMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupplierMasterToolStripMenuItem.Click
        Dim new_sup_mas_frm As New Supmas()
        new_sup_mas_frm.MdiParent = Me
        new_sup_mas_frm.Show()
    End Sub

    Private Sub CustomerMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustomerMasterToolStripMenuItem.Click
        Dim new_cus_mas_frm As New Cusmas()
        new_cus_mas_frm.MdiParent = Me
        new_cus_mas_frm.Show()
    End Sub

    Private Sub Passbook_Click(sender As Object, e As EventArgs) Handles Passbook.Click
        Dim n As New Passbook()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub IncomeExpenditureProfitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncomeExpenditureProfitToolStripMenuItem.Click
        ' This item opens DashBoardFrm, the same class as DashBoardToolStripMenuItem_Click above.
        ' Each call still creates its own instance.
        Dim n As New DashBoardFrm()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub ComboList_Click(sender As Object, e As EventArgs) Handles ComboList.Click
        Dim n As New Combolist()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub SubList_Click(sender As Object, e As EventArgs) Handles SubList.Click
        Dim n As New Sublist()
        n.MdiParent = Me
        n.Show()
    End Sub

    ''' <summary>
    ''' The suffix keeps this name distinct from Item_List_Click, which is bound to Master_List.
    ''' This is the handler that actually responds to Item_List.
    ''' </summary>
    Private Sub Item_List_Click1(sender As Object, e As EventArgs) Handles Item_List.Click
        Dim n As New ProductlistNew()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub Company_List_Click(sender As Object, e As EventArgs) Handles Company_List.Click
        Dim n As New ComGrpSgrplist()
        n.MdiParent = Me
        n.Show()
    End Sub


    Private Sub IssueForRentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IssueForRentToolStripMenuItem.Click
        Dim Rentissfrm As New RentIssue
        Rentissfrm.MdiParent = Me
        Rentissfrm.Show()
    End Sub

    Private Sub RentalReturnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RentalReturnToolStripMenuItem.Click
        Dim Rentretfrm As New RentReturn
        Rentretfrm.MdiParent = Me
        Rentretfrm.Show()
    End Sub


    Private Sub DctoInv_Click(sender As Object, e As EventArgs) Handles DctoInv.Click
        Dim n As New DCtoInv()
        n.MdiParent = Me
        ' Setting SelectedIndex to 0 before Show selects the first entry of CmbBtyp and raises its
        ' SelectedIndexChanged immediately. It throws ArgumentOutOfRangeException if the combo
        ' holds no items at this point. The new form's Load runs later, inside Show, and can still
        ' change this selection.
        n.CmbBtyp.SelectedIndex = 0
        n.Show()
    End Sub

    Private Sub BillEdit_Click(sender As Object, e As EventArgs) Handles BillEdit.Click
        Dim n As New BillEdit()
        n.MdiParent = Me
        n.Show()
    End Sub

    ''' <summary>
    ''' The PDC handlers from here to the out register each open a different class: setting, in, in
    ''' register, realisation and out register. Each is opened the same way as every other window.
    ''' </summary>
    Private Sub PDC_Setting_Click(sender As Object, e As EventArgs) Handles PDC_Setting.Click
        Dim new_pdc_sett As New PDCSetting()
        new_pdc_sett.MdiParent = Me
        new_pdc_sett.Show()
    End Sub

    Private Sub PDC_In_Click(sender As Object, e As EventArgs) Handles PDC_In.Click
        Dim new_pdc_in_frm As New PDCIn()
        new_pdc_in_frm.MdiParent = Me
        new_pdc_in_frm.Show()
    End Sub

    Private Sub PDC_IN_Register_Click(sender As Object, e As EventArgs) Handles PDC_IN_Register.Click
        Dim new_pdc_in_reg_frm As New PDCInreg()
        new_pdc_in_reg_frm.MdiParent = Me
        new_pdc_in_reg_frm.Show()
    End Sub

    ''' <summary>
    ''' The method is named after a ToolStripMenuItem, but it is bound to PDC_Realisation. Renaming
    ''' the method would not change what it handles.
    ''' </summary>
    Private Sub PDCRealisationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PDC_Realisation.Click
        Dim new_pdc_real_frm As New PDCReal()
        new_pdc_real_frm.MdiParent = Me
        new_pdc_real_frm.Show()
    End Sub


    ''' <summary>
    ''' The same applies here: the handler is wired to PDC_Out_Register through its Handles clause.
    ''' </summary>
    Private Sub PDCOutRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PDC_Out_Register.Click
        Dim new_pdc_out_reg_frm As New PDCOutreg()
        new_pdc_out_reg_frm.MdiParent = Me
        new_pdc_out_reg_frm.Show()
    End Sub

    Private Sub Agewise_Outstanding_Click(sender As Object, e As EventArgs) Handles Agewise_Outstanding.Click
        Dim New_Agewise_outstanding As New AgeOutNew()
        New_Agewise_outstanding.MdiParent = Me
        New_Agewise_outstanding.Show()
    End Sub

    Private Sub JobToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JobToolStripMenuItem.Click
        ' JobToolStripMenuItem opens JobStockStatement, a stock statement, rather than one of the
        ' job entry forms opened by the inward, conversion and outward handlers.
        Dim job As New JobStockStatement
        job.MdiParent = Me
        job.Show()
    End Sub

    Private Sub Brstock_Click(sender As Object, e As EventArgs) Handles Brstock.Click
        Dim n As New BranchwiseStock()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub StkLed_Click(sender As Object, e As EventArgs) Handles StkLed.Click
        Dim n As New StockLedger()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub Comboledger_Click(sender As Object, e As EventArgs) Handles Comboledger.Click
        Dim n As New ComboLedger()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub Barcode_Print_Click(sender As Object, e As EventArgs) Handles Barcode_Print.Click
        ' Barcode_Print opens the Barcode class. That is distinct from BarcodeForm, which
        ' Barcode_Format opens earlier, so the two menu items show different windows.
        Dim new_barcode_print As New Barcode
        new_barcode_print.MdiParent = Me
        new_barcode_print.Show()
    End Sub

    Private Sub Productwise_Customerwise_Monthwise_Sales_Click(sender As Object, e As EventArgs) Handles Productwise_Customerwise_Monthwise_Sales.Click
        Dim n As New ProCusMthSales()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub Month_Wise_Sales_Click(sender As Object, e As EventArgs) Handles Month_Wise_Sales.Click
        Dim New_Month_Wise_Sales As New MthSalesNew
        New_Month_Wise_Sales.MdiParent = Me
        New_Month_Wise_Sales.Show()
    End Sub

    Private Sub Customer_Wise_GP_Click(sender As Object, e As EventArgs) Handles Customer_Wise_GP.Click
        Dim new_gp_cus_frm As New GPCUS()
        new_gp_cus_frm.MdiParent = Me
        new_gp_cus_frm.Show()
    End Sub

    Private Sub Pack_Change_Click(sender As Object, e As EventArgs) Handles Pack_Change.Click
        Dim Newpackchangefrm As New PackChange
        Newpackchangefrm.MdiParent = Me
        Newpackchangefrm.Show()
    End Sub

    Private Sub PDT_Conversion_Click(sender As Object, e As EventArgs) Handles PDT_Conversion.Click
        ' PDT_Conversion opens StockEntry. The menu name and the class name share nothing, so only
        ' this line links them.
        Dim n As New StockEntry()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub Minus_Adjustment_Click(sender As Object, e As EventArgs) Handles Minus_Adjustment.Click
        ' Minus_Adjustment opens the Minus class with the usual pattern; no adjustment data is
        ' passed in from here.
        Dim n As New Minus()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub Bill_Wise_Purchase_Click(sender As Object, e As EventArgs) Handles Bill_Wise_Purchase.Click
        Dim New_Billwise_purchase As New PurchaseRegBillwise()
        New_Billwise_purchase.MdiParent = Me
        New_Billwise_purchase.Show()
    End Sub

    Private Sub Adhoc_Pending_Register_Click(sender As Object, e As EventArgs) Handles Adhoc_Pending_Register.Click
        Dim Nwadhoc As New AdhocRegNew
        Nwadhoc.MdiParent = Me
        Nwadhoc.Show()
    End Sub

    Private Sub Updated_PDT_Stock_Report_Click(sender As Object, e As EventArgs) Handles Updated_PDT_Stock_Report.Click
        ' No report parameters, dates or filters are passed to any report form here. Every report
        ' window starts from whatever defaults its own constructor and Load set.
        Dim n As New UPDStocklist()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub Location_Issue_Click(sender As Object, e As EventArgs) Handles Location_Issue.Click
        Dim newiss As New Locissue
        newiss.MdiParent = Me
        newiss.Show()
    End Sub

    Private Sub Quotation_Register_Click(sender As Object, e As EventArgs) Handles Quotation_Register.Click
        Dim Newquotationreg As New QTNRegNew
        Newquotationreg.MdiParent = Me
        Newquotationreg.Show()
    End Sub

    Private Sub Transfer_Register_Click(sender As Object, e As EventArgs) Handles Transfer_Register.Click
        Dim Newtranregfrm As New TfrRegisterNew
        Newtranregfrm.MdiParent = Me
        Newtranregfrm.Show()
    End Sub

    Private Sub QuotStatus_Click(sender As Object, e As EventArgs) Handles QuotStatus.Click
        Dim n As New QuoteStatus()
        n.MdiParent = Me
        n.Show()
    End Sub

    ''' <summary>
    ''' The lower-case dcreg is a menu item field. VB identifiers are case-insensitive, so no other
    ''' member of this class may be spelled DcReg in any casing.
    ''' </summary>
    Private Sub dcreg_Click(sender As Object, e As EventArgs) Handles dcreg.Click
        Dim n As New DcRegister()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub Quotation_Register_Detailed_Click(sender As Object, e As EventArgs) Handles Quotation_Register_Detailed.Click
        Dim n As New QuotDetReg()
        n.MdiParent = Me
        n.Show()
    End Sub

    Private Sub DC_Register_Detailed_Click(sender As Object, e As EventArgs) Handles DC_Register_Detailed.Click
        Dim n As New DCRegDet()
        n.MdiParent = Me
        n.Show()
    End Sub

    ''' <summary>
    ''' Any new menu entry should follow the same steps: construct the form, set MdiParent, then
    ''' call Show. Setting MdiParent after Show moves a window that has already appeared as a
    ''' top-level window.
    ''' </summary>
    Private Sub Transfer_Register_Detailed_Click(sender As Object, e As EventArgs) Handles Transfer_Register_Detailed.Click
        Dim n As New TfrRegDet()
        n.MdiParent = Me
        n.Show()
    End Sub

End Class
End Namespace
