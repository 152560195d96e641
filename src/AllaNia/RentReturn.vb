' A Windows Forms form for rental returns: it declares its controls, disposes its component
' container, and holds the state shared by the handlers and data objects the form uses. The
' constructor runs the field initializers and then InitializeComponent, which builds the controls.
' The data layer goes through paired instances of a class and its Fn class (branch, rental,
' location, product, stock, barcode, account, user, salesman, settings) plus form-level
' DataTables. A serial port, a database service object and several grids and panels are all
' declared WithEvents, so handlers bind to them through Handles clauses.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RentReturn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form is disposed even if disposing the component
        ' container throws.
        Try
            ' disposing is False on the finalizer path, so managed components are released only on
            ' an explicit Dispose; components stays Nothing when the designer adds no non-control
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the window handle and the child controls, so it must run last
            ' whatever happens above.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach with Handles clauses, and assigning a new object to one of
    ''' these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DtlPanel As System.Windows.Forms.Panel
    Friend WithEvents TxtShip1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtShip3 As System.Windows.Forms.TextBox
    Friend WithEvents txtorderno As System.Windows.Forms.TextBox
    Friend WithEvents LblLoc As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtMob As System.Windows.Forms.TextBox
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents TxtShip2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblNet As System.Windows.Forms.TextBox
    Friend WithEvents Lbltot As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdvance As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DgvOffer As System.Windows.Forms.DataGridView
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ErrorProvider shows an icon and message beside a control until that control's error text is
    ''' set back to an empty string.
    ''' </summary>
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' SerialPort raises DataReceived on a worker thread, so any handler bound here must marshal to
    ''' the UI thread before it touches controls.
    ''' </summary>
    Friend WithEvents Mscomm1 As System.IO.Ports.SerialPort
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents BtnPending As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblPack1 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CmbRtyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DtpBdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblDuration As System.Windows.Forms.Label
    Friend WithEvents TxtDuration As System.Windows.Forms.TextBox
    Friend WithEvents PnlDoc As System.Windows.Forms.Panel
    Friend WithEvents CmdDclose As System.Windows.Forms.Button
    Friend WithEvents Dgv As System.Windows.Forms.DataGridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LblAccod As System.Windows.Forms.TextBox
    Friend WithEvents TxtAccod As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PnlPending As System.Windows.Forms.Panel
    Friend WithEvents DgvPending As System.Windows.Forms.DataGridView
    Friend WithEvents BtnPclose As System.Windows.Forms.Button
    Friend WithEvents GrpCopy As System.Windows.Forms.GroupBox
    Friend WithEvents LblCopyBranch As System.Windows.Forms.Label
    Friend WithEvents TxtCopybranch As System.Windows.Forms.TextBox
    Friend WithEvents Lblcopybranchcaption As System.Windows.Forms.Label
    Friend WithEvents OptPrint As System.Windows.Forms.RadioButton
    Friend WithEvents OptScreen As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCopyOk As System.Windows.Forms.Button
    Friend WithEvents BtnCopyExit As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents LblCopydate As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents LblCopyAmt As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TxtCno As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CmbCtyp As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These New DataTable fields are created per form instance and start with no columns or rows,
    ''' so code must add a schema or fill them before it reads them.
    ''' </summary>
    Dim DocDt As New DataTable
    Dim Bqty As Double
    ''' <summary>
    ''' drag, mousex and mousey are form-level state that outlives a single event call, so values
    ''' set in one handler can be read in a later one.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Dim TCess As Double
    Dim Tcess2 As Double
    Dim Hfil, Hd As String
    Dim ChangedRate As Double
    Dim ICardno As String
    Dim Multirate As Boolean
    Dim PayTot As Double
    Dim Tstock, TUstock As Double
    ''' <summary>
    ''' DiagSw is Nothing until it is assigned, and it must be closed to flush its buffered text.
    ''' </summary>
    Dim DiagSw As StreamWriter
    Dim Cunm As String
    Dim NoPort As Boolean
    Dim NoPoleDisp As Boolean
    Dim BaseCurIndx As Integer
    Dim sSrchFlg As String
    Dim PackId As Integer

    Dim Editing As Boolean

    ''' <summary>
    ''' Field initializers run inside the constructor before InitializeComponent, so every one of
    ''' these helper objects exists before any control event can fire.
    ''' </summary>
    Dim BRdata As New ClassBrmas
    Dim BRdataFn As New ClassBrmasFn

    Dim Rentdata As New ClassRental
    Dim RentdataFn As New ClassRentalFn

    Dim Locdata As New ClassLocation
    Dim Locdatafn As New ClassLocationFn

    Dim RepData As New ClassSalesMan
    Dim M_SpRDt As New DataTable
    Dim M_SpRAcpostDt As New DataTable

    Dim SpDt As New DataTable
    Dim AcDt As New DataTable

    Dim Proediting As Boolean

    Dim ProData As New ClassProduct
    Dim ProDataFn As New ClassProductFn

    Dim StockData As New ClassStock
    Dim StockDataFn As New ClassStockFn

    Dim Barcodedata As New ClassBarcode
    Dim BarcodedataFn As New ClassBarcodeFn

    ''' <summary>
    ''' Cusdata and Acdata are separate ClassAcmas instances, so loading one leaves the other
    ''' unchanged.
    ''' </summary>
    Dim Cusdata As New ClassAcmas
    Dim CusdataFn As New ClassAcmasFn

    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn

    Dim Repdatafn As New ClassSalesManFn

    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn

    ''' <summary>
    ''' Stid, PmUn and Qty are Double fields that start at zero, so reading one before it is set
    ''' yields 0, not an error.
    ''' </summary>
    Dim Stid As Double
    Dim PmUn As Double
    Dim Qty As Double

    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn

    Dim Dt As New DataTable
    ''' <summary>
    ''' Qtyvalidate and Codevalidate default to False until a handler sets them.
    ''' </summary>
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    ''' <summary>
    ''' Unlike the other tables, Paydt has no New, so it is Nothing until it is assigned, and using
    ''' its members before then throws NullReferenceException.
    ''' </summary>
    Dim Paydt As DataTable

    Dim Fbflg As Boolean
    Dim Lastcol As Integer

    ''' <summary>
    ''' The three offer tables and OfAmt are separate form-level state, each empty or zero when the
    ''' form is created.
    ''' </summary>
    Dim OfferDt3 As New DataTable
    Dim OfferDt2 As New DataTable
    Dim OfferDt As New DataTable
    Dim OfAmt As Double

    ''' <summary>
    ''' The designer needs this parameterless constructor, and InitializeComponent must run before
    ''' any control field is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
