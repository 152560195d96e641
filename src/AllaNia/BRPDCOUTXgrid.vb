' Declares a Windows Forms form with text boxes, buttons, labels, a standard DataGridView and a
' DevExpress grid, plus private fields that hold per-form state. Disposing the form releases its
' component container before the base form cleans up. The SqlClient import makes SQL Server client
' types usable by short name in this file.
Imports System.Data.SqlClient

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRPDCOUTXgrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form's disposal still runs if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose, not during finalization, and
            ' only if a container was created.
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
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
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
    Friend WithEvents PanelGrid As System.Windows.Forms.Panel
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents TxtSlno As System.Windows.Forms.TextBox

    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    Dim Clb As Double
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim LastVou As Double
    Dim m_EditingRow As Int32
    Dim m_EditCol As Int32

    ''' <summary>
    ''' Shared, so every instance of this form sees one value, unlike the per-instance fields above.
    ''' </summary>
    Public Shared i As Int32
    Dim ChequeDt As Date
End Class
End Namespace
