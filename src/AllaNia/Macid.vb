Imports System.IO
Namespace allaNia
''' <summary>
''' Tools > Macid Setting: the machines (MACTBL) that may work in a company whose FM_USER is YES.
''' The grid lists their ids (ClassUserFn.GetMacid); Save writes the list back
''' (ClassUserFn.AddMacid). This machine's id is shown for entering it.
''' </summary>
Public Class Macid
    Private UserdataFn As New ClassUserFn()
    Private MacDt As New DataTable

    Private Sub Macid_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub Macid_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub Macid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblMacid.Text = M_Macid
        UserdataFn.GetMacid(MacDt)
        ' Under Mono the grid's own new row loses what is typed into it, so the table keeps a blank last row instead.
        MacDt.Rows.Add() : MacDt.DefaultView.AllowNew = False
        DgvMac.DataSource = MacDt
        DgvMac.Columns("M_ID").HeaderText = "Machine Id"
        DgvMac.Columns("M_ID").Width = 350
    End Sub

    ''' <summary>Typing into the blank last row gives the grid the next blank row.</summary>
    Private Sub DgvMac_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DgvMac.CellBeginEdit
        If e.RowIndex = MacDt.Rows.Count - 1 Then MacDt.Rows.Add()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Close()
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim sr As New StringWriter
        DgvMac.EndEdit() : BindingContext(MacDt).EndCurrentEdit()
        MacDt.TableName = "Table"
        MacDt.WriteXml(sr)
        If UserdataFn.AddMacid(sr.ToString) = False Then
            MessageBox.Show("not updated")
            Exit Sub
        End If
        Close()
    End Sub
End Class
End Namespace
