' Declares the designer-generated partial form class RFP. It holds per-instance fields, many of
' them DataTables and helper objects created as each form is constructed. A constructor builds the
' designer controls, and a Dispose override releases the designer's component container before the
' base form cleans up.
Imports System.IO
Imports System.IO.Ports
Imports System.Math
Imports System.Drawing.Printing

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RFP
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Field initializers like this one run during construction, before InitializeComponent, so
    ''' each form instance starts with its own empty table.
    ''' </summary>
    Dim AddLessDt As New DataTable
    Dim Ebillno As String = ""
    Private Bqty As Double
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Private TCess As Double
    Private Tcess2 As Double
    Private Hfil As String
    Private Hd As String
    Private Export As Boolean
    Private ChangedRate As Double
    Private ICardno As String
    Private Multirate As Boolean
    Private PayTot As Double
    Private Tstock As Double
    Private TUstock As Double
    Dim ListDt As New DataTable
    Dim m_qPro As String
    Dim m_qRow As Integer
    Dim DiagSw As StreamWriter
    Dim RctData As New ClassReord
    Dim RctDataFn As New ClassReordFn
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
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
    ''' <summary>
    ''' The explicit "= New DataTable" form behaves the same as "As New", giving a fresh empty table
    ''' per instance.
    ''' </summary>
    Dim SpDt As DataTable = New DataTable
    Dim AcDt As DataTable = New DataTable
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
    ''' This field has no initializer, so it stays Nothing until some code assigns it.
    ''' </summary>
    Dim Paydt As DataTable
    Dim Fbflg As Boolean
    Dim Lastcol As Integer
    Dim OfferDt3 As New DataTable
    Dim OfferDt2 As New DataTable
    Dim OfferDt As New DataTable
    Dim OfAmt As Double

    ''' <summary>
    ''' InitializeComponent creates and lays out the designer controls; the field initializers above
    ''' have already run by this point.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The check skips disposal when no designer components exist or when disposing is
            ' False, which happens during finalization and must not touch managed objects.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form's cleanup still runs even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
