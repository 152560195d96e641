' Designer-generated part of a Windows Form that declares its controls (a standard DataGridView, a
' DevExpress grid with its view, text boxes, labels, a date picker and a button) along with
' form-level state fields. Dispose releases the designer's component container before base
' disposal.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Color

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ContraXgrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs even if disposing the components
        ' throws.
        Try
            ' Runs only on explicit disposal (disposing True) and only if a container was created,
            ' which avoids a NullReferenceException.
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
    ''' WithEvents allows Handles clauses on other parts of the class to attach to these controls.
    ''' </summary>
    Friend WithEvents DgvOut As System.Windows.Forms.DataGridView
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PanelGrid As System.Windows.Forms.Panel
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents TxtSlno As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DtpChdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtChn As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes each field Private to each instance, starting at False, 0 or
    ''' Nothing.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Int32
    Dim mousey As Int32
    Dim Clb As Double
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Int32
    Dim Ccol As Int32
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim LastVou As Double
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Shared means every instance of the form reads and writes this one value.
    ''' </summary>
    Public Shared i As Integer
    Dim ChequeDt As DateTime
End Class
End Namespace
