' Declares the designer half of a Windows Forms window: the buttons, grids, panels, text boxes and
' group boxes it shows, plus private state for the form's logic, such as DataTables, a DBService
' instance, paired data classes, flags and running totals. Field initializers run when the form is
' constructed, before the constructor body calls InitializeComponent. So every New-created object
' exists from the start, while the controls stay Nothing until that call. System.IO is imported
' for the StreamWriter field.
Imports System.IO

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JOBBILL
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that any Handles clauses on these controls bind once a control is
    ''' assigned to the field. Until then each field is Nothing.
    ''' </summary>
    Friend WithEvents CmdCust As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnWeight As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAddLess As System.Windows.Forms.Button
    Friend WithEvents PanelAddLess As System.Windows.Forms.Panel
    Friend WithEvents BtnAddclose As System.Windows.Forms.Button
    Friend WithEvents DgvAddLess As System.Windows.Forms.DataGridView
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblPack1 As System.Windows.Forms.Label
    Friend WithEvents GrpCusrate As System.Windows.Forms.GroupBox
    Friend WithEvents BtnRate As System.Windows.Forms.Button
    Friend WithEvents DgvRate As System.Windows.Forms.DataGridView
    Friend WithEvents Lblcusrate As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CmbBtyp As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents FraSub As System.Windows.Forms.GroupBox
    Friend WithEvents Dgvsub As System.Windows.Forms.DataGridView
    Friend WithEvents Btnsubexit As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtSub As System.Windows.Forms.TextBox
    Friend WithEvents DgvDcDet As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdisamt As System.Windows.Forms.TextBox
    Friend WithEvents TxtMob As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ChkIss As System.Windows.Forms.CheckBox

    Dim AddLessDt As New DataTable
    Dim Srv As New DBService.DBService

    'Re.Bill Functions
    Dim Bqty As Double
    'Drag The Form
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    'Handle TCS 
    Dim TCess, Tcess2 As Double
    Dim Hfil As String
    Dim Export As Boolean
    Dim Hd As String
    Dim ChangedRate As Double
    Dim ICardno As String
    Dim Multirate As Boolean
    Dim PayTot As Double
    Dim Tstock As Double, TUstock As Double
    ''' <summary>
    ''' Has no New, so it stays Nothing until a StreamWriter is assigned; writing to it before then
    ''' would raise a NullReferenceException.
    ''' </summary>
    Dim DiagSw As StreamWriter  ' Diagnostic LOG File

    'Classes
    Dim RctData As New ClassReord, RctDataFn As New ClassReordFn
    ''' <summary>
    ''' VB gives NoPort the type of the next As clause, so NoPort and NoPoleDisp are both Boolean
    ''' and start False, while Cunm is a String starting as Nothing.
    ''' </summary>
    Dim Cunm As String, NoPort, NoPoleDisp As Boolean
    Dim BaseCurIndx As Integer
    Dim sSrchFlg As String

    Dim PackId As Integer
    Dim Editing As Boolean
    Dim BRdata As New ClassBrmas, BRdataFn As New ClassBrmasFn
    Dim Billdata As New ClassBilling, BilldataFn As New ClassBillingFn
    Dim RepData As New ClassSalesMan
    Dim M_SpRDt As New DataTable, M_SpRAcpostDt As New DataTable
    Dim SpDt As New DataTable
    Dim AcDt As New DataTable
    Dim Proediting As Boolean
    Dim ProData As New ClassProduct, ProDataFn As New ClassProductFn
    Dim StockData As New ClassStock, StockDataFn As New ClassStockFn
    Dim Barcodedata As New ClassBarcode, BarcodedataFn As New ClassBarcodeFn
    Dim Cusdata As New ClassAcmas, CusdataFn As New ClassAcmasFn
    Dim Userdata As New ClassUserMas, UserdataFn As New ClassUserMasFn
    Dim Repdatafn As New ClassSalesManFn
    ''' <summary>
    ''' All three are Double and start at 0 until assigned.
    ''' </summary>
    Dim Stid As Double, PmUn As Double, Qty As Double
    Dim Sysc As New Classsetmas, syscFn As New ClasssetmasFn
    Dim Dt As New DataTable
    Dim Qtyvalidate As Boolean, Codevalidate As Boolean
    ''' <summary>
    ''' Unlike the other DataTables here, this one is not created with New, so it is Nothing until
    ''' assigned.
    ''' </summary>
    Dim Paydt As DataTable
    ''' <summary>
    ''' Fbflg is Boolean and Lastcol is Integer, because each name takes its own As clause.
    ''' </summary>
    Dim Fbflg As Boolean, Lastcol As Integer
    Dim OfferDt3 As New DataTable, OfferDt2 As New DataTable, OfferDt As New DataTable
    Dim OfAmt As Double

    ''' <summary>
    ''' The field initializers above run before this body, so the DataTables and data-class
    ''' instances already exist when InitializeComponent creates and attaches the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form is disposed even if disposing the component
        ' container throws.
        Try
            ' Components are only released on an explicit Dispose (disposing True), not from the
            ' finalizer. The container can be Nothing when no components were added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
