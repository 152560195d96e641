' A Windows form for keeping branch records, keyed by branch code. Leaving the code box looks the
' code up through BrdataFn into the shared Brdata object, then either shows the stored name and
' address or clears the fields for a new entry. Save copies the trimmed boxes back into that same
' Brdata and sends it through DbService1, and Delete asks for confirmation first. DbService1 gets
' its Url on load, before any lookup, save or delete uses it.
Imports allaNia
Namespace allaNia
Public Class BranchMasterOLD
    Inherits System.Windows.Forms.Form
    
    Dim Editing As Boolean
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    
    Private Sub BranchMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' With auto-validation off, TxtCode_Validating cannot cancel the close when the code box
        ' is empty.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    Private Sub BranchMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do you want exit  ", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.Close()
            Else
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Buttons and grids keep their own Enter behaviour, while every other control turns
            ' Enter into Tab to step to the next field.
            If (TypeOf Me.ActiveControl Is Button) Or (TypeOf Me.ActiveControl Is DataGridView) Then
            Else
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub
    Private Sub BranchMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ";" Then
            e.KeyChar = ""      ' Keypress does not pass this character
        End If
    End Sub

    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every BrdataFn call below passes DbService1, so this must run first.
        DbService1.Url = m_URL

    End Sub


    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(TxtCode, "")                            ' Call Browser for F3
        End If
    End Sub


    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The same call serves new and existing codes, and Brdata still holds whatever the last
        ' lookup loaded.
        Brdata.Brcod = Trim(TxtCode.Text)
        Brdata.Brnm = Trim(Txtname.Text)
        Brdata.Brad1 = Trim(Txtad1.Text)
        Brdata.Brad2 = Trim(Txtad2.Text)
        Brdata.Brpl = Trim(Txtad3.Text)

        BrdataFn.AddBrmas(Brdata, DbService1)

        ' ClearAll leaves TxtCode untouched, so the code remains and focus returns to it for the
        ' next entry.
        ClearAll()
        TxtCode.Focus()
    End Sub

    Sub scatter()
        Txtname.Text = Trim(RnullS(Brdata.Brnm))
        Txtad1.Text = Trim(RnullS(Brdata.Brad1))
        Txtad2.Text = Trim(RnullS(Brdata.Brad2))
        Txtad3.Text = Trim(RnullS(Brdata.Brpl))
    End Sub
    Sub ClearAll()
        Txtname.Text = ""
        Txtad1.Text = ""
        Txtad2.Text = ""
        Txtad3.Text = ""
    End Sub
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' Moving to Exit or Search skips the check, so those buttons still work with an empty
        ' code.
        If ActiveControl Is CmdExit Or ActiveControl Is BtnSrch Then Exit Sub
        If Len(Trim(TxtCode.Text)) = 0 Then
            ' An empty code keeps focus in the box.
            e.Cancel = True
            Exit Sub
        End If

        ' GetBrmas refills Brdata, and its BrExists flag picks between showing the record and a
        ' blank form.
        BrdataFn.GetBrmas(Trim(TxtCode.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then
            Editing = False
            ClearAll()
        Else
            Editing = True
            scatter()
        End If
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        If MsgBox("Code " & TxtCode.Text & " Branch " & Txtname.Text & " will be deleted", MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
            ' A True result means the delete was refused because transactions exist.
            If BrdataFn.DeleteBrmas(Trim(TxtCode.Text), DbService1) = True Then
                MsgBox("Transaction Exists ! Cannot Delete")
            End If
        End If

        ' The fields clear even when the user cancels.
        ClearAll()
        TxtCode.Focus()
    End Sub
    Private Sub BtnSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSrch.Click
        m_SrchBranch(TxtCode, "")
        TxtCode.Focus()
    End Sub

End Class
End Namespace
