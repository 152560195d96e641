Namespace allaNia
''' <summary>
''' Stock ledger. For one product in the branch it shows the opening stock on the day before From
''' and each receipt and issue up to To with the running balance, through
''' ClassStockReportfn.GetStockLedger.
''' </summary>
Public Class StockLedger
    ''' <summary>
    ''' Holds the branch last looked up by the load or by validation. Its Brnm fills LblBc.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim LedDt As New DataTable
    Dim Csrdatafn As New ClassStockReportfn
    Dim Proddata As New ClassProduct
    Dim ProddataFn As New ClassProductFn

    ''' <summary>
    ''' The window is maximised again every time it is activated.
    ''' </summary>
    Private Sub StockLedger_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Escape asks before closing, with No as the default. Enter acts like Tab except on a button
    ''' or the grid, where Enter keeps its own action.
    ''' </summary>
    Private Sub StockLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub StockLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid is sized from the screen's working area, leaving margins for the controls.
        Size = Screen.PrimaryScreen.WorkingArea.Size
        DgvLed.Width = Me.Width - 40
        DgvLed.Height = Me.Height - 120
        ' The From date starts at the accounting start date, and the To date starts at today.
        DtpFr.Value = m_Sysc.AcStartDate
        DtPto.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' The branch controls are made visible only under branch accounting. A non-blank
        ' m_BranchCode fixes the branch, and a non-blank m_UserBranch disables the box.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        End If
        ' The branch name is looked up even when the branch controls stay hidden.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Comparing .Date ignores the time parts of the two pickers.
        If DtpFr.Value.Date > DtPto.Value.Date Then
            MsgBox("From date is after the To date", MsgBoxStyle.OkOnly)
            DtpFr.Focus()
            Exit Sub
        End If
        If Len(Trim(TxtCode.Text)) = 0 Then
            MsgBox("Enter the product code", MsgBoxStyle.OkOnly)
            TxtCode.Focus()
            Exit Sub
        End If
        ' The product must exist before the ledger is asked for. Its name is shown above the grid.
        ProddataFn.GetProMas(Trim(TxtCode.Text), Proddata)
        If Proddata.CPM_EXIST = False Then
            MsgBox("Invalid product code", MsgBoxStyle.OkOnly)
            TxtCode.Focus()
            Exit Sub
        End If
        LblName.Text = Proddata.CPM_NM
        ' A new table and an unbound grid mean that a search finding nothing leaves the grid
        ' empty, not showing the previous product.
        LedDt = New DataTable
        DgvLed.DataSource = Nothing
        ' The opening balance is taken on the day before From. With From on the 1st, the opening
        ' is as on the last day of the previous month, and movements run from the 1st to To.
        Csrdatafn.GetStockLedger(DateAdd("d", -1, DtpFr.Value), DtpFr.Value, DtPto.Value, Trim(TxtCode.Text), Trim(txtBc.Text), LedDt)
        If LedDt.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DgvLed.DataSource = LedDt
        DgvLed.EnableHeadersVisualStyles = False
        DgvLed.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvLed.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvLed.Columns
            ' The columns id and Product are hidden. Receipts, Issues and Balance use m_Iqtypos
            ' decimals: with 3, the format is "N3" and 1234.5 shows as 1,234.500.
            .Item("id").Visible = False
            .Item("Product").Visible = False
            .Item("Date").DefaultCellStyle.Format = "dd/MM/yyyy"
            .Item("Particulars").Width = 200
            .Item("Receipts").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))
            .Item("Issues").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))
            .Item("Balance").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))
        End With
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        ' A blank or unknown branch keeps the focus in the box without a message.
        If Len(Trim(txtBc.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then
            e.Cancel = True
            Exit Sub
        End If
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' The form is disposed straight after it closes.
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
