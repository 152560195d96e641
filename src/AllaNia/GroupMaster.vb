' Windows Forms editor for group master records, driven by the code box: validating a typed code
' loads that record through GrdataFn.GetGrmas into the shared Grdata buffer and, if it exists,
' fills the controls via scatter. Save copies every control back into Grdata and passes it to
' AddGrmas. Lookups of the parent ("under") code reuse the same Grdata, so GrExists is saved and
' restored around them. Rights are loaded on Load and then applied per record during code
' validation.
Namespace allaNia
Public Class GroupMaster
    ''' <summary>
    ''' Set True when the typed code matched an existing record, False for a new one.
    ''' </summary>
    Private Editing As Boolean
    ''' <summary>
    ''' Single record buffer shared by lookup, scatter and save; each GetGrmas call refills it.
    ''' </summary>
    Dim Grdata As New ClassGrmas
    Dim GrdataFn As New ClassGrmasFn
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn

    Private Sub GroupMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub GroupMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' After copying the record to the controls, looks up the parent code to show its name; that
    ''' lookup refills Grdata with the parent's values, so only GrExists is put back afterwards.
    ''' </summary>
    Sub scatter()
        Txtname.Text = Trim(RnullS(Grdata.Grnm))
        TxtSeqno.Text = Trim(RnullS(Grdata.Grsn))
        TxtShortheading.Text = Trim(RnullS(Grdata.Grsf))
        TxtUnder.Text = Trim(RnullS(Grdata.Grund))
        ' The stored type is used directly as the combo index, so type 0 selects the first entry.
        CmbTyp.SelectedIndex = Val(rnull(Grdata.Grtyp))
        Dim editstatus As Boolean = Grdata.GrExists
        GrdataFn.GetGrmas(TxtUnder.Text, Grdata, DbService1)
        If Grdata.GrExists Then
            Lblunder.Text = Trim(RnullS(Grdata.Grnm))
        End If
        Grdata.GrExists = editstatus
    End Sub

    Private Sub GroupMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            'esc
            Dim Yes_No As Integer
            Yes_No = MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Yes_No = MsgBoxResult.Yes Then
                Me.Close()
            End If

        ElseIf e.KeyCode = Keys.Return Then
            ' Enter acts like Tab, except on buttons and grids, where it keeps its normal action.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub 'GroupMaster_KeyDown

    Private Sub GroupMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Semicolons are swallowed so they cannot be typed into any field.
        If e.KeyChar = ";" Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        ' User type 0 gets all four rights; any other type loads its rights for the "Group Master"
        ' screen.
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Group Master", "FILE", Userdata)
        End If
        If Not Userdata.delete Then
            CmdDelete.Enabled = False
        End If

        ' Save is disabled only when neither adding nor editing is allowed; code validation
        ' narrows this per record.
        If Not Userdata.Add And Not Userdata.Edit Then
            CmdSave.Enabled = False
        End If
    End Sub

    Private Sub Cmdexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmdexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering the code box wipes the other fields so values from the previous record do not carry
    ''' over.
    ''' </summary>
    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ClearAll()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtCode)
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Every field is re-read from the controls, which overwrites any parent values left in
        ' Grdata by scatter or the parent-code check. The sequence goes through Val, so "12a"
        ' saves as 12 and non-numeric text as 0.
        Grdata.Grcod = Trim(TxtCode.Text)
        Grdata.Grnm = Trim(Txtname.Text)
        Grdata.Grsn = Val(TxtSeqno.Text)
        Grdata.Grsf = Trim(TxtShortheading.Text)
        Grdata.Grund = Trim(TxtUnder.Text)
        Grdata.Grtyp = CmbTyp.SelectedIndex

        GrdataFn.AddGrmas(Grdata, DbService1)
        ClearAll()
        TxtCode.Focus()
    End Sub

    Public Sub ClearAll()
        Txtname.Text = ""
        TxtSeqno.Text = ""
        TxtShortheading.Text = ""
        TxtUnder.Text = ""
        Lblunder.Text = ""
        CmbTyp.SelectedIndex = 0
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        Dim YN As Integer = MsgBox(m_MsgDelete, MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2)
        ' 1 is the OK result of the OK/Cancel box. A True return from DeleteGrmas shows the
        ' cannot-delete message.
        If YN = 1 Then
            If GrdataFn.DeleteGrmas(Trim(TxtCode.Text), DbService1) Then
                MsgBox(m_MsgCannotDelete, MsgBoxStyle.OkOnly)
            End If
        End If
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' Validation is skipped when focus moves to Exit or the search button, so the user can
        ' leave or search with an empty or unknown code.
        If ActiveControl Is Cmdexit Or ActiveControl Is Button1 Then Exit Sub

        If Len(Trim(TxtCode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        GrdataFn.GetGrmas(Trim(TxtCode.Text), Grdata, DbService1)
        If Grdata.GrExists = False Then
            ' A new code needs the Add right; otherwise focus stays in the code box.
            If Not Userdata.Add Then e.Cancel = True : Exit Sub
            CmdSave.Enabled = True
            Editing = False
            Grdata.Greditdata = 0
        Else
            Editing = True
            Grdata.Greditdata = 1
            ' An existing record can be saved only with the Edit right.
            If Not Userdata.Edit Then CmdSave.Enabled = False
            scatter()
        End If
    End Sub

    Private Sub TxtUnder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUnder.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtUnder)
        End If
    End Sub

    ''' <summary>
    ''' GrExists is kept because the parent lookup below replaces the record held in Grdata.
    ''' </summary>
    Private Sub TxtUnder_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtUnder.Validating
        Dim editstatus As Boolean = Grdata.GrExists
        If Len(Trim(TxtUnder.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        ElseIf TxtUnder.Text = TxtCode.Text Then
            Lblunder.Text = Txtname.Text
            Exit Sub
        End If

        GrdataFn.GetGrmas(Trim(TxtUnder.Text), Grdata, DbService1)
        If Grdata.GrExists = False Then
            Grdata.GrExists = editstatus
            ' An unknown parent code keeps focus in the parent box.
            e.Cancel = True
        Else
            Lblunder.Text = Grdata.Grnm
            Grdata.GrExists = editstatus
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        M_SrchGroup(TxtCode)
    End Sub

End Class
End Namespace
