Imports System.IO
Imports System.Xml.Serialization

Namespace allaNia
''' <summary>
''' Narration master (File > Narration Master): the standard narrations that vouchers pick with F3
''' (m_SrchNARM), kept as ClassNMmas through fvGetNarmas, fbAdd_NARM and fiDel_NARM.
''' </summary>
Public Class NarrationMaster
    ''' <summary>
    ''' Set to True when the typed code already exists and to False when it is new; set only in
    ''' TxtCode_Validating.
    ''' </summary>
    Private Editing As Boolean
    ''' <summary>
    ''' Holds the record last looked up in TxtCode_Validating, including NMExists and NMeditdata,
    ''' which CmdSave_Click serializes along with the typed code and narration.
    ''' </summary>
    Dim NMdata As New ClassNMmas
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn

    Private Sub NarrationMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub NarrationMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disabling validation stops TxtCode_Validating, which cancels on an empty code, from
        ' blocking the close.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub NarrationMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' On a button, Enter is left to click it; elsewhere it moves focus like Tab.
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub NarrationMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Blocks the semicolon from being typed into the form's fields.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub NarrationMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        ' A user type of 0 gets every right; other users get the rights stored for this form under
        ' "FILE".
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Narration Master", "FILE", Userdata)
        End If
        If Not Userdata.delete Then CmdDelete.Enabled = False
        ' Save stays enabled if the user may either add or edit; TxtCode_Validating narrows it per
        ' record.
        If Not Userdata.Add And Not Userdata.Edit Then CmdSave.Enabled = False
    End Sub

    Public Sub ClearAll()
        TxtNarration.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the previous record's narration whenever the code box is re-entered.
    ''' </summary>
    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ClearAll()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchNARM(TxtCode)
        End If
    End Sub

    Private Sub BtnSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSrch.Click
        m_SrchNARM(TxtCode)
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' Leaving for Close or Search skips validation, so the user can exit or pick a code from
        ' the list.
        If ActiveControl Is CmdClose Or ActiveControl Is BtnSrch Then Exit Sub
        If Len(Trim(TxtCode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        Dim ds As New DataSet
        Try
            DbService1.Url = m_URL
            ds = DbService1.fvGetNarmas(m_Constring, Trim(TxtCode.Text))
            ' If the lookup throws, NMExists keeps its value from the previous lookup.
            NMdata.NMExists = ds.Tables(0).Rows.Count > 0
            If NMdata.NMExists Then
                NMdata.NMcod = Trim(RnullS(ds.Tables(0).Rows(0)("nm_cod")))
                NMdata.NMnm = Trim(RnullS(ds.Tables(0).Rows(0)("nm_nm")))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
        If Not NMdata.NMExists Then
            ' A new code without the Add right keeps focus in the code box.
            If Not Userdata.Add Then e.Cancel = True : Exit Sub
            CmdSave.Enabled = True
            Editing = False
            ' NMeditdata 0 marks a new record and 1 an existing one; the value is sent to
            ' fbAdd_NARM inside the serialized XML.
            NMdata.NMeditdata = 0
        Else
            Editing = True
            NMdata.NMeditdata = 1
            If Not Userdata.Edit Then CmdSave.Enabled = False
            TxtNarration.Text = NMdata.NMnm
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Both the code and the narration must be non-blank, for example a code made only of
        ' spaces is refused.
        If Len(Trim(TxtCode.Text)) = 0 Or Len(Trim(TxtNarration.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        NMdata.NMcod = Trim(TxtCode.Text)
        NMdata.NMnm = Trim(TxtNarration.Text)
        ' The whole record is passed to the service as one XML string rather than as separate
        ' fields.
        Dim x As New XmlSerializer(GetType(ClassNMmas))
        Dim strm As New StringWriter
        x.Serialize(strm, NMdata)
        strm.Close()
        DbService1.Url = m_URL
        If Not DbService1.fbAdd_NARM(strm.ToString(), m_Constring) Then
            MessageBox.Show("not added")
        End If
        ' The form is cleared and returns to the code box even when the save reports failure.
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        ' DefaultButton2 makes Cancel the default button, so pressing Enter does not delete.
        If MsgBox(m_MsgDelete, MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
            DbService1.Url = m_URL
            ' A return value of 0 means no row was removed for this code.
            If DbService1.fiDel_NARM(m_Constring, Trim(TxtCode.Text)) = 0 Then MsgBox(m_MsgNotFound, MsgBoxStyle.OkOnly)
        End If
        ' Clearing runs even when the user cancels the delete.
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
