Namespace allaNia
Partial Class Billing
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents CmdCust As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnWeight As System.Windows.Forms.Button
    Friend WithEvents BtnRecall As System.Windows.Forms.Button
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
    Friend WithEvents GrpCusrate As System.Windows.Forms.GroupBox
    Friend WithEvents BtnRate As System.Windows.Forms.Button
    Friend WithEvents DgvRate As System.Windows.Forms.DataGridView
    Friend WithEvents Lblcusrate As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CmbBtyp As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnSub As System.Windows.Forms.Button
    Friend WithEvents FraSub As System.Windows.Forms.GroupBox
    Friend WithEvents Dgvsub As System.Windows.Forms.DataGridView
    Friend WithEvents Btnsubexit As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtSub As System.Windows.Forms.TextBox
    Friend WithEvents BtnNotes As System.Windows.Forms.Button
    Friend WithEvents FraOrdPending As System.Windows.Forms.GroupBox
    Friend WithEvents DgvPordDet As System.Windows.Forms.DataGridView
    Friend WithEvents BtnpordExit As System.Windows.Forms.Button
    Friend WithEvents DgvPord As System.Windows.Forms.DataGridView
    Friend WithEvents LblSub As System.Windows.Forms.Label
    Friend WithEvents BtnDataloader As System.Windows.Forms.Button
    Friend WithEvents PnlTrn As System.Windows.Forms.Panel
    Friend WithEvents LblMparty As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtMparty As System.Windows.Forms.TextBox
    Friend WithEvents LblMpc As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtMpc As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtMbrcod As System.Windows.Forms.TextBox
    Friend WithEvents BtnGet As System.Windows.Forms.Button
    Friend WithEvents Dtpdtt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
