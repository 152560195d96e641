' Holds part of a Windows Forms form class: its disposal logic, the controls it exposes to event
' handling, and a large set of private fields that hold state for the form's other partial parts.
' Dispose releases the component container only on explicit disposal, then always passes on to the
' base Form. The constructor's only step is a call to InitializeComponent.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports smarTCore.ClsFunctions
Imports System.Data
Imports smarTCore.Classes
Imports System.Data.OleDb
Imports System.IO.StreamWriter

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class QUOTE
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form's cleanup still runs if disposing the container
        ' throws.
        Try
            ' The disposing flag is False on the finalizer path, where managed components must not
            ' be touched. The Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so base disposal happens on both the normal path and the exception
            ' path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles attach to these controls. Friend makes them
    ''' reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents TxtIdisamt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnNotes As System.Windows.Forms.Button
    Friend WithEvents PanelNotes As System.Windows.Forms.Panel
    Friend WithEvents TxtNotes As System.Windows.Forms.TextBox
    Friend WithEvents BtnNotesClose As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents PnlCurrency As System.Windows.Forms.Panel
    Friend WithEvents ChkTax As System.Windows.Forms.CheckBox
    Friend WithEvents TxtCurrate As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TxtCurcod As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents LblCurrency As System.Windows.Forms.TextBox
    Friend WithEvents ChkExport As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These fields carry no access modifier beyond Dim or Private, so they are private to the
    ''' class. They are visible to every partial part of QUOTE.
    ''' </summary>
    Private Decpos As Integer
    ''' <summary>
    ''' Each DataTable created with New here starts with no columns and no rows. Code that reads one
    ''' must first define its columns or fill it.
    ''' </summary>
    Private AddLessDt As New DataTable
    Dim Ebillno As String = ""
    Dim Bqty As Double
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim TCess As Double
    Dim Tcess2 As Double
    Dim Hfil, Hd As String
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Export As Boolean
    Dim ChangedRate As Double
    Dim ICardno As String
    Dim Multirate As Boolean
    Dim PayTot As Double
    Dim Tstock As Double
    Dim TUstock As Double
    Dim DiagSw As IO.StreamWriter
    Dim RctData As New ClassReord
    Dim RctDataFn As New ClassReordFn
    Dim Cunm As String
    Dim NoPort As Boolean
    Dim NoPoleDisp As Boolean
    Dim BaseCurIndx As Integer
    Dim sSrchFlg As String
    Dim PackId As Integer
    Dim Editing As Boolean
    Dim BRdata As New ClassBrmas
    Dim BRdataFn As New ClassBrmasFn
    Dim Billdata As New ClassBilling
    Dim BilldataFn As New ClassBillingFn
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
    Dim Cusdata As New ClassAcmas
    Dim CusdataFn As New ClassAcmasFn
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn
    Dim Repdatafn As New ClassSalesManFn
    Dim Stid As Double
    Dim PmUn As Double
    Dim Qty As Double
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn
    Dim Dt As New DataTable
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    ''' <summary>
    ''' Unlike the other DataTables, Paydt is declared without New, so it is Nothing until some code
    ''' assigns it.
    ''' </summary>
    Dim Paydt As DataTable
    Dim Fbflg As Boolean
    Dim Lastcol As Integer
    Dim OfferDt3 As New DataTable
    Dim OfferDt2 As New DataTable
    Dim OfferDt As New DataTable
    Dim OfAmt As Double

    ''' <summary>
    ''' InitializeComponent runs first so that whatever it sets up exists before any other code in
    ''' the form runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
