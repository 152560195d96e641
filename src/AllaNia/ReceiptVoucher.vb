' Defines the designer half of a partial Windows Form that holds per-instance fields, data objects
' and empty DataTables. The constructor builds the controls through InitializeComponent, and
' Dispose releases the designer's component container before the base form cleans up.
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ReceiptVoucher
    Inherits System.Windows.Forms.Form

#Region "Variable"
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
    ''' Each form instance creates its own set of these objects when it is constructed, so two open
    ''' forms never share them.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn


    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn

    Dim RctData As New ClassRctVou
    Dim RctDataFn As New ClassRctVouFn


    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn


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
    ''' Shared, so one value is seen by every instance of this form.
    ''' </summary>
    Public Shared i As Integer
#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, or those fields are still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips the call when components was never created, and the disposing flag
            ' limits it to explicit disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally so the base form is disposed even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Lblrep As System.Windows.Forms.TextBox
    Friend WithEvents TxtRc As System.Windows.Forms.TextBox
    Friend WithEvents NumUpdown As System.Windows.Forms.NumericUpDown
End Class
End Namespace
