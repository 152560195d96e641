Namespace allaNia
Partial Class RFP
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtCno As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CmbCtyp As System.Windows.Forms.ComboBox
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents ListHold As System.Windows.Forms.ListBox
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents Mscomm1 As System.IO.Ports.SerialPort
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents CmdCust As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnWeight As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAddLess As System.Windows.Forms.Button
    Friend WithEvents PanelAddLess As System.Windows.Forms.Panel
    Friend WithEvents BtnAddclose As System.Windows.Forms.Button
    Friend WithEvents DgvAddLess As System.Windows.Forms.DataGridView
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblPack1 As System.Windows.Forms.Label
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents Txtnar As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GrpCusrate As System.Windows.Forms.GroupBox
    Friend WithEvents Lblcusrate As System.Windows.Forms.Label
    Friend WithEvents BtnRate As System.Windows.Forms.Button
    Friend WithEvents DgvRate As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSub As System.Windows.Forms.Button
    Friend WithEvents FraSub As System.Windows.Forms.GroupBox
    Friend WithEvents LblSub As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtSub As System.Windows.Forms.TextBox
    Friend WithEvents Btnsubexit As System.Windows.Forms.Button
    Friend WithEvents Dgvsub As System.Windows.Forms.DataGridView
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents DtpVldt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FraSel As System.Windows.Forms.GroupBox
    Friend WithEvents ChkSel As System.Windows.Forms.CheckBox
    Friend WithEvents ListCom As System.Windows.Forms.ListView
    Friend WithEvents Nm As System.Windows.Forms.ColumnHeader
    Friend WithEvents Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSupOk As System.Windows.Forms.Button
    Friend WithEvents BtnSupclose As System.Windows.Forms.Button
End Class
End Namespace
