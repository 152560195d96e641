Imports System.IO
Imports System.Xml.Serialization

Namespace allaNia
''' <summary>
''' Location master (Inventory > Delivery and Rentals > Location Master): the locations that goods
''' are issued to and rented at (m_srchLocation), read through ClassLocationFn and saved as
''' ClassLocation by fbAddLOCATION.
''' </summary>
Public Class Location
    ''' <summary>
    ''' Locdata is one object shared by validation and save. TxtCode_Validating fills it and sets
    ''' locEDIT, and CmdSave_Click then overwrites only the code and name before serializing it.
    ''' Anything else the lookup left in it is sent along with the save.
    ''' </summary>
    Dim Locdata As New ClassLocation
    Dim LocdataFn As New ClassLocationFn

    Private Sub Location_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' With AutoValidate off, closing no longer fires a Validating check, so the blank-code rule in
    ''' TxtCode_Validating cannot hold the form open.
    ''' </summary>
    Private Sub Location_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Escape closes only after a Yes. Enter acts as Tab, except on buttons, where Enter keeps its
    ''' own meaning.
    ''' </summary>
    Private Sub Location_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
    ''' A ';' that reaches the form's KeyPress is replaced before it is inserted, so it never enters
    ''' a box.
    ''' </summary>
    Private Sub Location_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub Location_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
    End Sub

    ''' <summary>
    ''' TxtCode_GotFocus calls this, so entering the code box blanks the name. Any name then shown
    ''' belongs to the code most recently validated.
    ''' </summary>
    Public Sub ClearAll()
        Txtname.Text = ""
    End Sub

    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ClearAll()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchLocation(TxtCode)
        End If
    End Sub

    Private Sub BtnSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSrch.Click
        m_srchLocation(TxtCode)
    End Sub

    ''' <summary>
    ''' Moving to Close or Search skips the check so those buttons still respond. A blank code keeps
    ''' focus. A known code loads its name with locEDIT 1, and an unknown one gets locEDIT 0 with
    ''' the name left blank.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If ActiveControl Is CmdClose Or ActiveControl Is BtnSrch Then Exit Sub
        If Len(Trim(TxtCode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        LocdataFn.GetLOCATION(Trim(TxtCode.Text), Locdata)
        If Locdata.Locexist Then
            Locdata.locEDIT = 1
            Txtname.Text = Locdata.Locnm
        Else
            Locdata.locEDIT = 0
        End If
    End Sub

    ''' <summary>
    ''' The form is cleared whether or not the service returns a blank reply, so a failed add also
    ''' discards what was typed.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Len(Trim(TxtCode.Text)) = 0 Or Len(Trim(Txtname.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        Locdata.Loccod = Trim(TxtCode.Text)
        Locdata.Locnm = Trim(Txtname.Text)
        ' XmlSerializer turns the ClassLocation object into XML text, and that string is what the
        ' service receives.
        Dim x As New XmlSerializer(GetType(ClassLocation))
        Dim strm As New StringWriter
        x.Serialize(strm, Locdata)
        strm.Close()
        DbService1.Url = m_URL
        If DbService1.fbAddLOCATION(strm.ToString(), m_Constring, "SERVICE_USER", "SERVICE_PASSWORD") = "" Then
            MessageBox.Show("not added")
        End If
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
