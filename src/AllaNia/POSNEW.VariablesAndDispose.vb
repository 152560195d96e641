' Declares the form's per-instance state and its teardown: each field is created with New as the
' form is constructed, so every POSNEW instance gets its own empty DataTables and helper objects.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Namespace allaNia
Partial Public Class POSNEW
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' These tables start empty, so code that reads them before filling them sees zero rows, not
    ''' Nothing.
    ''' </summary>
    Dim Tempdt As New DataTable
    Dim OfferDt As New DataTable
    Dim OfferDt2 As New DataTable
    Dim OfferDt3 As New DataTable
    Dim NoDt As New DataTable
    Dim Vdt As New DataTable
    Dim Bardt As New DataTable
    Dim Favdata As New ClassFavourite
    Dim FavDataFn As New ClassFouriteFn
    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn

    Dim Repdatafn As New ClassSalesManFn
    Dim RepData As New ClassSalesMan
    Dim Combodata As New ClassCompopack
    Dim CombodataFn As New ClassCombopackFn
    Dim Billdata As New ClassBilling
    Dim BilldataFn As New ClassBillingFn
    Dim M_SpRDt As New DataTable
    Dim M_SpRAcpostDt As New DataTable

    Dim SpDt As New DataTable
    Dim AcDt As New DataTable
    Dim ProData As New ClassProduct
    Dim ProDataFn As New ClassProductFn

    Dim StockData As New ClassStock
    Dim StockDataFn As New ClassStockFn
    Dim Barcodedata As New ClassBarcode
    Dim BarcodedataFn As New ClassBarcodeFn
    Dim Cusdata As New ClassAcmas
    Dim CusdataFn As New ClassAcmasFn
    Dim Userdata As New ClassUser
    Dim UserdataFn As New ClassUserFn
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn
    Dim Dt As New DataTable
    Dim Srv As New DBService.DBService
#End Region

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when no container-owned components exist, and disposing is
            ' False on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form's cleanup still runs even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
