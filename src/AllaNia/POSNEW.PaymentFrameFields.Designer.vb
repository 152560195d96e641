Namespace allaNia
Partial Class POSNEW
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtCreditAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LblCreditcode As System.Windows.Forms.Label
    Friend WithEvents BtnCussrch As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtCreditCode As System.Windows.Forms.TextBox
    Friend WithEvents BtnCredit As System.Windows.Forms.Button
    Friend WithEvents BtnCashExit As System.Windows.Forms.Button
    Friend WithEvents BtnCashOk As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblBalancetopay As System.Windows.Forms.Label
    Friend WithEvents LblColtot As System.Windows.Forms.Label
    Friend WithEvents LblHome As System.Windows.Forms.Label
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents BtnRedeem As System.Windows.Forms.Button
    Friend WithEvents Lblredeemed As System.Windows.Forms.Label
    Friend WithEvents FraRedeem As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRedeem As System.Windows.Forms.TextBox
    Friend WithEvents BtnDis As System.Windows.Forms.Button
    Friend WithEvents LblDisvouamt As System.Windows.Forms.Label
    Friend WithEvents FraDisc As System.Windows.Forms.GroupBox
    Friend WithEvents TxtDisvouno As System.Windows.Forms.TextBox
    Friend WithEvents BtnCard As System.Windows.Forms.Button
    Friend WithEvents TxtCardpay As System.Windows.Forms.TextBox
    Friend WithEvents BtnCash As System.Windows.Forms.Button
    Friend WithEvents TxtCashPaid As System.Windows.Forms.TextBox
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents LblBillamt As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents FraSr As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCrno As System.Windows.Forms.TextBox
    Friend WithEvents CmdSr As System.Windows.Forms.Button
    Friend WithEvents BtnPinelab As System.Windows.Forms.Button
    Friend WithEvents LblSodamt As System.Windows.Forms.Label
    Friend WithEvents TxtSodqty As System.Windows.Forms.TextBox
    Friend WithEvents TxtSodrate As System.Windows.Forms.TextBox
    Friend WithEvents LblSod As System.Windows.Forms.Label
    Friend WithEvents TxtSod As System.Windows.Forms.TextBox
    Friend WithEvents DgvPay As System.Windows.Forms.DataGridView
    Friend WithEvents LblRtn As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GrpCancel As System.Windows.Forms.GroupBox
    Friend WithEvents GrpC1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblCancelAmt As System.Windows.Forms.Label
    Friend WithEvents LblCancelBdate As System.Windows.Forms.Label
    Friend WithEvents TxtLno As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents CmbCtype As System.Windows.Forms.ComboBox
End Class
End Namespace
