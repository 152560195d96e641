Namespace allaNia
''' <summary>
''' Inventory's Grn Cancel: a posted GRN of the branch, found by its number, is shown with its
''' supplier, bill and amount; Cancel takes its stock and purchase voucher back.
''' </summary>
Public Class GRNCancel
    Private RctData As New ClassGRct
    Private RctdataFn As New ClassGRctFn
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private Srv As New DBService.DBService
    Private RefusedBranch As String
    Private Refused As String

    Private Sub GRNCancel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Srv.Url = m_URL
        txtBranch.Text = m_DefaultBranch
        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            txtBranch.ReadOnly = True
        End If
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        LblBranch.Text = Brdata.Brnm
        ClearAll()
    End Sub

    Private Sub ClearAll()
        RctData.GrnExists = False
        LblSupplier.Text = ""
        LblBillNo.Text = ""
        LblBillDate.Text = ""
        LblAmount.Text = ""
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

    Private Sub TxtGrn_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtGrn.Validating
        If ActiveControl Is BtnClose Or Len(Trim(TxtGrn.Text)) = 0 Then Refused = "" : Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a number already refused is refused again without another message until the
        ' box is left (the branch may then change).
        If Trim(TxtGrn.Text) = Refused Then e.Cancel = True : Exit Sub
        ClearAll()
        RctdataFn.Getgrnhead(Trim(TxtGrn.Text), Trim(txtBranch.Text), RctData)
        If Not RctData.GrnExists Then
            Refused = Trim(TxtGrn.Text)
            MsgBox("Invalid Grn No.")
            e.Cancel = True
            Exit Sub
        End If
        Refused = ""
        LblSupplier.Text = RctData.TrhSupnm
        LblBillNo.Text = RctData.Trhbillno
        LblBillDate.Text = Format(RctData.Trhbilldt, "dd/MM/yyyy")
        LblAmount.Text = TransformN(RctData.TrhTot, 12, m_IDecpos, True, "")
    End Sub

    Private Sub BtnCancelGrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelGrn.Click
        If Not RctData.GrnExists Then
            MsgBox("Enter the Grn No.")
            TxtGrn.Focus()
            Exit Sub
        End If
        If MsgBox("Cancel Grn No. " & Trim(TxtGrn.Text), vbYesNo Or vbQuestion Or vbDefaultButton2) = vbYes Then
            ' Getgrnhead keeps the GRN's id in TrhAdd and its date (yyyy/MM/dd) in TrhOrdNo.
            MsgBox(RctdataFn.CANCELGRN(Trim(TxtGrn.Text), Trim(txtBranch.Text), RctData.TrhOrdNo, RctData.TrhAdd))
            TxtGrn.Text = ""
            ClearAll()
        End If
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub GRNCancel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A branch or number box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub GRNCancel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
