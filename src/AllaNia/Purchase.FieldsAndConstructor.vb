' Holds the state shared by the Purchase form's partial pieces: paired data and function objects,
' DataTables, a scanner text buffer and six-slot Double accumulators. All of these are created per
' form instance, before the constructor body runs. The constructor builds the form's controls, and
' Dispose releases the component container before handing off to the base Form.
Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

    Dim M_dt As New DataTable
    Dim Lpdt As New DataTable
    Dim Lpdt2 As New DataTable
    Dim sMyScanner As String = String.Empty

    ''' <summary>
    ''' Each array declared with upper bound 5 holds six elements, indexes 0 through 5, all starting
    ''' at zero. Index 6 or above throws IndexOutOfRangeException.
    ''' </summary>
    Dim Tsgstamt(5) As Double
    Dim Tcgstamt(5) As Double
    Dim Tigstamt(5) As Double
    Dim Tcess(5) As Double
    Dim Tcess2(5) As Double
    Dim Ttaxble(5) As Double

    Dim Userdata As New ClassUserMas()
    Dim UserdataFn As New ClassUserMasFn()
    Dim AcpostDt As New DataTable
    Dim Comdata As New ClassCompany()
    Dim ComdataFn As New ClassCompanyFn()
    Dim ProcatData As New ClassProcat()
    Dim ProcatDataFn As New ClassProcatFn()
    Dim Gendata As New ClassGeneric()
    Dim GendataFn As New ClassGenericFn()
    Dim Txdata As New ClassPTxmas()
    Dim TxdataFn As New ClassPTxMasFn()

    Dim RctData As New ClassGRct()
    Dim Acdata As New ClassAcmas()
    Dim AcdataFn As New ClassAcmasFn()
    Dim M_SpRDt As New DataTable
    Dim M_SpRAcpostDt As New DataTable
    Dim RctdataFn As New ClassGRctFn()

    Dim SpDt As New DataTable
    Dim AcDt As New DataTable
    Dim Brdata As New ClassBrmas()
    Dim BrdataFn As New ClassBrmasFn()
    Dim ProData As New ClassProduct()
    Dim ProDataFn As New ClassProductFn()
    Dim StockData As New ClassStock()
    Dim StockDataFn As New ClassStockFn()
    Dim Barcodedata As New ClassBarcode()
    Dim BarcodedataFn As New ClassBarcodeFn()
    Dim Billdata As New ClassBilling()
    Dim BilldataFn As New ClassBillingFn()
    Dim Orddata As New ClassReord()
    Dim OrddataFn As New ClassReordFn()
    Dim Lpodata As New ClassReord()
    Dim LpodataFn As New ClassReordFn()
    Dim Sysc As New Classsetmas()
    Dim syscFn As New ClasssetmasFn()
    Dim Dt As New DataTable
    Dim AddLessDt As New DataTable
    Dim ImpData As New DataTable

    ''' <summary>
    ''' Field initializers have already run here, so InitializeComponent and any control event it
    ''' raises can use these fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, only the base class cleanup runs. The container may be
            ' Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes base Form disposal run even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
