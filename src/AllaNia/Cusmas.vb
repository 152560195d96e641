Namespace allaNia
''' <summary>
''' Customer master (Inventory > Master Files > Customer Master): enters a new customer, the
''' customer side of the account master. fbAddCusmas makes the account under the settings' sundry
''' debtors group with a new code, and its address, registration number, salesman and phone.
''' </summary>
Public Class Cusmas
    ''' <summary>
    ''' Repdata holds the salesman from the last TxtRc check; only CRM_EXIST and CRM_NM are read
    ''' from it.
    ''' </summary>
    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn

    Private Sub Cusmas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Cusmas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        ' Overrides the cancel that a failed TxtRc validation would set, so the form can still
        ' close.
        e.Cancel = False
    End Sub

    Private Sub Cusmas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub Cusmas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub Cusmas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        ' Fields are cleared only on load and after a successful save, not when a field gets
        ' focus.
        ClearAll()
    End Sub

    Public Sub ClearAll()
        TxtName.Text = ""
        TxtAddress1.Text = ""
        TxtAddress2.Text = ""
        TxtAddress3.Text = ""
        TxtPlace.Text = ""
        TxtStno.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        TxtPhone.Text = ""
    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' The label is emptied first, so an old salesman name never stays beside a changed code.
        LblRc.Text = ""
        ' A blank salesman code is allowed and passes without a lookup.
        If Trim(TxtRc.Text) = "" Then Exit Sub
        Repdatafn.GetRepMas(Trim(TxtRc.Text), Repdata)
        ' An unknown salesman code keeps focus in TxtRc and leaves the label empty.
        If Not Repdata.CRM_EXIST Then
            e.Cancel = True
            Exit Sub
        End If
        LblRc.Text = Repdata.CRM_NM
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The name is the only required field.
        If Len(Trim(TxtName.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            TxtName.Focus()
            Exit Sub
        End If
        DbService1.Url = m_URL
        If Not DbService1.fbAddCusmas(m_Constring, Trim(TxtName.Text), Trim(TxtAddress1.Text), Trim(TxtAddress2.Text), Trim(TxtAddress3.Text),
                                      Trim(TxtPlace.Text), Trim(TxtStno.Text), Trim(TxtRc.Text), Trim(TxtPhone.Text)) Then
            MessageBox.Show("not added")
            ' On failure the entries are kept so the save can be tried again.
            Exit Sub
        End If
        ClearAll()
        TxtName.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
