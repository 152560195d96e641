' Declares part of a Windows Forms form class. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up. The class also holds WithEvents control references and many private fields for
' database service objects, data tables and numeric totals. Option Explicit On requires every name
' used here to be declared.
Option Explicit On
Imports System
Imports System.IO.Ports
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Font
Imports System.Drawing.Color
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports allaNia.DBService
Imports DevExpress.XtraBars.Localization
Imports DevExpress

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JOBISSUE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because the WithEvents
    ''' references stay Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose runs even if disposing the
        ' container throws.
        Try
            ' The container is touched only on an explicit dispose; during finalization, disposing
            ' is False and managed objects are left alone, and the container is Nothing when the
            ' designer added no components.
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
    ''' WithEvents lets handlers declared with Handles on these controls attach automatically
    ''' whenever the fields are assigned.
    ''' </summary>
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LblWar As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents BtnCopy As Button

#Region "udfs"
    ''' <summary>
    ''' Fields declared with New are created during construction, before the constructor body calls
    ''' InitializeComponent.
    ''' </summary>
    Dim Srv As New DBService.DBService
    Dim Totqty As Double
    Dim M_Dt As New DataTable
    Dim Avgcost As Double
    Dim Crow As Integer
    Dim Mrow As Integer
    Dim AddLessDt As New DataTable
    Dim Bqty As Double
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' In VB.NET the trailing As Double applies to both names, so TCess and Tcess2 are both Double
    ''' and start at 0.
    ''' </summary>
    Dim TCess As Double, Tcess2 As Double
    Dim Hfil As String
    Dim Export As Boolean
    Dim Hd As String
    Dim ChangedRate As Double
    Dim ICardno As String
    Dim Multirate As Boolean
    Dim PayTot As Double
    ''' <summary>
    ''' Tstock and TUstock are both Double, since the single As clause covers every name in the
    ''' list.
    ''' </summary>
    Dim Tstock, TUstock As Double
    ''' <summary>
    ''' Unlike the fields created with New, DiagSw stays Nothing until code assigns it.
    ''' </summary>
    Dim DiagSw As StreamWriter
    Dim RctData As New ClassReord
    Dim RctDataFn As New ClassReordFn
    Dim Cunm As String
    Dim NoPort As Boolean
    Dim NoPoleDisp As Boolean
    Dim BaseCurIndx As Integer
    Dim sSrchFlg As String
    Dim PackId As Integer
    Dim Editing As Boolean
    Dim JobData As New Classjobmas
    Dim Jobdatafn As New ClassJobmasFn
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
    ''' <summary>
    ''' All three are Double and start at 0.
    ''' </summary>
    Dim Stid As Double, PmUn As Double, Qty As Double
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn
    Dim Dt As New DataTable
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    ''' <summary>
    ''' Paydt has no New, so it is Nothing until assigned, unlike the other DataTable fields.
    ''' </summary>
    Dim Paydt As DataTable
    Dim Fbflg As Boolean
    Dim Lastcol As Integer
    Dim OfferDt3 As New DataTable
    Dim OfferDt2 As New DataTable
    Dim OfferDt As New DataTable
    Dim OfAmt As Double
#End Region
End Class
End Namespace
