Namespace allaNia
''' <summary>
''' Stock adjustment report. Lists the lines of the stock adjustments posted between the two dates
''' in the branch: adjustment number, date, product, batch, the quantities added and taken off, the
''' net change and its value.
''' </summary>
Public Class StkAdjListNew
    ''' <summary>
    ''' Brdata is shared by Load and txtBc_Validating, so it holds the branch looked up last.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Replaced with a new table on each OK click, so rows from an earlier run are not kept.
    ''' </summary>
    Dim AdjDt As New DataTable

    Private Sub StkAdjList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each activation maximizes the form again.
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub StkAdjList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default answer, so pressing Enter at the prompt leaves
            ' the form open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab to move between fields. On a button or grid, Enter keeps its own
            ' action.
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub StkAdjList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form takes the primary screen's working area, and the grid is sized from it, leaving
        ' 40 pixels of width and 120 of height for the other controls.
        Size = Screen.PrimaryScreen.WorkingArea.Size
        DgvAdj.Width = Me.Width - 40
        DgvAdj.Height = Me.Height - 120
        DtpFr.Value = Date.Today
        DtPto.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' The branch controls are shown only under branch accounting. Without it, txtBc still
        ' holds m_DefaultBranch, and that code is sent with the query.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' A non-blank m_BranchCode replaces the default and locks the box to it.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            ' A non-blank m_UserBranch disables the box.
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        End If
        ' The name shown is looked up for whichever code the box ends up holding.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Only the date parts are compared, so the same day with different times passes.
        If DtpFr.Value.Date > DtPto.Value.Date Then
            MsgBox("From date is after the To date", MsgBoxStyle.OkOnly)
            DtpFr.Focus()
            Exit Sub
        End If
        AdjDt = New DataTable
        ' The grid is cleared before the call, so a failed or empty result leaves it blank.
        DgvAdj.DataSource = Nothing
        Try
            DbService1.Url = m_URL
            ' The dates go to the service as yyyy/MM/dd text, and only the first table of the
            ' returned set is used.
            AdjDt = DbService1.fvGetStkAdjReg(m_Constring, Format(DtpFr.Value, "yyyy/MM/dd"), Format(DtPto.Value, "yyyy/MM/dd"), Trim(txtBc.Text)).Tables(0)
        Catch ex As Exception
            ' The service error is shown and the grid stays empty.
            MessageBox.Show(ex.Message & Environment.NewLine)
            Exit Sub
        End Try
        If AdjDt.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DgvAdj.DataSource = AdjDt
        DgvAdj.EnableHeadersVisualStyles = False
        DgvAdj.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvAdj.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' These names must match the columns the service returns. A renamed or missing column
        ' makes these lines fail.
        With DgvAdj.Columns
            .Item("ah_billno").HeaderText = "Adj.No"
            .Item("ah_dt").HeaderText = "Date"
            .Item("ah_dt").DefaultCellStyle.Format = "dd/MM/yyyy"
            .Item("ah_brcod").HeaderText = "Branch"
            .Item("ad_slno").Visible = False
            .Item("ad_cod").HeaderText = "Code"
            .Item("pm_nm").HeaderText = "Description"
            .Item("pm_nm").Width = 250
            .Item("pm_un").HeaderText = "Packing"
            .Item("st_bn").HeaderText = "Batch"
            .Item("ad_rate").HeaderText = "Rate"
            .Item("ad_aqty").HeaderText = "Add Qty"
            .Item("ad_alqty").HeaderText = "Add Loose"
            .Item("ad_mqty").HeaderText = "Less Qty"
            .Item("ad_mlqty").HeaderText = "Less Loose"
            .Item("ad_netqty").HeaderText = "Net (Loose)"
            .Item("ad_value").HeaderText = "Value"
            ' Str gives a leading space that Trim removes, so an m_IDecpos of 2 gives "N2", two
            ' decimal places.
            .Item("ad_value").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
        End With
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
    End Sub

    ''' <summary>
    ''' An empty or unknown branch code cancels validation and keeps focus in the box.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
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
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
