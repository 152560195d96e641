Namespace allaNia
''' <summary>
''' Cheque Clearing Entry (Transactions > Cheque Clearing Entry): lists the entries of a bank
''' account between two dates (those not cleared by the To date, or all) through ClassBrsEntryFn,
''' takes the date each cleared in the bank, and saves the clearing dates; the balances as per
''' books and as per bank are shown for the To date.
''' </summary>
Public Class ChequeReal

    ''' <summary>
    ''' True from a mouse press on PnlHeader until its release; only while it is set do mouse moves
    ''' over the header move the form.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' Distance from the form's left edge to the cursor at the press, and in mousey the distance
    ''' from its top edge; the move handler subtracts them so the form keeps the same grip point
    ''' under the cursor.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Filled by TxtCode's validation; its Acid is copied into TxtCode.Tag, which Show_Balance
    ''' reads.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    ''' <summary>
    ''' Filled by TxtBc's validation; its Brid is copied into TxtBc.Tag for Show_Balance.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim BrsData As New ClassBrsEntry
    Dim BrsDataFn As New ClassBrsEntryFn
    ''' <summary>
    ''' Raw rows of the last Getbrs call. Load_Cheques refills it and copies it into a new display
    ''' table, so the grid never edits these rows directly.
    ''' </summary>
    Dim ChqDt As New DataTable

    Private Sub ChequeReal_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ChequeReal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Turning validation off lets the form close even while TxtCode or TxtBc holds a value
            ' its Validating handler would reject. Without it, a blank account code would cancel
            ' the close.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub

    Private Sub ChequeReal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' DefaultButton2 makes No the default answer, so pressing Enter on the prompt
                ' keeps the form open.
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    Me.Close()
                End If
            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter acts as Tab in the entry fields. On a button it must still click the
                ' button, and in the grid it keeps the grid's own row movement, so both are left
                ' alone.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    Private Sub ChequeReal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DbService1.Url = m_URL
            ' The range starts at the accounting start date and ends at the working date; index 0
            ' selects the first entry of CmbOpt.
            dtpFrom.Value = m_Sysc.AcStartDate
            dtpTo.Value = m_Date
            CmbOpt.SelectedIndex = 0
            TxtBc.Text = m_DefaultBranch
            If m_Sysc.BranchAccounting Then
                ' Len returns a number that VB converts to Boolean, so any non-blank code counts
                ' as true. A user tied to a branch, e.g. code "02", gets that branch locked in.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    TxtBc.TabStop = False
                End If
            Else
                ' Without branch accounting the branch field and its labels are hidden, but TxtBc
                ' still holds m_DefaultBranch and is passed to Getbrs.
                LblBr.Visible = False
                TxtBc.Visible = False
                LblBc.Visible = False
            End If
            ' Runs the branch check once at load, so LblBc and TxtBc.Tag match the branch code set
            ' above before any list is shown.
            TxtBc_Validating(Me, Nothing)
        Catch
        End Try
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        ' F3 opens the account search limited by the filter AC_UNTYP='BA'; the chosen code is
        ' placed in TxtCode.
        If e.KeyCode = Keys.F3 Then m_SrchAcmas(TxtCode, "AC_UNTYP='BA'")
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Leaving for the exit or close buttons skips the check, so the form can be shut while
            ' the code is blank or unknown.
            If ActiveControl Is CmdExit() Or ActiveControl Is BtnHeaderClose() Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then
                ' A blank or unknown code sets Cancel, which keeps focus in the field so the user
                ' cannot tab past it.
                e.Cancel = True : Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True : Exit Sub
            End If
            LblAcnm.Text = Acdata.Acnm
            ' The id goes to Tag because Show_Balance needs the account id, while Getbrs takes the
            ' typed code.
            TxtCode.Tag = Acdata.Acid
        Catch
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(TxtBc, "")
    End Sub

    ''' <summary>A blank branch takes every branch; a code must be a known branch.</summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit() Or ActiveControl Is BtnHeaderClose() Then Exit Sub
            LblBc.Text = ""
            ' Label and Tag are cleared first. A blank code therefore leaves Tag at 0, and an
            ' unknown code cannot keep the previous branch's id.
            TxtBc.Tag = 0
            If Len(Trim(TxtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True : Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
        End Try
    End Sub

    Private Sub CmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdShow.Click
        ' Nothing is loaded without an account code; moving focus back to the field makes its
        ' validation run when the user leaves it.
        If Len(Trim(TxtCode.Text)) = 0 Then
            TxtCode.Focus()
            Exit Sub
        End If
        Load_Cheques()
    End Sub

    ''' <summary>
    ''' Lists the bank's entries for the chosen dates and option. A row's Cleared box and ClDate
    ''' are what Save writes back; the entry's le_id stays in a hidden column.
    ''' </summary>
    Private Sub Load_Cheques()
        Try
            ' Dates go as yyyy-MM-dd text, the branch as the typed code (blank included) and the
            ' option as CmbOpt's index. The service's rows come back in ChqDt.
            BrsDataFn.Getbrs(Trim(TxtCode.Text), Format(dtpFrom.Value, "yyyy-MM-dd"), Format(dtpTo.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), CmbOpt.SelectedIndex, BrsData, ChqDt, DbService1)
            Dim Dt As New DataTable
            ' Id keeps le_id hidden for Save. Date and ChequeDate are preformatted dd/MM/yyyy
            ' text, while ClDate stays a Date so the user can edit it.
            Dt.Columns.Add(New DataColumn("Id", GetType(Double)))
            Dt.Columns.Add(New DataColumn("Date", GetType(String)))
            Dt.Columns.Add(New DataColumn("VouNo", GetType(String)))
            Dt.Columns.Add(New DataColumn("Particulars", GetType(String)))
            Dt.Columns.Add(New DataColumn("ChequeNo", GetType(String)))
            Dt.Columns.Add(New DataColumn("ChequeDate", GetType(String)))
            Dt.Columns.Add(New DataColumn("Debit", GetType(Double)))
            Dt.Columns.Add(New DataColumn("Credit", GetType(Double)))
            Dt.Columns.Add(New DataColumn("Cleared", GetType(Boolean)))
            Dt.Columns.Add(New DataColumn("ClDate", GetType(Date)))
            For Each r As DataRow In ChqDt.Rows
                ' The cheque column shows le_chn when it is non-blank and le_rn otherwise: le_chn
                ' blank and le_rn "R15" gives "R15". Cleared is ticked exactly when le_cdt holds a
                ' date, and ClDate copies that date or stays DBNull.
                Dt.Rows.Add(rnull(r("le_id")),
                            Format(Rnulld(r("le_dt")), "dd/MM/yyyy"),
                            RnullS(r("le_vtyp")) & " " & RnullS(r("le_vn")),
                            RnullS(r("particulars")),
                            IIf(Len(Trim(RnullS(r("le_chn")))), RnullS(r("le_chn")), RnullS(r("le_rn"))),
                            IIf(IsDBNull(r("le_chdt")), "", Format(Rnulld(r("le_chdt")), "dd/MM/yyyy")),
                            rnull(r("debit")),
                            rnull(r("credit")),
                            Not IsDBNull(r("le_cdt")),
                            IIf(IsDBNull(r("le_cdt")), DBNull.Value, r("le_cdt")))
            Next
            ' Rows are marked unchanged, so Save writes only those the user then changes.
            Dt.AcceptChanges()
            ' A new table is bound on every load, so unsaved ticks from the previous list are
            ' dropped.
            DgvChq.DataSource = Dt
            With DgvChq
                .EnableHeadersVisualStyles = False
                .ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.DodgerBlue
                .ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.White
                With .Columns
                    .Item("Id").Visible = False
                    .Item("Date").Width = 90 : .Item("Date").ReadOnly = True
                    .Item("VouNo").Width = 90 : .Item("VouNo").HeaderText = "Vou.No." : .Item("VouNo").ReadOnly = True
                    .Item("Particulars").Width = 300 : .Item("Particulars").ReadOnly = True
                    .Item("ChequeNo").Width = 110 : .Item("ChequeNo").HeaderText = "Cheque No." : .Item("ChequeNo").ReadOnly = True
                    .Item("ChequeDate").Width = 90 : .Item("ChequeDate").HeaderText = "Ch.Date" : .Item("ChequeDate").ReadOnly = True
                    .Item("Debit").Width = 110 : .Item("Debit").ReadOnly = True
                    ' Str puts a leading space before a positive number, which LTrim removes. With
                    ' m_IDecpos 2 the format is "N2", so 1234.5 shows as 1,234.50.
                    .Item("Debit").DefaultCellStyle.Format = ("N" & LTrim(Str(m_IDecpos)))
                    .Item("Debit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("Credit").Width = 110 : .Item("Credit").ReadOnly = True
                    .Item("Credit").DefaultCellStyle.Format = ("N" & LTrim(Str(m_IDecpos)))
                    .Item("Credit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("Cleared").Width = 60
                    .Item("ClDate").Width = 90 : .Item("ClDate").HeaderText = "Cl.Date"
                    .Item("ClDate").DefaultCellStyle.Format = "dd/MM/yyyy"
                End With
            End With
            ' Balances are refreshed after every load, including the load that follows a save.
            Show_Balance()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Show_Balance()
        Dim Dt As New DataTable
        ' Uses the ids kept in the two Tags rather than the typed codes, with the To date as the
        ' balance date.
        BrsDataFn.GetbrsBAL(Val(TxtCode.Tag), Format(dtpTo.Value, "yyyy-MM-dd"), Val(TxtBc.Tag), Dt, DbService1)
        If Dt.Rows.Count > 0 Then
            ' The absolute amount is formatted and the sign becomes a suffix: -2500 shows as 2500
            ' followed by " Cr", while 0 and positive amounts get " Dr". When no row comes back,
            ' both labels keep their previous text.
            LblBookBal.Text = Trim(TransformN(Math.Abs(rnull(Dt.Rows(0)("bookbal"))), 13, m_IDecpos, True, "")) & IIf(rnull(Dt.Rows(0)("bookbal")) < 0, " Cr", " Dr")
            LblBankBal.Text = Trim(TransformN(Math.Abs(rnull(Dt.Rows(0)("bankbal"))), 13, m_IDecpos, True, "")) & IIf(rnull(Dt.Rows(0)("bankbal")) < 0, " Cr", " Dr")
        End If
    End Sub

    ''' <summary>A row ticked as cleared takes the To date as its clearing date until one is typed.</summary>
    Private Sub DgvChq_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvChq.CellEndEdit
        If DgvChq.Columns(e.ColumnIndex).Name = "Cleared" Then
            ' Only a newly ticked row with no date gets the To date, and a typed date is kept.
            ' Unticking does not clear the date; Save sends blanks for any unticked row anyway.
            If DgvChq.Rows(e.RowIndex).Cells("Cleared").Value = True And IsDBNull(DgvChq.Rows(e.RowIndex).Cells("ClDate").Value) Then
                DgvChq.Rows(e.RowIndex).Cells("ClDate").Value = dtpTo.Value.Date
            End If
        End If
    End Sub

    Private Sub DgvChq_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvChq.CurrentCellDirtyStateChanged
        ' Committing at once makes a checkbox tick reach the cell value straight away, instead of
        ' waiting for the user to leave the cell.
        If DgvChq.IsCurrentCellDirty Then DgvChq.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>Writes the clearing date and flag of every listed entry whose Cleared box or date changed.</summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Dim Dt As DataTable = DgvChq.DataSource
            If Dt Is Nothing Then Exit Sub
            ' Pushes an edit still open in the grid into its DataRow. Without this, the last
            ' changed row could stay Unchanged and be skipped.
            DgvChq.EndEdit() : BindingContext(Dt).EndCurrentEdit()
            For Each r As DataRow In Dt.Rows
                ' Rows were accepted at load, so only rows the user touched are Modified. A row
                ' ticked and then unticked is still Modified and gets the blank write.
                If r.RowState = DataRowState.Modified Then
                    If r("Cleared") = True And Not IsDBNull(r("ClDate")) Then
                        ' The date goes as yyyy-MM-dd text with flag "1". A ticked row whose date
                        ' was cleared falls through to the blank write below.
                        BrsDataFn.AddBrs(Format(CDate(r("ClDate")), "yyyy-MM-dd"), "1", r("Id"), DbService1)
                    Else
                        BrsDataFn.AddBrs("", "", r("Id"), DbService1)
                    End If
                End If
            Next
            ' Reloading brings back the stored state and resets every row to Unchanged, so a
            ' second Save does not resend the same rows.
            Load_Cheques()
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
        Me.Dispose()
    End Sub

    Private Sub PnlHeader_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' Example: with the cursor at X 500 and the form's Left at 300, mousex is 200; when the
        ' cursor moves to 520, the form's Left becomes 320.
        mousex = (System.Windows.Forms.Cursor.Position.X - Me.Left)
        mousey = (System.Windows.Forms.Cursor.Position.Y - Me.Top)
    End Sub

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
