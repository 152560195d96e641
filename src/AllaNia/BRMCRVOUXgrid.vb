' Designer half of a Windows Forms form: the control fields it lays out (a standard DataGridView
' and a DevExpress grid among them), private per-form state values, and the Dispose override that
' releases designer components.
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRMCRVOUXgrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit dispose; during finalization
            ' (disposing False) managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form still frees its handle and controls even if
            ' disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in this partial class attach through Handles clauses.
    ''' </summary>
    Friend WithEvents DgvOut As System.Windows.Forms.DataGridView
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PanelGrid As System.Windows.Forms.Panel
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents TxtSlno As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DtpChdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtChn As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Dim Clb As Double
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Private LastVou As Double
    Private m_EditingRow As Integer
    Private m_EditCol As Integer
    ''' <summary>
    ''' Shared, so every instance of this form sees one value, unlike the per-instance fields around
    ''' it.
    ''' </summary>
    Public Shared i As Integer
    Dim ChequeDt As Date

End Class
End Namespace
