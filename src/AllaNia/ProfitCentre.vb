Namespace allaNia
''' <summary>
''' Profit centre master (File > Profit Centre): code, name and sequence number of the profit
''' centres that vouchers post to, through ClassPrmasFn (fvGet_PROFIT, fbAdd_PROFIT, fiDel_PROFIT,
''' which answers 1 when ledger lines still name the centre).
''' </summary>
Public Class ProfitCentre
    Private Editing As Boolean
    ''' <summary>
    ''' Reused for every lookup and save: Get_Profit fills it, including PrExists, and CmdSave_Click
    ''' writes code, name and sequence number into it before Add_Profit.
    ''' </summary>
    Dim Prdata As New ClassPrmas
    Dim PrdataFn As New ClassPrmasFn
    ''' <summary>
    ''' Rights loaded once in ProfitCentre_Load and checked by the Save and Delete buttons and by
    ''' TxtCode_Validating.
    ''' </summary>
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn

    Private Sub ProfitCentre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ProfitCentre_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Turning off automatic validation lets the form close even when TxtCode_Validating would
        ' cancel on a blank code.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub ProfitCentre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter works as Tab on every control except buttons, which still take Enter as a
            ' click.
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ProfitCentre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon has its character replaced here, so no field on the form receives it
        ' as a semicolon.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub ProfitCentre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The service URL is set before any lookup, save or delete passes DbService1 to
        ' ClassPrmasFn.
        DbService1.Url = m_URL
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            ' All users except type 0 get the rights stored for the "Profit Centre" entry of the
            ' FILE module.
            UserdataFn.LoadPrivileges(m_LogedinUser, "Profit Centre", "FILE", Userdata)
        End If
        If Not Userdata.delete Then CmdDelete.Enabled = False
        ' Save stays enabled while either Add or Edit is held; validation then narrows it for each
        ' code.
        If Not Userdata.Add And Not Userdata.Edit Then CmdSave.Enabled = False
    End Sub

    Public Sub ClearAll()
        Txtname.Text = ""
        TxtSeqno.Text = ""
    End Sub

    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ' Entering the code box clears name and sequence number but keeps the code itself.
        ClearAll()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchPROFIT(TxtCode)
        End If
    End Sub

    Private Sub BtnSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSrch.Click
        m_SrchPROFIT(TxtCode)
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' Moving focus to Close or Search skips the check, so the user can leave or search from a
        ' blank code.
        If ActiveControl Is CmdClose Or ActiveControl Is BtnSrch Then Exit Sub
        If Len(Trim(TxtCode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        PrdataFn.Get_Profit(Trim(TxtCode.Text), Prdata, DbService1)
        If Not Prdata.PrExists Then
            ' Without Add rights an unknown code cannot be entered, and focus stays in the code
            ' box.
            If Not Userdata.Add Then e.Cancel = True : Exit Sub
            CmdSave.Enabled = True
            Editing = False
            ' Preditdata travels with the record to Add_Profit: 0 marks a new centre, 1 an
            ' existing one.
            Prdata.Preditdata = 0
        Else
            Editing = True
            Prdata.Preditdata = 1
            If Not Userdata.Edit Then CmdSave.Enabled = False
            Txtname.Text = Trim(RnullS(Prdata.Prnm))
            ' The stored sequence number is shown as a number through Val.
            TxtSeqno.Text = Val(rnull(Prdata.Prsn))
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Both fields are required here, since the code box can be left blank by passing through
        ' Close or Search first.
        If Len(Trim(TxtCode.Text)) = 0 Or Len(Trim(Txtname.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        Prdata.Prcod = Trim(TxtCode.Text)
        Prdata.Prnm = Trim(Txtname.Text)
        ' Val reads only the leading number: "12a" saves as 12, and a blank box saves as 0.
        Prdata.Prsn = Val(TxtSeqno.Text)
        PrdataFn.Add_Profit(Prdata, DbService1)
        ' Unlike the group forms, the code stays in its box after saving; only name and sequence
        ' number are cleared.
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        If MsgBox(m_MsgDelete, MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
            If PrdataFn.Del_profit(Trim(TxtCode.Text), DbService1) Then MsgBox(m_MsgCannotDelete, MsgBoxStyle.OkOnly)
        End If
        ' Reset runs whatever the answer to the prompt, again keeping the typed code.
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
