' Designer-side half of a Windows Forms form that declares its controls and per-instance working
' fields. The constructor builds the controls through InitializeComponent, and the Dispose
' override releases the designer's component container before the base form cleans up. The
' DataTables and Class* objects are created as each form instance is constructed.
Option Strict Off
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRPdcOutZENNOMEX
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose, not during finalization, and
            ' it is skipped when it was never created.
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
    ''' WithEvents lets handlers bind with Handles clauses, and these fields stay Nothing until
    ''' InitializeComponent assigns them.
    ''' </summary>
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
    Dim mousex, mousey As Integer
    Dim RtcOUtdt As New DataTable()
#Region "Variable Declaration"
    Dim Clb As Double
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassPayVou
    Dim RctDataFn As New ClassPayVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Shared, so a single value is shared by every open instance of this form rather than kept per
    ''' form.
    ''' </summary>
    Public Shared i As Integer
    Dim ChequeDt As Date
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because any control access before it would meet Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
