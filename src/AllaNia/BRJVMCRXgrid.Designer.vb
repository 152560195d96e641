Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BRJVMCRXgrid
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
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents LblCashbal As System.Windows.Forms.TextBox
    Friend WithEvents Lblgridbal As System.Windows.Forms.Label
    Friend WithEvents ChkBalanc As System.Windows.Forms.CheckBox
    Friend WithEvents LblDrTotal As System.Windows.Forms.TextBox
    Friend WithEvents FraOut As System.Windows.Forms.GroupBox
    Friend WithEvents CmdOok As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LblColTot2 As System.Windows.Forms.Label
    Friend WithEvents DgvOut As System.Windows.Forms.DataGridView
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Private drag As Boolean
    Private EditDt As New DataTable
    Private mousex As Integer
    Private RtcOUtdt As New DataTable
    Private mousey As Integer
    Private Clb As Double
    Friend WithEvents PanelGrid As Panel
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnAdd As Button
    Private LastCol As Integer
    Private Billrow As Integer
    Private Crow As Integer
    Private Ccol As Integer
    Private Esc As Boolean
    Private sSrchFlg As String
    Private Editing As Boolean
    Dim RctData As New ClassRctVou
    Dim RctDataFn As New ClassRctVouFn
    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn

    Private SpDt As New DataTable
    Private ColDt As New DataTable
    Private Pbilldt As New DataTable
    Private RtcColDt As New DataTable
    Private Acdt As New DataTable
    Private LastVou As Double
    Private M_VehRDt As New DataTable
    Private m_EditingRow As Int32
    Private m_EditCol As Int32
    Public Shared i As Integer
    Private ChequeDt As DateTime
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents TxtSlno As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DtpChdt As DateTimePicker
    Friend WithEvents TxtChn As TextBox
    Friend WithEvents Label8 As Label
End Class
End Namespace
