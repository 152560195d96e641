Namespace allaNia
''' <summary>
''' Inventory's Pack Change: gives a product a new pack (units in a pack) in the branch; its stock in
''' packs and its rates a pack can be carried over to the new pack.
''' </summary>
Public Class PackChange
    Private ProData As New ClassProduct
    Private ProDataFn As New ClassProductFn
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private Srv As New DBService.DBService
    Private RefusedBranch As String
    Private Refused As String

    Private Sub PackChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Srv.Url = m_URL
        txtBranch.Text = m_DefaultBranch
        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            txtBranch.ReadOnly = True
        End If
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        LblBranch.Text = Brdata.Brnm
    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBranch, "")
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        If ActiveControl Is BtnClose Then Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a branch already refused (an empty one too) is refused again without another message.
        If RefusedBranch IsNot Nothing AndAlso Trim(txtBranch.Text) = RefusedBranch Then e.Cancel = True : Exit Sub
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        If Brdata.BrExists = False Then
            RefusedBranch = Trim(txtBranch.Text)
            MsgBox("Invalid Branch")
            e.Cancel = True
            Exit Sub
        End If
        RefusedBranch = Nothing
        LblBranch.Text = Brdata.Brnm
    End Sub

    Private Sub TxtPc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchpromas(TxtPc, "")
    End Sub

    Private Sub TxtPc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPc.Validating
        If ActiveControl Is BtnClose Or Len(Trim(TxtPc.Text)) = 0 Then Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a product already refused is refused again without another message.
        If Trim(TxtPc.Text) = Refused Then e.Cancel = True : Exit Sub
        ProDataFn.GetProMas(Trim(TxtPc.Text), ProData)
        If Not ProData.CPM_EXIST Then
            Refused = Trim(TxtPc.Text)
            MsgBox("Invalid Product")
            e.Cancel = True
            Exit Sub
        End If
        Refused = ""
        LblProduct.Text = ProData.CPM_NM
        LblPack.Text = ProData.CPM_UN
    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        If Not ProData.CPM_EXIST Or Len(Trim(TxtPc.Text)) = 0 Then
            MsgBox("Enter the Product")
            TxtPc.Focus()
            Exit Sub
        End If
        If Val(TxtNewPack.Text) <= 0 Then
            MsgBox("Enter the New Pack")
            TxtNewPack.Focus()
            Exit Sub
        End If
        If MsgBox("Change the pack of " & ProData.CPM_NM & " to " & Val(TxtNewPack.Text), vbYesNo Or vbQuestion Or vbDefaultButton2) = vbYes Then
            ProDataFn.UpdatePack(Trim(txtBranch.Text), m_Constring, m_LogedinUser, ProData.CPM_COD, Val(TxtNewPack.Text), IIf(ChkStock.Checked, 1, 0), IIf(ChkRate.Checked, 1, 0))
            ProDataFn.GetProMas(ProData.CPM_COD, ProData)
            LblPack.Text = ProData.CPM_UN
            TxtNewPack.Text = ""
        End If
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub PackChange_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A branch or product box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub PackChange_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
