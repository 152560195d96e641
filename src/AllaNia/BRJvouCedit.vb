' Windows Forms designer half of the BRJvouCedit partial class, holding its controls and working
' fields. The constructor builds the controls through InitializeComponent, and Dispose releases
' the designer's component container before the base form tears down. The remaining Dim and
' Private members are per-form state that starts at its default or freshly constructed value when
' the form is created.
Imports DevExpress.DataAccess.Native.Excel
Imports allaNia.DBService
Imports System.Data.SqlClient

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRJvouCedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first so that every WithEvents control field is assigned before
    ''' any code touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Components are disposed only on an explicit Dispose call, where disposing is True; a
            ' finalizer call skips them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets handlers bind to them through Handles clauses.
    ''' Reassigning one of these fields moves those handlers to the new object.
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
    Friend WithEvents Lblgridbal As Label
    Friend WithEvents ChkBalanc As CheckBox
    Friend WithEvents LblCashbal As TextBox

    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim Clb As Double
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean
    ''' <summary>
    ''' These helper objects are created by field initializers, which run before the constructor
    ''' body, so they already exist when InitializeComponent is called.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassRctVou
    Dim RctDataFn As New ClassRctVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    ''' <summary>
    ''' Each DataTable starts empty, with no columns or rows, until code fills it.
    ''' </summary>
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    ''' <summary>
    ''' Numeric fields such as this one start at 0 until assigned.
    ''' </summary>
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable

    ''' <summary>
    ''' Shared, so one value is shared by every open instance of this form rather than kept per
    ''' form.
    ''' </summary>
    Public Shared i As Integer

    Private m_EditingRow As Integer
    Private m_EditCol As Integer

    ''' <summary>
    ''' Until assigned, this holds Date.MinValue, which is midnight on 1 January of year 1.
    ''' </summary>
    Private ChequeDt As Date

End Class
End Namespace
