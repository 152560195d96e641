' Declares the designer-managed half of a Windows Forms form: its constructor, its disposal, its
' control fields and the state its other members share. The control fields are filled only once
' InitializeComponent runs. The remaining fields are created with the form and last as long as it
' does. They include running totals, a drag flag with mouse coordinates, a scanner text buffer,
' five-slot amount arrays, several empty DataTables, and paired class and Fn instances.
Imports allaNia
Imports System.Data.SqlClient
Imports QRCoder
Imports System.Drawing.Imaging
Imports System.Drawing.Color
Imports System.Collections.Generic
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Ionic.Zip
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JOBCONVERSION
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field below stays
    ''' Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base class is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call came from the finalizer, so the managed container
            ' is skipped. components is Nothing if the designer never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clauses bound to them follow a new control
    ''' when a field is assigned again.
    ''' </summary>
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents LblGrn As System.Windows.Forms.Label
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblPack1 As System.Windows.Forms.Label
    Friend WithEvents FraStock As System.Windows.Forms.GroupBox
    Friend WithEvents DgStock As System.Windows.Forms.DataGridView
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents TxtFromCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblFromcode As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both start at zero, so they can be added to before any other assignment.
    ''' </summary>
    Dim Tstock As Double = 0
    Dim TUstock As Double = 0
    Dim Packflg As String

    ''' <summary>
    ''' These persist at form level, so the flag and coordinates set in one mouse event can still be
    ''' read in a later one.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' It starts as an empty string rather than Nothing, so its Length can be read or text appended
    ''' before the first scan.
    ''' </summary>
    Dim sMyScanner As String = String.Empty


    ''' <summary>
    ''' In VB, a bound of 4 gives five elements, indexed 0 to 4. The trailing As Double types all
    ''' six arrays.
    ''' </summary>
    Dim Tsgstamt(4), Tcgstamt(4), Tigstamt(4), Tcess(4), Tcess2(4), Ttaxble(4) As Double
    Dim Sgstamt As Double
    Dim Cgstamt As Double
    Dim Igstamt As Double
    Dim Cess As Double
    Dim Cess2 As Double
    Dim Akdumfirst As Boolean
    Dim Nogroup As Boolean
    ''' <summary>
    ''' Each of these objects is created when the form is constructed, so none of them is Nothing
    ''' when the form's members first use it.
    ''' </summary>
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn
    ''' <summary>
    ''' The table starts empty, with no columns, rather than Nothing.
    ''' </summary>
    Dim AcpostDt As New System.Data.DataTable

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
    Dim M_SpRDt As New System.Data.DataTable
    Dim M_SpRAcpostDt As New System.Data.DataTable
    Dim RctdataFn As New ClassGRctFn
    Dim SpDt As New System.Data.DataTable
    Dim AcDt As New System.Data.DataTable
    Dim Brdata As New ClassBrmas
    Dim Proediting As Boolean
    Dim BrdataFn As New ClassBrmasFn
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
    Dim Dt As New System.Data.DataTable
    Dim AddLessDt As New System.Data.DataTable
    ''' <summary>
    ''' These Boolean flags start as False until code sets them.
    ''' </summary>
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    Dim NewProd As Boolean
    Dim ImpData As New System.Data.DataTable

End Class
End Namespace
