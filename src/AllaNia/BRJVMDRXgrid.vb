' Declares the controls and per-instance state of a Windows form that holds a standard
' DataGridView and a DevExpress grid, plus an add button and text boxes, and releases the form's
' component container when the form is disposed. Each DataTable and data-class field is created
' anew with each form instance, so separate forms never share rows.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Xml.XPath
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRJVMDRXgrid
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LblColTot2 As System.Windows.Forms.Label
    Friend WithEvents DgvOut As System.Windows.Forms.DataGridView
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PanelGrid As System.Windows.Forms.Panel
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents TxtSlno As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Dim drag As Boolean
    Dim EditDt As New DataTable
    Dim mousex As Integer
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
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassPayVou
    Dim RctDataFn As New ClassPayVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn
    Dim SpDt As New Data.DataTable
    Dim ColDt As New Data.DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Shared, so every instance of this form reads and writes the same counter, unlike the
    ''' per-instance fields around it.
    ''' </summary>
    Public Shared i As Integer
    ''' <summary>
    ''' A DateTime value, so until assigned it holds DateTime.MinValue rather than Nothing.
    ''' </summary>
    Dim ChequeDt As DateTime

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' AndAlso skips the Dispose call when components is Nothing, and also during
            ' finalizer-driven cleanup, when disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
