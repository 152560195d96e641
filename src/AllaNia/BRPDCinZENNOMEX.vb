' Declares the designer half of a Windows Forms form: its controls, the state fields it keeps per
' instance, and its disposal. The constructor builds the controls. The other fields are
' initialized before that and are shared by every method of the class.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository.RepositoryItemComboBox
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRPDCinZENNOMEX
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call, when disposing is True.
            ' It is skipped when disposal comes from finalization, or when no components were ever
            ' created.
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
    ''' WithEvents lets methods in the class attach to these controls' events through Handles
    ''' clauses.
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
    Dim mousex As Integer
    ''' <summary>
    ''' Each form instance gets its own empty DataTable here, created before the constructor body
    ''' runs.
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
    ''' These helper objects are created once for each form, before InitializeComponent runs, so
    ''' they already exist when the controls are built.
    ''' </summary>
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
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Shared, so every open instance of this form reads and writes the same single value.
    ''' </summary>
    Public Shared i As Integer

    ''' <summary>
    ''' Until it is assigned, this holds Date's minimum default value rather than Nothing.
    ''' </summary>
    Dim ChequeDt As Date

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
