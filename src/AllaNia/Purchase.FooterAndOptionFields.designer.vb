Namespace allaNia
Partial Class Purchase
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSeRate As System.Windows.Forms.Button
    Friend WithEvents CmdImport As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents BtnReorder As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblNet As System.Windows.Forms.TextBox
    Friend WithEvents LblTax As System.Windows.Forms.TextBox
    Friend WithEvents TxtLess As System.Windows.Forms.TextBox
    Friend WithEvents LblCoin As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents TxtAdd As System.Windows.Forms.TextBox
    Friend WithEvents LblQty As System.Windows.Forms.TextBox
    Friend WithEvents LblTot As System.Windows.Forms.TextBox
    Friend WithEvents LblDis As System.Windows.Forms.TextBox
    Friend WithEvents TxtExpPer As System.Windows.Forms.TextBox
    Friend WithEvents TxtExp As System.Windows.Forms.TextBox
    Friend WithEvents lbltaxCaption As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel
    Friend WithEvents PnlExpense As System.Windows.Forms.Panel
    Friend WithEvents AcGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BtnExp As System.Windows.Forms.Button
    Friend WithEvents CmdIexit As System.Windows.Forms.Button
    Friend WithEvents FraAc As System.Windows.Forms.Panel
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents ChkSearch As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFree As System.Windows.Forms.CheckBox
    Friend WithEvents Chkexp As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRepl As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAfterDis As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBarcode As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBatch As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIncl As System.Windows.Forms.CheckBox
    Friend WithEvents ChkShort As System.Windows.Forms.CheckBox
    Friend WithEvents CmbRtyp As System.Windows.Forms.ComboBox
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
End Class
End Namespace
