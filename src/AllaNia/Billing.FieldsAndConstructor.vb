' Declares the state of a Windows Forms billing window: a database service object, several
' DataTables, and paired data and function objects for each record kind, all created when the form
' is constructed. The constructor builds the designer controls, and Dispose releases them before
' the base form cleans up.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports

Imports CrystalDecisions.Shared
Imports System
Imports Newtonsoft.Json
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Partial Public Class Billing
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Srv As New DBService.DBService
    Dim HoldDt As New DataTable
    Dim M_Dt As New DataTable
    Dim AddLessDt As New DataTable

    Dim Csrdata As New ClassFreeScheme
    Dim Csrdatafn As New ClassFreeSchemeFn
    Dim RctData As New ClassReord
    Dim RctDataFn As New ClassReordFn
    Dim BRdata As New ClassBrmas
    Dim BRdataFn As New ClassBrmasFn
    Dim Billdata As New ClassBilling
    Dim BilldataFn As New ClassBillingFn
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Repdatafn As New ClassSalesManFn
    Dim RepData As New ClassSalesMan
    Dim M_SpRDt As New DataTable
    Dim M_SpRAcpostDt As New DataTable
    ''' <summary>
    ''' Each name listed with As New gets its own DataTable instance, so SpDt and AcDt are separate
    ''' tables, as are the three offer tables below.
    ''' </summary>
    Dim SpDt, AcDt As New DataTable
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
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn
    Dim Dt As New DataTable
    Dim OfferDt3, OfferDt2, OfferDt As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is true, that is on an explicit Dispose
            ' rather than from a finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
