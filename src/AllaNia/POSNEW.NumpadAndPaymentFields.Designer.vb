Namespace allaNia
Partial Class POSNEW
    Inherits System.Windows.Forms.Form

    Friend WithEvents CmdI As System.Windows.Forms.Button
    Friend WithEvents CmdH As System.Windows.Forms.Button
    Friend WithEvents CmdE As System.Windows.Forms.Button
    Friend WithEvents CmdD As System.Windows.Forms.Button
    Friend WithEvents CmdC As System.Windows.Forms.Button
    Friend WithEvents CmdA As System.Windows.Forms.Button
    Friend WithEvents PnlSub2 As System.Windows.Forms.Panel
    Friend WithEvents FraCashPayment As System.Windows.Forms.GroupBox
    Friend WithEvents LblBalancetopay2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtCashPaid2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents CmdPoint As System.Windows.Forms.Button
    Friend WithEvents BtnHd As System.Windows.Forms.Button
    Friend WithEvents CmdSrpay As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents cmd9 As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents BtnCashDisc As System.Windows.Forms.Button
    Friend WithEvents Cmd7 As System.Windows.Forms.Button
    Friend WithEvents cmd8 As System.Windows.Forms.Button
    Friend WithEvents Cmd3 As System.Windows.Forms.Button
    Friend WithEvents cmd4 As System.Windows.Forms.Button
    Friend WithEvents CmdCust As System.Windows.Forms.Button
    Friend WithEvents cmd1 As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Cmd6 As System.Windows.Forms.Button
    Friend WithEvents BtnCheckOffer As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents Cmd0 As System.Windows.Forms.Button
    Friend WithEvents BtnLeft As System.Windows.Forms.Button
    Friend WithEvents BtnRight As System.Windows.Forms.Button
    Friend WithEvents Cmd00 As System.Windows.Forms.Button
    Friend WithEvents Cmd5 As System.Windows.Forms.Button
    Friend WithEvents Cmd2 As System.Windows.Forms.Button
    Friend WithEvents BtnCashExit2 As System.Windows.Forms.Button
    Friend WithEvents BtnCashOk2 As System.Windows.Forms.Button
    Friend WithEvents FraCardpayment As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCardExit As System.Windows.Forms.Button
    Friend WithEvents BtnCardOk As System.Windows.Forms.Button
    Friend WithEvents LblBillamtCard As System.Windows.Forms.Button
    Friend WithEvents LblBillamt2 As System.Windows.Forms.Button
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents AltCash As System.Windows.Forms.Panel
    Friend WithEvents GrpCredit As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCreditExit As System.Windows.Forms.Button
    Friend WithEvents BtnCreditOk As System.Windows.Forms.Button
End Class
End Namespace
