Namespace allaNia
Partial Class JOBBILL
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

    Friend WithEvents LblCaption As System.Windows.Forms.Label
    Friend WithEvents DtlPanel As System.Windows.Forms.Panel
    Friend WithEvents CmbRtyp As System.Windows.Forms.ComboBox
    Friend WithEvents DtpOrdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtShip1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRc As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtShip3 As System.Windows.Forms.TextBox
    Friend WithEvents txtorderno As System.Windows.Forms.TextBox
    Friend WithEvents LblRc As System.Windows.Forms.TextBox
    Friend WithEvents LblCrcode As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtCrCode As System.Windows.Forms.TextBox
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents LblBillno As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbCopyFormat As System.Windows.Forms.ComboBox
    Friend WithEvents TxtShip2 As System.Windows.Forms.TextBox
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
    Friend WithEvents ChkPrint As CheckBox
    Friend WithEvents TxtDisper As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents DgvOffer As DataGridView
    Friend WithEvents GrpCancel As GroupBox
    Friend WithEvents Lblcancelbrcod As Label
    Friend WithEvents Txtcancbrcod As TextBox
    Friend WithEvents Lblcapcancel As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtUserID As TextBox
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents BtnCancelOk As Button
    Friend WithEvents BtnCancelClose As Button
    Friend WithEvents Label57 As Label
    Friend WithEvents LblCancelBdate As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents LblCancelAmt As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents TxtLno As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents CmbCtype As ComboBox
    Friend WithEvents FraStock As GroupBox
#End Region
End Class
End Namespace
