' Declares the form class's Dispose override, its constructor and the per-instance state it keeps:
' data tables, paired record and "Fn" helper objects, running totals, mouse and edit flags. Field
' initializers run when the form is constructed, so every table and helper object exists before
' the constructor body starts.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraSplashScreen
Imports DevExpress.Utils.Menu
Imports allania.DBService


Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DCtoInv
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally lets the base class finish disposing even if releasing the component
        ' container throws.
        Try
            ' disposing is False on a finalizer call, so managed components are released only on
            ' an explicit Dispose; the container can be Nothing when the form holds no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on every path, so window handles are released even when the step above fails.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Decpos As Integer
    ''' <summary>
    ''' Each table created here is empty but never Nothing, so code can add columns or rows without
    ''' a null check.
    ''' </summary>
    Private AddLessDt As DataTable = New DataTable()
    Private Bqty As Double
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Private TCess As Double
    ''' <summary>
    ''' A class-level Dim is Private in VB, the same as the fields declared with Private around it.
    ''' </summary>
    Dim Tcess2 As Double
    Private Hfil As String
    Private Export As Boolean
    Dim Hd As String
    Dim ChangedRate As Double
    Private ICardno As String
    Private Multirate As Boolean
    Private PayTot As Double
    Private Tstock As Double
    Private TUstock As Double
    Private DiagSw As StreamWriter
    Private RctData As ClassReord = New ClassReord()
    Private RctDataFn As ClassReordFn = New ClassReordFn()
    Private Cunm As String
    Private NoPort As Boolean
    Private NoPoleDisp As Boolean
    Private BaseCurIndx As Integer
    Private sSrchFlg As String
    Private PackId As Integer
    Dim Editing As Boolean
    Private BRdata As ClassBrmas = New ClassBrmas()
    Private BRdataFn As ClassBrmasFn = New ClassBrmasFn()
    Private Billdata As ClassBilling = New ClassBilling()
    Private BilldataFn As ClassBillingFn = New ClassBillingFn()
    Private RepData As ClassSalesMan = New ClassSalesMan()
    Private M_SpRDt As DataTable = New DataTable()
    Private M_SpRAcpostDt As DataTable = New DataTable()
    Private SpDt As DataTable = New DataTable()
    Private AcDt As DataTable = New DataTable()
    Private Proediting As Boolean
    Private ProData As ClassProduct = New ClassProduct()
    Private ProDataFn As ClassProductFn = New ClassProductFn()
    Private StockData As ClassStock = New ClassStock()
    Private StockDataFn As ClassStockFn = New ClassStockFn()
    Private Barcodedata As ClassBarcode = New ClassBarcode()
    Private BarcodedataFn As ClassBarcodeFn = New ClassBarcodeFn()
    Private Cusdata As ClassAcmas = New ClassAcmas()
    Private CusdataFn As ClassAcmasFn = New ClassAcmasFn()
    Private Userdata As ClassUserMas = New ClassUserMas()
    Private UserdataFn As ClassUserMasFn = New ClassUserMasFn()
    Private Repdatafn As ClassSalesManFn = New ClassSalesManFn()
    ''' <summary>
    ''' Numeric fields start at 0 and Boolean flags start False until code assigns them.
    ''' </summary>
    Private Stid As Double
    Private PmUn As Double
    Private Qty As Double
    Private Sysc As Classsetmas = New Classsetmas()
    Private syscFn As ClasssetmasFn = New ClasssetmasFn()
    Private Dt As DataTable = New DataTable()
    Private Qtyvalidate As Boolean
    Private Codevalidate As Boolean
    ''' <summary>
    ''' Unlike the other tables, this one has no initializer and stays Nothing until a DataTable is
    ''' assigned.
    ''' </summary>
    Private Paydt As DataTable
    Private Fbflg As Boolean
    Private Lastcol As Integer
    Private OfferDt3 As DataTable = New DataTable
    Private OfferDt2 As DataTable = New DataTable
    Private OfferDt As DataTable = New DataTable
    Private OfAmt As Double

    ''' <summary>
    ''' InitializeComponent runs first so the form's controls exist before any other code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
