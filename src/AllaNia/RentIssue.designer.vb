Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RentIssue
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DtlPanel As System.Windows.Forms.Panel
    Friend WithEvents TxtShip1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtShip3 As System.Windows.Forms.TextBox
    Friend WithEvents txtorderno As System.Windows.Forms.TextBox
    Friend WithEvents LblLoc As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtMob As System.Windows.Forms.TextBox
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents TxtShip2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblNet As System.Windows.Forms.TextBox
    Friend WithEvents Lbltot As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdvance As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DgvOffer As System.Windows.Forms.DataGridView
    Friend WithEvents FraStock As System.Windows.Forms.GroupBox
    Friend WithEvents DgStock As System.Windows.Forms.DataGridView
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents Mscomm1 As System.IO.Ports.SerialPort
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents CmdCust As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblPack1 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CmbRtyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DtpBdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblDuration As System.Windows.Forms.Label
    Friend WithEvents TxtDuration As System.Windows.Forms.TextBox
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents btndocument As System.Windows.Forms.Button
    Friend WithEvents PnlDoc As System.Windows.Forms.Panel
    Friend WithEvents CmdDclose As System.Windows.Forms.Button
    Friend WithEvents CmdDSave As System.Windows.Forms.Button
    Friend WithEvents CmdBrowse As System.Windows.Forms.Button
    Friend WithEvents Dgv As System.Windows.Forms.DataGridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnReturn As System.Windows.Forms.Button
    Friend WithEvents LblAccod As System.Windows.Forms.TextBox
    Friend WithEvents TxtAccod As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GrpCopy As System.Windows.Forms.GroupBox
    Friend WithEvents LblCopyBranch As System.Windows.Forms.Label
    Friend WithEvents TxtCopybranch As System.Windows.Forms.TextBox
    Friend WithEvents Lblcopybranchcaption As System.Windows.Forms.Label
    Friend WithEvents OptPrint As System.Windows.Forms.RadioButton
    Friend WithEvents OptScreen As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCopyOk As System.Windows.Forms.Button
    Friend WithEvents BtnCopyExit As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents LblCopydate As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents LblCopyAmt As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TxtCno As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CmbCtyp As System.Windows.Forms.ComboBox
End Class
End Namespace
