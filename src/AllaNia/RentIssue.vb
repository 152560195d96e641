' Holds the per-instance state of one part of a partial class in the allaNia namespace: data
' tables, paired data and Fn objects, running numeric totals and Boolean flags, none of which the
' code shown here reads or writes. Every field initialised with New is created once per instance,
' before the constructor body calls InitializeComponent.
Imports Newtonsoft.Json
Imports System.IO.Ports
Imports System.Net.Sockets.Socket
Namespace allaNia
Partial Public Class RentIssue
#Region "Declaration"
    ''' <summary>
    ''' Fields declared with Dim at class level are Private, the same as the ones marked Private
    ''' below.
    ''' </summary>
    Dim DocDt As New DataTable
    Dim Bqty As Double
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Double, Integer and Boolean fields without an initialiser start at 0 or False, and String
    ''' fields start as Nothing, until other code assigns them.
    ''' </summary>
    Private TCess As Double
    Private Tcess2 As Double
    Private Hfil As String
    Private Hd As String
    Private ChangedRate As Double
    Private ICardno As String
    Private Multirate As Boolean
    Private PayTot As Double
    Private Tstock As Double
    Private TUstock As Double
    Private DiagSw As System.IO.StreamWriter
    Private Cunm As String
    Private NoPort As Boolean
    Private NoPoleDisp As Boolean
    Private BaseCurIndx As Integer
    Private sSrchFlg As String
    Private PackId As Integer
    Private Editing As Boolean

    Private BRdata As New ClassBrmas
    Private BRdataFn As New ClassBrmasFn

    Private Rentdata As New ClassRental
    Private RentdataFn As New ClassRentalFn

    Private Billdata As New ClassBilling
    Private BilldataFn As New ClassBillingFn
    Private Locdata As New ClassLocation
    Private Locdatafn As New ClassLocationFn
    Private RepData As New ClassSalesMan
    Private M_SpRDt As New DataTable
    Private M_SpRAcpostDt As New DataTable
    Private SpDt As New DataTable
    Private AcDt As New DataTable
    Private Proediting As Boolean
    Private ProData As New ClassProduct
    Private ProDataFn As New ClassProductFn
    Private StockData As New ClassStock
    Private StockDataFn As New ClassStockFn

    Private Barcodedata As New ClassBarcode
    Private BarcodedataFn As New ClassBarcodeFn

    Private Cusdata As New ClassAcmas
    Private CusdataFn As New ClassAcmasFn

    Private Userdata As New ClassUserMas
    Private UserdataFn As New ClassUserMasFn

    Private Repdatafn As New ClassSalesManFn

    Private Acdata As New ClassAcmas
    Private AcdataFn As New ClassAcmasFn

    Private Stid As Double
    Private PmUn As Double
    Private Qty As Double
    Private Sysc As New Classsetmas
    Private syscFn As New ClasssetmasFn
    Private Dt As New DataTable
    Private Qtyvalidate As Boolean
    Private Codevalidate As Boolean
    ''' <summary>
    ''' Unlike the other DataTable fields, Paydt has no New, so it stays Nothing until it is
    ''' assigned.
    ''' </summary>
    Private Paydt As DataTable
    Private Fbflg As Boolean
    Private Lastcol As Integer

    Private OfferDt3 As New DataTable
    Private OfferDt2 As New DataTable
    Private OfferDt As New DataTable
    Private OfAmt As Double
#End Region

    ''' <summary>
    ''' In VB, field initialisers run before the constructor body, so every object created with New
    ''' above already exists when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
