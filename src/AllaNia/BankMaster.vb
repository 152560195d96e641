' Maintains bank records keyed by a code, using DbService1 for lookups, saves and deletes. Leaving
' the code box with a non-empty code loads that bank into bdata and shows its name. Saving copies
' the trimmed code and name into the same bdata and passes it to Add_Bank. Save and delete both
' clear the name and return focus to the code box. The service URL is set on load, before any of
' these calls.
Imports System.ComponentModel

Namespace allaNia
Public Class BankMaster
    Dim Editing As Boolean
    ''' <summary>
    ''' Current record, shared by validation, scatter and save, so a save reuses the instance last
    ''' filled by Get_Bank.
    ''' </summary>
    Dim bdata As New ClassBmas
    Dim Bdatafn As New ClassBmasFn
    Private Sub cmdExit_Click_1(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub Txtcod_GotFocus(sender As Object, e As EventArgs)
        ClearAll()
    End Sub
    Private Sub BankMaster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disabling auto-validation lets the form close while the code box is empty, which would
        ' otherwise cancel the focus change.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    Private Sub BankMaster_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub
    Private Sub cmdExit_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        bdata.B_COD = Trim(Txtcod.Text)
        bdata.B_NM = Trim(Txtname.Text)
        ' Add_Bank receives the whole record together with the service it should use.
        Bdatafn.Add_Bank(bdata, DbService1)
        ClearAll()
        Txtcod.Focus()
    End Sub
    Public Sub scatter()
        Txtname.Text = Trim(RnullS(bdata.B_NM))
    End Sub
    Public Sub ClearAll()
        Txtname.Text = ""
    End Sub

    Private Sub Txtcod_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        If Len(Trim(Txtcod.Text)) = 0 Then
            e.Cancel = True
        Else
            Bdatafn.Get_Bank(Trim(Txtcod.Text), bdata, DbService1)
            If Not bdata.B_Exists Then
                Editing = False
            Else
                Editing = True
                scatter()
            End If
        End If
    End Sub

    Private Sub Btndelete_Click(sender As Object, e As EventArgs) Handles Btndelete.Click
        If MsgBox("Cod " + Txtcod.Text + "BANK MASTER " + Txtname.Text + " will be deleted", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.OkCancel + MsgBoxStyle.Information) = MsgBoxResult.Ok Then
            ' A True result from Del_BANK is reported as transactions blocking the delete.
            If Bdatafn.Del_BANK(Trim(Txtcod.Text), DbService1) Then
                MsgBox("Transaction Exists ! Cannot Delete")
            End If
        End If
        ClearAll()
        Txtcod.Focus()
    End Sub

    Private Sub Txtcod_KeyDown1(sender As Object, e As KeyEventArgs) Handles Txtcod.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBANK(Txtcod)
    End Sub

    Private Sub Txtcod_MouseUp(sender As Object, e As MouseEventArgs) Handles Txtcod.MouseUp
    End Sub

    Private Sub Txtcod_TextChanged(sender As Object, e As EventArgs) Handles Txtcod.TextChanged
    End Sub

    Private Sub Txtcod_Validating1(sender As Object, e As CancelEventArgs) Handles Txtcod.Validating
        ' A blank or whitespace-only code such as "  " trims to length 0 and cancels validation,
        ' which keeps focus in the box.
        If Len(Trim(Txtcod.Text)) = 0 Then
            e.Cancel = True
        Else
            Bdatafn.Get_Bank(Trim(Txtcod.Text), bdata, DbService1)
            If Not bdata.B_Exists Then
                Editing = False
            Else
                Editing = True
                scatter()
            End If
        End If
    End Sub

    Private Sub Btncancel_Click(sender As Object, e As EventArgs) Handles Btncancel.Click
        Close()
    End Sub

    Private Sub BankMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This must run before any lookup, save or delete uses DbService1.
        DbService1.Url = m_URL
    End Sub
End Class
End Namespace
