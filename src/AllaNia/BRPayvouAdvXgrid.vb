' Partial form class holding the form's disposal logic, its child control fields and its
' form-level state fields. Dispose releases the designer's component container before handing off
' to the base form. The controls include text boxes, buttons, labels, a group box, a panel, a
' standard DataGridView and a DevExpress grid. Plain Dim fields are private to each form instance.
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRPayvouAdvXgrid
   Inherits System.Windows.Forms.Form

   'Form overrides dispose to clean up the component list.
   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      ' Finally guarantees the base form is disposed even if disposing the container throws.
      Try
         ' A False disposing flag means a finalizer call, so the managed container is left alone.
         If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
         End If
      Finally
         MyBase.Dispose(disposing)
      End Try
   End Sub

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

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
   ''' <summary>
   ''' GridControl2 is paired with GridView2 as its view.
   ''' </summary>
   Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
   Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
   Friend WithEvents BtnAdd As System.Windows.Forms.Button
   Friend WithEvents TxtPc As System.Windows.Forms.TextBox
   Friend WithEvents TxtSlno As System.Windows.Forms.TextBox

   ''' <summary>
   ''' Fields without initializers start at False, zero or Nothing under Visual Basic defaults.
   ''' </summary>
   Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
        Dim Clb As Double
        Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow, Ccol As Integer
        Dim Esc As Boolean
        Dim sSrchFlg As String
        Dim Editing As Boolean
    Dim LastVou As Double
        Dim m_EditingRow As Integer
        Dim m_EditCol As Integer
        ''' <summary>
        ''' Shared, so every instance of the form reads and writes this one value.
        ''' </summary>
        Public Shared i As Integer
        Dim ChequeDt As Date
End Class
End Namespace
