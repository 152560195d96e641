' Declares the fields behind a Windows Forms window: its WithEvents controls, private working
' values, data tables and one shared counter. The constructor builds the controls, and Dispose
' releases the component container before handing off to the base form. Field initializers create
' every table and data-class instance before InitializeComponent runs.
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class BRReceiptvoucher
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers with Handles clauses attach to these controls, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Txtvou As TextBox
    Friend WithEvents LblBc As TextBox
    Friend WithEvents TxtNar As TextBox
    Friend WithEvents LblTotal As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Framain As Panel
    Friend WithEvents TxtBc As TextBox
    Friend WithEvents dtpdt As DateTimePicker
    Friend WithEvents LblCabank As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtCode As TextBox
    Friend WithEvents LblBr As Label
    Friend WithEvents TxtRem As TextBox
    Friend WithEvents Lblseqno As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents FraAdv As GroupBox
    Friend WithEvents BtnAdvExit As Button
    Friend WithEvents BtnAdvsave As Button
    Friend WithEvents Lbladvbill As Label
    Friend WithEvents LblBilladjust As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents LblBillbal As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents LblBillamt As Label
    Friend WithEvents DgvAdv As DataGridView
    Friend WithEvents Label12 As Label
    Friend WithEvents DbService1 As DBService.DBService
    Friend WithEvents ErrMsg As ErrorProvider
    Friend WithEvents LblError As Label
    Friend WithEvents FraCol As GroupBox
    Friend WithEvents BtnAdv As Button
    Friend WithEvents Lblslno As Label
    Friend WithEvents LblAdj As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LblBal As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LblCol As Label
    Friend WithEvents ColGrid As DataGridView
    Friend WithEvents Label9 As Label
    Friend WithEvents Frasave As Panel
    Friend WithEvents CmdExit As Button
    Friend WithEvents CmdPrint As Button
    Friend WithEvents CmdSave As Button
    Friend WithEvents CmdDelete As Button
    Friend WithEvents PnlHeader As Panel
    Friend WithEvents BtnHeaderClose As Button
    Friend WithEvents BtnHeaderMax As Button
    Friend WithEvents BtnHeaderMin As Button
    Friend WithEvents TxtChn As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents DtpChdt As DateTimePicker
    Friend WithEvents LblCashbal As TextBox
    Friend WithEvents Lblgridbal As Label
    Friend WithEvents ChkBalanc As CheckBox

    ''' <summary>
    ''' Dim at class level declares private instance fields, just like the Private fields further
    ''' down.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim Clb As Double
    ''' <summary>
    ''' One As clause covers both names, so LastCol and Billrow are both Integer.
    ''' </summary>
    Dim LastCol, Billrow As Integer
    Dim Crow, Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Private m_EditingRow As Integer
    Private m_EditCol As Integer
    ''' <summary>
    ''' These New initializers run after the base Form constructor and before the body of Sub New,
    ''' so every instance exists before any control is built.
    ''' </summary>
    Private Acdata As New ClassAcmas
    Private Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassRctVou
    Dim RctDataFn As New ClassRctVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable
    ''' <summary>
    ''' Shared makes this one value for every instance of the form, and Public lets other code
    ''' change it. A change made by one open form is seen by all of them.
    ''' </summary>
    Public Shared i As Integer

#Region "Enter_Press"

    Dim ChequeDt As Date

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Form is disposed even if disposing the component container
        ' throws.
        Try
            ' The container is released only when disposing is True. A False value means the call
            ' comes from a finalizer, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
