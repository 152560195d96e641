Imports System.IO
Imports System.Xml.Serialization

Namespace allaNia
''' <summary>
''' Salesman master (File > Salesman Master, Inventory > Master Files > Sales Man Master): code,
''' name, short name and the password that transfer billing asks for. Saves through fbAddSalesMan
''' and deletes through fiDeleteSalesManMas, which answers 1 when an account still names the salesman.
''' </summary>
Public Class SalesManMaster
    ''' <summary>
    ''' Set True when the typed code already exists and False for a new code; CEDIT is set alongside
    ''' it and travels with the saved record.
    ''' </summary>
    Private Editing As Boolean
    Dim Repdata As New ClassSalesMan
    Dim RepdataFn As New ClassSalesManFn
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn

    Private Sub SalesManMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub SalesManMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Turning off AutoValidate lets the form close even while the code box holds a blank code,
        ' which its Validating handler would otherwise refuse; clearing e.Cancel undoes any cancel
        ' set before.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub SalesManMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter on a button is left to the button; elsewhere it moves to the next field like
            ' Tab.
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub SalesManMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A semicolon keystroke reaching this handler is replaced, so it is not entered as typed.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub SalesManMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        ' User type 0 gets all four rights; any other user loads the rights for "Salesman Master"
        ' under "FILE".
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Salesman Master", "FILE", Userdata)
        End If
        ' Save is disabled here only when the user has neither Add nor Edit; TxtCode_Validating
        ' later narrows it per code.
        If Not Userdata.delete Then CmdDelete.Enabled = False
        If Not Userdata.Add And Not Userdata.Edit Then CmdSave.Enabled = False
    End Sub

    Sub scatter()
        ' Each stored field is trimmed before it is shown.
        Txtname.Text = Trim(RnullS(Repdata.CRM_NM))
        TxtShort.Text = Trim(RnullS(Repdata.CRM_SF))
        TxtPassword.Text = Trim(RnullS(Repdata.CRM_PASSWORD))
    End Sub

    Public Sub ClearAll()
        Txtname.Text = ""
        TxtShort.Text = ""
        TxtPassword.Text = ""
    End Sub

    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ' Entering the code box blanks the other fields, so one salesman's details never stay on
        ' screen while another code is typed.
        ClearAll()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtCode)
        End If
    End Sub

    Private Sub BtnSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSrch.Click
        m_srchRepMas(TxtCode)
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' Leaving the box for Close or Search skips all checks, so those buttons work even with a
        ' blank or unknown code.
        If ActiveControl Is CmdClose Or ActiveControl Is BtnSrch Then Exit Sub
        If Len(Trim(TxtCode.Text)) = 0 Then
            ' A blank code keeps focus in the box.
            e.Cancel = True
            Exit Sub
        End If
        RepdataFn.GetRepMas(Trim(TxtCode.Text), Repdata)
        If Not Repdata.CRM_EXIST Then
            ' A new code is refused outright without Add rights; with them, Save is re-enabled and
            ' CEDIT = 0 marks the record as new.
            If Not Userdata.Add Then e.Cancel = True : Exit Sub
            CmdSave.Enabled = True
            Editing = False
            Repdata.CEDIT = 0
        Else
            Editing = True
            ' For an existing code, CEDIT = 1 marks it as an edit, Save is disabled without Edit
            ' rights, and the stored values are loaded into the boxes.
            Repdata.CEDIT = 1
            If Not Userdata.Edit Then CmdSave.Enabled = False
            scatter()
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Code and name are required; the short name and password may be saved blank.
        If Len(Trim(TxtCode.Text)) = 0 Or Len(Trim(Txtname.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        Repdata.CRM_COD = Trim(TxtCode.Text)
        Repdata.CRM_NM = Trim(Txtname.Text)
        Repdata.CRM_SF = Trim(TxtShort.Text)
        Repdata.CRM_PASSWORD = Trim(TxtPassword.Text)
        ' The whole record, including the CEDIT flag set during validation, is sent to the service
        ' as XML text.
        Dim x As New XmlSerializer(GetType(ClassSalesMan))
        Dim strm As New StringWriter
        x.Serialize(strm, Repdata)
        strm.Close()
        DbService1.Url = m_URL
        ' A False reply only shows "not added"; the form is cleared either way.
        If Not DbService1.fbAddSalesMan(strm.ToString(), m_Constring, "SERVICE_USER", "SERVICE_PASSWORD") Then
            MessageBox.Show("not added")
        End If
        ' Clearing the code and refocusing it also runs ClearAll again through TxtCode_GotFocus.
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        If MsgBox(m_MsgDelete, MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
            DbService1.Url = m_URL
            ' A reply of 1 shows the cannot-delete message; any other value passes silently.
            If DbService1.fiDeleteSalesManMas(m_Constring, Trim(TxtCode.Text), "SERVICE_USER", "SERVICE_PASSWORD") = 1 Then
                MsgBox(m_MsgCannotDelete, MsgBoxStyle.OkOnly)
            End If
        End If
        ' The fields are cleared even when the delete is cancelled, but TxtCode keeps its text.
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
