Imports DevExpress.Utils
Namespace allaNia
''' <summary>
''' DC Register Detailed (Inventory > Reports > Sales Reports): the lines of the delivery notes of
''' the period, grouped by document, laid out as its sibling SalesRegisterNew.
''' </summary>
Public Class DCRegDet
    ''' <summary>
    ''' DetdataFn supplies the grid rows through GetDetDCreg. BrdataFn.GetBrmas fills Brdata, which
    ''' is then read for the branch name and for whether the branch exists.
    ''' </summary>
    Dim DetdataFn As New ClassPurchaseReportfn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Load_Details replaces this table on every run, so the grid never keeps rows from an earlier
    ''' period.
    ''' </summary>
    Private M_Dt As New DataTable

    Private Sub DCRegDet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub DCRegDet_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default answer, so pressing Enter in the box keeps the
            ' form open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter is left alone on buttons and grids so they keep their own Enter handling.
            ' Anywhere else it is turned into Tab to move to the next field.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Return
            End If
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub DCRegDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form fills the primary screen's working area. The panel and grid are sized from it
        ' with fixed margins.
        Me.Size = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        DtpFr.Value = System.DateTime.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        ' The service URL must be set before GetBrmas below uses DbService1.
        DbService1.Url = m_URL
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' Len is used as a Boolean here, so any non-empty branch code locks the field to that
            ' branch.
            If Len(Trim(m_BranchCode)) Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            ' A non-empty m_UserBranch disables the field entirely.
            If Len(Trim(m_UserBranch)) Then
                txtBc.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>Loads the lines of the period, formats the quantity and money columns with their totals and groups them by document.</summary>
    Private Sub Load_Details()
        ' Columns are cleared so the grid builds them from the new table. The formatting below
        ' looks those columns up by name.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        M_Dt = New DataTable
        ' Both dates are passed as yyyy-MM-dd strings, and the branch code is trimmed.
        DetdataFn.GetDetDCreg(Format(DtpFr.Value, "yyyy-MM-dd"), Format(DtPto.Value, "yyyy-MM-dd"), Trim(txtBc.Text), M_Dt, DbService1)
        GridControl1.DataSource = M_Dt
        ' If any named column is missing, the exception is swallowed. The remaining formatting and
        ' the grouping are then skipped.
        Try
            GridView1.Columns("Free").Visible = False
            GridView1.Columns("Code").Visible = False
            GridView1.Columns("Product").Width = 200
            GridView1.Columns("Qty").DisplayFormat.FormatType = FormatType.Numeric
            ' Str puts a leading space before a positive number, which Trim removes. For example,
            ' m_Iqtypos 3 gives "N3".
            GridView1.Columns("Qty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            GridView1.Columns("Pack").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("Pack").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            For Each Fld As String In New String() {"Rate", "Amount", "Discount", "Tax", "Net"}
                GridView1.Columns(Fld).DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns(Fld).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns(Fld).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                ' Rate is formatted but gets no footer total. The other four columns get a Sum
                ' footer, where m_IDecpos 2 gives "{0:n2}".
                If Fld <> "Rate" Then
                    GridView1.Columns(Fld).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns(Fld).SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                End If
            Next
            ' Grouping on BillNo puts each document's lines under its own group row, and all
            ' groups start expanded.
            GridView1.Columns("BillNo").GroupIndex = 0
            GridView1.ExpandAllGroups()
            Me.GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The button stays disabled for the whole load, so a second click cannot start another
        ' one.
        BtnOk.Enabled = False
        Call Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' An empty branch is accepted without a check. An unknown code cancels and keeps
            ' focus, and any exception is swallowed without cancelling.
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
            Else
                LblBc.Text = Brdata.Brnm
            End If
        Catch
        End Try
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The printed header is the firm name, a line break, then the chosen date range in
        ' dd/MM/yyyy form.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "DC Register Detailed from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

End Class
End Namespace
