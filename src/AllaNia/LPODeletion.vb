Namespace allaNia
''' <summary>
''' Inventory's Pending Order Deletion: the branch's pending purchase orders, as LPONEW lists them;
''' Delete removes the chosen one.
''' </summary>
Public Class LPODeletion
    ''' <summary>
    ''' Supplies both the pending-order list and the deletion, so every grid reload and every delete
    ''' goes through it.
    ''' </summary>
    Private RctdataFn As New ClassReordFn
    ''' <summary>
    ''' Filled in place by each GetBrmas call; the Load handler and the validation handler both read
    ''' its Brnm and BrExists afterwards.
    ''' </summary>
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private Srv As New DBService.DBService
    ''' <summary>
    ''' Holds the trimmed branch text that was last refused. Nothing means no refusal is pending.
    ''' Only txtBranch_Validating sets or clears it.
    ''' </summary>
    Private Refused As String

    Private Sub LPODeletion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must come before GetBrmas, which receives Srv.
        Srv.Url = m_URL
        txtBranch.Text = m_DefaultBranch
        ' A non-blank m_BranchCode overrides the default branch and locks the box, so the user can
        ' only see and delete that branch's orders.
        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            txtBranch.ReadOnly = True
        End If
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        LblBranch.Text = Brdata.Brnm
        Get_Pending()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call: on load, after a branch is accepted, and after
    ''' a deletion.
    ''' </summary>
    Private Sub Get_Pending()
        Dim Dt As New DataTable
        Dim Dtp As New DataTable
        Dtp.Columns.Add(New DataColumn("Date", GetType(String)))
        Dtp.Columns.Add(New DataColumn("VouNo", GetType(String)))
        Dtp.Columns.Add(New DataColumn("Supplier", GetType(String)))
        Dtp.Columns.Add(New DataColumn("Remark", GetType(String)))
        RctdataFn.GetTLPOPending(Trim(txtBranch.Text), Dt)
        For Each Dr As DataRow In Dt.Rows
            ' The date becomes text, so sorting the grid on the Date column orders it as strings,
            ' with the day first.
            Dtp.Rows.Add(Format(Rnulld(Dr.Item("BI_DT")), "dd/MM/yyyy"), RnullS(Dr.Item("BI_VNO")), RnullS(Dr.Item("SU_NM")), RnullS(Dr.Item("BI_REM")))
        Next
        DgvPend.DataSource = Dtp
        DgvPend.EnableHeadersVisualStyles = False
        DgvPend.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPend.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' These names must match the columns added to Dtp above; renaming either side breaks these
        ' lookups.
        With DgvPend.Columns
            .Item("Supplier").Width = 200
            .Item("Remark").Width = 250
            .Item("VouNo").Width = 50
            .Item("VouNo").HeaderText = "Order No."
        End With
    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBranch, "")
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        ' Moving to Close skips the check, so an invalid branch never blocks leaving the screen.
        If ActiveControl Is BtnClose Then Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a branch already refused (an empty one too) is refused again without another message.
        If Refused IsNot Nothing AndAlso Trim(txtBranch.Text) = Refused Then e.Cancel = True : Exit Sub
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        If Brdata.BrExists = False Then
            Refused = Trim(txtBranch.Text)
            MsgBox("Invalid Branch")
            e.Cancel = True
            Exit Sub
        End If
        ' Clearing the refusal here means a branch that fails later gets its message shown again.
        Refused = Nothing
        LblBranch.Text = Brdata.Brnm
        Get_Pending()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        If DgvPend.CurrentRow Is Nothing Then
            MsgBox("No order selected")
            Exit Sub
        End If
        ' A row with a blank order number is ignored without a message.
        If Len(Trim(RnullS(DgvPend.CurrentRow.Cells("VouNo").Value))) = 0 Then Exit Sub
        ' vbDefaultButton2 makes No the default answer, so pressing Enter does not delete.
        If MsgBox("Delete Order No. " & RnullS(DgvPend.CurrentRow.Cells("VouNo").Value), vbYesNo Or vbDefaultButton2) = vbYes Then
            ' The order number alone is passed, not the branch.
            RctdataFn.DELETEREORD(RnullS(DgvPend.CurrentRow.Cells("VouNo").Value))
            ' Reloading drops the deleted order from the grid.
            Get_Pending()
        End If
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub LPODeletion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The branch box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub LPODeletion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
