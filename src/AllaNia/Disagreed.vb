Namespace allaNia
''' <summary>
''' Disagreed Voucher (Tools > Disagreed Voucher): the vouchers of the ledger whose debit and
''' credit totals differ, with their date, branch, totals and difference.
''' </summary>
Public Class Disagreed

    ''' <summary>
    ''' drag is True while the mouse is down on the header. mousex and mousey hold the cursor's
    ''' offset from the form's top-left corner.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Cancel is set to False, so closing always goes ahead.
    ''' </summary>
    Private Sub Disagreed_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            e.Cancel = False
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes at once, without a prompt.
    ''' </summary>
    Private Sub Disagreed_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' The service URL is set before the first query; the list loads on opening and CmdShow reloads
    ''' it.
    ''' </summary>
    Private Sub Disagreed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        Load_Vouchers()
    End Sub

    Private Sub CmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdShow.Click
        Load_Vouchers()
    End Sub

    ''' <summary>
    ''' One row per voucher (type and number) whose debit lines and credit lines do not total the
    ''' same; differences within 0.001 are rounding and not listed.
    ''' </summary>
    Private Sub Load_Vouchers()
        Try
            ' LE_TC '1' lines are summed as DEBIT and '2' lines as CREDIT. MAX picks one date and
            ' one branch per voucher. NOLOCK reads without waiting for locks, so rows not yet
            ' committed may be included. For example, debits 1000 and credits 999.50 give 0.5,
            ' which is listed, while 1000 and 999.9995 are not listed.
            Dim Sqlstr As String = "SELECT LE_VTYP, LE_VN, MAX(LE_DT) AS VOUDT, MAX(LE_BC) AS BRANCH, " &
                "SUM(CASE WHEN LE_TC='1' THEN LE_AMT ELSE 0 END) AS DEBIT, SUM(CASE WHEN LE_TC='2' THEN LE_AMT ELSE 0 END) AS CREDIT " &
                "FROM LEDGER WITH (NOLOCK) GROUP BY LE_VTYP, LE_VN " &
                "HAVING ABS(SUM(CASE WHEN LE_TC='1' THEN LE_AMT ELSE 0 END) - SUM(CASE WHEN LE_TC='2' THEN LE_AMT ELSE 0 END)) > 0.001 " &
                "ORDER BY LE_VTYP, LE_VN"
            Dim Ds As DataSet = DbService1.fvGetAQUERY(m_Constring, Sqlstr, "SERVICE_USER", "SERVICE_PASSWORD")
            Dim Dt As New DataTable
            Dt.Columns.Add(New DataColumn("Type", GetType(String)))
            Dt.Columns.Add(New DataColumn("VouNo", GetType(String)))
            Dt.Columns.Add(New DataColumn("Date", GetType(String)))
            Dt.Columns.Add(New DataColumn("Branch", GetType(String)))
            Dt.Columns.Add(New DataColumn("Debit", GetType(Double)))
            Dt.Columns.Add(New DataColumn("Credit", GetType(Double)))
            Dt.Columns.Add(New DataColumn("Difference", GetType(Double)))
            For Each r As DataRow In Ds.Tables(0).Rows
                ' The date becomes dd/MM/yyyy text, so sorting that column sorts as text.
                ' Difference is debit minus credit, positive when debits are larger.
                Dt.Rows.Add(RnullS(r("LE_VTYP")), RnullS(r("LE_VN")), Format(Rnulld(r("VOUDT")), "dd/MM/yyyy"), RnullS(r("BRANCH")),
                            rnull(r("DEBIT")), rnull(r("CREDIT")), rnull(r("DEBIT")) - rnull(r("CREDIT")))
            Next
            DgvVou.DataSource = Dt
            With DgvVou
                .EnableHeadersVisualStyles = False
                .ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.DodgerBlue
                .ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.White
                For Each c As String In New String() {"Debit", "Credit", "Difference"}
                    .Columns(c).Width = 130
                    ' Str puts a leading space before a positive number, and LTrim removes it, so
                    ' 2 gives "N2".
                    .Columns(c).DefaultCellStyle.Format = ("N" & LTrim(Str(m_IDecpos)))
                    .Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        ' The header's close button disposes the form directly instead of calling Close.
        Me.Dispose()
    End Sub

    Private Sub PnlHeader_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' Stores the cursor's offset from the form. For example, cursor X 500 with form Left 300
        ' gives mousex 200.
        mousex = (System.Windows.Forms.Cursor.Position.X - Me.Left)
        mousey = (System.Windows.Forms.Cursor.Position.Y - Me.Top)
    End Sub

    ''' <summary>
    ''' Keeps that offset while dragging, so the form follows the cursor. Continuing the example,
    ''' cursor X 650 moves Left to 450.
    ''' </summary>
    Private Sub PnlHeader_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlHeader_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

End Class
End Namespace
