' Declares the designer-side members of a Windows Forms window and the Dispose override that
' releases them. The members are the hosted controls (labels, text boxes, panels, buttons, a date
' picker, two DataGridViews, a DevExpress grid with its view, an ErrorProvider and a DBService
' component) plus form-level working state: DataTables, counters, flags and helper-class
' instances. Because the class is Partial and the controls are declared WithEvents, event handlers
' elsewhere in the class can bind to them with Handles clauses. Nothing in this part reads or
' writes the working-state fields.
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BrJVXgrid
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txtvou As System.Windows.Forms.TextBox
    Friend WithEvents LblBc As System.Windows.Forms.TextBox
    Friend WithEvents TxtNar As System.Windows.Forms.TextBox
    Friend WithEvents LblTotal As System.Windows.Forms.TextBox
    Friend WithEvents Framain As System.Windows.Forms.Panel
    Friend WithEvents TxtBc As System.Windows.Forms.TextBox
    Friend WithEvents dtpdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblBr As System.Windows.Forms.Label
    Friend WithEvents Lblseqno As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DBService.DBService component held as a WithEvents field, so its events can be handled
    ''' like a control's.
    ''' </summary>
    Friend WithEvents DbService1 As DBService.DBService
    ''' <summary>
    ''' An ErrorProvider shows an error icon and tooltip beside the control it is given.
    ''' </summary>
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents Frasave As System.Windows.Forms.Panel
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents Lblgridbal As System.Windows.Forms.Label
    Friend WithEvents ChkBalanc As System.Windows.Forms.CheckBox
    Friend WithEvents LblDrTotal As System.Windows.Forms.TextBox
    Friend WithEvents PanelGrid As System.Windows.Forms.Panel
    ''' <summary>
    ''' The grid control and the view declared next form a pair: the GridView renders and edits the
    ''' data bound to the GridControl.
    ''' </summary>
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents TxtSlno As System.Windows.Forms.TextBox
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
    Friend WithEvents Lblslno As System.Windows.Forms.Label
    Friend WithEvents FraCol As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAdv As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblAdj As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblBal As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblCol As System.Windows.Forms.Label
    Friend WithEvents ColGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label

    ''' <summary>
    ''' The Boolean flag starts False and the two coordinates below start at 0 until assigned.
    ''' </summary>
    Private drag As Boolean
    ''' <summary>
    ''' Each field declared with New DataTable gets an empty table with no columns when the form
    ''' instance is constructed, so it is never Nothing.
    ''' </summary>
    Dim EditDt As New DataTable
    Dim mousex, mousey As Integer
    Dim RtcOUtdt As New DataTable
    Dim Clb As Double
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean

    ''' <summary>
    ''' The helper instances here are created once per form instance, at construction, and live as
    ''' long as the form.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassJV
    Dim RctDataFn As New ClassJVFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    ''' <summary>
    ''' Numeric fields like this one start at 0 until assigned.
    ''' </summary>
    Dim LastVou As Double
    ''' <summary>
    ''' Unlike the other DataTable fields, this one is declared without New, so it stays Nothing
    ''' until something assigns it.
    ''' </summary>
    Dim M_VehRDt As DataTable

    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Shared and Public, so this single value is shared by every instance of the form and is
    ''' reachable from outside the class, unlike the per-instance fields around it.
    ''' </summary>
    Public Shared i As Integer
    ''' <summary>
    ''' Starts at the Date type's default value until assigned.
    ''' </summary>
    Dim ChequeDt As Date

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Dispose still runs if disposing the component container
        ' throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not on the finalizer
            ' path. It may also be Nothing when no components were placed in it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Lets the Form base class release its window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
