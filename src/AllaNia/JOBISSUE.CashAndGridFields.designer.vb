Namespace allaNia
Partial Class JOBISSUE
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblCopydate As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents LblCopyAmt As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TxtCno As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CmbCtyp As System.Windows.Forms.ComboBox
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents AltCash As System.Windows.Forms.Panel
    Friend WithEvents LblSodamt As System.Windows.Forms.Label
    Friend WithEvents TxtSodqty As System.Windows.Forms.TextBox
    Friend WithEvents TxtSodrate As System.Windows.Forms.TextBox
    Friend WithEvents LblSod As System.Windows.Forms.Label
    Friend WithEvents TxtSod As System.Windows.Forms.TextBox
    Friend WithEvents DgvPay As System.Windows.Forms.DataGridView
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Lblredeemed As System.Windows.Forms.Label
    Friend WithEvents FraRedeem As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRedeem As System.Windows.Forms.TextBox
    Friend WithEvents BtnRedeem As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LblRtn As System.Windows.Forms.Label
    Friend WithEvents FraSr As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCrno As System.Windows.Forms.TextBox
    Friend WithEvents CmdSr As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LblColtot As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LblBIllamt As System.Windows.Forms.Label
    Friend WithEvents BtnCashOk As System.Windows.Forms.Button
    Friend WithEvents BtnCashExit As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents LblBalancetopay As System.Windows.Forms.Label
    Friend WithEvents TxtCashPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblDisvoucher As System.Windows.Forms.Label
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents Mscomm1 As System.IO.Ports.SerialPort
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents TxtAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblPack1 As System.Windows.Forms.Label
    Friend WithEvents GrpCusrate As System.Windows.Forms.GroupBox
    Friend WithEvents BtnRate As System.Windows.Forms.Button
    Friend WithEvents DgvRate As System.Windows.Forms.DataGridView
    Friend WithEvents Lblcusrate As System.Windows.Forms.Label
    Friend WithEvents BtnDataloader As System.Windows.Forms.Button
    Friend WithEvents TxtJob As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
End Class
End Namespace
