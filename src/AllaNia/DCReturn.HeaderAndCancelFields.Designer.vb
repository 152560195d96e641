Namespace allaNia
Partial Class DCReturn
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblCaption As System.Windows.Forms.Label
    Friend WithEvents DtlPanel As System.Windows.Forms.Panel
    Friend WithEvents DtpOrdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtRc As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblRc As System.Windows.Forms.TextBox
    Friend WithEvents LblCrcode As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtCrCode As System.Windows.Forms.TextBox
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents CmbCopyFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblNet As System.Windows.Forms.TextBox
    Friend WithEvents Lbltot As System.Windows.Forms.TextBox
    Friend WithEvents lblOffer As System.Windows.Forms.TextBox
    Friend WithEvents lblDis As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LblTaxCaption As System.Windows.Forms.Label
    Friend WithEvents LblTax As System.Windows.Forms.TextBox
    Friend WithEvents ChkPrint As System.Windows.Forms.CheckBox
    Friend WithEvents DgvOffer As System.Windows.Forms.DataGridView
    Friend WithEvents GrpCancel As System.Windows.Forms.GroupBox
    Friend WithEvents Lblcancelbrcod As System.Windows.Forms.Label
    Friend WithEvents Txtcancbrcod As System.Windows.Forms.TextBox
    Friend WithEvents Lblcapcancel As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents BtnCancelOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancelClose As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents LblCancelBdate As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents LblCancelAmt As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TxtLno As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents CmbCtype As System.Windows.Forms.ComboBox
    Friend WithEvents GrpCopy As System.Windows.Forms.GroupBox
    Friend WithEvents LblCopyBranch As System.Windows.Forms.Label
    Friend WithEvents TxtCopybranch As System.Windows.Forms.TextBox
    Friend WithEvents Lblcopybranchcaption As System.Windows.Forms.Label
    Friend WithEvents OptPrint As System.Windows.Forms.RadioButton
    Friend WithEvents OptScreen As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCopyOk As System.Windows.Forms.Button
    Friend WithEvents BtnCopyExit As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents LblCopydate As System.Windows.Forms.Label
End Class
End Namespace
