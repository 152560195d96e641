Namespace allaNia
Partial Class PDCOUT
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txtvou As System.Windows.Forms.TextBox
    Friend WithEvents LblBc As System.Windows.Forms.TextBox
    Friend WithEvents TxtNar As System.Windows.Forms.TextBox
    Friend WithEvents LblTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Framain As System.Windows.Forms.Panel
    Friend WithEvents TxtBc As System.Windows.Forms.TextBox
    Friend WithEvents dtpdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCabank As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents LblBr As System.Windows.Forms.Label
    Friend WithEvents TxtRem As System.Windows.Forms.TextBox
    Friend WithEvents Lblseqno As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents FraAdv As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAdvExit As System.Windows.Forms.Button
    Friend WithEvents BtnAdvsave As System.Windows.Forms.Button
    Friend WithEvents Lbladvbill As System.Windows.Forms.Label
    Friend WithEvents LblBilladjust As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LblBillbal As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblBillamt As System.Windows.Forms.Label
    Friend WithEvents DgvAdv As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents FraCol As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAdv As System.Windows.Forms.Button
    Friend WithEvents Lblslno As System.Windows.Forms.Label
    Friend WithEvents LblAdj As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblBal As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblCol As System.Windows.Forms.Label
    Friend WithEvents ColGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Frasave As System.Windows.Forms.Panel
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents Chart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chkchart As System.Windows.Forms.CheckBox
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents BtnCheque As System.Windows.Forms.Button
    Friend WithEvents FraCheque As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCclose As System.Windows.Forms.Button
    Friend WithEvents BtnCprint As System.Windows.Forms.Button
    Friend WithEvents ChkCross As System.Windows.Forms.CheckBox
    Friend WithEvents CmbSol As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDes As System.Windows.Forms.TextBox
    Friend WithEvents CmbRpt As System.Windows.Forms.ComboBox
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
End Class
End Namespace
