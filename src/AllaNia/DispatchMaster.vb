Namespace allaNia
''' <summary>
''' Delivery master (Inventory > Delivery and Rentals > Delivery Master): the delivery men that
''' Delivery Entry (DispatchUpdater) assigns, kept as ClassDelmas through ClassDelmasFn
''' (fvGetDelmas, fbAddDELMAS, fiDeleteDelMas).
''' </summary>
Public Class DispatchMaster
    ''' <summary>
    ''' Dmdata holds the record last looked up in TxtCode_Validating. CmdSave fills and saves this
    ''' same object, so the CEDIT flag set on lookup reaches Insertdata unchanged.
    ''' </summary>
    Dim Dmdata As New ClassDelmas
    Dim DmdataFn As New ClassDelmasFn

    Private Sub DispatchMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub DispatchMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Turning validation off lets the form close even while TxtCode would refuse a blank code.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub DispatchMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter moves on like Tab, but not on a button, where Enter is left to press the
            ' button.
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub DispatchMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is swapped for an empty character, so it never reaches a code, name or
        ' mobile number.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub DispatchMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
    End Sub

    Public Sub ClearAll()
        Txtname.Text = ""
        TxtMobile.Text = ""
    End Sub

    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ' Entering the code box wipes the previous record's name and mobile, so a new code never
        ' shows stale details.
        ClearAll()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchDelMas(TxtCode)
        End If
    End Sub

    Private Sub BtnSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSrch.Click
        m_srchDelMas(TxtCode)
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' Close and Search are let through, so a blank code does not trap the user in the box.
        If ActiveControl Is CmdClose Or ActiveControl Is BtnSrch Then Exit Sub
        If Len(Trim(TxtCode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        DmdataFn.GetDelMas(Trim(TxtCode.Text), Dmdata)
        ' CEDIT records the lookup's outcome. It is 1 when the code exists and its name and mobile
        ' are shown for editing, and 0 for a new code.
        If Dmdata.DMEXIST Then
            Dmdata.CEDIT = 1
            Txtname.Text = Trim(Dmdata.DMNM)
            TxtMobile.Text = Trim(Dmdata.DMMOB)
        Else
            Dmdata.CEDIT = 0
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' A code and a name are both required. The mobile may be blank.
        If Len(Trim(TxtCode.Text)) = 0 Or Len(Trim(Txtname.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        Dmdata.DMCOD = Trim(TxtCode.Text)
        Dmdata.DMNM = Trim(Txtname.Text)
        Dmdata.DMMOB = Trim(TxtMobile.Text)
        DmdataFn.Insertdata(Dmdata)
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        If MsgBox(m_MsgDelete, MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
            ' A True answer from DeleteData means the delivery man could not be deleted, and the
            ' refusal message is shown.
            If DmdataFn.DeleteData(Trim(TxtCode.Text)) Then MsgBox(m_MsgCannotDelete, MsgBoxStyle.OkOnly)
        End If
        ' The boxes are cleared whether the delete was confirmed or cancelled.
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
