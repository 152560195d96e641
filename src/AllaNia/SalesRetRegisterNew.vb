Imports DevExpress.Utils
Namespace allaNia
''' <summary>
''' Sales Return Register (Inventory > Reports > Sales Reports): the sales returns of the period,
''' laid out as its sibling SalesRegisterNew. Enter on a row shows that document's lines in LedView;
''' Escape goes back to the list.
''' </summary>
Public Class SalesRetRegisterNew
    Dim DetdataFn As New ClassPurchaseReportfn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Handle of the row focused in GridView1, kept current by GridView1_FocusedRowChanged and read
    ''' when Enter opens a document.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Id of the open document kept as text, so BtnOk can reload the same document through Val
    ''' without going back to the list.
    ''' </summary>
    Dim LedCode As String
    ''' <summary>
    ''' Bill number of the open document, used only in the printed header of the detailed view.
    ''' </summary>
    Dim LedNo As String
    ''' <summary>
    ''' True while LedView shows a document; it decides what BtnOk reloads, what Button1 prints and
    ''' whether the form's Escape offers to exit.
    ''' </summary>
    Dim Ledflg As Boolean
    Private M_Dt As New DataTable
    ''' <summary>
    ''' Row handle to focus again when the list is shown; set to 0 on load and saved on each Enter.
    ''' </summary>
    Dim Mrow As Integer

    Private Sub SalesRetRegisterNew_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub SalesRetRegisterNew_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' While a document is open the form's Escape does nothing, leaving LedView_KeyDown to
            ' go back to the list instead of offering to exit.
            If Ledflg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    Me.Close()
                End If
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves on as Tab does, except on buttons and DataGridView, where it keeps its
            ' own meaning.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Return
            End If
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub SalesRetRegisterNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Example: a 1366 x 728 working area gives Panel1 1346 x 578 and a 1331 x 578 grid.
        Me.Size = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        Mrow = 0
        ' Only the start date is set to today; DtPto keeps whatever value it already has.
        DtpFr.Value = System.DateTime.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' A nonzero length counts as True, so a set m_BranchCode locks the box to that branch
            ' and shows its name.
            If Len(Trim(m_BranchCode)) Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            ' A non-empty m_UserBranch also disables the box, so the branch cannot be changed at
            ' all.
            If Len(Trim(m_UserBranch)) Then
                txtBc.Enabled = False
            End If
        End If
    End Sub

    Private Sub Load_Details()
        ' Both views lose their columns so they are rebuilt from the new table's columns before
        ' GridV formats them by name.
        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        GridControl1.DataSource = Nothing
        M_Dt = New DataTable
        ' The dates go as year-month-day text, the same whatever the machine's date format is.
        DetdataFn.GetSretreg(Format(DtpFr.Value, "yyyy-MM-dd"), Format(DtPto.Value, "yyyy-MM-dd"), Trim(txtBc.Text), M_Dt, DbService1)
        GridV()
    End Sub

    ''' <summary>Binds the list, formats its money columns with their totals and groups it by date.</summary>
    Private Sub GridV()
        GridControl1.DataSource = M_Dt
        GridControl1.MainView = Me.GridView1
        ' If any named column is missing, formatting stops silently and the list stays bound
        ' unformatted.
        Try
            For Each Fld As String In New String() {"Amount", "Discount", "Tax", "Net"}
                GridView1.Columns(Fld).DisplayFormat.FormatType = FormatType.Numeric
                ' Str puts a leading space before a positive number, which Trim removes; m_IDecpos
                ' of 2 gives N2.
                GridView1.Columns(Fld).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns(Fld).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns(Fld).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns(Fld).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                ' With m_IDecpos of 2, a column total of 1234.5 shows as 1,234.50 under an en-US
                ' culture.
                GridView1.Columns(Fld).SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            Next
            GridView1.Columns("Party").Width = 250
            GridView1.Columns("Id").Visible = False
            GridView1.Columns("Date").GroupIndex = 0
            ' Grouping by Date collapses rows under date headers, so all groups are opened to keep
            ' every return visible.
            GridView1.ExpandAllGroups()
            ' Coming back from a document, this puts the focus on the row that was opened.
            GridView1.FocusedRowHandle = Mrow
            Me.GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The button stays disabled during the query so a second click cannot start another load.
        BtnOk.Enabled = False
        If Ledflg = True Then
            Call Get_ledger(Val(LedCode))
        Else
            Call Load_Details()
        End If
        BtnOk.Enabled = True
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search for txtBc; any exception from it is ignored.
                m_SrchBranch(txtBc, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' A blank branch is accepted without lookup; an unknown one keeps the focus in the
            ' box, a known one shows its name.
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
        If Ledflg = True Then
            ' The header is the firm name, a line break, then the title with the open bill number.
            LedView.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "Sales Return Register Detailed of No. " & LedNo
            LedView.ShowRibbonPrintPreview()
        Else
            GridView1.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "Sales Return Register from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
            GridView1.ShowRibbonPrintPreview()
        End If
    End Sub

    ''' <summary>Shows the lines of document Id in LedView, with the totals of its money columns.</summary>
    Private Sub Get_ledger(ByVal code As Double)
        Dim Getdb As New DataTable
        ' The flag is set before the query, so BtnOk and Escape treat the form as showing a
        ' document from here on.
        Ledflg = True
        DetdataFn.GetSretregdet(code, Getdb, Trim(txtBc.Text), DbService1)
        LedView.Columns.Clear()
        GridControl1.DataSource = Getdb
        ' Swapping MainView replaces the list with the detail while M_Dt stays intact, so GridV
        ' can bring the list back without a new query.
        GridControl1.MainView = Me.LedView
        LedView.Columns("Free").Visible = False
        LedView.Columns("Code").Visible = False
        LedView.Columns("Product").Width = 200
        LedView.Columns("Qty").DisplayFormat.FormatType = FormatType.Numeric
        ' Qty and Pack use the quantity places m_Iqtypos; the money columns below use m_IDecpos.
        LedView.Columns("Qty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Pack").DisplayFormat.FormatType = FormatType.Numeric
        LedView.Columns("Pack").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        For Each Fld As String In New String() {"Rate", "Amount", "Discount", "Tax", "Net"}
            LedView.Columns(Fld).DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns(Fld).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns(Fld).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            ' Rate gets the format and alignment but no footer sum; the other four are totalled.
            If Fld <> "Rate" Then
                LedView.Columns(Fld).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                LedView.Columns(Fld).SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            End If
        Next
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Saved so that Escape from the document returns the focus to this row.
            Mrow = Crow
            LedNo = Trim(RnullS(GridView1.GetRowCellValue(Crow, "BillNo")))
            ' The Id is kept as text for BtnOk, while Get_ledger gets it as a number straight from
            ' the cell.
            LedCode = Trim(RnullS(GridView1.GetRowCellValue(Crow, "Id")))
            Call Get_ledger(rnull(GridView1.GetRowCellValue(Crow, "Id")))
        End If
    End Sub

    Private Sub LedView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Clearing the flag lets the form's Escape offer to exit again; GridV rebinds the kept
            ' M_Dt and refocuses Mrow.
            Ledflg = False
            Call GridV()
        End If
    End Sub

End Class
End Namespace
