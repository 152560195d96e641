' Declares part of a Windows Forms form class: header buttons, balance controls, fields for mouse
' dragging and grid cell tracking, and the data objects and DataTables the form keeps. The
' constructor calls InitializeComponent, and Dispose releases the component container before
' disposing the base form.
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PDCOUT
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents LblCashbal As System.Windows.Forms.TextBox
    Friend WithEvents ChkBalanc As System.Windows.Forms.CheckBox
    Friend WithEvents Lblgridbal As System.Windows.Forms.Label

    ''' <summary>
    ''' The drag flag and the mousex and mousey pointer coordinates are kept together as mouse-drag
    ''' state.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    Private Esc As Boolean
    Private sSrchFlg As String
    Private Editing As Boolean

    ''' <summary>
    ''' Field initializers run for each new instance before the constructor body, so every form gets
    ''' its own data objects and its own empty DataTables.
    ''' </summary>
    Private Acdata As ClassAcmas = New ClassAcmas
    Private Brdata As ClassBrmas = New ClassBrmas
    Private BrdataFn As ClassBrmasFn = New ClassBrmasFn
    Private AcdataFn As ClassAcmasFn = New ClassAcmasFn
    Private RctData As ClassPayVou = New ClassPayVou
    Private RctDataFn As ClassPayVouFn = New ClassPayVouFn
    Private Profitdata As ClassPrmas = New ClassPrmas
    Private ProfitDataFn As ClassPrmasFn = New ClassPrmasFn
    Private Nardata As ClassNar = New ClassNar
    Private NardataFn As ClassNarFn = New ClassNarFn
    Dim SpDt As DataTable = New DataTable
    Dim ColDt As DataTable = New DataTable
    Dim Pbilldt As DataTable = New DataTable
    Dim RtcColDt As DataTable = New DataTable
    Private Acdt As DataTable = New DataTable
    Private LastVou As Double
    Dim M_VehRDt As DataTable = New DataTable
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Shared, so one value is seen by all PDCOUT instances.
    ''' </summary>
    Public Shared i As Integer
    Dim ChequeDt As Date

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if components.Dispose throws.
        Try
            ' When disposing is False, the managed container is skipped. The Nothing check avoids
            ' calling Dispose when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
