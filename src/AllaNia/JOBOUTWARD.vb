' Holds one part of a Windows Forms form class: its constructor, its disposal logic, the controls
' it exposes as WithEvents fields, and the private working state its other members share. Field
' initializers run after the implicit base constructor call and before the constructor body, so
' every helper object and DataTable below exists before InitializeComponent builds the controls.
' The running totals, flags and tables live for the lifetime of one form instance.
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JOBOUTWARD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because the control fields
    ''' stay Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form release its handle and child controls even when
        ' disposing the component container throws.
        Try
            ' disposing is False when the call comes from finalization, and then managed objects
            ' must not be touched. components stays Nothing when nothing needed a container, so
            ' the check avoids a NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs on every path, whether disposing is True or False.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls. Assigning a new control to one of
    ''' these fields moves the handlers onto that new control.
    ''' </summary>
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' DgvPack and DgStock are separate grids, so a change to the rows or columns of one leaves the
    ''' other unchanged.
    ''' </summary>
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
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblCopyAmt As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TxtCno As System.Windows.Forms.TextBox
    Friend WithEvents GrpEdit As System.Windows.Forms.GroupBox
    Friend WithEvents LblEditbranch As System.Windows.Forms.Label
    Friend WithEvents TxtEditbranch As System.Windows.Forms.TextBox
    Friend WithEvents LblEditBranchcaption As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnEditOk As System.Windows.Forms.Button
    Friend WithEvents BtnEditClose As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtEdno As System.Windows.Forms.TextBox
    Friend WithEvents BtnEdit As System.Windows.Forms.Button

    ''' <summary>
    ''' Both totals start at zero for each new form instance.
    ''' </summary>
    Dim Tstock As Double = 0
    Dim TUstock As Double = 0

    ''' <summary>
    ''' Packflg has no initializer, so it stays Nothing until it is assigned. The Booleans here
    ''' start False and the Integers start at zero.
    ''' </summary>
    Dim Packflg As String
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' sMyScanner starts empty rather than Nothing, so members such as Length can be called on it
    ''' before anything has been appended.
    ''' </summary>
    Dim sMyScanner As String = String.Empty
    ''' <summary>
    ''' An upper bound of 4 gives five elements, indexes 0 through 4, so index 5 raises
    ''' IndexOutOfRangeException. These six arrays all share that size, so one loop over 0 to 4 fits
    ''' every one of them.
    ''' </summary>
    Dim Tsgstamt(4) As Double
    Dim Tcgstamt(4) As Double
    Dim Tigstamt(4) As Double
    Dim Tcess(4) As Double
    Dim Tcess2(4) As Double
    Dim Ttaxble(4) As Double
    ''' <summary>
    ''' In Visual Basic the single As clause types all five names, so each of them is a Double
    ''' starting at zero.
    ''' </summary>
    Dim Sgstamt, Cgstamt, Igstamt, Cess, Cess2 As Double
    Dim Akdumfirst As Boolean
    Dim Nogroup As Boolean
    ''' <summary>
    ''' Each helper pair is created per form, so two open instances of this form never share these
    ''' objects.
    ''' </summary>
    Dim Userdata As ClassUserMas = New ClassUserMas
    Dim UserdataFn As ClassUserMasFn = New ClassUserMasFn
    Dim AcpostDt As DataTable = New DataTable

    Dim Comdata As ClassCompany = New ClassCompany
    Dim ComdataFn As ClassCompanyFn = New ClassCompanyFn
    Dim ProcatData As ClassProcat = New ClassProcat
    Dim ProcatDataFn As ClassProcatFn = New ClassProcatFn
    Dim Gendata As ClassGeneric = New ClassGeneric
    Dim GendataFn As ClassGenericFn = New ClassGenericFn
    Dim Txdata As ClassPTxmas = New ClassPTxmas
    Dim TxdataFn As ClassPTxMasFn = New ClassPTxMasFn
    Dim NewProdText As String
    Dim NewProdRow As Integer
    Dim Stid As Double
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim RctData As ClassGRct = New ClassGRct
    Dim Acdata As ClassAcmas = New ClassAcmas
    Dim AcdataFn As ClassAcmasFn = New ClassAcmasFn
    ''' <summary>
    ''' Each DataTable starts with no columns and no rows, so reading a column before the table is
    ''' filled fails.
    ''' </summary>
    Dim M_SpRDt As DataTable = New DataTable
    Dim M_SpRAcpostDt As DataTable = New DataTable
    Dim RctdataFn As ClassGRctFn = New ClassGRctFn
    Dim SpDt As DataTable = New DataTable
    Dim AcDt As DataTable = New DataTable
    Dim Brdata As ClassBrmas = New ClassBrmas
    Dim Proediting As Boolean
    Dim BrdataFn As ClassBrmasFn = New ClassBrmasFn
    Dim ProData As ClassProduct = New ClassProduct
    Dim ProDataFn As ClassProductFn = New ClassProductFn
    Dim StockData As ClassStock = New ClassStock
    Dim StockDataFn As ClassStockFn = New ClassStockFn
    Dim Barcodedata As ClassBarcode = New ClassBarcode
    Dim BarcodedataFn As ClassBarcodeFn = New ClassBarcodeFn
    Dim Billdata As ClassBilling = New ClassBilling
    Dim BilldataFn As ClassBillingFn = New ClassBillingFn
    Dim Lpodata As ClassReord = New ClassReord
    Dim LpodataFn As ClassReordFn = New ClassReordFn

    Dim LastCol As Integer

    Dim Sysc As Classsetmas = New Classsetmas
    Dim syscFn As ClasssetmasFn = New ClasssetmasFn
    Dim Dt As DataTable = New DataTable
    Dim AddLessDt As DataTable = New DataTable
    ''' <summary>
    ''' Qtyvalidate, Codevalidate and NewProd all start False.
    ''' </summary>
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    Dim NewProd As Boolean
    ''' <summary>
    ''' ImpData is a separate empty table, distinct from Dt and AddLessDt.
    ''' </summary>
    Dim ImpData As DataTable = New DataTable
End Class
End Namespace
