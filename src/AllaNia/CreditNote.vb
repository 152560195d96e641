' Declares the controls and per-instance state of a Windows Forms window, then supplies its
' constructor and disposal. The fields hold serial-port, grid, data-table and helper-class objects
' that the form's other members share for the life of one window. The constructor must call
' InitializeComponent before anything reads a control field. Dispose releases the component
' container first and then always hands off to the base form, even if that release fails.
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports System.Convert
Imports System.IO.StreamWriter
Imports System.IO.StreamReader


Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CreditNote
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses. Each field
    ''' is Nothing until something assigns it, and reassigning it moves those handlers to the new
    ''' object.
    ''' </summary>
    Friend WithEvents GrpCopy As System.Windows.Forms.GroupBox
    Friend WithEvents LblCopyBranch As System.Windows.Forms.Label
    Friend WithEvents TxtCopybranch As System.Windows.Forms.TextBox
    Friend WithEvents Lblcopybranchcaption As System.Windows.Forms.Label
    Friend WithEvents OptPrint As System.Windows.Forms.RadioButton
    Friend WithEvents OptScreen As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCopyOk As System.Windows.Forms.Button
    Friend WithEvents BtnCopyExit As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents LblCopydate As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents LblCopyAmt As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TxtCno As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CmbCtyp As System.Windows.Forms.ComboBox
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents ListHold As System.Windows.Forms.ListBox
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' The serial port is declared WithEvents too, so its events can be handled through Handles
    ''' clauses in the same way as the controls'.
    ''' </summary>
    Friend WithEvents Mscomm1 As System.IO.Ports.SerialPort
    ''' <summary>
    ''' The Global prefix makes the lookup start at the root namespace, not inside the enclosing
    ''' allaNia namespace.
    ''' </summary>
    Friend WithEvents DbService1 As Global.allaNia.DBService.DBService
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents TxtAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblaccod As System.Windows.Forms.TextBox
    Friend WithEvents Txtaccod As System.Windows.Forms.TextBox
    Friend WithEvents BtnSrt As System.Windows.Forms.Button
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtIdisamt As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtMob As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label

    ''' <summary>
    ''' A plain Dim at class level is Private. These values live per form instance and are shared by
    ''' every method of the form, so one method's leftover value is what the next call sees.
    ''' </summary>
    Dim Pointamt As Double
    Dim PointBillamt As Double
    Dim Plmid As Double
    Dim Plmcod As String
    ''' <summary>
    ''' Srv is built with New when the form is created. It is a separate object from the DbService1
    ''' field, which stays Nothing until assigned.
    ''' </summary>
    Dim Srv As New DBService.DBService
    Dim AddLessDt As New DataTable

    Dim Bqty As Double
    Dim drag As Boolean
    Dim Csrdata As New ClassFreeScheme
    Dim Csrdatafn As New ClassFreeSchemeFn
    Dim Export As Boolean
    ''' <summary>
    ''' In VB.NET the single As clause applies to both names, so mousex and mousey are each Integer,
    ''' and likewise for the other paired declarations below.
    ''' </summary>
    Dim mousex, mousey As Integer
    Dim TCess, Tcess2 As Double
    Dim Hfil, Hd As String
    Dim ChangedRate As Double
    Dim ICardno As String

    Dim Multirate As Boolean
    Dim PayTot As Double
    Dim Tstock, TUstock As Double
    Dim Loydis, Tloydis As Double
    Dim DiagSw As StreamWriter
    Dim RctData As New ClassReord
    Dim RctDataFn As New ClassReordFn
    Dim Cunm As String
    Dim NoPort As Boolean
    Dim NoPoleDisp As Boolean


    Dim BaseCurIndx As Integer
    Dim sSrchFlg As String
    ''' <summary>
    ''' One Dim statement declares both an Integer and a Boolean; each name takes the type written
    ''' after it.
    ''' </summary>
    Dim PackId As Integer, Editing As Boolean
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
    Dim Stid As Double
    Dim PmUn As Double
    Dim Qty As Double
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn


    ''' <summary>
    ''' Dt and the other tables declared with New start as empty DataTable objects rather than
    ''' Nothing.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean

    ''' <summary>
    ''' Paydt has no New, so it stays Nothing until assigned and must be checked or set before use.
    ''' </summary>
    Dim Paydt As DataTable
    Dim Fbflg As Boolean
    Dim Lastcol As Integer
    Dim OfferDt3 As New DataTable
    Dim OfferDt2 As New DataTable
    Dim OfferDt As New DataTable
    Dim OfAmt As Double

    ''' <summary>
    ''' InitializeComponent runs before anything else so that the control fields are populated
    ''' before any other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when components.Dispose throws.
        Try
            ' disposing is False when the call comes from finalization, and then the managed
            ' container is left alone. components can also be Nothing, hence the guard.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form is disposed last, after the component container has been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
