' Builds an account schedule for the group code in TxtSch and lets the user drill from a schedule
' row into that account's ledger, and from a ledger row into the voucher form for that entry. All
' three views (SchView, LedView, GridView1) are shown in GridControl1. The flags Schflg and LedFlg
' record which view is current, and the OK button, printing, exporting, F3 and Escape all branch
' on them. Get_Schedule fills Ldt and Display_Schdule binds it. Get_Ledger replaces it with the
' ledger table. Escape rebinds the Ldt kept from the last schedule. Focus handlers copy the
' focused row into Srow, Lrow and Crow, and the key handlers and the OK button read those copies.
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Namespace allaNia
Public Class SCHNew

    Dim Grdata As New ClassGrmas
    Dim GrdataFn As New ClassGrmasFn
    Private ListDt As New DataTable
    Private ListString As String
    ''' <summary>
    ''' Schflg and LedFlg pick the current view. Get_Schedule sets Schflg and clears LedFlg,
    ''' Get_Ledger does the reverse, and Escape from a ledger restores the schedule state. When
    ''' neither flag is set, printing and exporting fall through to GridView1.
    ''' </summary>
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    ''' <summary>
    ''' LedCode holds the code of the account last opened from the schedule with Enter. While a
    ''' ledger is up, BtnOk reloads the ledger for this code with the current dates and branch.
    ''' </summary>
    Dim LedCode As String
    Dim Opt As String

    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Crow is set only from GridView1's focused-row event.
    ''' </summary>
    Dim Crow As Integer
    Private M_Dt As New DataTable
    ''' <summary>
    ''' Tpay and Trct hold per-group running totals in Get_Schedule. They are reset to zero each
    ''' time a new group header row is added.
    ''' </summary>
    Dim Tpay As Double
    Dim Trct As Double
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf As Date
    Dim Dtt As Date
    Dim Opb As Double
    Dim Pdat As Date
    Dim Acname As String
    Dim LedDt As New DataTable
    Dim Clb As Double
    Dim Zflg As Double
    Dim Ccol As Integer
    ''' <summary>
    ''' Srow is the focused row handle in SchView. Enter on the schedule and BtnOk use it to read
    ''' that row's Code and Ac_Head.
    ''' </summary>
    Dim Srow As Integer
    Dim Scol As Integer
    ''' <summary>
    ''' Lrow is the focused row handle in LedView. Get_Ledger restores focus to it, the voucher
    ''' lookup on Enter reads s_vou and s_vtyp from it, and opening a new ledger from the schedule
    ''' resets it to 0.
    ''' </summary>
    Dim Lrow As Integer
    Dim Lcol As Integer
    Dim Ldt As New DataTable
    Dim Grct As Double
    Dim Gpay As Double

    'schedule
    Private Topbdr As Double
    Private Gopbdr As Double
    Private TOpbcr As Double
    Private GopbCr As Double
    Private Tclbdr As Double
    Private Gclbdr As Double
    Private Tclbcr As Double
    Private GclbCr As Double
    ''' <summary>
    ''' Mrow is the schedule row Display_Schdule focuses after rebinding. It is copied from Srow
    ''' before a ledger opens, so returning with Escape lands on the row the user left. Load sets it
    ''' to 0.
    ''' </summary>
    Private Mrow As Integer

    Public Sub Clearall()
        ' Only the from-date is reset here. The to-date, branch and group boxes keep their values.
        MskDtf.Value = Date.Today
    End Sub
    ''' <summary>
    ''' The form is maximised each time it is activated, not only on first show.
    ''' </summary>
    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' The exit prompt appears unless a ledger is up. From a ledger, Escape goes back to the
            ' schedule already held in Ldt.
            If LedFlg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
                    Me.Close()
                    Return
                End If
            Else
                LedFlg = False
                Schflg = True
                Display_Schdule()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Buttons and grids keep their own Enter handling. Everywhere else Enter acts
            ' as Tab.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is System.Windows.Forms.DataGridView Or TypeOf Me.ActiveControl Is GridControl Then
                Return
            Else
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            ' While the branch box has focus, F3 is left to txtBc_KeyDown, which opens the branch
            ' search. Elsewhere F3 opens the find panel of the current view, chosen by the same
            ' flags as printing.
            If txtBc.Focused = False Then
                If Schflg = True Then
                    SchView.ShowFindPanel()
                ElseIf LedFlg = True Then
                    LedView.ShowFindPanel()
                Else
                    GridView1.ShowFindPanel()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The form takes the full working area of the primary screen. Panel1 is sized to the form less
    ''' fixed margins (20 wide, 150 high), and the grid fills Panel1.
    ''' </summary>
    Private Sub SalesJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Width - 20
        Panel1.Height = Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        Mrow = 0

        'code added on 19.06.2014
        CmbView.SelectedIndex = 0
        ' Schflg starts true, so BtnOk, print and export treat the form as a schedule before
        ' anything has been generated.
        Schflg = True
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        ' The service URL must be set before the branch lookup below, since GetBrmas is handed
        ' DbService1.
        DbService1.Url = m_URL
        ' Branch fields are shown only under branch accounting. A non-blank m_BranchCode fixes the
        ' box to that branch, fills in its name and takes it out of the tab order. A non-blank
        ' m_UserBranch disables the box.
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
    ''' <summary>
    ''' A blank group code does nothing. In schedule mode this rebuilds the schedule. In ledger mode
    ''' it reloads the ledger for LedCode with the current dates, after refreshing Acname (used in
    ''' the print header) from schedule row Srow. The button is disabled before the work and
    ''' re-enabled afterwards in each branch.
    ''' </summary>
    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        If Len(Trim(TxtSch.Text)) = 0 Then
            Return
        End If
        BtnOk.Enabled = False
        If Schflg Then
            Get_Schedule(Trim(TxtSch.Text))
            BtnOk.Enabled = True
        Else
            If LedFlg Then
                Acname = Trim(RnullS(SchView.GetRowCellValue(Srow, "Ac_Head")))
                Get_Ledger(Trim(LedCode))
                BtnOk.Enabled = True
            Else
                BtnOk.Enabled = True
            End If
        End If

    End Sub
    Private Sub btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' F3 opens the branch search for this box. Any exception from the search is swallowed.
    ''' </summary>
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' A blank branch is accepted as is. An unknown code sets e.Cancel, which keeps focus in the
    ''' box. A known code shows its name in LblBc. Exceptions are swallowed, so a failed lookup lets
    ''' focus leave.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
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

    ''' <summary>
    ''' Ccol stores the visible index, not the field name, of GridView1's focused column.
    ''' </summary>
    Private Sub GridView1_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Any of the six amount columns whose value rnull turns into 0 shows as blank, so only
    ''' non-zero amounts are printed. The match is on the column's ToString, not on its field name.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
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

    Private Sub txtBc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBc.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' LedFlg is tested before Schflg, so the ledger header wins if both are set. The ledger
        ' header starts at AcStartDate in cumulative mode and at MskDtf otherwise, as Get_Ledger does.
        If LedFlg Then
            LedView.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Ledger of " & Acname & " from " & IIf(ChkCum.Checked, Format(m_Sysc.AcStartDate, "dd/MM/yyyy"), Format(MskDtf.Value, "dd/MM/yyyy")) & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
            LedView.ShowRibbonPrintPreview()
            Return
        End If
        If Schflg Then
            ' The schedule header names only the to-date, as a position "as on" that day.
            SchView.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Schedule as on " & Format(MskDtt.Value, "dd/MM/yyyy")
            SchView.ShowRibbonPrintPreview()
            Return
        End If

        ' The trial-balance header names a period by default. It is replaced by an "as on" header
        ' when cumulative mode is ticked.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Trial Balance from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        If ChkCum.Checked Then
            GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Trial Balance as on " & Format(MskDtt.Value, "dd/MM/yyyy")
        End If
        GridView1.ShowRibbonPrintPreview()

    End Sub

    Private Sub GridControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown

    End Sub

    ''' <summary>
    ''' The schedule is built as one flat table: a header row for each group, followed by one row
    ''' per account with a non-zero amount. Each account's signed amount goes into the Debit or
    ''' Credit column by its sign. The table is left in Ldt for Display_Schdule and for Escape from
    ''' a ledger.
    ''' </summary>
    Private Sub Get_Schedule(ByVal Code As String)
        Dim Gpay As Double
        Dim Grct As Double
        Dim lSchdt As New DataTable
        Dim dbt As Double
        Dim crt As Double
        Dim ds As New DataSet
        Schflg = True
        LedFlg = False
        Dim Achead As String = ""
        ' Dots are stripped from the code, so "1.02" is sent as "102".
        Code = Replace(Code, ".", "")
        ' A new table is created on every call, so the previous schedule is dropped. Escape from a
        ' ledger always returns to the latest one.
        Ldt = New DataTable
        Ldt.Columns.Add(New DataColumn("Code", GetType(String)))
        Ldt.Columns.Add(New DataColumn("Ac_Head", GetType(String)))
        Ldt.Columns.Add(New DataColumn("Debit", GetType(Double)))
        Ldt.Columns.Add(New DataColumn("Credit", GetType(Double)))

        Ldt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        ' The service gets 1 or 0 for cumulative mode, the entry start date, the from and to dates
        ' as yyyy-MM-dd, and the branch text. The from-date is passed even while ChkCum hides it.
        ds = DbService1.fvGetSchedules(m_Constring, IIf(ChkCum.Checked, 1, 0), Format(m_Sysc.AcEntryStartDate, "yyyy-MM-dd"), Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), txtBc.Text, Code, "")
        lSchdt = ds.Tables(0)
        Dim i As DataRow
        For Each i In lSchdt.Rows
            ' Accounts whose amount is within 0.001 of zero are skipped entirely. A group whose
            ' accounts are all skipped gets no header row.
            If Math.Abs(Rnull(i("debit"))) < 0.001 Then
                Continue For
            End If
            ' Achead holds the previous row's group code. A header is added whenever the code
            ' changes, so rows of one group must arrive together, otherwise the same group header
            ' appears again.
            If Achead <> Trim(RnullS(i("grcod"))) Then
                Trct = 0
                Tpay = 0
                ' Header rows carry zero amounts and the marker "%" in s_flg. SchView_RowCellStyle
                ' draws "%" rows bold on grey, and the zero amounts display as blank.
                Ldt.Rows.Add(RnullS(i("grcod")), RnullS(i("grnm")), 0, 0, "%")
            End If
            ' A positive amount is placed in the Debit column and added to Trct and Grct. A
            ' negative or zero amount goes, made positive, into the Credit column and Tpay and
            ' Gpay. For example, 250 gives Debit 250 and Credit 0, while -75 gives Debit 0 and
            ' Credit 75.
            If (Rnull(i("debit")) > 0) Then
                Trct = Trct + Math.Abs(Rnull(i("debit")))
                Grct = Grct + Math.Abs(Rnull(i("debit")))
                crt = Math.Abs(Rnull(i("debit")))
                dbt = 0
            Else
                Tpay = Tpay + Math.Abs(Rnull(i("debit")))
                Gpay = Gpay + Math.Abs(Rnull(i("debit")))
                dbt = Math.Abs(Rnull(i("debit")))
                crt = 0
            End If

            ' Account rows get four values and leave s_flg empty, so they are not styled. Ac_Head
            ' joins the trimmed acnm and acpl with a space. Each amount is passed through
            ' TransformN with m_Idecpos and read back with Val before it is stored as a Double.
            Ldt.Rows.Add(RnullS(i("accod")), Trim(RnullS(i("acnm"))) & " " & Trim(RnullS(i("acpl"))), _
            Val(TransformN(crt, 14, m_Idecpos, True, "")), Val(TransformN(dbt, 14, m_Idecpos, True, "")))
            Achead = Trim(RnullS(i("grcod")))
        Next
        Display_Schdule()
    End Sub

    ''' <summary>
    ''' Rebinds Ldt to the grid and reapplies every SchView column setting by field name. It
    ''' therefore expects Ldt to contain the columns Code, Ac_Head, Debit, Credit and s_flg. It is
    ''' used both after a fresh Get_Schedule and when returning from a ledger.
    ''' </summary>
    Private Sub Display_Schdule()
        Dim j As Integer = 0
        SchView.Columns.Clear()
        GridControl1.DataSource = Ldt
        SchView.GroupSummary.Clear()
        ' The Debit group summary sums Debit within each group of rows when the user groups by a
        ' column through the group panel.
        Dim svi As GridGroupSummaryItem = New GridGroupSummaryItem()

        svi.FieldName = "Debit"
        svi.SummaryType = DevExpress.Data.SummaryItemType.Sum
        svi.ShowInGroupColumnFooter = SchView.Columns.Item("Debit")
        SchView.GroupSummary.Add(svi)

        Dim svi1 As GridGroupSummaryItem = New GridGroupSummaryItem()

        svi1.FieldName = "Credit"
        svi1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        svi1.ShowInGroupColumnFooter = SchView.Columns.Item("Credit")

        SchView.OptionsView.ShowGroupPanel = True
        GridControl1.MainView = SchView
        ' Footer totals use m_Idecpos decimals. With m_Idecpos 2 the format is "Total: {0:n2}", so
        ' a sum of 1250 shows as "Total: 1,250.00".
        CType(SchView.Columns.ColumnByFieldName("Debit"), Columns.GridColumn).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        CType(SchView.Columns.ColumnByFieldName("Debit"), Columns.GridColumn).SummaryItem.DisplayFormat = "Total: {0:n" + m_Idecpos.ToString + "}"
        CType(SchView.Columns.ColumnByFieldName("Credit"), Columns.GridColumn).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        CType(SchView.Columns.ColumnByFieldName("Credit"), Columns.GridColumn).SummaryItem.DisplayFormat = "Total: {0:n" + m_Idecpos.ToString + "}"

        SchView.Columns("Debit").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        SchView.Columns("Credit").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Str puts a leading space before a positive number, so Trim is needed. Str(2) is " 2",
        ' which becomes "N2".
        SchView.Columns("Debit").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        SchView.Columns("Credit").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        SchView.Columns("Debit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        SchView.Columns("Debit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        SchView.Columns("Credit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        SchView.Columns("Credit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        SchView.Columns("Ac_Head").Width = 500
        SchView.Columns("Code").Width = 80
        ' s_flg is hidden but still read by SchView_RowCellStyle to style the header rows.
        SchView.Columns("s_flg").Visible = False
        ' Focus goes back to Mrow, so after Escape from a ledger the schedule row that was opened
        ' is selected again.
        SchView.FocusedRowHandle = Mrow
        SchView.Focus()

    End Sub

    
    ''' <summary>
    ''' Loads one account's ledger into LedView. For users with a non-zero m_UserTyp, a positive
    ''' CheckLocked result returns before anything changes, so the schedule stays up and the flags
    ''' are untouched.
    ''' </summary>
    Private Sub Get_Ledger(ByVal Code As String)
        Dim ds As New DataSet
        Dim Achead As String = ""
        If m_UserTyp <> 0 Then
            If DbService1.CheckLocked(m_Constring, Trim(Code), m_LogedinUser) > 0 Then
                Return
            End If
        End If
        LedFlg = True
        Schflg = False

        ' The start date is AcStartDate in cumulative mode and MskDtf otherwise. The same code is
        ' passed twice as both ends of the account range, so only that one account is fetched.
        ds = DbService1.fvGetLEDGERNEW(m_Constring, IIf(ChkCum.Checked, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(MskDtf.Value, "yyyy-MM-dd")), Format(MskDtt.Value, "yyyy-MM-dd"), txtBc.Text, Code, Code, "C")
        LedDt = ds.Tables(0)
        Dim j As Integer = 0
        ' Columns are cleared so the grid builds them again from LedDt's own columns. All column
        ' settings below assume LedDt contains these field names.
        LedView.Columns.Clear()
        GridControl1.DataSource = LedDt
        GridControl1.MainView = LedView
        LedView.ViewCaption = "LEDGER"
        LedView.Columns("Debit").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Credit").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Debit").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        LedView.Columns("Credit").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        LedView.Columns("Debit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Debit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Credit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Credit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        LedView.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Balance").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Particulars").Width = 200
        LedView.Columns("Date").Width = 80
        ' s_flg, s_slno, s_vtyp, s_vou and UNTYP are hidden and also kept out of the customization
        ' form. s_flg, s_vtyp and s_vou are still read by the row styling and the Enter handler.
        LedView.Columns("s_flg").Visible = False
        LedView.Columns("s_slno").Visible = False
        LedView.Columns("s_vtyp").Visible = False
        LedView.Columns("s_vou").Visible = False
        LedView.Columns("Particulars").Width = 200
        LedView.Columns("ChequeNo").Caption = "Cheque/Ref.No"
        LedView.Columns("Date").Width = 80
        LedView.Columns("s_flg").OptionsColumn.ShowInCustomizationForm = False
        LedView.Columns("s_flg").Visible = False
        LedView.Columns("s_slno").OptionsColumn.ShowInCustomizationForm = False
        LedView.Columns("s_slno").Visible = False
        LedView.Columns("s_vtyp").OptionsColumn.ShowInCustomizationForm = False
        LedView.Columns("s_vtyp").Visible = False
        LedView.Columns("s_vou").OptionsColumn.ShowInCustomizationForm = False
        LedView.Columns("s_vou").Visible = False
        LedView.Columns("UNTYP").OptionsColumn.ShowInCustomizationForm = False
        LedView.Columns("UNTYP").Visible = False
        LedView.Columns("Description").Visible = False
        LedView.Columns("Remark").Visible = False
        LedView.Columns("Narration").Visible = False
        ' The Branch column stays visible only under branch accounting with a blank branch box,
        ' where rows from more than one branch can appear.
        If Not m_Sysc.BranchAccounting Or Len(Trim(txtBc.Text)) <> 0 Then
            LedView.Columns("Branch").Visible = False
        End If


        ' The rows are grouped by Achead and every group is expanded, so all ledger lines show
        ' without the user opening any group.
        LedView.Columns("Achead").GroupIndex = 0
        LedView.ExpandAllGroups()

        ' Focus is restored to Lrow, which is 0 when the ledger was opened from the schedule.
        ' SendKeys then queues an Up-arrow keystroke for whichever control has focus when it is
        ' processed.
        LedView.FocusedRowHandle = Lrow
        SendKeys.Send("{UP}")

    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Cumulative mode hides the from-date. The ledger then starts at AcStartDate, and the schedule
    ''' service receives the cumulative flag.
    ''' </summary>
    Private Sub ChkCum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCum.CheckedChanged
        If ChkCum.Checked = True Then
            LblDtf.Visible = False
            MskDtf.Visible = False
        Else
            LblDtf.Visible = True
            MskDtf.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Zero Debit and Credit cells in the schedule, header rows included, display as blank.
    ''' </summary>
    Private Sub SchView_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles SchView.CustomColumnDisplayText
        Try
            If e.Column.ToString = "Debit" Or e.Column.ToString = "Credit" Then
                If rnull(e.Value) = 0.0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rows whose s_flg is "%" are the group headers added by Get_Schedule. They are drawn bold,
    ''' black on light grey.
    ''' </summary>
    Private Sub SchView_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles SchView.RowCellStyle
        Dim sFlg As String
        Try
            sFlg = RnullS(SchView.GetRowCellValue(e.RowHandle, "s_flg"))
            If sFlg = "%" Then
                e.Appearance.BackColor = Color.LightGray
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter on a schedule row saves the row in Mrow for the return trip and resets Lrow. It then
    ''' opens the ledger for that row's Code. On a group header row, Code holds the group code, and
    ''' that is what gets passed.
    ''' </summary>
    Private Sub SchView_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SchView.KeyDown
        If e.KeyCode = Keys.Enter Then
            Mrow = Srow
            Lrow = 0
            Acname = Trim(RnullS(SchView.GetRowCellValue(Srow, "Ac_Head")))
            LedCode = Trim(RnullS(SchView.GetRowCellValue(Srow, "Code")))
            Get_Ledger(Trim(RnullS(SchView.GetRowCellValue(Srow, "Code"))))
        End If
    End Sub

    ''' <summary>
    ''' Srow is kept current here because SchView_KeyDown1 and BtnOk read it instead of asking the
    ''' view for its focused row.
    ''' </summary>
    Private Sub SchView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles SchView.FocusedRowChanged
        Srow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Columns are matched by their Name ("colDebit", "colCredit"), not by caption as in the other
    ''' two views.
    ''' </summary>
    Private Sub LedView_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles LedView.CustomColumnDisplayText
        Try
            If e.Column.Name = "colDebit" Or e.Column.Name = "colCredit" Then
                If rnull(e.Value) = 0.0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LedView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles LedView.FocusedRowChanged
        Lrow = e.FocusedRowHandle
    End Sub

    'added on 26.06.2014
    Private Sub LedView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        ' Escape rebinds the saved schedule and returns focus to it. Enter on a ledger row with a
        ' non-zero s_vou puts that number in m_Gvouno and shows the voucher form chosen by s_vtyp.
        ' Type codes not listed, and any exception, do nothing.
        If e.KeyCode = Keys.Escape Then
            LedFlg = False
            Schflg = True
            GridControl1.DataSource = Ldt
            Display_Schdule()
            SchView.Focus()
        Else
            Try
                If e.KeyCode = Keys.Enter Then
                    If rnull(LedView.GetRowCellValue(Lrow, "s_vou")) <> 0.0 Then
                        ' Several type codes share one form: "01" and "RD" both show
                        ' ReceiptVoucher, "03" and "PD" show Paymentvoucher, "05" and "JD" show
                        ' Journalvoucher, and "07" and "SD" show SalesReturnvoucher.
                        Select Case RnullS(LedView.GetRowCellValue(Lrow, "s_vtyp"))
                            Case "01"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                ReceiptVoucher.Show()
                                Exit Sub
                            Case "M1"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                BRReceiptvoucher.Show()
                                Exit Sub
                            Case "RD"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                ReceiptVoucher.Show()
                                Exit Sub
                            Case "02"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                Salesvoucher.Show()
                            Case "M3"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                BRPayvouXgrid.Show()
                            Case "03"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                Paymentvoucher.Show()
                                Exit Sub
                            Case "PD"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                Paymentvoucher.Show()
                                Exit Sub
                            Case "04"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                Purchasevoucher.Show()
                                Exit Sub
                            Case "05"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                Journalvoucher.Show()
                                Exit Sub
                            Case "JX"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))
                                BRJvouCedit.Show()
                                Exit Sub
                            Case "60"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))
                                Contravou.Show()
                                Exit Sub
                            Case "JY"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))
                                BRanchJvDebitVoucher.Show()
                                Exit Sub
                            Case "JD"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                Journalvoucher.Show()
                                Exit Sub
                            Case "06"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                PurchaseReturnvoucher.Show()
                                Exit Sub
                            Case "07"
                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                SalesReturnvoucher.Show()
                                Exit Sub
                            Case "SD"

                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                SalesReturnvoucher.Show()
                                Exit Sub
                            Case "MJ"

                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                BrJVXgrid.Show()
                                Exit Sub
                            Case "50"

                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                BRRctvouAdvXgrid.Show()
                                Exit Sub
                            Case "55"

                                m_Gvouno = rnull(LedView.GetRowCellValue(Lrow, "s_vou"))

                                BRPayvouAdvXgrid.Show()
                                Exit Sub
                        End Select
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
        
    End Sub

    ''' <summary>
    ''' The ledger marks its highlighted rows with "*" in s_flg, not the "%" that the schedule uses.
    ''' </summary>
    Private Sub LedView_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles LedView.RowCellStyle
        Dim sFlg As String
        Try
            sFlg = RnullS(LedView.GetRowCellValue(e.RowHandle, "s_flg"))
            If sFlg = "*" Then
                e.Appearance.BackColor = Color.LightGray
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Export starts on every change of selection in CmbExport, so choosing a format is the export
    ''' command.
    ''' </summary>
    Private Sub CmbExport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbExport.SelectedIndexChanged
        ExportTo()
    End Sub
    ''' <summary>
    ''' Offers a save dialog whose default name matches the current mode: BSHEET, SCHEDULE or
    ''' LEDGER. It then exports the current view in the chosen format. Cancelling the dialog writes
    ''' nothing, and an index outside 0 to 8 does nothing.
    ''' </summary>
    Private Sub ExportTo()
        Dim FileName As String = ""
        SaveFileDialog1.FileName = "BSHEET"
        ' LEDGER is assigned after SCHEDULE, so the ledger name wins if both flags are set. The
        ' view checks below test Schflg first.
        If Schflg Then
            SaveFileDialog1.FileName = "SCHEDULE"
        End If
        If LedFlg Then
            SaveFileDialog1.FileName = "LEDGER"
        End If

        ' Indexes 0 to 8 map in order to xlsx, xls, PDF, Docx, HTML, CSV, RTF, MHT and TXT. Each
        ' branch sets DefaultExt, which is added only when the typed name has no extension.
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXlsx(FileName)
                Return
            End If
            If LedFlg Then
                LedView.ExportToXlsx(FileName)
                Return
            End If
            GridView1.ExportToXlsx(FileName)

        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXls(FileName)
                Return
            End If
            If LedFlg Then
                LedView.ExportToXls(FileName)
                Return
            End If
            GridView1.ExportToXls(FileName)

        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToPdf(FileName)
                Return
            End If
            If LedFlg Then
                LedView.ExportToPdf(FileName)
                Return
            End If
            GridView1.ExportToPdf(FileName)

        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToDocx(FileName)
                Return
            End If

            If LedFlg Then
                LedView.ExportToDocx(FileName)
                Return
            End If
            GridView1.ExportToDocx(FileName)

        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToHtml(FileName)
                Return
            End If
            If LedFlg Then
                LedView.ExportToHtml(FileName)
                Return
            End If
            GridView1.ExportToHtml(FileName)

        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToCsv(FileName)
                Return
            End If
            If LedFlg Then
                LedView.ExportToCsv(FileName)
                Return
            End If
            GridView1.ExportToCsv(FileName)


        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToRtf(FileName)
                Return
            End If
            If LedFlg Then
                LedView.ExportToRtf(FileName)
                Return
            End If
            GridView1.ExportToRtf(FileName)

        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToMht(FileName)
                Return
            End If
            If LedFlg Then
                LedView.ExportToMht(FileName)
                Return
            End If
            GridView1.ExportToMht(FileName)

        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToText(FileName)
                Return
            End If
            If LedFlg Then
                LedView.ExportToText(FileName)
                Return
            End If
            GridView1.ExportToText(FileName)

        End If

    End Sub

    ''' <summary>
    ''' F3 opens the group search for the schedule code box.
    ''' </summary>
    Private Sub TxtSch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSch.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtSch)
        End If
    End Sub

    Private Sub TxtSch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSch.TextChanged

    End Sub

    ''' <summary>
    ''' An unknown group code cancels validation, which keeps focus in the box. Unlike txtBc, a
    ''' blank code is not exempt and goes through GetGrmas as well. Without a valid group, LblSch
    ''' keeps the last good name.
    ''' </summary>
    Private Sub TxtSch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSch.Validating
        GrdataFn.GetGrmas(TxtSch.Text, Grdata, DbService1)
        If Grdata.GrExists = True Then
            LblSch.Text = Grdata.Grnm
        Else
            e.Cancel = True
            Return
        End If

    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown

    End Sub
End Class
End Namespace
