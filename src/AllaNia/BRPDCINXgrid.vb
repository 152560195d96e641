' Declares the controls and private working state of a Windows Forms window, as the
' designer-generated part of a partial class that inherits Form. The Dispose override releases the
' form's component container and then always hands off to the base form's own cleanup. The
' controls include text boxes, labels, date pickers, panels, group boxes, buttons, a check box,
' three DataGridViews, a DevExpress grid, an ErrorProvider and a database service component. The
' plain fields after the controls hold editing, position and value state that the form's event
' handlers can share while the form is open.
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BRPDCINXgrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even when disposing the container throws, so
        ' the base form still releases its own window resources.
        Try
            ' Managed components are released only on an explicit Dispose, when disposing is True;
            ' on the finalizer path disposing is False and the container is left alone. The IsNot
            ' Nothing test avoids a NullReferenceException when no container was ever created.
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
    ''' Each control is declared WithEvents, so handler methods can attach to it through Handles
    ''' clauses, and assigning a new object to the field moves those handlers to that object. Friend
    ''' makes the controls reachable from other code in the same assembly but not from outside it.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txtvou As System.Windows.Forms.TextBox
    Friend WithEvents LblBc As System.Windows.Forms.TextBox
    Friend WithEvents TxtNar As System.Windows.Forms.TextBox
    Friend WithEvents LblTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Framain As System.Windows.Forms.Panel
    Friend WithEvents TxtBc As System.Windows.Forms.TextBox
    Friend WithEvents dtpdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCabank As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents LblBr As System.Windows.Forms.Label
    Friend WithEvents TxtRem As System.Windows.Forms.TextBox
    Friend WithEvents Lblseqno As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents FraAdv As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAdvExit As System.Windows.Forms.Button
    Friend WithEvents BtnAdvsave As System.Windows.Forms.Button
    Friend WithEvents Lbladvbill As System.Windows.Forms.Label
    Friend WithEvents LblBilladjust As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LblBillbal As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblBillamt As System.Windows.Forms.Label
    Friend WithEvents DgvAdv As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents FraCol As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAdv As System.Windows.Forms.Button
    Friend WithEvents Lblslno As System.Windows.Forms.Label
    Friend WithEvents LblAdj As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblBal As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblCol As System.Windows.Forms.Label
    Friend WithEvents ColGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Frasave As System.Windows.Forms.Panel
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents TxtChn As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DtpChdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCashbal As System.Windows.Forms.TextBox
    Friend WithEvents Lblgridbal As System.Windows.Forms.Label
    Friend WithEvents ChkBalanc As System.Windows.Forms.CheckBox
    Friend WithEvents LblDrTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Lblrep As System.Windows.Forms.TextBox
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

    ''' <summary>
    ''' Class-level Dim fields are Private to this form and start at their type defaults (False, 0,
    ''' 0.0 or Nothing) until some code assigns them.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim Clb As Double
    ''' <summary>
    ''' This one Dim declares four Integer fields, and each starts at 0. A value of 0 therefore
    ''' cannot be told apart from one that was never assigned.
    ''' </summary>
    Dim LastCol, Billrow, Crow, Ccol As Integer
    Dim Esc As Boolean
    ''' <summary>
    ''' This String field starts as Nothing, not as an empty string, so calling a member on it, such
    ''' as Length, throws until a value is assigned.
    ''' </summary>
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim LastVou As Double
    ''' <summary>
    ''' Int32 is the same type as Integer, so these two fields behave exactly like the Integer
    ''' fields above.
    ''' </summary>
    Dim m_EditingRow, m_EditCol As Int32
    ''' <summary>
    ''' Because this field is Shared, one value is common to every instance of this form. Because it
    ''' is Public, any code can read or change it, and its value outlives any single instance being
    ''' closed or reopened.
    ''' </summary>
    Public Shared i As Integer
    ''' <summary>
    ''' This Date field holds the default Date value until it is assigned, so reading it before then
    ''' gives that default rather than a real chosen date.
    ''' </summary>
    Private ChequeDt As Date

End Class
End Namespace
