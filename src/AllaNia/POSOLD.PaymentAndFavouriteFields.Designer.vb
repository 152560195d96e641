Namespace allaNia
Partial Class POSOLD
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblEpmnm As System.Windows.Forms.Label
    Friend WithEvents BtnFav5 As System.Windows.Forms.Button
    Friend WithEvents Btnfav4 As System.Windows.Forms.Button
    Friend WithEvents Btnfav3 As System.Windows.Forms.Button
    Friend WithEvents BtnFav2 As System.Windows.Forms.Button
    Friend WithEvents BtnFav1 As System.Windows.Forms.Button
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents PanelFav As System.Windows.Forms.Panel
    Friend WithEvents DgvFav As System.Windows.Forms.DataGridView
    Friend WithEvents BtnFavOk As System.Windows.Forms.Button
    Friend WithEvents BtnMinus As System.Windows.Forms.Button
    Friend WithEvents BtnPlus As System.Windows.Forms.Button
    Friend WithEvents ListHold As System.Windows.Forms.ListBox
    Friend WithEvents BtnCashdraw As System.Windows.Forms.Button
    Friend WithEvents PnlSub2 As System.Windows.Forms.Panel
    Friend WithEvents AltCash As System.Windows.Forms.Panel
    Friend WithEvents FraSr As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCrno As System.Windows.Forms.TextBox
    Friend WithEvents GrpCredit As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCreditExit As System.Windows.Forms.Button
    Friend WithEvents BtnCreditOk As System.Windows.Forms.Button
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
    Friend WithEvents FraHd As System.Windows.Forms.Panel
    Friend WithEvents TxtSodHd As System.Windows.Forms.TextBox

    Friend WithEvents GrpCreditH As System.Windows.Forms.GroupBox
    Friend WithEvents LblSodHd As System.Windows.Forms.TextBox
    Friend WithEvents LblSodAmtHd As System.Windows.Forms.TextBox
    Friend WithEvents TxtSodRateHd As System.Windows.Forms.TextBox
    Friend WithEvents TxtSodQtyHd As System.Windows.Forms.TextBox
    Friend WithEvents BtnCreditHdExit As System.Windows.Forms.Button
    Friend WithEvents BtnCreditHdOk As System.Windows.Forms.Button
    Friend WithEvents TxtCreditAmtHd As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LblCreditcodeHd As System.Windows.Forms.Label

End Class
End Namespace
