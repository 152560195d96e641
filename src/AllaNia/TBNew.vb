Imports DevExpress.XtraGrid
Namespace allaNia
''' <summary>
''' Trial balance of a branch, cumulative to the To date or for a period: per group a heading row
''' and then its accounts with their opening, period and closing amounts, each on its debit or
''' credit side.
''' </summary>
Public Class TBNew

    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Rebuilt by Get_Tb and bound to the grid by Display_Tb.
    ''' </summary>
    Private Tdt As New DataTable

    Private Sub TBNew_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Escape asks before closing, with No as the default. Enter moves on like Tab unless a button
    ''' has the focus.
    ''' </summary>
    Private Sub TBNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
                Return
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Then
                Return
            Else
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub

    Private Sub TBNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Width - 20
        Panel1.Height = Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        ' The From date starts at the accounting start date, and the To date starts at today.
        MskDtf.Value = m_Sysc.AcStartDate
        MskDtt.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' Under branch accounting, the branch name is looked up here only when m_BranchCode fixes
        ' the branch. Otherwise LblBc stays empty until the box is validated.
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The button stays disabled while Get_Tb builds and shows the table.
        BtnOk.Enabled = False
        Get_Tb()
        BtnOk.Enabled = True
    End Sub

    ''' <summary>
    ''' Rebuilds Tdt from the service result: a heading row flagged "%" at each group and then one
    ''' row per account. A debit amount shows under the Debit column of its pair, a credit one under
    ''' Credit.
    ''' </summary>
    Private Sub Get_Tb()
        Dim ds As New DataSet
        ' Holds the group code of the last account row that was added. A heading row is written
        ' whenever the group changes, so the service must return each group's rows together; a
        ' group that comes back after another group gets a second heading.
        Dim Achead As String = ""
        Tdt = New DataTable
        Tdt.Columns.Add(New DataColumn("Code", GetType(String)))
        Tdt.Columns.Add(New DataColumn("Ac_Head", GetType(String)))
        Tdt.Columns.Add(New DataColumn("OP-Debit", GetType(Double)))
        Tdt.Columns.Add(New DataColumn("OP-Credit", GetType(Double)))
        Tdt.Columns.Add(New DataColumn("Debit", GetType(Double)))
        Tdt.Columns.Add(New DataColumn("Credit", GetType(Double)))
        Tdt.Columns.Add(New DataColumn("CL-Debit", GetType(Double)))
        Tdt.Columns.Add(New DataColumn("CL-Credit", GetType(Double)))
        ' Set to "%" on heading rows and "" on account rows. GridView1_RowCellStyle reads it to
        ' style the headings.
        Tdt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        ' The cumulative flag is sent as 1 or 0, and the accounting start date, From and To are
        ' sent as yyyy-MM-dd text.
        ds = DbService1.fvGetTb(m_Constring, IIf(ChkCum.Checked, 1, 0), Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), txtBc.Text, "")
        Dim i As DataRow
        For Each i In ds.Tables(0).Rows
            ' An account is skipped when its opening, debit and credit are each under 0.001 in
            ' size; for example, opb of 0.0004 with no movement is dropped. This check runs before
            ' the heading check, so a group whose accounts are all skipped gets no heading.
            If Math.Abs(Rnull(i("opb"))) < 0.001 And Math.Abs(Rnull(i("debit"))) < 0.001 And Math.Abs(Rnull(i("credit"))) < 0.001 Then
                Continue For
            End If
            If Achead <> Trim(RnullS(i("grcod"))) Then
                ' A heading row carries zeros in all six amounts, so the column sums are
                ' unchanged. Those zeros show blank.
                Tdt.Rows.Add(RnullS(i("grcod")), RnullS(i("grnm")), 0, 0, 0, 0, 0, 0, "%")
            End If
            ' The sign of opb and clb picks the side: opb 150 fills OP-Debit with 150, and opb -80
            ' fills OP-Credit with 80. Debit and Credit are taken as the service gives them, and
            ' the name and place are joined with a space.
            Tdt.Rows.Add(RnullS(i("accod")), Trim(RnullS(i("acnm"))) & " " & Trim(RnullS(i("acpl"))), _
                IIf(Rnull(i("opb")) > 0, Rnull(i("opb")), 0), IIf(Rnull(i("opb")) < 0, -Rnull(i("opb")), 0), _
                Rnull(i("debit")), Rnull(i("credit")), _
                IIf(Rnull(i("clb")) > 0, Rnull(i("clb")), 0), IIf(Rnull(i("clb")) < 0, -Rnull(i("clb")), 0), "")
            Achead = Trim(RnullS(i("grcod")))
        Next
        Display_Tb()
    End Sub

    Private Sub Display_Tb()
        ' The columns are cleared so the grid builds them again from the new Tdt before they are
        ' formatted.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Tdt
        GridControl1.MainView = GridView1
        For Each Nm As String In New String() {"OP-Debit", "OP-Credit", "Debit", "Credit", "CL-Debit", "CL-Credit"}
            GridView1.Columns(Nm).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' The amounts use m_IDecpos decimals: with 2, 1500 shows as 1,500.00.
            GridView1.Columns(Nm).DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
            GridView1.Columns(Nm).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(Nm).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            ' Each amount column gets a footer sum over all of its rows. The heading rows add
            ' nothing, since they hold zeros.
            CType(GridView1.Columns.ColumnByFieldName(Nm), Columns.GridColumn).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            CType(GridView1.Columns.ColumnByFieldName(Nm), Columns.GridColumn).SummaryItem.DisplayFormat = "{0:n" + m_Idecpos.ToString + "}"
        Next
        GridView1.Columns("Ac_Head").Width = 300
        GridView1.Columns("Code").Width = 80
        ' s_flg is hidden but stays in the data, where RowCellStyle still reads it.
        GridView1.Columns("s_flg").Visible = False
        GridView1.Focus()
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' A zero in any amount column shows as blank; an account with opb 150 shows nothing
            ' under OP-Credit. Any error while reading the value leaves the default text.
            If e.Column.ToString = "Credit" Or _
                e.Column.ToString = "Debit" Or e.Column.ToString = "OP-Debit" Or _
                e.Column.ToString = "CL-Debit" Or e.Column.ToString = "OP-Credit" Or e.Column.ToString = "CL-Credit" Then
                If rnull(e.Value) = 0.0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            ' Heading rows, those flagged "%", are drawn bold on light grey.
            If RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg")) = "%" Then
                e.Appearance.BackColor = Color.LightGray
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The print header names the period by default, or only the To date when the cumulative
        ' box is ticked.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Trial Balance from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        If ChkCum.Checked Then
            GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Trial Balance as on " & Format(MskDtt.Value, "dd/MM/yyyy")
        End If
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' An empty branch passes without a lookup and goes to fvGetTb as empty text.
            If Len(Trim(txtBc.Text)) = 0 Then
                Return
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Return
            Else
                LblBc.Text = Brdata.Brnm
            End If
        Catch
        End Try
    End Sub

    Private Sub ChkCum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCum.CheckedChanged
        ' Ticking the cumulative box hides the From date, though its value is still sent to
        ' fvGetTb.
        If ChkCum.Checked = True Then
            LblDtf.Visible = False
            MskDtf.Visible = False
        Else
            LblDtf.Visible = True
            MskDtf.Visible = True
        End If
    End Sub
End Class
End Namespace
