' Handles the account, group and branch code boxes on the settings form, and loads the stored
' system settings into the form's controls. scatter copies each value from SYdata onto the
' matching text box or combo index, and looks up names for the stored codes so the captions beside
' them are filled. Each code box has an F3 handler that opens a search on that box and a
' Validating handler that refuses an empty or unknown code and otherwise shows the looked-up name.
' All lookups share the form-level Acdata, Grdata and Brdata buffers, so each caller reads the
' result right after its own lookup, before another lookup overwrites it. ClearAll resets the
' fields to blanks and first combo entries.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Namespace allaNia
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting e.Cancel keeps focus in the box, so the user cannot leave it blank or holding a code
    ''' with no account record. The name label changes only when the code is found.
    ''' </summary>
    Private Sub TxtCashCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCashCode.Validating
        If Len(Trim(TxtCashCode.Text)) = 0 Then e.Cancel = True : Exit Sub

        ' The code is trimmed so surrounding spaces do not make a valid code miss. The lookup
        ' fills the shared Acdata buffer, and its AcExists flag is read at once below.
        AcdataFn.GetAcmas(Trim(TxtCashCode.Text), Acdata, DbService1)
        If Acdata.AcExists = False Then e.Cancel = True : Exit Sub

        Lblcash.Text = Acdata.Acnm

    End Sub

    ''' <summary>
    ''' F3 passes the box to the group search helper. All other keys fall through to normal editing.
    ''' </summary>
    Private Sub TxtCashGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCashGroup.KeyDown

        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtCashGroup)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the cash code, but checked against the group master through Grdata. For
    ''' example, ' 12 ' is looked up as '12'; if no group 12 exists, focus stays here and the label
    ''' keeps its old text.
    ''' </summary>
    Private Sub TxtCashGroup_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCashGroup.Validating
        If Len(Trim(TxtCashGroup.Text)) = 0 Then e.Cancel = True : Exit Sub

        GrdataFn.GetGrmas(Trim(TxtCashGroup.Text), Grdata, DbService1)
        If Grdata.GrExists = False Then e.Cancel = True : Exit Sub

        Lblcashinhand.Text = Grdata.Grnm
    End Sub

    ''' <summary>
    ''' Shows saved settings. It reads SYdata and m_Sysc as already loaded and writes no setting
    ''' back.
    ''' </summary>
    Public Sub scatter()

        ' Stored numbers are used directly as item positions, so each combo's item order must
        ' match the stored codes. For example, a stored 1 selects the second item.
        CmbsamedayRedeem.SelectedIndex = SYdata.SamedayRedeem
        TxtMinRedeem.Text = SYdata.MinRedeem
        ' Only a stored 1 ticks the box; 0 or any other value leaves it clear.
        ChkEnableLoyalty.Checked = IIf(SYdata.CusLoylty = 1, True, False)
        TxtPoint.Text = SYdata.CusLoyltyProgPoints
        TxtPointAmt.Text = SYdata.LoyltyPointamt
        cmbRefSr.SelectedIndex = SYdata.RefMand
        Cmbrepinbill.SelectedIndex = SYdata.RepinBill
        TxtPnlCode.Text = SYdata.PnlCode
        TxtOpcode.Text = SYdata.OpCode
        TxtClcode.Text = SYdata.ClCode
        Txtmarg.Text = SYdata.Margper
        Cmbsupmust.SelectedIndex = SYdata.SupMust
        TxtPovalidity.Text = SYdata.POValidity
        TxtJobCod.Text = SYdata.JobCod
        CmbMultiCost.SelectedIndex = SYdata.MultiCost
        TxtSpos.Text = SYdata.Spos
        TxtCapGc.Text = SYdata.CapitalGroup
        TxtCuassGc.Text = SYdata.CuraAssetGroup
        TxtLiaGc.Text = SYdata.CurLiabGroup
        TxtMaxcashdisper.Text = SYdata.MaxCashDisper
        TxtMaxDisamt.Text = SYdata.MaxCashDisAmt
        CmbCdis.SelectedIndex = SYdata.CashDiscountinBill
        CmbPartNo.SelectedIndex = SYdata.Partno
        CmbLL.SelectedIndex = m_Sysc.SyLL
        TxtRouoff.Text = SYdata.Syrouoff
        CmbQrcode.SelectedIndex = SYdata.SYQrcode
        ' The quantity decimal count comes from m_Iqtypos rather than from SYdata.
        Txtqtydec.Text = m_Iqtypos
        ComboBox1.SelectedIndex = IIf(SYdata.RemarkinBilling = True, 1, 0)
        CmbClstk.SelectedIndex = SYdata.ClstkCal
        CmbAdhoc.SelectedIndex = SYdata.Adhoc
        CmbTax.SelectedIndex = SYdata.Tax
        CmbGod.SelectedIndex = SYdata.Godown
        TxtBackdays.Text = SYdata.Backdays
        TxtCashGroup.Text = Trim(RnullS(SYdata.CashGroup))
        ' Codes are not validated here. A missing group leaves the label as it was instead of
        ' raising an error. Each lookup reuses Grdata, so the label must be set before the next
        ' group lookup replaces it; otherwise the cash group name would be lost when the purchases
        ' group is read.
        GrdataFn.GetGrmas(TxtCashGroup.Text, Grdata, DbService1)
        If Grdata.GrExists = True Then Lblcashinhand.Text = Grdata.Grnm
        txtchargescode.Text = Trim(RnullS(SYdata.ChargesCode))
        AcdataFn.GetAcmas(txtchargescode.Text, Acdata, DbService1)
        If Acdata.AcExists = True Then Lblchgcode.Text = Acdata.Acnm
        TxtDiscountCode.Text = Trim(RnullS(SYdata.DiscountCode))
        AcdataFn.GetAcmas(TxtDiscountCode.Text, Acdata, DbService1)
        If Acdata.AcExists = True Then Lbldiscode.Text = Acdata.Acnm
        ' These Boolean flags map False to index 0 and True to index 1.
        If SYdata.Discountinbilling = True Then CmbDisinbill.SelectedIndex = 1 Else CmbDisinbill.SelectedIndex = 0
        If SYdata.FreeinBilling = True Then CmbFreeinBill.SelectedIndex = 1 Else CmbFreeinBill.SelectedIndex = 0
        CmbMrpColumn.SelectedIndex = IIf(SYdata.MrpColumn = 1, 1, 0)
        TxtTopMargin.Text = rnull(SYdata.TopMargin)
        TxtTemPdir.Text = Trim(RnullS(SYdata.TemPdir))
        If SYdata.MultiVoucher = True Then CmbMultiVoucher.SelectedIndex = 1 Else CmbMultiVoucher.SelectedIndex = 0
        ' Val turns a non-numeric stored value into 0 rather than failing.
        TxtLinestobeprinted.Text = Val(rnull(SYdata.Linestobeprinted))
        TxtTotalLines.Text = Val(rnull(SYdata.TotalLines))
        If SYdata.SkipafterGrou = True Then CmbSkipafterGrou.SelectedIndex = 1 Else CmbSkipafterGrou.SelectedIndex = 0
        If SYdata.SkipafterAc = True Then CmbSkipafterAC.SelectedIndex = 1 Else CmbSkipafterAC.SelectedIndex = 0
        If SYdata.LineSpace = "1" Then cmbBackdt.SelectedIndex = 1 Else cmbBackdt.SelectedIndex = 0
        ' These combos list "No", "Yes": a stored 1 (VouRef "Yes", True) selects "Yes", as the save
        ' stores "Yes" as 1.
        If SYdata.VouRef = "No" Then CmbVouRef.SelectedIndex = 0 Else CmbVouRef.SelectedIndex = 1
        If SYdata.SalesSummary = True Then CmbSalesSummary.SelectedIndex = 1 Else CmbSalesSummary.SelectedIndex = 0
        CmbCollectionsummary.SelectedIndex = CInt(rnull(SYdata.Collectionsummary))
        If SYdata.Collectionsummary = True Then CmbCollectionsummary.SelectedIndex = 1 Else CmbCollectionsummary.SelectedIndex = 0
        DtpAcEndDate.Value = SYdata.AcEndDate
        DtpAcStartDate.Value = SYdata.AcStartDate
        If SYdata.Profitcentre = False Then Cmbprofitcenter.SelectedIndex = 0 Else Cmbprofitcenter.SelectedIndex = 1
        ' Unlike the flags above, a True branch accounting, outstanding or payment flag selects
        ' index 0 and False selects index 1. Any change to these combos' item lists must keep that
        ' mapping.
        If SYdata.BranchAccounting = True Then CmbBranchAccounting.SelectedIndex = 0 Else CmbBranchAccounting.SelectedIndex = 1
        TxtDefaultBranch.Text = Trim(RnullS(SYdata.DefaultBranch))
        ' The default branch name is looked up through the shared Brdata buffer, the same way as
        ' the group codes.
        BrdataFn.GetBrmas(TxtDefaultBranch.Text, Brdata, DbService1)
        If Brdata.BrExists = True Then Lbldefltbranch.Text = Brdata.Brnm
        If SYdata.Boutstanding = True Then CmbBoutStanding.SelectedIndex = 0 Else CmbBoutStanding.SelectedIndex = 1
        If SYdata.BPayment = True Then CmbBPayment.SelectedIndex = 0 Else CmbBPayment.SelectedIndex = 1
        TxtCashCode.Text = Trim(RnullS(SYdata.CashCode))
        AcdataFn.GetAcmas(TxtCashCode.Text, Acdata, DbService1)
        If Acdata.AcExists = True Then Lblcash.Text = Acdata.Acnm
        TxtPurchasesGroup.Text = Trim(RnullS(SYdata.PurchaseGroup))
        GrdataFn.GetGrmas(TxtPurchasesGroup.Text, Grdata, DbService1)
        If Grdata.GrExists = True Then Lblpurchases.Text = Grdata.Grnm
        TxtSalesGroup.Text = Trim(RnullS(SYdata.SalesGroup))
        GrdataFn.GetGrmas(TxtSalesGroup.Text, Grdata, DbService1)
        If Grdata.GrExists = True Then Lblsales.Text = Grdata.Grnm
        TxtSundryDebtorsGroup.Text = Trim(RnullS(SYdata.SundryDebtorsGroup))
        GrdataFn.GetGrmas(TxtSundryDebtorsGroup.Text, Grdata, DbService1)
        If Grdata.GrExists = True Then Lblsdbts.Text = Grdata.Grnm
        TxtSundryCreditorsGroup.Text = Trim(RnullS(SYdata.SundryCreditorsGroup))
        GrdataFn.GetGrmas(TxtSundryCreditorsGroup.Text, Grdata, DbService1)
        If Grdata.GrExists = True Then Lblscrds.Text = Grdata.Grnm
        TxtBankGroup.Text = Trim(RnullS(SYdata.BankGroup))
        GrdataFn.GetGrmas(TxtBankGroup.Text, Grdata, DbService1)
        If Grdata.GrExists = True Then Lblbankbalances.Text = Grdata.Grnm
        TxtPrinterName.Text = Trim(RnullS(SYdata.PrinterName))
    End Sub
    ''' <summary>
    ''' Empties the code boxes and moves the combos to their first item. It does no lookup and
    ''' touches no stored setting.
    ''' </summary>
    Public Sub ClearAll()
        TxtCashGroup.Text = ""
        Lblcashinhand.Text = ""
        txtchargescode.Text = ""
        TxtDiscountCode.Text = ""
        Lbldiscode.Text = ""
        CmbDisinbill.SelectedIndex = 0
        TxtTopMargin.Text = ""
        TxtTemPdir.Text = ""
        CmbMultiVoucher.SelectedIndex = 0
        TxtLinestobeprinted.Text = ""
        TxtTotalLines.Text = ""
        CmbSkipafterGrou.SelectedIndex = 0
        CmbSkipafterAC.SelectedIndex = 0
        CmbLineSpace.SelectedIndex = 0
        CmbVouRef.SelectedIndex = 0
        CmbSalesSummary.SelectedIndex = 0
        CmbCollectionsummary.SelectedIndex = 0
        Cmbprofitcenter.SelectedIndex = 0
        CmbBranchAccounting.SelectedIndex = 0
        TxtDefaultBranch.Text = ""
        CmbBoutStanding.SelectedIndex = 0
        CmbBPayment.SelectedIndex = 0
        TxtCashCode.Text = ""
        TxtPurchasesGroup.Text = ""
        TxtSalesGroup.Text = ""
        TxtSundryCreditorsGroup.Text = ""
        TxtSundryDebtorsGroup.Text = ""
        TxtBankGroup.Text = ""
        TxtPrinterName.Text = ""
    End Sub

    ''' <summary>
    ''' F3 opens the branch search on this box, passing an empty second argument.
    ''' </summary>
    Private Sub TxtDefaultBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDefaultBranch.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(TxtDefaultBranch, "")
        End If
    End Sub

    ''' <summary>
    ''' Focus cannot leave while the branch code is blank or not found in the branch master. Only a
    ''' found code updates Lbldefltbranch.
    ''' </summary>
    Private Sub TxtDefaultBranch_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtDefaultBranch.Validating
        If Len(Trim(TxtDefaultBranch.Text)) = 0 Then e.Cancel = True : Exit Sub
        BrdataFn.GetBrmas(Trim(TxtDefaultBranch.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then e.Cancel = True : Exit Sub
        Lbldefltbranch.Text = Brdata.Brnm
    End Sub

    ''' <summary>
    ''' F3 opens the group search on the bank group box.
    ''' </summary>
    Private Sub TxtBankGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBankGroup.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtBankGroup)
        End If
    End Sub

    ''' <summary>
    ''' Same blank-or-unknown check against the group master; on success it shows the bank group's
    ''' name.
    ''' </summary>
    Private Sub TxtBankGroup_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBankGroup.Validating
        If Len(Trim(TxtBankGroup.Text)) = 0 Then e.Cancel = True : Exit Sub

        GrdataFn.GetGrmas(Trim(TxtBankGroup.Text), Grdata, DbService1)
        If Grdata.GrExists = False Then e.Cancel = True : Exit Sub

        Lblbankbalances.Text = Grdata.Grnm
    End Sub

    ''' <summary>
    ''' F3 opens the group search on the purchases group box.
    ''' </summary>
    Private Sub TxtPurchasesGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPurchasesGroup.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtPurchasesGroup)
        End If
    End Sub

    ''' <summary>
    ''' A blank or unknown purchases group keeps focus here; a found one shows its name in
    ''' Lblpurchases.
    ''' </summary>
    Private Sub TxtPurchasesGroup_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPurchasesGroup.Validating
        If Len(Trim(TxtPurchasesGroup.Text)) = 0 Then e.Cancel = True : Exit Sub
        GrdataFn.GetGrmas(Trim(TxtPurchasesGroup.Text), Grdata, DbService1)
        If Grdata.GrExists = False Then e.Cancel = True : Exit Sub
        Lblpurchases.Text = Grdata.Grnm
    End Sub

    ''' <summary>
    ''' F3 opens the group search on the sales group box.
    ''' </summary>
    Private Sub TxtSalesGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSalesGroup.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtSalesGroup)
        End If
    End Sub

    ''' <summary>
    ''' A blank or unknown sales group keeps focus here; a found one shows its name in Lblsales.
    ''' </summary>
    Private Sub TxtSalesGroup_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSalesGroup.Validating
        If Len(Trim(TxtSalesGroup.Text)) = 0 Then e.Cancel = True : Exit Sub
        GrdataFn.GetGrmas(Trim(TxtSalesGroup.Text), Grdata, DbService1)
        If Grdata.GrExists = False Then e.Cancel = True : Exit Sub

        Lblsales.Text = Grdata.Grnm

    End Sub

    ''' <summary>
    ''' F3 opens the group search on the sundry creditors box.
    ''' </summary>
    Private Sub TxtsundryCreditorsGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSundryCreditorsGroup.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtSundryCreditorsGroup)
        End If
    End Sub

    ''' <summary>
    ''' A blank or unknown creditors group keeps focus here; a found one shows its name in Lblscrds.
    ''' </summary>
    Private Sub TxtsundryCreditorsGroup_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSundryCreditorsGroup.Validating
        If Len(Trim(TxtSundryCreditorsGroup.Text)) = 0 Then e.Cancel = True : Exit Sub

        GrdataFn.GetGrmas(Trim(TxtSundryCreditorsGroup.Text), Grdata, DbService1)
        If Grdata.GrExists = False Then e.Cancel = True : Exit Sub

        Lblscrds.Text = Grdata.Grnm
    End Sub

    ''' <summary>
    ''' F3 opens the group search on the sundry debtors box.
    ''' </summary>
    Private Sub TxtsundryDebtorsGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSundryDebtorsGroup.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtSundryDebtorsGroup)
        End If
    End Sub

    ''' <summary>
    ''' A blank or unknown debtors group keeps focus here; a found one shows its name in Lblsdbts.
    ''' </summary>
    Private Sub TxtsundryDebtorsGroup_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSundryDebtorsGroup.Validating
        If Len(Trim(TxtSundryDebtorsGroup.Text)) = 0 Then e.Cancel = True : Exit Sub

        GrdataFn.GetGrmas(Trim(TxtSundryDebtorsGroup.Text), Grdata, DbService1)
        If Grdata.GrExists = False Then e.Cancel = True : Exit Sub

        Lblsdbts.Text = Grdata.Grnm

    End Sub

    ''' <summary>
    ''' F3 opens the account search on this box, passing an empty second argument.
    ''' </summary>
    Private Sub TxtDiscountCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtDiscountCode, "")
        End If
    End Sub

    ''' <summary>
    ''' A blank or unknown account code keeps focus here; a found one shows its name in Lbldiscode.
    ''' The result is read from Acdata before any other account lookup can replace it.
    ''' </summary>
    Private Sub TxtDiscountCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtDiscountCode.Validating
        If Len(Trim(TxtDiscountCode.Text)) = 0 Then e.Cancel = True : Exit Sub
        AcdataFn.GetAcmas(Trim(TxtDiscountCode.Text), Acdata, DbService1)
        If Acdata.AcExists = False Then e.Cancel = True : Exit Sub

        Lbldiscode.Text = Acdata.Acnm

    End Sub
    ''' <summary>
    ''' F3 opens the account search on the charges code box.
    ''' </summary>
    Private Sub Txtchargescode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtchargescode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(txtchargescode, "")

        End If
    End Sub
    ''' <summary>
    ''' A blank or unknown charges account keeps focus here; a found one shows its name in
    ''' Lblchgcode.
    ''' </summary>
    Private Sub Txtchargescode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtchargescode.Validating
        If Len(Trim(txtchargescode.Text)) = 0 Then e.Cancel = True : Exit Sub
        AcdataFn.GetAcmas(Trim(txtchargescode.Text), Acdata, DbService1)
        If Acdata.AcExists = False Then e.Cancel = True : Exit Sub

        Lblchgcode.Text = Acdata.Acnm
    End Sub
    ''' <summary>
    ''' Stores the full path of the chosen file. Cancelling the dialog leaves the current text
    ''' unchanged.
    ''' </summary>
    Private Sub Btnbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnbrowse.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TxtTemPdir.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Closes the form; this handler saves nothing.
    ''' </summary>
    Private Sub CmdExit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Close()
    End Sub

End Class
End Namespace
