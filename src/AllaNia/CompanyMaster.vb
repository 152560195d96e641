Namespace allaNia
''' <summary>
''' Company (brand) master: the companies that products name in PM_CC (ClassCompany,
''' ClassCompanyFn).
''' </summary>
Public Class CompanyMaster
    ''' <summary>
    ''' Set by TxtCode_Validating, and CmdSave_Click sends it to Insertdata as CCM_EDIT. It is True
    ''' when the typed code already exists and False for a new code.
    ''' </summary>
    Private Editing As Boolean
    ''' <summary>
    ''' One record object is shared by validating, scatter and save. GetComMas fills it, and
    ''' CmdSave_Click overwrites its code and name before writing it back.
    ''' </summary>
    Dim Comdata As New ClassCompany
    Dim ComdataFn As New ClassCompanyFn
    Dim Userdata As New ClassUserMas
    Dim Userdatafn As New ClassUserMasFn

    Private Sub CompanyMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub CompanyMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disabling validation lets the form close even while TxtCode_Validating would cancel, for
        ' example when the code box is blank.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub CompanyMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter acts as Tab except on buttons and grids, so Enter can still press a button or
            ' work inside the grid.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub CompanyMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced, so it does not reach the text.
        If e.KeyChar = ";" Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub CompanyMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' User type 0 gets every right. Any other user has rights loaded for "Company Master"
        ' under "INVMST".
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            Userdatafn.LoadPrivileges(m_LogedinUser, "Company Master", "INVMST", Userdata)
        End If
        If Not Userdata.delete Then
            CmdDelete.Enabled = False
        End If
        ' Save is disabled here only when both Add and Edit are denied. TxtCode_Validating then
        ' turns it on or off for each code.
        If Not Userdata.Add And Not Userdata.Edit Then
            CmdSave.Enabled = False
        End If
    End Sub

    Sub scatter()
        ' Copies the loaded name into the box, trimmed, with null read as text.
        Txtname.Text = Trim(RnullS(Comdata.CCM_NM))
    End Sub

    Public Sub ClearAll()
        Txtname.Text = ""
    End Sub

    Private Sub Cmdexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmdexit.Click
        Me.Close()
    End Sub

    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ' Entering the code box blanks the name, so a previous record's name is not left beside a
        ' new code.
        ClearAll()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchCommas(TxtCode)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        m_SrchCommas(TxtCode)
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' Exit and the search button skip validation, so the user can leave or search while the
        ' code is blank or invalid.
        If ActiveControl Is Cmdexit Or ActiveControl Is Button1 Then Exit Sub
        If Len(Trim(TxtCode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ComdataFn.GetComMas(Trim(TxtCode.Text), Comdata)
        ' A new code needs the Add right or focus stays in the box. An existing code still shows
        ' its name, but Save is disabled without the Edit right.
        If Comdata.CCM_EXIST = False Then
            If Not Userdata.Add Then e.Cancel = True : Exit Sub
            CmdSave.Enabled = True
            Editing = False
        Else
            Editing = True
            If Not Userdata.Edit Then CmdSave.Enabled = False
            scatter()
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Len(Trim(Txtname.Text)) = 0 Then MsgBox("Name Cannot be blank") : Txtname.Focus() : Exit Sub
        Comdata.CCM_COD = Trim(TxtCode.Text)
        Comdata.CCM_NM = Trim(Txtname.Text)
        ' For example, a loaded existing code gives 1 and a new code gives 0.
        Comdata.CCM_EDIT = IIf(Editing, 1, 0)
        ComdataFn.Insertdata(Comdata)
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        ' DefaultButton2 makes Cancel the default answer.
        If MsgBox(m_MsgDelete, MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
            ' True: products name this company, and it was kept.
            If ComdataFn.DeleteData(Trim(TxtCode.Text)) Then
                MsgBox(m_MsgCannotDelete, MsgBoxStyle.OkOnly)
            End If
        End If
        ' The form is reset whether or not the delete was confirmed.
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub
End Class
End Namespace
