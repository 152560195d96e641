' Declares the designer half of a Windows Forms class: its per-instance working state, the
' controls it binds with WithEvents, a constructor that builds the controls, and a Dispose
' override. The working state is data tables, Boolean flags, integer counters and helper objects.
' VB runs field initializers after the implicit base constructor call and before the constructor
' body, so every table and helper object already exists when InitializeComponent runs.
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Dim Crow As Integer
    Dim Mrow As Integer
    ''' <summary>
    ''' Created empty along with the form, so this table is never Nothing. The same holds for every
    ''' DataTable field declared with New here.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim Searchshown As Boolean
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim Nogroup As Boolean
    ''' <summary>
    ''' Each of these helper objects is created once per form instance by its initializer and lasts
    ''' as long as the form.
    ''' </summary>
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn
    Dim ProcatData As New ClassProcat
    Dim ProcatDataFn As New ClassProcatFn
    Dim Txdata As New ClassPTxmas
    Dim TxdataFn As New ClassPTxMasFn

    Dim NewProdText As String
    Dim NewProdRow As Integer
    Dim Stid As Double
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim RctData As New ClassPret
    Dim Supdata As New ClassAcmas
    Dim SupdataFn As New ClassAcmasFn
    Dim M_SpRDt As DataTable = New DataTable
    Dim M_SpRAcpostDt As DataTable = New DataTable
    Dim RctdataFn As New ClassPretFn
    Dim SpDt As New DataTable
    Dim AcDt As New DataTable
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Proediting As Boolean
    Dim ProData As New ClassProduct
    Dim ProDataFn As New ClassProductFn
    Dim StockData As New ClassStock
    Dim StockDataFn As New ClassStockFn
    Dim LastCol As Integer
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn
    Dim Dt As New DataTable
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    Dim NewProd As Boolean
    Dim Tustock As Double

    ''' <summary>
    ''' Builds the controls. It relies on the field initializers having already run, as described
    ''' above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed objects are
            ' left alone. The container can also be Nothing if no component ever needed it.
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
    ''' Because these are WithEvents, assigning a new instance to one of them moves any
    ''' Handles-bound event handlers onto the new control.
    ''' </summary>
    Friend WithEvents BtnBrstock As System.Windows.Forms.Button
    Friend WithEvents BtnMovement As System.Windows.Forms.Button
    Friend WithEvents PnlTrn As Panel
    Friend WithEvents BtnPnlTrnexit As Button
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents LedView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView2 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents PnlBrstock As Panel
    Friend WithEvents BtnBrstockexit As Button
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridBrstock As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView1 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtRemark As TextBox
    Friend WithEvents BtnCancel As Button
    Friend WithEvents GrpCancel As GroupBox
    Friend WithEvents Lblcancelbrcod As Label
    Friend WithEvents Txtcancbrcod As TextBox
    Friend WithEvents Lblcapcancel As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtUserID As TextBox
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents BtnCancelOk As Button
    Friend WithEvents BtnCancelClose As Button
    Friend WithEvents Label57 As Label
    Friend WithEvents LblCancelBdate As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents LblCancelAmt As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents TxtLno As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents CmbCtype As ComboBox
End Class
End Namespace
