' Holds the form-level state for the JOBINWARD form: running tax and cess totals, paired data and
' helper objects, empty DataTables, editing and validation flags, and a constructor that builds
' the designer controls. All of these fields are created when the form is constructed.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Newtonsoft.Json



Namespace allaNia
Partial Public Class JOBINWARD

    Dim Packflg As String

    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Starts as String.Empty rather than Nothing, so string operations on it cannot hit a null
    ''' reference before it is first assigned.
    ''' </summary>
    Dim sMyScanner As String = String.Empty

    ''' <summary>
    ''' A VB array bound of 4 gives five elements, at indices 0 through 4, so each of these six
    ''' arrays holds five running values that start at 0.
    ''' </summary>
    Dim Tsgstamt(4) As Double
    Dim Tcgstamt(4) As Double
    Dim Tigstamt(4) As Double
    Dim Tcess(4) As Double
    Dim Tcess2(4) As Double
    Dim Ttaxble(4) As Double
    Dim Sgstamt As Double
    Dim Cgstamt As Double
    Dim Igstamt As Double
    Dim Cess As Double
    Dim Cess2 As Double
    Dim Akdumfirst As Boolean
    Dim Nogroup As Boolean

    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn
    ''' <summary>
    ''' These tables start with no columns or rows until code fills them.
    ''' </summary>
    Dim AcpostDt As New DataTable
    Dim Comdata As New ClassCompany
    Dim ComdataFn As New ClassCompanyFn
    Dim ProcatData As New ClassProcat
    Dim ProcatDataFn As New ClassProcatFn
    Dim Gendata As New ClassGeneric
    Dim GendataFn As New ClassGenericFn
    Dim Txdata As New ClassPTxmas
    Dim TxdataFn As New ClassPTxMasFn
    Dim NewProdText As String
    Dim NewProdRow As Integer
    Dim Stid As Double
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim RctData As New ClassGRct
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim M_SpRDt As New DataTable
    Dim M_SpRAcpostDt As New DataTable

    Dim RctdataFn As New ClassGRctFn
    Dim SpDt As New DataTable
    Dim AcDt As New DataTable
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Proediting As Boolean

    Dim ProData As New ClassProduct
    Dim ProDataFn As New ClassProductFn
    Dim StockData As New ClassStock
    Dim StockDataFn As New ClassStockFn
    Dim Barcodedata As New ClassBarcode
    Dim BarcodedataFn As New ClassBarcodeFn
    Dim Billdata As New ClassBilling
    Dim BilldataFn As New ClassBillingFn
    Dim Lpodata As New ClassReord
    Dim LpodataFn As New ClassReordFn
    Dim LastCol As Integer
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn
    Dim Dt As New DataTable
    Dim AddLessDt As New DataTable
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    Dim NewProd As Boolean
    Dim ImpData As New DataTable

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so it must run before any control is
    ''' used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
