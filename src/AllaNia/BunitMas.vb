Imports System.IO
Imports System.Xml.Serialization

Namespace allaNia
''' <summary>
''' Business unit master (File > Business Unit): the units that branches belong to (Brmas asks for
''' one), read through ClassBranchFn.GetBunit and saved as ClassBranch's Bu* fields by fbAddBUnit.
''' </summary>
Public Class BunitMas
    ''' <summary>
    ''' Budata receives the unit loaded by GetBunit, is overwritten from the text boxes before a
    ''' save, and is then serialized as a whole.
    ''' </summary>
    Dim Budata As New ClassBranch
    Dim BudataFn As New ClassBranchFn

    Private Sub BunitMas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Turning off AutoValidate lets the form close even when TxtCode holds a code that would
    ''' cancel validation, such as an empty code.
    ''' </summary>
    Private Sub BunitMas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub BunitMas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' A typed semicolon is replaced so it is not entered as typed.
    ''' </summary>
    Private Sub BunitMas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub BunitMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
    End Sub

    Public Sub ClearAll()
        Txtname.Text = ""
        TxtAddress1.Text = ""
        TxtAddress2.Text = ""
        TxtAddress3.Text = ""
    End Sub

    ''' <summary>
    ''' Entering the code box clears the other fields, so details of the previous unit do not stay
    ''' while a new code is typed.
    ''' </summary>
    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ClearAll()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBUNIT(TxtCode, "")
        End If
    End Sub

    Private Sub BtnSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSrch.Click
        m_SrchBUNIT(TxtCode, "")
    End Sub

    ''' <summary>
    ''' Validation is skipped when focus moves to Close or Search so the user can always leave. Val
    ''' gives 0 for an empty or non-numeric code such as "abc", which cancels, while "12ab" gives
    ''' 12. If no unit is found, the fields stay empty and a new unit can be entered under that
    ''' code.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If ActiveControl Is CmdClose Or ActiveControl Is BtnSrch Then Exit Sub
        If Val(TxtCode.Text) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        BudataFn.GetBunit(Val(TxtCode.Text), Budata)
        If Budata.BuExits Then
            Txtname.Text = Budata.Bunm
            TxtAddress1.Text = Trim(RnullS(Budata.Buad1))
            TxtAddress2.Text = Trim(RnullS(Budata.Buad2))
            TxtAddress3.Text = Trim(RnullS(Budata.Buad3))
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' A save needs a non-zero code and a non-blank name; otherwise nothing is sent.
        If Val(TxtCode.Text) = 0 Or Len(Trim(Txtname.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        Budata.Bucode = Val(TxtCode.Text)
        Budata.Bunm = Trim(Txtname.Text)
        Budata.Buad1 = Trim(TxtAddress1.Text)
        Budata.Buad2 = Trim(TxtAddress2.Text)
        Budata.Buad3 = Trim(TxtAddress3.Text)
        ' The whole ClassBranch is serialized to an XML string and passed to fbAddBUnit, which
        ' reports success as a Boolean.
        Dim x As New XmlSerializer(GetType(ClassBranch))
        Dim strm As New StringWriter
        x.Serialize(strm, Budata)
        ' A StringWriter still returns its text from ToString after it is closed, so closing first
        ' does not lose the XML.
        strm.Close()
        DbService1.Url = m_URL
        If Not DbService1.fbAddBUnit(strm.ToString(), m_Constring) Then
            MessageBox.Show("not added")
        End If
        ' The form is reset after every save attempt, whether it succeeded or not.
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
