Namespace allaNia
Partial Class POSOLD
    Inherits System.Windows.Forms.Form

    Friend WithEvents CmdJ As System.Windows.Forms.Button
    Friend WithEvents CmdI As System.Windows.Forms.Button
    Friend WithEvents CmdH As System.Windows.Forms.Button
    Friend WithEvents CmdE As System.Windows.Forms.Button
    Friend WithEvents CmdD As System.Windows.Forms.Button
    Friend WithEvents CmdC As System.Windows.Forms.Button
    Friend WithEvents CmdA As System.Windows.Forms.Button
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
    Friend WithEvents BtnCost As System.Windows.Forms.Button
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
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents Panelpaybuttons As System.Windows.Forms.Panel
    Friend WithEvents BtnPayCash As System.Windows.Forms.Button
    Friend WithEvents BtnPayOther As System.Windows.Forms.Button
    Friend WithEvents BtnPayCard As System.Windows.Forms.Button
    Friend WithEvents Panelstatusbar As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblHeading As System.Windows.Forms.Label
    Friend WithEvents Lblfirm As System.Windows.Forms.Label
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LblStat As System.Windows.Forms.Label
    Friend WithEvents PanelEDIT As System.Windows.Forms.Panel
    Friend WithEvents BtnEditOk As System.Windows.Forms.Button
    Friend WithEvents TxtEdRate As System.Windows.Forms.TextBox
    Friend WithEvents TxtEdQty As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
End Class
End Namespace
