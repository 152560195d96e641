' Declares a Windows Form holding a standard DataGridView, a DevExpress grid, text boxes, a date
' picker and a button, and releases its component container when disposed. Its header region adds
' per-instance fields that start at their type defaults, plus one Shared Integer common to every
' instance.
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Convert
Imports DevExpress.XtraEditors.TextEdit
Imports System.InvalidOperationException
Imports DevExpress.XtraEditors
Imports System.ComponentModel

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRMDRVOUXgrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, and only if it was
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
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents DgvOut As System.Windows.Forms.DataGridView
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PanelGrid As System.Windows.Forms.Panel
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents TxtSlno As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents DtpChdt As DateTimePicker
    Friend WithEvents TxtChn As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label1 As Label

#Region "HEADER"

    Dim drag As Boolean

    Dim mousex, mousey As Integer
    Dim Clb As Double
    Dim LastCol, Billrow, Crow, Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim LastVou As Double
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Being Shared, this one value is seen and changed by every open instance of the form.
    ''' </summary>
    Public Shared i As Integer
    Dim ChequeDt As Date

#End Region
End Class
End Namespace
