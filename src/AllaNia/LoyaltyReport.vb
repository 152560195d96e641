Namespace allaNia
''' <summary>
''' Loyalty > Loyalty Report: the points members earned and redeemed between two dates in a branch (every branch when it is blank), bill by bill (fvGetLoyaltyReport).
''' </summary>
Public Class LoyaltyReport
    ''' <summary>
    ''' M_Dt is replaced by the service's first table on each run.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim Brdata As New ClassBrmas
    Dim Brdatafn As New ClassBrmasFn

    Private Sub LoyaltyReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub LoyaltyReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub LoyaltyReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' vbDefaultButton2 makes No the default, so a stray Enter on the prompt does not close
            ' the window.
            If MsgBox("Do You Want to Exit", vbQuestion + vbDefaultButton2 + vbYesNo) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub LoyaltyReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        MskDtf.Value = Date.Today
        MskDtt.Value = Date.Today
        ' The branch box starts at the default branch. The user may blank it.
        TxtBranch.Text = m_DefaultBranch
    End Sub

    Private Sub Load_Details()
        DbService1.Url = m_URL
        ' Both dates go as yyyy-MM-dd strings, so their time part is dropped. Only the first table
        ' of the returned set is shown.
        M_Dt = DbService1.fvGetLoyaltyReport(m_Constring, Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), Trim(TxtBranch.Text), "SERVICE_USER", "SERVICE_PASSWORD").Tables(0)
        ' Clearing the columns lets the grid build fresh columns from the new table. The result
        ' must still contain "Points" and "Redeemed", or the lookups below fail.
        GridView1.Columns.Clear()
        GridControl1.DataSource = M_Dt
        GridView1.Columns("Points").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Str puts a leading space before a positive number, so Trim is needed. With m_IDecpos 2,
        ' the format is "N2" and 1234.5 shows as 1,234.50.
        GridView1.Columns("Points").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        ' The footer sums the column with the same number of decimals as the cells.
        GridView1.Columns.ColumnByFieldName("Points").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Points").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.Columns("Redeemed").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Redeemed").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns.ColumnByFieldName("Redeemed").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Redeemed").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
    End Sub

    Private Sub TxtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(TxtBranch, "")
        End If
    End Sub

    Private Sub TxtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBranch.Validating
        ' A blank branch skips the check.
        If Len(Trim(TxtBranch.Text)) = 0 Then Exit Sub
        Brdatafn.GetBrmas(Trim(TxtBranch.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then e.Cancel = True
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        ' Disabling the button while the service call runs stops a second click from starting
        ' another load.
        BtnOk.Enabled = False
        Call Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
