Imports DevExpress.XtraGrid.Views.Base
Namespace allaNia
Partial Class Purchase
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents LblCraccod As System.Windows.Forms.Label
    Friend WithEvents TxtCracCode As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents LblActot As System.Windows.Forms.TextBox
    Friend WithEvents PanelAddLess As System.Windows.Forms.Panel
    Friend WithEvents BtnAddclose As System.Windows.Forms.Button
    Friend WithEvents DgvAddLess As System.Windows.Forms.DataGridView
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents BtnAddless As System.Windows.Forms.Button
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblPack1 As System.Windows.Forms.Label
    Friend WithEvents PnlPending As System.Windows.Forms.Panel
    Friend WithEvents DgvPendet As System.Windows.Forms.DataGridView
    Friend WithEvents DgvPending As System.Windows.Forms.DataGridView
    Friend WithEvents BtnPclose As System.Windows.Forms.Button
    Friend WithEvents PnlCurrency As System.Windows.Forms.Panel
    Friend WithEvents TxtCurrate As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TxtCurcod As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents LblCurrency As System.Windows.Forms.TextBox
    Friend WithEvents FraPending As System.Windows.Forms.GroupBox
    Friend WithEvents DgvPend As System.Windows.Forms.DataGridView
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TxtRem As System.Windows.Forms.TextBox
    Friend WithEvents BtnNewProd As System.Windows.Forms.Button
    Friend WithEvents ChkSkipFields As System.Windows.Forms.CheckBox
    Friend WithEvents DtpDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblDate As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PnlTrn As System.Windows.Forms.Panel
    Friend WithEvents BtnPnlTrnexit As System.Windows.Forms.Button
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents LedView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView2 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents BtnMovement As System.Windows.Forms.Button
    Friend WithEvents PnlBrstock As System.Windows.Forms.Panel
    Friend WithEvents BtnBrstockexit As System.Windows.Forms.Button
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridBrstock As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView1 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents BtnBrstock As System.Windows.Forms.Button
    Friend WithEvents Dtpdtt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents BtnGet As System.Windows.Forms.Button
    Friend WithEvents GrpOrd As System.Windows.Forms.GroupBox
End Class
End Namespace
