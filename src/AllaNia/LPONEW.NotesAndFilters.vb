Namespace allaNia
Partial Public Class LPONEW
    Inherits System.Windows.Forms.Form

    Private Sub BtnNotes_Click(eventSender As Object, eventArgs As EventArgs) Handles BtnNotes.Click
        ' The main panel is disabled while notes are open so the notes panel behaves as modal.
        ' Closing the notes panel enables it again.
        Me.PnlTop.Enabled = False
        ' BringToFront moves the panel to the top of the z-order, so it draws over any overlapping
        ' controls once it is made visible.
        Me.PanelNotes.BringToFront()
        Me.PanelNotes.Visible = True
        ' Focus goes to the notes box so typing starts there. Setdata later copies TxtNotes into
        ' RH_NOTES on every saved line, and ClearAll empties it.
        Me.TxtNotes.Focus()
    End Sub

    Private Sub BtnNotesClose_Click(eventSender As Object, eventArgs As EventArgs) Handles BtnNotesClose.Click
        ' Hiding the panel and enabling PnlTop again undoes BtnNotes_Click. The text in TxtNotes
        ' is left as it is, so closing the panel does not discard the notes.
        Me.PanelNotes.Visible = False
        Me.PnlTop.Enabled = True
        BtnNotes.Focus()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Get_Pending disables PnlTop, PnlBottom and KtFlex1 and hides PnlMain. This handler
        ' restores none of them.
        Get_Pending()
    End Sub

    Private Sub TxtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged

    End Sub

    ''' <summary>
    ''' Each branch looks up the trimmed code in the master that cmbList selects, then shows the
    ''' found name in LblCode. On a miss, LblCode keeps whatever text it had before.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' An empty code is accepted without a lookup.
        If Trim(TxtCode.Text) = "" Then Exit Sub
        ' A SelectedIndex of -1, where nothing is selected, falls through to the Else branch and
        ' is looked up in the generic master.
        If cmbList.SelectedIndex = 0 Then
            Comdatafn.GetComMas(Trim(TxtCode.Text), Comdata)
            If Not Comdata.CCM_EXIST Then

                ' An unknown code opens that master's search and keeps focus in the field.
                Call m_SrchCommas(TxtCode)
                ' The event is cancelled even after the search has run, so whatever code is now in
                ' TxtCode is validated again the next time focus tries to leave.
                e.Cancel = True
                Exit Sub
            End If
            Me.LblCode.Text = Comdata.CCM_NM
        ElseIf cmbList.SelectedIndex = 1 Then
            SupdataFn.GetAcmas(Trim(TxtCode.Text), Supdata, Srv)
            If Not Supdata.AcExists Then
                Call m_SrchAcmas(TxtCode, "")

                e.Cancel = True
                Exit Sub
            End If
            Me.LblCode.Text = Supdata.Acnm
        ElseIf cmbList.SelectedIndex = 2 Then
            Catdatafn.GetProCatMas(Trim(TxtCode.Text), Catdata)
            If Not Catdata.cCAT_exist Then
                Call m_srchprocat(TxtCode)
                e.Cancel = True
                Exit Sub
            End If
            Me.LblCode.Text = Catdata.cCAT_nm
        Else
            Gendatafn.GetGenMas(Trim(TxtCode.Text), Gendata)
            If Not Gendata.cge_exist Then
                Call m_srchgenmas(TxtCode)
                e.Cancel = True
                Exit Sub
            End If
            Me.LblCode.Text = Gendata.cge_nm
        End If
    End Sub

    ''' <summary>
    ''' This index mapping must stay in step with TxtCode_Validating and TxtCode_KeyDown, because
    ''' both branch on the same indexes.
    ''' </summary>
    Private Sub cmbList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbList.SelectedIndexChanged
        ' Index 0 is company, 1 is supplier, 2 is category, and any other value is generic. The
        ' code is cleared because its meaning changes with the list.
        If cmbList.SelectedIndex = 0 Then
            LblList.Text = "Com.Code"
        ElseIf cmbList.SelectedIndex = 1 Then
            LblList.Text = "Sup.Code"
        ElseIf cmbList.SelectedIndex = 2 Then
            LblList.Text = "Cat.Code"
        Else
            LblList.Text = "Gen.Code"
        End If
        ' Clearing the code and its name means a code checked against one master is never left
        ' showing under another master's label.
        TxtCode.Text = ""
        LblCode.Text = ""
    End Sub

    Private Sub txtSupCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSupCode.TextChanged
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        ' F3 opens the search of the master cmbList names, the same one TxtCode_Validating opens.
        If e.KeyCode = Keys.F3 Then
            ' As in TxtCode_Validating, an index of -1 reaches the generic search.
            If cmbList.SelectedIndex = 0 Then
                Call m_SrchCommas(TxtCode)
            ElseIf cmbList.SelectedIndex = 1 Then
                Call m_SrchAcmas(TxtCode, "")
            ElseIf cmbList.SelectedIndex = 2 Then
                Call m_srchprocat(TxtCode)
            Else
                Call m_srchgenmas(TxtCode)
            End If
        End If
    End Sub

    Private Sub ChkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged

    End Sub

    Private Sub CmbCur_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCur.SelectedIndexChanged

    End Sub

    Private Sub DtpDtt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtpDtt.ValueChanged

    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub OptAllBranch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptAllBranch.CheckedChanged

    End Sub

    Private Sub PnlBottom_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlBottom.Paint

    End Sub

    Private Sub TxtInto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtInto.TextChanged

    End Sub
End Class
End Namespace
