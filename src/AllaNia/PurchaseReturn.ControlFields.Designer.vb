Namespace allaNia
Partial Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents DtlPanel As System.Windows.Forms.Panel
    Friend WithEvents CmbRtyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txtdisper As System.Windows.Forms.TextBox
    Friend WithEvents lblSuplier As System.Windows.Forms.TextBox
    Friend WithEvents txtVouNo As System.Windows.Forms.TextBox
    Friend WithEvents Txtbillno As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents txtSupCode As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblNet As System.Windows.Forms.TextBox
    Friend WithEvents LblTax As System.Windows.Forms.TextBox
    Friend WithEvents TxtLess As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkAfterdis As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIncl As System.Windows.Forms.CheckBox
    Friend WithEvents DtpBdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblSup As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents LblTot As System.Windows.Forms.TextBox
    Friend WithEvents LblDis As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnList As System.Windows.Forms.Button
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents LblBranch As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents FraStock As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents TxtAdd As System.Windows.Forms.DataGridView
    Friend WithEvents DgStock As System.Windows.Forms.DataGridView
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents TXTPC As System.Windows.Forms.Label
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnGrn As System.Windows.Forms.Button
End Class
End Namespace
