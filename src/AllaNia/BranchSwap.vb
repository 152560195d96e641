Namespace allaNia
Public Class BranchSwap
    Dim Srv As New DBService.DBService
    Dim Brdata As New ClassBranch
    Dim Brdatafn As New ClassBranchFn

    Dim Userdata As New ClassUser
    Dim UserdataFn As New ClassUserFn

    Private Sub BranchSwap_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub BranchSwap_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Snapshot the open forms first, because closing a form while enumerating
        ' Application.OpenForms would change the collection mid-loop; the array has one spare
        ' slot.
        Dim ArrForm(Application.OpenForms.Count) As Form
        Dim f As Form

        Dim i As Integer = 0
        For Each f In Application.OpenForms
            ArrForm(i) = f
            i = i + 1
        Next

        ' Closes every form except this one and the one named Mainform, and the empty Catch
        ' ignores any form that fails to close.
        For i = 0 To Application.OpenForms.Count - 1
            Try
                If ArrForm(i) Is Me = False And ArrForm(i).Name <> "Mainform" Then ArrForm(i).Close()
            Catch ex As Exception

            End Try

        Next
        TxtBranch.Text = m_DefaultBranch
    End Sub

    Private Sub TxtBranch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(TxtBranch, "")
        End If
    End Sub

    ''' <summary>
    ''' Unknown codes and, for a user bound to m_UserBranch, any other code cancel validation, which
    ''' keeps focus in the box and leaves LblBranch unchanged.
    ''' </summary>
    Private Sub TxtBranch_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtBranch.Validating
        Dim dsLK As New DataSet
        Brdatafn.GetBrmas(TxtBranch.Text, Brdata)

        Dim Pesan As String
        Pesan = ""
        If Brdata.Cbrexist = False Then
            e.Cancel = True
        Else
            If Trim(m_UserBranch) <> "" Then
                If Trim(TxtBranch.Text) <> Trim(m_UserBranch) Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            LblBranch.Text = Brdata.Cbrname
        End If

    End Sub

    ''' <summary>
    ''' Brid comes from the last GetBrmas lookup made during validation, so it matches the typed
    ''' code only once that validation has passed.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click

        m_BranchCode = Trim(TxtBranch.Text)
        m_DefaultBranch = Trim(TxtBranch.Text)
        m_Branchid = Brdata.Brid
        Me.Close()

    End Sub
End Class
End Namespace
