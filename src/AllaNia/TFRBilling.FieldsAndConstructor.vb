' Holds the billing form's working state and its lifetime hooks. Field initializers create each
' paired data object and function object, plus several empty DataTables, once per form instance,
' so these members are never Nothing after construction. The constructor then builds the designer
' controls, and Dispose releases the component container before handing off to the base form.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports QRCoder
Imports System.Drawing.Drawing2D
Imports Newtonsoft.Json
Namespace allaNia
Partial Public Class TFRBilling
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private BRdata As ClassBrmas = New ClassBrmas()
    Private BRdataFn As ClassBrmasFn = New ClassBrmasFn()
    Private Billdata As ClassBilling = New ClassBilling()
    Private BilldataFn As ClassBillingFn = New ClassBillingFn()
    Private RepData As ClassSalesMan = New ClassSalesMan
    ''' <summary>
    ''' These tables start empty rather than Nothing, so code that reads them before any fill sees
    ''' zero rows instead of a null reference.
    ''' </summary>
    Private M_SpRDt As DataTable = New DataTable
    Private M_SpRAcpostDt As DataTable = New DataTable
    Private SpDt As DataTable = New DataTable
    Private AcDt As DataTable = New DataTable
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
    Private Repdatafn As ClassSalesManFn = New ClassSalesManFn
    Private Sysc As Classsetmas = New Classsetmas()
    Private syscFn As ClasssetmasFn = New ClasssetmasFn()
    Private Dt As DataTable = New DataTable
    Private OfferDt3 As DataTable = New DataTable
    Private OfferDt2 As DataTable = New DataTable
    Private OfferDt As DataTable = New DataTable

    ''' <summary>
    ''' In VB the field initializers above run before this body, so every field already exists when
    ''' InitializeComponent wires up controls and events.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be finalized, so the component container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing this in Finally ensures the base form still releases its handle and
            ' resources even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
