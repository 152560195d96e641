Namespace allaNia
''' <summary>
''' Transfer Cancel (Inventory > Transactions): a branch transfer of the branch is looked up by its
''' number and, once confirmed, cancelled (ClassBillingFn.CancelTFRBill), as Bill Cancel does a bill.
''' </summary>
Public Class Tfrcancel
    Dim Billdata As New ClassBilling
    Dim BilldataFn As New ClassBillingFn
    Dim Refused As String

    Private Sub Tfrcancel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtBrcod.Text = m_DefaultBranch
        If Len(Trim(m_BranchCode)) <> 0 Then
            TxtBrcod.Text = m_BranchCode
            TxtBrcod.ReadOnly = True
        End If
        ClearAll()
    End Sub

    Private Sub Tfrcancel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The number box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub ClearAll()
        CmbCtype.SelectedIndex = 0
        TxtBillno.Text = ""
        LblBdate.Text = ""
        LblParty.Text = ""
        LblAmt.Text = ""
        Billdata.BillExists = False
    End Sub

    Private Sub TxtBillno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBillno.Validating
        If ActiveControl Is btnexit Then Exit Sub
        If Len(Trim(TxtBillno.Text)) = 0 Then Refused = "" : Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a transfer number already refused is refused again without another message until the
        ' box is left (the type or branch may then change).
        If Trim(TxtBillno.Text) = Refused Then e.Cancel = True : Exit Sub
        Billdata.Billno = Trim(TxtBillno.Text)
        Billdata.Billtype = Trim(Str(CmbCtype.SelectedIndex + 1))
        BilldataFn.GetTFRBillHead(Billdata, Trim(TxtBrcod.Text))
        If Billdata.BillExists = True Then
            Refused = ""
            LblBdate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
            LblParty.Text = Trim(Billdata.Crcode & " " & Billdata.Cuname)
            LblAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
        Else
            Refused = Trim(TxtBillno.Text)
            MsgBox("Transfer not found")
            LblBdate.Text = "" : LblParty.Text = "" : LblAmt.Text = ""
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnCancelOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelOk.Click
        If Not Billdata.BillExists Or Trim(TxtBillno.Text) <> Billdata.Billno Then
            MsgBox("Transfer not found")
            TxtBillno.Focus()
            Exit Sub
        End If
        If MsgBox("Do you want to Cancel this transfer", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            MsgBox(BilldataFn.CancelTFRBill(Billdata, m_LogedinUser, Trim(TxtBrcod.Text)))
            ClearAll()
            TxtBillno.Focus()
        End If
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
End Class
End Namespace
