' Holds the designer-side part of a Windows Form. It contains a Dispose override that releases the
' designer's component container and the form's controls: text boxes, buttons, labels, a group box
' with a DataGridView, and a panel holding a DevExpress grid control and grid view. It also holds
' per-instance working state, including several DataTables, integer fields for row and column
' positions, flags, and paired data and Fn objects such as ClassAcmas and ClassAcmasFn.
Imports System.Data.SqlClient.SqlConnection
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.Utils.DragDrop
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRRctvouAdvXgrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure MyBase.Dispose still runs if releasing the components container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing is True), and
            ' only if it was ever created.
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
    ''' WithEvents lets Handles clauses bind event handlers to these controls, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TxtRc As System.Windows.Forms.TextBox
    Friend WithEvents FraOut As GroupBox
    Friend WithEvents CmdOok As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents LblColTot2 As Label
    Friend WithEvents DgvOut As DataGridView
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents PanelGrid As Panel
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnAdd As Button
    Friend WithEvents TxtPc As TextBox
    Friend WithEvents TxtSlno As System.Windows.Forms.TextBox

    Dim drag As Boolean
    ''' <summary>
    ''' Each of these tables is created with the form instance, so it starts out empty rather than
    ''' Nothing.
    ''' </summary>
    Dim EditDt As New DataTable
    Dim mousex As Integer
    ''' <summary>
    ''' Because this field is Shared, every instance of this form and any outside code see one
    ''' single value, unlike the other fields here.
    ''' </summary>
    Public Shared i As Integer
    Dim RtcOUtdt As New DataTable
    Dim mousey As Integer
    Dim Clb As Double
    ''' <summary>
    ''' All four fields start at 0 until they are assigned.
    ''' </summary>
    Dim LastCol, Billrow, Crow, Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassRctVou
    Dim RctDataFn As New ClassRctVouFn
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
    Private m_EditingRow As Integer
    Private m_EditCol As Integer
    Dim ChequeDt As Date
End Class
End Namespace
