Namespace allaNia
''' <summary>
''' PDC Setting (PDC > PDC Setting): for a bank account, the accounts that hold the post-dated
''' cheques received (PDC In A/c) and issued (PDC Out A/c) until PDCReal realises them. The PDC
''' screens' bank search (m_SrchPDCINSET, m_SrchPDCOUTSET) lists these settings.
''' </summary>
Partial Public Class PDCSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acdata is shared scratch space. Every Get_Account call overwrites it, so after several
    ''' lookups it holds only the last account's data.
    ''' </summary>
    Private Acdata As ClassAcmas = New ClassAcmas
    Private AcdataFn As ClassAcmasFn = New ClassAcmasFn
    ''' <summary>
    ''' Pdcdata serves two purposes. TxtBank_Validating loads a bank's saved setting into it, and
    ''' CmdSave_Click refills its codes and ids before passing it to Add_pdcset.
    ''' </summary>
    Private Pdcdata As ClassPDC = New ClassPDC
    Private PdcdataFn As ClassPDCFn = New ClassPDCFn

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PDCSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The endpoint is set before any lookup runs, because Get_Account and the setting lookup
        ' both go through DbService1.
        DbService1.Url = m_URL
        LblBank.Text = ""
        LblIn.Text = ""
        LblOut.Text = ""
    End Sub

    Private Sub PDCSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter is not turned into Tab while a button has focus, so the button keeps its
                ' own Enter handling.
                If TypeOf Me.ActiveControl Is Button Then Exit Sub
                SendKeys.Send("{tab}")
            ElseIf e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBank.KeyDown, TxtIn.KeyDown, TxtOut.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' The box that received F3 is passed as sender, so the search works on whichever
                ' of the three code boxes is focused.
                Call m_SrchAcmas(sender, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The account of the code in Txt, named in Lbl; False when there is none.</summary>
    Private Function Get_Account(ByVal Txt As TextBox, ByVal Lbl As TextBox) As Boolean
        ' The label and Tag are cleared first, so a blank or unknown code leaves no stale name or
        ' id. CmdSave_Click later reads the Tag as the account id.
        Lbl.Text = ""
        Txt.Tag = 0
        If Len(Trim(Txt.Text)) = 0 Then Return False
        AcdataFn.GetAcmas(Trim(Txt.Text), Acdata, DbService1)
        If Not Acdata.AcExists Then Return False
        Lbl.Text = Acdata.Acnm
        Txt.Tag = Acdata.Acid
        Return True
    End Function

    Private Sub TxtBank_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBank.Validating
        Try
            ' Skipping validation while Exit is the active control lets the form close with a
            ' blank or bad code in the box.
            If ActiveControl Is CmdExit Then Exit Sub
            If Not Get_Account(TxtBank, LblBank) Then
                ' A blank code also lands here, so focus stays in the bank box until a known
                ' account is entered.
                e.Cancel = True
                Exit Sub
            End If
            ' The bank's saved setting, when there is one, is shown for editing.
            PdcdataFn.GetPDCSETTING(Trim(TxtBank.Text), Pdcdata, DbService1)
            ' When the bank has no saved setting, the In and Out boxes keep whatever they already
            ' held.
            If Pdcdata.PdcSetExist Then
                TxtIn.Text = Pdcdata.Incod
                TxtOut.Text = Pdcdata.Outcod
                Get_Account(TxtIn, LblIn)
                Get_Account(TxtOut, LblOut)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtIn_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtIn.Validating
        If ActiveControl Is CmdExit Then Exit Sub
        If Not Get_Account(TxtIn, LblIn) Then e.Cancel = True
    End Sub

    Private Sub TxtOut_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtOut.Validating
        If ActiveControl Is CmdExit Then Exit Sub
        If Not Get_Account(TxtOut, LblOut) Then e.Cancel = True
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' All three codes are looked up again at save time, since the boxes may have changed
            ' after validation. The first failure, in bank, In, Out order, stops the save.
            If Not Get_Account(TxtBank, LblBank) Then MessageBox.Show("Bank Blank ! Cannot Save") : Exit Sub
            If Not Get_Account(TxtIn, LblIn) Then MessageBox.Show("PDC In A/c Blank ! Cannot Save") : Exit Sub
            If Not Get_Account(TxtOut, LblOut) Then MessageBox.Show("PDC Out A/c Blank ! Cannot Save") : Exit Sub
            Pdcdata.Bankcod = UCase(Trim(TxtBank.Text))
            ' Each Tag holds the account id that Get_Account has just set, and Val turns it into a
            ' number.
            Pdcdata.BankId = Val(TxtBank.Tag)
            Pdcdata.Incod = UCase(Trim(TxtIn.Text))
            Pdcdata.Inid = Val(TxtIn.Tag)
            Pdcdata.Outcod = UCase(Trim(TxtOut.Text))
            Pdcdata.OUtid = Val(TxtOut.Tag)
            DbService1.Url = m_URL
            PdcdataFn.Add_pdcset(Pdcdata, DbService1)
            ' After a save, the boxes and labels are cleared and focus returns to the bank box,
            ' ready for the next bank.
            TxtBank.Text = "" : TxtIn.Text = "" : TxtOut.Text = ""
            LblBank.Text = "" : LblIn.Text = "" : LblOut.Text = ""
            TxtBank.Focus()
        Catch ex As Exception
            ' Errors from the lookups or the save are shown to the user rather than ignored.
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
