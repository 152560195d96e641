Namespace allaNia
Partial Class DCtoInv
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents CmdCust As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As Button
    Friend WithEvents Btnsave As Button
    Friend WithEvents BtnCancel As Button
    Friend WithEvents BtnWeight As Button
    Friend WithEvents BtnRecall As Button
    Friend WithEvents BtnPrint As Button
    Friend WithEvents btnexit As Button
    Friend WithEvents DgvPack As DataGridView
    Friend WithEvents BtnAddLess As Button
    Friend WithEvents PanelAddLess As Panel
    Friend WithEvents BtnAddclose As Button
    Friend WithEvents DgvAddLess As DataGridView
    Friend WithEvents Label53 As Label
    Friend WithEvents TxtAdd As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents PanelStock As Panel
    Friend WithEvents Label17 As Label
    Friend WithEvents LblPack1 As Label
    Friend WithEvents GrpCusrate As GroupBox
    Friend WithEvents BtnRate As Button
    Friend WithEvents DgvRate As DataGridView
    Friend WithEvents Lblcusrate As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents CmbBtyp As ComboBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents BtnSub As Button
    Friend WithEvents FraSub As GroupBox
    Friend WithEvents Dgvsub As DataGridView
    Friend WithEvents Btnsubexit As Button
    Friend WithEvents Label27 As Label
    Friend WithEvents TxtSub As TextBox
    Friend WithEvents BtnNotes As Button
    Friend WithEvents DgvDcDet As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtRemark As TextBox
    Friend WithEvents TxtIdisamt As TextBox
    Friend WithEvents TxtMob As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents TxtSoNo As TextBox
    Friend WithEvents PanelNotes As Panel
    Friend WithEvents TxtNotes As TextBox
    Friend WithEvents BtnNotesClose As Button
    Friend WithEvents Label36 As Label
    Friend WithEvents ChkExport As CheckBox
    Friend WithEvents PnlCurrency As Panel
    Friend WithEvents ChkTax As CheckBox
    Friend WithEvents TxtCurrate As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents TxtCurcod As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents LblCurrency As TextBox
End Class
End Namespace
