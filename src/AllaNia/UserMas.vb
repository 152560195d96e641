' Declares a Windows form's controls and form-level data fields, with a constructor that builds
' the controls and a Dispose override that releases the component container.
Imports System.Data.SqlClient

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UserMas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its own resources even if disposing the
        ' component container throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing True), not
            ' from the finalizer, and it may be Nothing if no designer components were added.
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
    ''' WithEvents lets Handles clauses bind event handlers to these controls, and each field stays
    ''' Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRetypePswd As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPswd As System.Windows.Forms.TextBox
    Friend WithEvents lblBranch As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblLoc As System.Windows.Forms.Label
    Friend WithEvents TxtLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CmbTyp As System.Windows.Forms.ComboBox
    Friend WithEvents TrvMenu As System.Windows.Forms.TreeView
    Friend WithEvents chkEdit As System.Windows.Forms.CheckBox
    Friend WithEvents Chkcost As System.Windows.Forms.CheckBox
    Friend WithEvents DbService1 As Global.allaNia.DBService.DBService
    Friend WithEvents ChkEditVoucher As System.Windows.Forms.CheckBox
    Friend WithEvents dgvsupplier As System.Windows.Forms.DataGridView
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents TxtBackdays As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label

    ''' <summary>
    ''' One reader and one command are held at form level, so every method of the form shares them.
    ''' </summary>
    Dim MainRs As SqlDataReader
    Dim Cmd As New SqlClient.SqlCommand
    Dim Pctrl As Control
    ''' <summary>
    ''' Editing and First are Boolean fields that start as False.
    ''' </summary>
    Dim Editing As Boolean
    ''' <summary>
    ''' Each data object and its Fn counterpart are created once, when the form is constructed.
    ''' </summary>
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn

    Dim repdata As New ClassSalesMan
    Dim repdatafn As New ClassSalesManFn

    Dim Brdata As New ClassBrmas
    Dim Brdatafn As New ClassBrmasFn
    Dim First As Boolean

    ''' <summary>
    ''' Both DataTables start empty when the form is constructed.
    ''' </summary>
    Dim ComSup As New DataTable
    Dim ComSp As New DataTable

    Dim Acdata As New ClassAcmas
    Dim Acdatafn As New ClassAcmasFn

    ''' <summary>
    ''' InitializeComponent must run first, before any code touches the control fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
