Namespace allaNia
Partial Class Purchase
    Inherits System.Windows.Forms.Form

    Friend WithEvents DtpBdt As System.Windows.Forms.DateTimePicker
   
    Friend WithEvents TxtOrdno As System.Windows.Forms.TextBox
    Friend WithEvents txtSupCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtCrp As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
   
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Txtdisper As System.Windows.Forms.TextBox

    Friend WithEvents LblTin As System.Windows.Forms.TextBox
    Friend WithEvents lblSuplier As System.Windows.Forms.TextBox
    Friend WithEvents txtVouNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBillNo As System.Windows.Forms.TextBox
    Friend WithEvents FraBarcode As System.Windows.Forms.GroupBox
    Friend WithEvents DgBarcode As System.Windows.Forms.DataGridView
    Friend WithEvents ChkMrp As System.Windows.Forms.CheckBox
    Friend WithEvents BtnBarclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents AlpnlStock As System.Windows.Forms.Panel
    Friend WithEvents Txtpac As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblCompany As System.Windows.Forms.TextBox
    Friend WithEvents Lblcategory As System.Windows.Forms.TextBox
    Friend WithEvents Lblgeneric As System.Windows.Forms.TextBox
    Friend WithEvents BtnAddcom As System.Windows.Forms.Button
    Friend WithEvents BtnAddsg As System.Windows.Forms.Button
    Friend WithEvents BtnAddGm As System.Windows.Forms.Button
    Friend WithEvents CmbDept As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtbarcode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txtweight As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtSerate As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtGmrp As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtbyrate As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtStper As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtGptax As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmbSpac1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Btngensrch As System.Windows.Forms.Button
    Friend WithEvents BtnCatSearch As System.Windows.Forms.Button
    Friend WithEvents BtnComSearch As System.Windows.Forms.Button
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents txtcategory As System.Windows.Forms.TextBox
    Friend WithEvents txtgeneric As System.Windows.Forms.TextBox
    Friend WithEvents txtcompany As System.Windows.Forms.TextBox
    Friend WithEvents txtcode As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As Label
End Class
End Namespace
