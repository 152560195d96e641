Namespace allaNia
''' <summary>
''' Loyalty > Loyalty Master: a loyalty member (card) with its contact details and loyalty type
''' (ClassFreeSchemeFn.GetLoyaltyMas, InsertLOYALTYMAS).
''' </summary>
Public Class LoyaltyMas
    ''' <summary>
    ''' Freedata holds the one member record that the lookup, scatter and save share. GetLoyaltyMas
    ''' fills it and sets LmExist, and CmdSave_Click writes the form into the same object, so
    ''' LmExist from the last lookup decides whether a save stamps the creation date and user.
    ''' </summary>
    Dim Freedata As New ClassFreeScheme
    Dim FreedataFn As New ClassFreeSchemeFn
    ''' <summary>
    ''' Typedata is separate from Freedata, so checking a type number in TxtLtyp_Validating leaves
    ''' the member record untouched.
    ''' </summary>
    Dim Typedata As New ClassFreeScheme
    Dim Brdata As New ClassBrmas
    Dim Brdatafn As New ClassBrmasFn
    ''' <summary>
    ''' Userdata carries the Add and Edit rights. User type 0 gets both; any other user loads them
    ''' for "Loyalty Master" under "LOYAL".
    ''' </summary>
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn

    Private Sub LoyaltyMas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub LoyaltyMas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With validation off, the form can close even while a box such as the code box is
        ' cancelling its own Validating.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub LoyaltyMas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Return acts as Tab everywhere but on a button, so Enter on Save or Exit still clicks
            ' it.
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub LoyaltyMas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A semicolon keystroke that reaches this handler is replaced by an empty character.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub LoyaltyMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The service URL must be set before any branch lookup, because GetBrmas is handed
        ' DbService1.
        DbService1.Url = m_URL
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Loyalty Master", "LOYAL", Userdata)
        End If
        ' Save is disabled here only when the user has neither right. With one right,
        ' TxtCode_Validating decides per code.
        If Not Userdata.Add And Not Userdata.Edit Then
            CmdSave.Enabled = False
        End If
        ClearAll()
    End Sub

    ''' <summary>
    ''' TxtCode is left alone. LmExist is reset so that a save after clearing counts as a new
    ''' member.
    ''' </summary>
    Public Sub ClearAll()
        Txtname.Text = ""
        TxtMobile.Text = ""
        TxtUid.Text = ""
        TxtEmail.Text = ""
        TxtNat.Text = ""
        TxtBranch.Text = m_DefaultBranch
        TxtLtyp.Text = ""
        TxtEmpcod.Text = ""
        DtpDob.Value = Date.Today
        ' An unchecked date box means no date. Save writes it as Date.MinValue.
        DtpDob.Checked = False
        DtpWob.Value = Date.Today
        DtpWob.Checked = False
        CmbGender.SelectedIndex = 0
        CmbMstatus.SelectedIndex = 0
        ChkInactive.Checked = False
        Freedata.LmExist = False
    End Sub

    ''' <summary>
    ''' Dates in year 1900 or earlier count as unset, so a saved Date.MinValue (year 1) leaves the
    ''' box unchecked. Type 0 shows as blank.
    ''' </summary>
    Sub scatter()
        Txtname.Text = Trim(RnullS(Freedata.LmNm))
        TxtMobile.Text = Trim(RnullS(Freedata.LMMOBILE))
        TxtUid.Text = Trim(RnullS(Freedata.LMUID))
        TxtEmail.Text = Trim(RnullS(Freedata.LMEMAIL))
        TxtNat.Text = Trim(RnullS(Freedata.LMNAT))
        TxtBranch.Text = Trim(RnullS(Freedata.LMBRCOD))
        TxtLtyp.Text = IIf(Freedata.LmLtyp = 0, "", Freedata.LmLtyp)
        TxtEmpcod.Text = Trim(RnullS(Freedata.LMEMPCOD))
        DtpDob.Checked = Freedata.LmDob.Year > 1900
        If DtpDob.Checked Then DtpDob.Value = Freedata.LmDob
        DtpWob.Checked = Freedata.LmWob.Year > 1900
        If DtpWob.Checked Then DtpWob.Value = Freedata.LmWob
        ' Gender and marital status are stored as combo indexes, so the order of the combo items
        ' must match the stored numbers.
        CmbGender.SelectedIndex = Freedata.LmGender
        CmbMstatus.SelectedIndex = Freedata.LmMstatus
        ChkInactive.Checked = (Freedata.LMINACTIVE = 1)
    End Sub

    ''' <summary>
    ''' Entering the code box wipes the previous member, so each lookup starts from a clear form
    ''' while the typed code stays.
    ''' </summary>
    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ClearAll()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchLoyaltymas(TxtCode)
        End If
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If ActiveControl Is Cmdexit Then Exit Sub
        ' A blank code keeps focus in the box, unless focus is moving to Exit.
        If Len(Trim(TxtCode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        FreedataFn.GetLoyaltyMas(Trim(TxtCode.Text), 0, Freedata)
        If Freedata.LmExist Then
            ' For an existing member without the Edit right, Save is disabled but the record is
            ' still shown.
            If Not Userdata.Edit Then CmdSave.Enabled = False
            scatter()
        Else
            ' An unknown code is a new member. Without the Add right, focus stays in the code box.
            If Not Userdata.Add Then e.Cancel = True
        End If
    End Sub

    Private Sub TxtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(TxtBranch, "")
        End If
    End Sub

    Private Sub TxtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBranch.Validating
        ' A blank branch passes. Any other text must be a branch that GetBrmas finds.
        If Len(Trim(TxtBranch.Text)) = 0 Then Exit Sub
        Brdatafn.GetBrmas(Trim(TxtBranch.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then e.Cancel = True
    End Sub

    Private Sub TxtLtyp_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtLtyp.Validating
        ' Val turns blank or non-numeric text into 0, which passes unchecked. "12abc" gives 12,
        ' which is looked up.
        If Val(TxtLtyp.Text) = 0 Then Exit Sub
        FreedataFn.GetLoyaltyType(Val(TxtLtyp.Text), Typedata)
        If Typedata.LoyTypExist = False Then e.Cancel = True
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Code and name are both required, but focus always goes to the name box.
        If Trim(TxtCode.Text) = "" Or Trim(Txtname.Text) = "" Then
            Txtname.Focus()
            Exit Sub
        End If
        Freedata.LmCode = Trim(TxtCode.Text)
        Freedata.LmNm = Trim(Txtname.Text)
        Freedata.LMMOBILE = Trim(TxtMobile.Text)
        Freedata.LMUID = Trim(TxtUid.Text)
        Freedata.LMEMAIL = Trim(TxtEmail.Text)
        Freedata.LMNAT = Trim(TxtNat.Text)
        Freedata.LMBRCOD = Trim(TxtBranch.Text)
        Freedata.LmLtyp = Val(TxtLtyp.Text)
        Freedata.LMEMPCOD = Trim(TxtEmpcod.Text)
        ' An unchecked box saves Date.MinValue, which scatter later reads back as no date.
        Freedata.LmDob = IIf(DtpDob.Checked, DtpDob.Value.Date, Date.MinValue)
        Freedata.LmWob = IIf(DtpWob.Checked, DtpWob.Value.Date, Date.MinValue)
        Freedata.LmGender = CmbGender.SelectedIndex
        Freedata.LmMstatus = CmbMstatus.SelectedIndex
        Freedata.LMINACTIVE = IIf(ChkInactive.Checked, 1, 0)
        ' Only a new member gets the creation stamp. An existing one keeps whatever LMCRDT and
        ' LMCRUSR the lookup left in Freedata.
        If Not Freedata.LmExist Then
            Freedata.LMCRDT = m_Date
            Freedata.LMCRUSR = m_LogedinUser
        End If
        Freedata.Xdet = ""
        FreedataFn.InsertLOYALTYMAS(Freedata)
        ' The code is cleared before focus returns, so the GotFocus clear starts the next entry
        ' blank.
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub Cmdexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmdexit.Click
        Me.Close()
    End Sub
End Class
End Namespace
