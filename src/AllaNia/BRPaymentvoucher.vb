' Declares the controls, working fields and per-instance data objects of a Windows Forms form,
' together with its disposal and construction logic. The constructor calls InitializeComponent,
' which fills in the WithEvents control fields, and Dispose later releases the designer's
' component container before handing off to the base Form. The plain fields that follow hold state
' for each form instance: flags, grid row and column positions, DataTables and helper class
' instances. The single shared field is visible to every instance and to code outside the class.
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb
Imports System.ComponentModel
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRPaymentvoucher
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that the base Form still runs its own disposal even if disposing
        ' the component container throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' such as the container must not be touched; a Nothing container means no non-visual
            ' components were registered.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal releases the window handle and the child controls owned by the form.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and each field stays Nothing until
    ''' InitializeComponent assigns it.
    ''' </summary>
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
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents TxtChn As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DtpChdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkBalanc As System.Windows.Forms.CheckBox
    Friend WithEvents Lblgridbal As System.Windows.Forms.Label
    ''' <summary>
    ''' The type is unqualified here, and it resolves through the Imports System.Windows.Forms at
    ''' the top of the file.
    ''' </summary>
    Friend WithEvents LblCashbal As TextBox

    ''' <summary>
    ''' These plain fields start at their type defaults (False, 0, 0.0 or Nothing) for every new
    ''' instance of the form.
    ''' </summary>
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
    ''' Each As New field builds its own object when the form instance is created, so two open
    ''' instances of this form never share these helpers or DataTables.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassPayVou
    Dim RctDataFn As New ClassPayVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Being Public Shared, this single value is common to all instances of the form and can be
    ''' read or changed from outside the class, unlike every other field here.
    ''' </summary>
    Public Shared i As Integer
    ''' <summary>
    ''' A Date field cannot be Nothing, so until assigned it holds the minimum Date value rather
    ''' than an empty state.
    ''' </summary>
    Dim ChequeDt As Date

    ''' <summary>
    ''' InitializeComponent must run first so the control fields are assigned before any other
    ''' constructor or handler code reaches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
