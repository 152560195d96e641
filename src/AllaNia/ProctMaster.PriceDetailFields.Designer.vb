Namespace allaNia
Partial Class ProctMaster
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label

    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents BtnMx As System.Windows.Forms.Button
    Friend WithEvents FraSave As System.Windows.Forms.Panel
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents btnstock As System.Windows.Forms.Button

    Friend WithEvents PnlPriceDtls As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents LblStockDtls As System.Windows.Forms.Label

    Friend WithEvents LblRate As System.Windows.Forms.Label
    Friend WithEvents LblQty As System.Windows.Forms.Label
    Friend WithEvents LblPacking As System.Windows.Forms.Label
    Friend WithEvents LblPriceDetls As System.Windows.Forms.Label

    Friend WithEvents CmbPack3 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPacak2 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbSpac1 As System.Windows.Forms.ComboBox

    Friend WithEvents Txtwrt As System.Windows.Forms.TextBox
    Friend WithEvents Txtcrt As System.Windows.Forms.TextBox
    Friend WithEvents TxtOrderlevel As System.Windows.Forms.TextBox

    Friend WithEvents TxtMarg As System.Windows.Forms.TextBox
    Friend WithEvents TxtOqty As System.Windows.Forms.TextBox
    Friend WithEvents TxtWeight As System.Windows.Forms.TextBox
    Friend WithEvents TxtByRate As System.Windows.Forms.TextBox
    Friend WithEvents Txtsrt As System.Windows.Forms.TextBox

    Friend WithEvents LblPack1 As System.Windows.Forms.Label
    Friend WithEvents LblPack2 As System.Windows.Forms.Label
    Friend WithEvents LblPack3 As System.Windows.Forms.Label
    Friend WithEvents LblSalesVat As System.Windows.Forms.Label

    Friend WithEvents Txtnetrate As System.Windows.Forms.TextBox
    Friend WithEvents LblPurVat As System.Windows.Forms.Label
    Friend WithEvents LblMaxLevel As System.Windows.Forms.Label
    Friend WithEvents LblMinLevel As System.Windows.Forms.Label
    Friend WithEvents LblOrderLevel As System.Windows.Forms.Label
    Friend WithEvents LblProfit As System.Windows.Forms.Label
    Friend WithEvents LblSchedule As System.Windows.Forms.Label
    Friend WithEvents LblInvRate As System.Windows.Forms.Label
    Friend WithEvents LblM As System.Windows.Forms.Label
    Friend WithEvents LblStock3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRate3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtQty2 As System.Windows.Forms.TextBox
    Friend WithEvents LblStock2 As System.Windows.Forms.TextBox
    Friend WithEvents LblBuyRate As System.Windows.Forms.Label
    Friend WithEvents TxtRate2 As System.Windows.Forms.TextBox
    Friend WithEvents LblStock1 As System.Windows.Forms.TextBox
    Friend WithEvents txtqty1 As System.Windows.Forms.TextBox
    Friend WithEvents LblMrp As System.Windows.Forms.TextBox
    Friend WithEvents txtsalespack As System.Windows.Forms.TextBox
    Friend WithEvents PnlAddDtls As System.Windows.Forms.Panel
    Friend WithEvents txtSalesCode As System.Windows.Forms.TextBox
    Friend WithEvents lblSales As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents LblAddDtls As System.Windows.Forms.Label
    Friend WithEvents LblDDC As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnArabicName As System.Windows.Forms.Button
    Friend WithEvents TxtPac As System.Windows.Forms.TextBox
    Friend WithEvents LblGeneric As System.Windows.Forms.TextBox
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox


End Class
End Namespace
