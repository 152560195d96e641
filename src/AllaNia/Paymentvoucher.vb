' Declares part of a Windows form class. It holds the form's disposal logic, several header and
' balance controls, and form-level state: grid row and column positions, flags, data helper
' objects, and empty DataTables. The constructor runs InitializeComponent.
Imports System.Data.SqlClient

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Paymentvoucher
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Dispose still runs if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit dispose, and it may be Nothing if the
            ' designer never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents LblCashbal As System.Windows.Forms.TextBox
    Friend WithEvents ChkBalanc As System.Windows.Forms.CheckBox
    Friend WithEvents Lblgridbal As System.Windows.Forms.Label
    Friend WithEvents NumUpdown As System.Windows.Forms.NumericUpDown

    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean
    ''' <summary>
    ''' Each helper object and DataTable is created new for every form instance, so two open forms
    ''' never share them.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassPayVou
    Dim RctDataFn As New ClassPayVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    Dim Nardata As New ClassNar
    Dim NardataFn As New ClassNarFn
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable
    Private m_EditingRow As Integer
    Private m_EditCol As Integer
    ''' <summary>
    ''' Because this is Shared, one value is common to every instance of the form.
    ''' </summary>
    Public Shared i As Integer
    Private ChequeDt As Date

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
