' Defines a Windows Forms window whose controls and per-instance working state are fields of a
' partial class. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before handing off to the base form. Controls are declared
' WithEvents so handlers in the class can bind to them with Handles clauses. The remaining fields
' hold values, data tables and helper objects created for each form instance, so each open form
' gets its own copies.
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports DevExpress.XtraPivotGrid
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Drawing.Helpers
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraTab
Imports DevExpress.XtraTab.ViewInfo
Imports DevExpress.XtraEditors

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DCReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Instance field initializers, such as the empty DataTables and helper objects below, run
    ''' before InitializeComponent, so designer code already sees them as non-Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the container throws, so
        ' the base form still releases its resources.
        Try
            ' components stays Nothing unless a container is assigned, so the check avoids a
            ' NullReferenceException. When disposing is False (finalizer path), managed objects
            ' are left alone.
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
    ''' With WithEvents, assigning a new control to one of these fields detaches Handles-bound
    ''' handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents LblCopyAmt As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TxtCno As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CmbCtyp As System.Windows.Forms.ComboBox
    Friend WithEvents FraPending As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPexit As System.Windows.Forms.Button
    Friend WithEvents DgvPend As System.Windows.Forms.DataGridView
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents ListHold As System.Windows.Forms.ListBox
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Once opened, a SerialPort holds an operating system handle, so it must be closed or disposed
    ''' to free the port for other programs.
    ''' </summary>
    Friend WithEvents Mscomm1 As System.IO.Ports.SerialPort
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents CmdCust As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents TxtAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents FraSub As System.Windows.Forms.GroupBox
    Friend WithEvents Dgvsub As System.Windows.Forms.DataGridView
    Friend WithEvents Btnsubexit As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtSub As System.Windows.Forms.TextBox
    Friend WithEvents DgvDcDet As System.Windows.Forms.DataGridView
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Created empty at construction, so columns and rows can be added without a Nothing check.
    ''' </summary>
    Private AddLessDt As DataTable = New DataTable

    ''' <summary>
    ''' A class-level Dim declares a Private field. Numeric fields start at 0, Booleans at False and
    ''' Strings at Nothing until assigned.
    ''' </summary>
    Dim Bqty As Double
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim TCess As Double
    Dim Tcess2 As Double
    Dim Hfil As String
    Dim Export As Boolean
    Dim Hd As String
    Dim ChangedRate As Double
    Dim ICardno As String
    Dim Multirate As Boolean
    Dim PayTot As Double                             'Total Credit Amount
    Dim Tstock As Double
    Dim TUstock As Double
    ''' <summary>
    ''' There is no initializer, so the writer is Nothing until one is created. Writing to it before
    ''' then throws.
    ''' </summary>
    Dim DiagSw As StreamWriter
    Dim RctData As ClassReord = New ClassReord
    Dim RctDataFn As ClassReordFn = New ClassReordFn
    Dim Cunm As String
    Private NoPort As Boolean
    Private NoPoleDisp As Boolean                    ' No display in Pole Display
    Private BaseCurIndx As Integer
    Private sSrchFlg As String
    Private PackId As Integer
    Private Editing As Boolean
    Private BRdata As ClassBrmas = New ClassBrmas
    Private BRdataFn As ClassBrmasFn = New ClassBrmasFn
    Private Billdata As ClassBilling = New ClassBilling
    Private BilldataFn As ClassBillingFn = New ClassBillingFn
    Private RepData As ClassSalesMan = New ClassSalesMan
    Private M_SpRDt As DataTable = New DataTable     'Records Data
    Private M_SpRAcpostDt As DataTable = New DataTable 'Records Data
    Private SpDt As DataTable = New DataTable
    Private AcDt As DataTable = New DataTable
    Private Proediting As Boolean
    Private ProData As ClassProduct = New ClassProduct
    Private ProDataFn As ClassProductFn = New ClassProductFn
    Private StockData As ClassStock = New ClassStock
    Private StockDataFn As ClassStockFn = New ClassStockFn
    Private Barcodedata As ClassBarcode = New ClassBarcode
    Private BarcodedataFn As ClassBarcodeFn = New ClassBarcodeFn
    Private Cusdata As ClassAcmas = New ClassAcmas
    Private CusdataFn As ClassAcmasFn = New ClassAcmasFn
    Private Userdata As ClassUserMas = New ClassUserMas
    Private UserdataFn As ClassUserMasFn = New ClassUserMasFn
    Private Repdatafn As ClassSalesManFn = New ClassSalesManFn
    Dim Stid As Double
    Dim PmUn As Double
    Dim Qty As Double
    Dim Sysc As Classsetmas = New Classsetmas
    Dim syscFn As ClasssetmasFn = New ClasssetmasFn
    Private Dt As DataTable = New DataTable
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    ''' <summary>
    ''' Unlike the neighbouring tables, this one has no initializer and stays Nothing until
    ''' assigned. Reading its Rows or Columns before then throws a NullReferenceException.
    ''' </summary>
    Private Paydt As DataTable
    Private Fbflg As Boolean
    Dim Lastcol As Integer
    Private OfferDt3 As DataTable = New DataTable
    Private OfferDt2 As DataTable = New DataTable
    Private OfferDt As DataTable = New DataTable
    Dim OfAmt As Double
End Class
End Namespace
