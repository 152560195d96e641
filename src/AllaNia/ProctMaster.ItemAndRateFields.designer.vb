Namespace allaNia
Partial Class ProctMaster
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Txtbarcode As System.Windows.Forms.TextBox
    Friend WithEvents Txtgeneric As System.Windows.Forms.TextBox
    Friend WithEvents Txtcategory As System.Windows.Forms.TextBox
    Friend WithEvents LblGe As System.Windows.Forms.Label
    Friend WithEvents LblHSNcd As System.Windows.Forms.Label
    Friend WithEvents LblPackg As System.Windows.Forms.Label
    Friend WithEvents LblCatg As System.Windows.Forms.Label
    Friend WithEvents LblItemName As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents Lblcategory As System.Windows.Forms.TextBox
    Friend WithEvents LblCompany As System.Windows.Forms.TextBox
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents TxtPpraccod As System.Windows.Forms.TextBox
    Friend WithEvents TxtSraccod As System.Windows.Forms.TextBox
    Friend WithEvents TxtPuaccod As System.Windows.Forms.TextBox
    Friend WithEvents LblPraccod As System.Windows.Forms.TextBox
    Friend WithEvents LblSraccod As System.Windows.Forms.TextBox
    Friend WithEvents LblPuaacod As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtPtax As System.Windows.Forms.TextBox
    Friend WithEvents TxtStper As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtMrp As System.Windows.Forms.TextBox
    Friend WithEvents TxtLLnm As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtHsn As System.Windows.Forms.TextBox
    Friend WithEvents OptNonInv As System.Windows.Forms.RadioButton
    Friend WithEvents OptStock As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtrackno As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmbDept As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ChkQty As System.Windows.Forms.CheckBox
    Friend WithEvents OptCombo As System.Windows.Forms.RadioButton
    Friend WithEvents AlpnlStock As System.Windows.Forms.Panel
    Friend WithEvents dgvstock As System.Windows.Forms.DataGridView
    Friend WithEvents FraRate As System.Windows.Forms.Panel
    Friend WithEvents CmdRate As System.Windows.Forms.Button
    Friend WithEvents BtnSclose As System.Windows.Forms.Button
    Friend WithEvents BtnSsave As System.Windows.Forms.Button
    Friend WithEvents TxtRwrt As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtRcrt As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CmdCclose As System.Windows.Forms.Button
    Friend WithEvents CmdCok As System.Windows.Forms.Button
    Friend WithEvents TxtCsrt As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtCMrp As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents BtnNewcode As System.Windows.Forms.Button
    Friend WithEvents PnlIgst As System.Windows.Forms.Panel
    Friend WithEvents TxtIgstprac As System.Windows.Forms.TextBox
End Class
End Namespace
