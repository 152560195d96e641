Namespace allaNia
''' <summary>
''' Inventory's Minus Adjustment: the branch's stock batches gone below zero, each with its product's
''' stock in the branch; Adjust takes the ticked ones back to zero out of the product's batches in
''' stock.
''' </summary>
Public Class Minus
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private Srv As New DBService.DBService
    Private Refused As String
    Private MinusDt As New DataTable

    Private Sub Minus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Srv.Url = m_URL
        txtBranch.Text = m_DefaultBranch
        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            txtBranch.ReadOnly = True
        End If
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        LblBranch.Text = Brdata.Brnm
        Get_Minus()
    End Sub

    Private Sub Get_Minus()
        Try
            Srv.Url = m_URL
            MinusDt = Srv.fvGetMINUS(m_Constring, Trim(txtBranch.Text)).Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
            Exit Sub
        End Try
        ' The tick column is added before the list is bound, so the grid shows it.
        MinusDt.Columns.Add(New DataColumn("Sel", GetType(Boolean)))
        For Each dr As DataRow In MinusDt.Rows
            dr("Sel") = False
        Next
        DgvMinus.DataSource = Nothing
        DgvMinus.DataSource = MinusDt
        With DgvMinus.Columns
            .Item("Sel").DisplayIndex = 0
            .Item("Sel").Width = 40
            .Item("Product").Width = 250
            .Item("Stid").Visible = False
            .Item("Code").ReadOnly = True
            .Item("Product").ReadOnly = True
            .Item("Qty").ReadOnly = True
            .Item("Stock").ReadOnly = True
        End With
    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBranch, "")
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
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
        Refused = Nothing
        LblBranch.Text = Brdata.Brnm
        Get_Minus()
    End Sub

    Private Sub BtnAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjust.Click
        Dim Sw As New System.IO.StringWriter
        Dim SelDt As New DataTable
        DgvMinus.EndEdit()
        SelDt = MinusDt.Clone()
        For Each dr As DataRow In MinusDt.Rows
            If CBool(dr("Sel")) Then SelDt.ImportRow(dr)
        Next
        If SelDt.Rows.Count = 0 Then
            MsgBox("No item selected")
            Exit Sub
        End If
        If MsgBox("Adjust", vbYesNo Or vbQuestion Or vbDefaultButton2) = vbNo Then Exit Sub
        SelDt.TableName = "Table"
        SelDt.WriteXml(Sw)
        Srv.Url = m_URL
        MsgBox(Srv.Updminus(Trim(txtBranch.Text), m_Constring, m_LogedinUser, Sw.ToString, m_Date))
        Get_Minus()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub Minus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The branch box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub Minus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
