Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JOBINWARD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents LblQty As System.Windows.Forms.TextBox
    Friend WithEvents LblTot As System.Windows.Forms.TextBox
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel
    Friend WithEvents FraAc As System.Windows.Forms.Panel
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents DtpBdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSupCode As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents LblTin As System.Windows.Forms.TextBox
    Friend WithEvents lblSuplier As System.Windows.Forms.TextBox
    Friend WithEvents txtVouNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBillNo As System.Windows.Forms.TextBox
    Friend WithEvents Panelgst As System.Windows.Forms.Panel
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents LblTotIgst As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LblTotCess As System.Windows.Forms.Label
    Friend WithEvents Lbligst4 As System.Windows.Forms.Label
    Friend WithEvents LblTotcess2 As System.Windows.Forms.Label
    Friend WithEvents LblCess4 As System.Windows.Forms.Label
    Friend WithEvents Lbligst3 As System.Windows.Forms.Label
    Friend WithEvents LblCess24 As System.Windows.Forms.Label
    Friend WithEvents LblCess3 As System.Windows.Forms.Label
    Friend WithEvents Lbligst2 As System.Windows.Forms.Label
    Friend WithEvents LblCess23 As System.Windows.Forms.Label
    Friend WithEvents LblCess2 As System.Windows.Forms.Label
    Friend WithEvents Lbligst1 As System.Windows.Forms.Label
    Friend WithEvents LblCess22 As System.Windows.Forms.Label
    Friend WithEvents LblCess1 As System.Windows.Forms.Label
    Friend WithEvents Lbligst0 As System.Windows.Forms.Label
    Friend WithEvents LblCess0 As System.Windows.Forms.Label
    Friend WithEvents LblCess21 As System.Windows.Forms.Label
    Friend WithEvents LblCess20 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents LblTotCgst As System.Windows.Forms.Label
    Friend WithEvents LblCgst4 As System.Windows.Forms.Label
    Friend WithEvents LblCgst3 As System.Windows.Forms.Label
    Friend WithEvents LblCgst2 As System.Windows.Forms.Label
    Friend WithEvents LblCgst1 As System.Windows.Forms.Label
    Friend WithEvents LblCgst0 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents LblTotSgst As System.Windows.Forms.Label
    Friend WithEvents LblSgst4 As System.Windows.Forms.Label
    Friend WithEvents LblSgst3 As System.Windows.Forms.Label
    Friend WithEvents LblSgst2 As System.Windows.Forms.Label
    Friend WithEvents LblSgst1 As System.Windows.Forms.Label
    Friend WithEvents LblSgst0 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents LblTotTxble As System.Windows.Forms.Label
    Friend WithEvents LblTxble4 As System.Windows.Forms.Label
    Friend WithEvents LblTxble3 As System.Windows.Forms.Label
    Friend WithEvents LblTxble2 As System.Windows.Forms.Label
    Friend WithEvents LblTxble1 As System.Windows.Forms.Label
    Friend WithEvents LblTxble0 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents DbService1 As DBService.DBService
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents LblGrn As System.Windows.Forms.Label
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblPack1 As System.Windows.Forms.Label
End Class
End Namespace
