Namespace allaNia
''' <summary>
''' Loyalty > Loyalty Summary: each member's points earned, redeemed and left as on a date (fvRptLoyaltySummary).
''' </summary>
Public Class LoyaltySummary
    ''' <summary>
    ''' M_Dt is replaced by the service's first table each time OK is pressed.
    ''' </summary>
    Dim M_Dt As New DataTable

    Private Sub LoyaltySummary_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub LoyaltySummary_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub LoyaltySummary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' No is the default button, so Enter alone does not exit.
            If MsgBox("Do You Want to Exit", vbQuestion + vbDefaultButton2 + vbYesNo) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub LoyaltySummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        ' Only an as-on date is needed. It starts at today.
        MskDtt.Value = Date.Today
    End Sub

    Private Sub Load_Details()
        DbService1.Url = m_URL
        ' The date is sent as yyyy-MM-dd, with its time dropped.
        M_Dt = DbService1.fvRptLoyaltySummary(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd")).Tables(0)
        ' The columns are rebuilt from the new table. "Points", "Redeemed" and "Balance" must be
        ' in the result for the formatting below.
        GridView1.Columns.Clear()
        GridControl1.DataSource = M_Dt
        GridView1.Columns("Points").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Trim removes the leading space that Str adds. With m_IDecpos 3, the format is "N3".
        GridView1.Columns("Points").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns.ColumnByFieldName("Points").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Points").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.Columns("Redeemed").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Redeemed").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns.ColumnByFieldName("Redeemed").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Redeemed").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Balance").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        ' Balance gets a footer sum like Points and Redeemed, with the same decimals.
        GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        ' The button stays disabled while the summary loads, so repeated clicks do not queue
        ' reloads.
        BtnOk.Enabled = False
        Call Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
