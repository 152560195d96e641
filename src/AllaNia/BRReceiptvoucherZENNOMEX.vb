' Declares a partial Windows Forms form with labels, text boxes, a group box, a button and a data
' grid, plus private state for mouse position, grid cell position, editing flags, several data
' tables and helper objects. The constructor calls InitializeComponent, and Dispose releases the
' components container before the base form cleans up.
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRReceiptvoucherZENNOMEX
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

    Private drag As Boolean
    Private mousex As Integer
    ''' <summary>
    ''' Each DataTable field is created as an empty table when the form instance is built, so none
    ''' of them starts as Nothing.
    ''' </summary>
    Private RtcOUtdt As New DataTable
    Private mousey As Integer

    Private Clb As Double
    Private LastCol As Integer
    Private Billrow As Integer
    Private Crow As Integer
    Private Ccol As Integer
    Private Esc As Boolean
    Private sSrchFlg As String
    Private Editing As Boolean
    Private Acdata As New ClassAcmas
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private AcdataFn As New ClassAcmasFn
    Private RctData As New ClassRctVou
    Private RctDataFn As New ClassRctVouFn
    Private Profitdata As New ClassPrmas
    Private ProfitDataFn As New ClassPrmasFn
    Private Repdata As New ClassSalesMan
    Private Repdatafn As New ClassSalesManFn
    Private SpDt As New DataTable
    Private ColDt As New DataTable
    Private Pbilldt As New DataTable
    Private RtcColDt As New DataTable
    Private Acdt As New DataTable
    Private LastVou As Double
    Private M_VehRDt As DataTable = New DataTable
    Private m_EditingRow As Integer
    Private m_EditCol As Integer
    ''' <summary>
    ''' Shared means one value is held for the whole class and is seen and changed by every open
    ''' instance of this form.
    ''' </summary>
    Public Shared i As Integer
    Private ChequeDt As Date

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose, not when called from a
            ' finalizer, and only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
