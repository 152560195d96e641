' The partial class declares the controls and data-holder fields of a Windows settings form. The
' controls cover opcode and panel-code entry, an MRP column choice, loyalty-point options and a
' reference-series combo. Paired data objects and their Fn helpers are created with each form
' instance and live as long as it does. The constructor builds the controls, and Dispose releases
' the designer component container before the base form cleans up.
Imports System.Data.SqlClient
Imports System.Data.Sql
Namespace allaNia
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtOpcode As System.Windows.Forms.TextBox
    Friend WithEvents LblOpcode As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TxtPnlCode As System.Windows.Forms.TextBox
    Friend WithEvents LblPnlcode As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents CmbMrpColumn As System.Windows.Forms.ComboBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Cmbrepinbill As System.Windows.Forms.ComboBox
    Friend WithEvents CmbsamedayRedeem As System.Windows.Forms.ComboBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents TxtMinRedeem As System.Windows.Forms.TextBox
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents TxtPointAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    ''' <summary>
    ''' Loyalty options are one enable checkbox plus text boxes for points, point amount and minimum
    ''' redeem, alongside same-day-redeem combos.
    ''' </summary>
    Friend WithEvents ChkEnableLoyalty As System.Windows.Forms.CheckBox
    Friend WithEvents TxtPoint As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents cmbRefSr As System.Windows.Forms.ComboBox
    Friend WithEvents Label63 As System.Windows.Forms.Label

    Dim Editing As Boolean
    ''' <summary>
    ''' Each data object has a matching Fn object, and all are created once per form instance.
    ''' </summary>
    Dim SYdata As Classsetmas = New Classsetmas 'system Settings Data
    Dim SYdataFn As ClasssetmasFn = New ClasssetmasFn
    Dim Grdata As ClassGrmas = New ClassGrmas
    Dim GrdataFn As ClassGrmasFn = New ClassGrmasFn
    Dim Brdata As ClassBrmas = New ClassBrmas
    Dim BrdataFn As ClassBrmasFn = New ClassBrmasFn
    Dim Acdata As ClassAcmas = New ClassAcmas
    Dim AcdataFn As ClassAcmasFn = New ClassAcmasFn
    Dim Prodata As ClassProduct = New ClassProduct
    Dim ProdataFn As ClassProductFn = New ClassProductFn

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because it creates and lays
    ''' out the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees MyBase.Dispose runs even when disposing the components throws.
        Try
            ' Disposing is False on the finalizer path, where managed components must not be
            ' touched, and components stays Nothing when no designer components were added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
