' Declares a Windows form's controls, its per-instance working state, and its disposal. A text
' box, a group box, a button, a grid and several labels are bound with WithEvents so handlers can
' attach to them. Each form instance creates its own DataTables and data-class objects as fields
' when it is constructed. The constructor builds the controls before anything else runs. Dispose
' frees the designer's component container and then the base form.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRPaymentvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Lblrep As System.Windows.Forms.TextBox
    Friend WithEvents TxtRc As System.Windows.Forms.TextBox
    Friend WithEvents FraOut As System.Windows.Forms.GroupBox
    Friend WithEvents CmdOok As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LblColTot2 As System.Windows.Forms.Label
    Friend WithEvents DgvOut As System.Windows.Forms.DataGridView
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label

    Dim drag As Boolean
    Dim mousex As Integer
    ''' <summary>
    ''' Created with the form instance, so the table exists and is empty before any code fills it.
    ''' </summary>
    Dim RtcOUtdt As New DataTable
    Dim mousey As Integer

    Dim Clb As Double
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean

    ''' <summary>
    ''' Each form instance gets its own new data-class objects when the form is constructed.
    ''' </summary>
    Private Acdata As New ClassAcmas
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn

    Private AcdataFn As New ClassAcmasFn
    Private RctData As New ClassPayVou
    Private RctDataFn As New ClassPayVouFn

    Private Profitdata As New ClassPrmas
    Private ProfitDataFn As New ClassPrmasFn

    Private Repdata As New ClassSalesMan
    Private Repdatafn As New ClassSalesManFn

    Private SpDt As New DataTable
    Private ColDt As New DataTable
    Private Pbilldt As New DataTable
    Private RtcColDt As New DataTable
    Private Acdt As New DataTable

    Dim LastVou As Double
    Dim M_VehRDt As New DataTable

    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Shared, so one value is held by every instance of this form rather than one per form.
    ''' </summary>
    Public Shared i As Integer

    Dim ChequeDt As Date

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents controls stay Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component container can be Nothing, so the check avoids a null reference during
            ' disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its resources even if disposing
            ' the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
