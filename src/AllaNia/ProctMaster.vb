' Declares the designer half of a Windows Forms window: its controls, its construction and
' disposal, and the per-instance fields the rest of the class works with. On construction, the
' field initializers run first and create the empty data tables and the paired data and Fn helper
' objects. Then the constructor body calls InitializeComponent. Dispose releases the designer's
' component container before handing off to the base form.
Imports Newtonsoft.Json
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ProctMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs, so any code that touches
    ''' them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. The field is Nothing if no container was ever created.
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
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a different control to a
    ''' field moves the handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents TxtIgstsrac As System.Windows.Forms.TextBox
    Friend WithEvents TxtIgstPuac As System.Windows.Forms.TextBox
    Friend WithEvents TxtIgstsac As System.Windows.Forms.TextBox
    Friend WithEvents Lbligstprac As System.Windows.Forms.TextBox
    Friend WithEvents Lbligstsrac As System.Windows.Forms.TextBox
    Friend WithEvents Lbligstpuac As System.Windows.Forms.TextBox
    Friend WithEvents lbligstsac As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents OptJob As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSub As System.Windows.Forms.Button
    Friend WithEvents LblSubcat As System.Windows.Forms.TextBox
    Friend WithEvents TxtSubcat As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BtnRack As System.Windows.Forms.Button
    Friend WithEvents PnlSub As System.Windows.Forms.Panel
    Friend WithEvents BtnAddclose As System.Windows.Forms.Button
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents PnlRack As System.Windows.Forms.Panel
    Friend WithEvents BtnRackClose As System.Windows.Forms.Button
    Friend WithEvents DgvRack As System.Windows.Forms.DataGridView
    Friend WithEvents BtnRackExit As System.Windows.Forms.Button
    Friend WithEvents ChkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents Lblsup As System.Windows.Forms.TextBox
    Friend WithEvents TxtSup As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CmbCountry As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These flags and counters, like Stid and Prm, have no initializer, so they start at False or
    ''' 0.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Private Stid As Double
    ''' <summary>
    ''' Each New here runs once per form instance, before the constructor body.
    ''' </summary>
    Dim DtStock As New DataTable
    Dim Newcode As Boolean
    Dim Editing As Boolean
    Dim Barcodedata As New ClassBarcode
    Dim BarcodedataFn As New ClassBarcodeFn
    Dim Procatdata As New ClassProcat
    Dim ProcatdataFn As New ClassProcatFn
    Dim prodata As New ClassProduct
    Dim prodatafn As New ClassProductFn
    Dim compdata As New ClassCompany
    Dim compdatafn As New ClassCompanyFn
    Dim gendata As New ClassGeneric
    Dim gendatafn As New ClassGenericFn
    Dim stodata As New ClassStock
    Dim stodatafn As New ClassStockFn
    Dim dtsstock As New DataTable
    Dim Sysc As New Classsetmas
    Dim SyscFn As New ClasssetmasFn
    Dim Txdata As New ClassPTxmas
    Dim TxdataFn As New ClassPTxMasFn
    Dim Acdata As New ClassAcmas
    Dim Acdatafn As New ClassAcmasFn
    Dim Userdata As New ClassUserMas
    Dim Userdatafn As New ClassUserMasFn
    Private Prm As Double
    Dim Bdt As New DataTable
    Dim Rackdt As New DataTable
    Dim First As Boolean

End Class
End Namespace
