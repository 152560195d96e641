Namespace allaNia
Partial Class Billing
    Inherits System.Windows.Forms.Form

    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents BtnPnlTrnexit As System.Windows.Forms.Button
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents LedView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView2 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents BtnMovement As System.Windows.Forms.Button
    Friend WithEvents BtnBrstock As System.Windows.Forms.Button
    Friend WithEvents PnlBrstock As System.Windows.Forms.Panel
    Friend WithEvents BtnBrstockexit As System.Windows.Forms.Button
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridBrstock As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView1 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents TxtMob As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtIdisamt As System.Windows.Forms.TextBox
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnOut As System.Windows.Forms.Button
    Friend WithEvents LblWar As System.Windows.Forms.Label
    Friend WithEvents CmbPaytype As System.Windows.Forms.ComboBox
    Friend WithEvents BtnGrn As System.Windows.Forms.Button
    Friend WithEvents BtnJob As System.Windows.Forms.Button
    Friend WithEvents BtnAssembly As System.Windows.Forms.Button
    Friend WithEvents ChkIss As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TxtSoNo As System.Windows.Forms.TextBox
    Friend WithEvents PanelNotes As System.Windows.Forms.Panel
    Friend WithEvents TxtNotes As System.Windows.Forms.TextBox
    Friend WithEvents BtnNotesClose As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ChkExport As System.Windows.Forms.CheckBox
    Friend WithEvents PnlCurrency As System.Windows.Forms.Panel
    Friend WithEvents TxtCurrate As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TxtCurcod As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents LblCurrency As System.Windows.Forms.TextBox
    Friend WithEvents ChkTax As System.Windows.Forms.CheckBox
    Friend WithEvents BtnIndent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblPoints As System.Windows.Forms.Label
    Friend WithEvents Lblcapmob As System.Windows.Forms.Label
    Friend WithEvents PnlRedeem As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents TxtinpRedeemAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents BtnRedeemOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnRedeemClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LblbalPoints As System.Windows.Forms.Label
End Class
End Namespace
