Namespace allaNia
Partial Class POSNEW
    Inherits System.Windows.Forms.Form

    Friend WithEvents DgvNostock As System.Windows.Forms.DataGridView
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents Lblscancard As System.Windows.Forms.Label
    Friend WithEvents FraFinger As System.Windows.Forms.GroupBox
    Friend WithEvents cboReaders2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtReaderSelected As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents pbFingerprint As System.Windows.Forms.PictureBox
    Friend WithEvents btnCapture As System.Windows.Forms.Button
    Friend WithEvents BtnCancelOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancelClose As System.Windows.Forms.Button
    Friend WithEvents GrpCopy As System.Windows.Forms.GroupBox
    Friend WithEvents OptPrint As System.Windows.Forms.RadioButton
    Friend WithEvents OptScreen As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCopyOk As System.Windows.Forms.Button
    Friend WithEvents BtnCopyExit As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents LblCopydate As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents LblCopyAmt As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TxtCno As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CmbCtyp As System.Windows.Forms.ComboBox
    Friend WithEvents AltPayment As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCuname As System.Windows.Forms.TextBox
    Friend WithEvents BtnPaymentOk As System.Windows.Forms.Button
    Friend WithEvents BtnPayexit As System.Windows.Forms.Button
    Friend WithEvents LblPoint As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtMob As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblCrcode As System.Windows.Forms.Label
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtCrCode As System.Windows.Forms.TextBox
    Friend WithEvents FrSrpay As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSrpaycardno As System.Windows.Forms.TextBox
    Friend WithEvents CmdSrpayExit As System.Windows.Forms.Button
    Friend WithEvents CmdSrpayPrint As System.Windows.Forms.Button
    Friend WithEvents FraHd As System.Windows.Forms.Panel
    Friend WithEvents GrpCreditH As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCreditHdExit As System.Windows.Forms.Button
    Friend WithEvents BtnCreditHdOk As System.Windows.Forms.Button
    Friend WithEvents TxtCreditAmtHd As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LblCreditcodeHd As System.Windows.Forms.Label
    Friend WithEvents BtncusrchHd As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtCreditCodeHd As System.Windows.Forms.TextBox
    Friend WithEvents LblNmHd As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LblHdAmount As System.Windows.Forms.Label
    Friend WithEvents TxtHdBillno As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
End Class
End Namespace
