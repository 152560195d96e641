Imports System.IO
Imports System.Xml.Serialization

Namespace allaNia
''' <summary>
''' Supplier master (Inventory > Master Files > Supplier Master): the supplier side of the account
''' master. A supplier is an account under the settings' sundry creditors group; fbAddSupmas saves
''' it and answers its code, a new one when the code box was left blank.
''' </summary>
Public Class Supmas
    ''' <summary>
    ''' True only when the code box holds an existing account whose AcUntyp is "SC". It decides
    ''' whether Actyp is set on save.
    ''' </summary>
    Dim Editing As Boolean
    ''' <summary>
    ''' Replaced with a new object at each code validation. When a supplier is edited, the fields
    ''' filled by GetAcmas that the screen does not show are carried into the saved XML unchanged.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Groupdata As New ClassGrmas
    Dim GroupdataFn As New ClassGrmasFn

    Private Sub Supmas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Supmas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Validation is turned off before closing, so a refused code box cannot hold the form
        ' open.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub Supmas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub Supmas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub Supmas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        ' Delete stays disabled until an existing supplier has been loaded.
        CmdDelete.Enabled = False
    End Sub

    Private Sub Txtcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtcode.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' The filter limits the account search to suppliers, that is, AcUntyp "SC".
            m_SrchAcmas(Txtcode, "ac_untyp='SC'")
        End If
    End Sub

    Private Sub BtnSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSrch.Click
        m_SrchAcmas(Txtcode, "ac_untyp='SC'")
    End Sub

    Private Sub Txtcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtcode.GotFocus
        ' Entering the code box clears the detail boxes, but not the code, so details from the
        ' last supplier are not saved under another code.
        ClearAll()
    End Sub

    ''' <summary>A blank code starts a new supplier; a code of another kind of account is refused.</summary>
    Private Sub Txtcode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtcode.Validating
        ' Moving to Close or to the search button skips validation.
        If ActiveControl Is CmdClose Or ActiveControl Is BtnSrch Then Exit Sub
        ' The state is reset before the lookup, so a blank or unknown code starts a new supplier
        ' with a fresh Acdata, Editing set to False and Delete disabled.
        Acdata = New ClassAcmas
        Editing = False
        CmdDelete.Enabled = False
        If Len(Trim(Txtcode.Text)) = 0 Then Exit Sub
        AcdataFn.GetAcmas(Trim(Txtcode.Text), Acdata, DbService1)
        If Acdata.AcExists Then
            ' The code of an existing account of another kind keeps the focus in the box, with no
            ' message.
            If Acdata.AcUntyp <> "SC" Then
                e.Cancel = True
                Exit Sub
            End If
            Editing = True
            CmdDelete.Enabled = True
            scatter()
        End If
    End Sub

    Sub scatter()
        TxtName.Text = Trim(RnullS(Acdata.Acnm))
        TxtPlace.Text = Trim(RnullS(Acdata.Acpl))
        TxtAddress1.Text = Trim(RnullS(Acdata.Adad1))
        TxtAddress2.Text = Trim(RnullS(Acdata.Adad2))
        TxtAddress3.Text = Trim(RnullS(Acdata.Adad3))
        TxtPhone.Text = Trim(RnullS(Acdata.AdPh))
        TxtMail.Text = Trim(RnullS(Acdata.Admail))
        TxtStno.Text = Trim(RnullS(Acdata.Adstno))
        TxtBank.Text = Trim(RnullS(Acdata.AdBank))
        ' The credit limit and credit period are shown as numbers, so an empty value shows as 0.
        TxtCrlimit.Text = Val(rnull(Acdata.Adcrllimit))
        TxtCrp.Text = Val(rnull(Acdata.Adcrp))
    End Sub

    Sub ClearAll()
        TxtName.Text = ""
        TxtPlace.Text = ""
        TxtAddress1.Text = ""
        TxtAddress2.Text = ""
        TxtAddress3.Text = ""
        TxtPhone.Text = ""
        TxtMail.Text = ""
        TxtStno.Text = ""
        TxtBank.Text = ""
        TxtCrlimit.Text = ""
        TxtCrp.Text = ""
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' A name is needed. Without one, nothing is sent.
        If Len(Trim(TxtName.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        ' The supplier's group comes from the settings, and it must exist. Its code and id are
        ' written into the account.
        GroupdataFn.GetGrmas(m_Sysc.SundryCreditorsGroup, Groupdata, DbService1)
        If Not Groupdata.GrExists Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        Acdata.Accod = Trim(Txtcode.Text)
        Acdata.Acnm = Trim(TxtName.Text)
        Acdata.Acpl = Trim(TxtPlace.Text)
        ' Actyp is set to 1 only for a new supplier; an edit keeps the type that was loaded.
        If Not Editing Then Acdata.Actyp = 1
        Acdata.AcGc = Groupdata.Grcod
        Acdata.Acgrid = Groupdata.Grid
        Acdata.AcUntyp = "SC"
        Acdata.Adad1 = Trim(TxtAddress1.Text)
        Acdata.Adad2 = Trim(TxtAddress2.Text)
        Acdata.Adad3 = Trim(TxtAddress3.Text)
        Acdata.AdPh = Trim(TxtPhone.Text)
        Acdata.Admail = Trim(TxtMail.Text)
        Acdata.Adstno = Trim(TxtStno.Text)
        Acdata.AdBank = Trim(TxtBank.Text)
        Acdata.Adcrllimit = Val(TxtCrlimit.Text)
        Acdata.Adcrp = Val(TxtCrp.Text)
        ' AcMainGc is set to "" first, and then the first Isparent check that answers True sets
        ' it, tried in the order capital, current assets, current liabilities.
        Acdata.AcMainGc = ""
        If AcdataFn.Isparent(Acdata.AcGc, m_Sysc.CapitalGroup, DbService1) Then
            Acdata.AcMainGc = "CAP"
        ElseIf AcdataFn.Isparent(Acdata.AcGc, m_Sysc.CuraAssetGroup, DbService1) Then
            Acdata.AcMainGc = "CUA"
        ElseIf AcdataFn.Isparent(Acdata.AcGc, m_Sysc.CurLiabGroup, DbService1) Then
            Acdata.AcMainGc = "CUL"
        End If

        ' The whole ClassAcmas is serialised to XML and sent to fbAddSupmas as a string.
        Dim x As New XmlSerializer(GetType(ClassAcmas))
        Dim strm As New StringWriter
        x.Serialize(strm, Acdata)
        strm.Close()
        DbService1.Url = m_URL
        Dim Code As String = DbService1.fbAddSupmas(m_Constring, strm.ToString())
        ' An empty answer means the supplier was not saved, and the screen keeps what was typed.
        If Code = "" Then
            MessageBox.Show("not added")
            Exit Sub
        End If
        ' The code is shown only when the box was blank, since then it is the new code that
        ' fbAddSupmas assigned.
        If Trim(Txtcode.Text) = "" Then MsgBox("Code " & Code)
        Txtcode.Text = ""
        ClearAll()
        Txtcode.Focus()
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        If MsgBox(m_MsgDelete, MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
            If AcdataFn.DeleteAcmas(Trim(Txtcode.Text), DbService1) Then MsgBox(m_MsgCannotDelete)
        End If
        ' The screen is cleared whether or not the delete was confirmed.
        Txtcode.Text = ""
        ClearAll()
        Txtcode.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
