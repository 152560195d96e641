' Builds a GST sales register for one branch and date range and shows it in a DevExpress grid.
' Each register row is one bill, one date or one month, with one amount column per sales ledger
' code. Load_Details runs from the OK button. It first reads the ledger heads to build the table's
' columns, then walks the detail rows, summing amounts per ledger and writing a row each time the
' grouping key changes, and finally binds and formats the grid. The load handler sets up the dates
' and branch, branch validation resolves branch names through the shared web service, and the
' print and export handlers work on the grid's current view. Pressing Enter on a grid row opens a
' voucher form, passing the voucher number through the global m_Gvouno.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns

Namespace allaNia
Public Class AcSalesRegNew
    ''' <summary>
    ''' Number of columns Load_Details adds to the report table; the caption and format loop takes
    ''' Totcols - 3 as the index of the last ledger column.
    ''' </summary>
    Dim Totcols As Integer
    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    ''' <summary>
    ''' In Load_Details this is the serial number of the last group row written, and Slno - 1 is
    ''' that row's index. The same field is then reused as a 1-based counter over ledger names while
    ''' the columns are formatted.
    ''' </summary>
    Dim Slno As Integer
    Dim ListDt As New DataTable
    Dim ListString As String
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn

    ''' <summary>
    ''' Row handle of the focused grid row, kept by FocusedRowChanged and read when Enter opens a
    ''' voucher.
    ''' </summary>
    Dim Crow As Integer
    Dim M_Dt As New DataTable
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
    ''' <summary>
    ''' Visible index of the focused grid column, kept by FocusedColumnChanged.
    ''' </summary>
    Dim Ccol As Integer
    Dim Srow As Integer
    Dim Scol As Integer
    Dim Lrow As Integer
    Dim Lcol As Integer
    Dim Ldt As New DataTable


    ''' <summary>
    ''' Resets the from-date to today; the load handler calls this and then replaces the value with
    ''' the accounting start date.
    ''' </summary>
    Sub Clearall()
        MskDtf.Value = Date.Today

    End Sub

    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Escape asks before closing only when neither alternate view flag is set, and otherwise just
    ''' clears Schflg. Enter moves focus on like Tab, except on buttons and grid views, which keep
    ''' their own Enter handling. F3 opens the grid's find panel.
    ''' </summary>
    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Schflg = False And LedFlg = False Then
                If MsgBox("Do You Want to Exit", vbQuestion + vbDefaultButton2 + vbYesNo) = vbYes Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            Schflg = False
        ElseIf e.KeyCode = Keys.Enter Then

            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F3 Then
            GridView1.ShowFindPanel()
        End If
    End Sub

    Private Sub SalesJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Fits the form to the primary screen's working area, then sizes the panel and grid inside
        ' it with fixed margins.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size

        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 100
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height - 50
        CmbView.SelectedIndex = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""

        DbService1.Url = m_URL
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""

        ' The from-date becomes the accounting start date, overriding the today value set by
        ' Clearall, and the to-date becomes today.
        MskDtf.Text = m_Sysc.AcStartDate
        MskDtt.Text = Date.Today

        ' With branch accounting on, the branch controls are shown. A non-empty m_BranchCode fixes
        ' the branch to that code and makes the box read-only. A non-empty m_UserBranch disables
        ' the box.
        If m_Sysc.BranchAccounting = True Then

            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True

            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False

            End If
            If Len(Trim(m_UserBranch)) <> 0 Then

                txtBc.Enabled = False

            End If
        End If

        ' Resolves the branch name beside the code for whatever txtBc now holds, whether or not
        ' branch accounting is on.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)

        LblBc.Text = Brdata.Brnm
    End Sub
    ''' <summary>
    ''' Builds the register table from the dates and branch in the controls and binds it to the
    ''' grid. Grouping only joins consecutive rows, so rows sharing a key that are not adjacent in
    ''' the query result give separate lines.
    ''' </summary>
    Private Sub Load_Details()


        Dim NewDt As New DataTable
        ' This local table shadows the class field of the same name, so the grid is bound to this
        ' table and the field stays untouched.
        Dim ListDt As New DataTable

        Dim Vn As Double
        Dim S_vtyp As String
        Dim LETyp As String
        Dim Strdate As String
        Dim Strrno As String
        Dim Strparty As String
        Dim Lecodedt() As String
        Dim Lecodedtasc() As String
        Dim Lecodename() As String
        Dim Leamt() As Double
        Dim Letot() As Double
        Dim Pendt As String
        Dim sNet As Double
        Dim ledAc As String
        Dim blDbms As DataSet

        Dim Lestr As String
        Dim Leamtdr() As Double
        Dim DbmsDs As DataSet

        Dim lestring As String

        Dim Lechd() As String
        Dim Lecodedr() As String
        Dim Lenamedr() As String

        Dim refStr As String
        Dim Ent_nm As String
        Dim Athdr As String

        Vn = 0
        LETyp = ""
        Pendt = ""
        Totcols = 0
        Dim indx As Integer = 0
        Strdate = ""
        Strrno = ""
        Lestr = ""

        Slno = 0

        ListDt = New DataTable
        ListDt.Clear()
        NewDt = New DataTable
        NewDt.Clear()
        ' Each row returned is one sales ledger head: its code becomes a column and its name that
        ' column's caption. When no heads are found the report stops here with a message.
        Csrdatafn.GetGstSalehead(Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), Trim(txtBc.Text), NewDt)
        If NewDt.Rows.Count < 1 Then
            MsgBox("No records found")
            Exit Sub
        End If
        ' The arrays are filled from index 1, so element 0 is unused; sizing them by the row count
        ' leaves room for one entry per head.
        ReDim Leamtdr(NewDt.Rows.Count), Lecodename(NewDt.Rows.Count), Lecodedtasc(NewDt.Rows.Count), Lecodedt(NewDt.Rows.Count), Lechd(NewDt.Rows.Count), Lecodedr(NewDt.Rows.Count), Lenamedr(NewDt.Rows.Count)

        ListDt.Columns.Add(New DataColumn("SlNo", GetType(String)))
        ListDt.Columns.Add(New DataColumn("Date", GetType(String)))

        Totcols = 2
        ' Bill mode adds BillNo, Party and RegNo after SlNo and Date. The text columns are
        ' therefore indexes 0 to 4 in bill mode and 0 to 1 otherwise, and the display-text handler
        ' and the format loop depend on this layout.
        If OptBill.Checked = True Then
            ListDt.Columns.Add(New DataColumn("BillNo", GetType(String)))
            ListDt.Columns.Add(New DataColumn("Party", GetType(String)))
            ListDt.Columns.Add(New DataColumn("RegNo", GetType(String)))
            Totcols = 5
        End If

        For Each dr As DataRow In NewDt.Rows
            Ent_nm = Trim(UCase(RnullS(dr("LE_COD"))))

            ' The column is named after the trimmed upper-case code. Lecodedtasc keeps the
            ' untrimmed upper-case code for matching detail rows, and Lecodename keeps the
            ' caption. Two heads with the same code would make Columns.Add throw a duplicate-name
            ' error.
            ListDt.Columns.Add(New DataColumn(Ent_nm, GetType(Double)))
            Totcols = Totcols + 1
            indx = indx + 1
            Lecodedt(indx) = Ent_nm
            Lecodedtasc(indx) = UCase(RnullS(dr("LE_COD")))
            Lecodename(indx) = RnullS(dr("AC_NM"))
        Next

        ReDim Leamt(indx), Letot(indx)
        For i = 1 To indx
            Leamt(indx) = 0
            Letot(indx) = 0
        Next
        DbmsDs = New DataSet

        ' Net and s_flg are always the last two columns and are counted in Totcols, which is why
        ' Totcols - 3 is the last ledger column.
        ListDt.Columns.Add(New DataColumn("Net", GetType(Double)))
        ListDt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        Totcols = Totcols + 2

        ' S_vtyp holds the previous row's grouping key. bflg stays False until the first row has
        ' been read, so no empty group is written before it.
        S_vtyp = 0
        Strparty = ""
        refStr = ""
        Dim bflg As Boolean = False

        NewDt = New DataTable
        NewDt.Clear()
        GridView1.Columns.Clear()
        SchView.Columns.Clear()

        GridControl1.DataSource = Nothing
        blDbms = New DataSet
        lestring = ""
        Csrdatafn.GetRptGstsalesgrid(CDate(Trim(MskDtf.Text)), CDate(Trim(MskDtt.Text)), Trim(txtBc.Text), NewDt)
        For Each dr As DataRow In NewDt.Rows

            ' The grouping key is voucher type plus voucher number in bill mode and the raw date
            ' in date mode. Otherwise it is month-year text, so every date in one month gives the
            ' same "MMM-yyyy" key.
            If OptBill.Checked = True Then
                Pendt = RnullS(dr("LE_VTYP")) + RnullS(dr("LE_VN"))

            Else
                If OptDate.Checked = True Then
                    Pendt = RnullS(dr("LE_DT"))
                Else
                    Pendt = Format(dr("LE_DT"), "MMM-yyyy")


                End If
            End If

            ' A key change ends the previous group. The group is written before the fields below
            ' are overwritten, so it still carries the previous group's date, party, voucher
            ' number and type.
            If S_vtyp <> Pendt And bflg = True Then
                Slno = Slno + 1

                If OptBill.Checked = True Then
                    DbService1.Url = m_URL
                    Strrno = ""
                    Lestr = ""
                    ' Looks up the account name and ad_stno for the previous bill by voucher
                    ' number and type; when nothing comes back, both stay blank.
                    DbmsDs = DbService1.fvGetRptACSalesREGDR(m_Constring, Vn, LETyp)


                    If DbmsDs.Tables(0).Rows.Count > 0 Then
                        Strrno = Trim(RnullS(DbmsDs.Tables(0).Rows(0)("ac_nm")))
                        Lestr = Trim(RnullS(DbmsDs.Tables(0).Rows(0)("ad_stno")))
                    End If
                    ' Values fill the columns in order: Strparty (le_rn) goes to BillNo, the
                    ' looked-up account name to Party, and ad_stno to RegNo.
                    ListDt.Rows.Add(Slno, Strdate, Strparty, Strrno, Lestr)
                Else
                    If OptDate.Checked = True Then
                        ' Date mode shows the group's last formatted date (dd/MM/yyyy), while
                        ' month mode shows the month key itself.
                        ListDt.Rows.Add(Slno, Strdate)

                    Else
                        ListDt.Rows.Add(Slno, S_vtyp)

                    End If
                End If

                ledAc = ""
                sNet = 0

                ' Copies each ledger's running amount into the row just added, at index Slno - 1
                ' because exactly one row is added per group. The amounts are summed into Net,
                ' added to Letot and then cleared for the next group. For example, 100 on one
                ' ledger and 18 on another give a Net of 118.
                For i = 1 To indx
                    ListDt.Rows(Slno - 1)(Lecodedt(i)) = Leamt(i)
                    sNet = sNet + Leamt(i)
                    Letot(i) = Letot(i) + Leamt(i)
                    Leamt(i) = 0
                Next

                ListDt.Rows(Slno - 1)("Net") = sNet

                ListDt.AcceptChanges()
                Strparty = ""
                refStr = ""

            End If


            If OptBill.Checked = True Then
                S_vtyp = RnullS(dr("LE_VTYP")) + RnullS(dr("LE_VN"))
            Else
                If OptDate.Checked = True Then
                    S_vtyp = RnullS(dr("LE_DT"))

                Else
                    S_vtyp = Format(dr("LE_DT"), "MMM-yyyy")

                End If
            End If

            bflg = True

            ' These take the current row's values, so in a group of several rows the last row's
            ' date, party, number and type are the ones written.
            Strdate = Format(dr("le_dt"), "dd/MM/yyyy")
            Strparty = Trim(RnullS(dr("le_rn")))
            Vn = rnull(dr("le_vn"))
            LETyp = RnullS(dr("le_vtyp"))


            Lestr = ""
            Strrno = ""

            ' Adds this row's amount to the ledger whose code matches, ignoring case; an amount
            ' whose code matches no head is not counted in any column.
            For i = 1 To indx
                If Lecodedtasc(i) = UCase(RnullS(dr("le_cod"))) Then
                    Leamt(i) = Leamt(i) + rnull(dr("le_amt"))
                End If
            Next
        Next


        ' Flushes the last group, which the loop never writes.
        If NewDt.Rows.Count < 1 Then
            MsgBox("No records found")
            Exit Sub
        End If
        ' Writes the group still open when the rows run out, in the same way as inside the loop.
        Slno = Slno + 1
        If OptBill.Checked = True Then
            DbService1.Url = m_URL
            Strrno = ""
            Lestr = ""
            DbmsDs = DbService1.fvGetRptACSalesREGDR(m_Constring, Vn, LETyp)


            If DbmsDs.Tables(0).Rows.Count > 0 Then
                Strrno = Trim(RnullS(DbmsDs.Tables(0).Rows(0)("ac_nm")))
                Lestr = Trim(RnullS(DbmsDs.Tables(0).Rows(0)("ad_stno")))
            End If
            ListDt.Rows.Add(Slno, Strdate, Strparty, Strrno, Lestr)
        Else
            If OptDate.Checked = True Then
                ListDt.Rows.Add(Slno, Strdate)

            Else
                ListDt.Rows.Add(Slno, S_vtyp)

            End If
        End If


        ledAc = ""
        sNet = 0

        For i = 1 To indx

            ListDt.Rows(Slno - 1)(Lecodedt(i)) = Leamt(i)
            sNet = sNet + Leamt(i)
            Letot(i) = Letot(i) + Leamt(i)
            Leamt(i) = 0
        Next


        ListDt.Rows(Slno - 1)("Net") = sNet

        ListDt.AcceptChanges()
        ' Adds a row with Total in the Date column; the column totals shown come from the footer
        ' sums configured below.
        ListDt.Rows.Add("", "Total")

        Slno = Slno + 1
        sNet = 0
        For i = 1 To indx
            sNet = sNet + Letot(i)
            Letot(i) = 0
        Next
        Dim svv As Integer
        svv = 0

        GridView1.Columns.Clear()

        GridControl1.MainView = GridView1
        ' With the columns cleared, binding lets the grid create one column per table column in
        ' table order, so the Columns(i) indexes below match the table layout.
        GridControl1.DataSource = ListDt

        GridView1.ShowFindPanel()
        GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Net").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Net").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        GridView1.Columns("Net").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Net").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("s_flg").Visible = False

        ' The footer sum on Net gives the grand total of all group rows, shown with m_IDecpos
        ' decimals.
        GridView1.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = " {0:n" + m_IDecpos.ToString + "}"


        Slno = 0

        Athdr = "Total:"

        ' Ledger columns run from index 5 in bill mode, or 2 otherwise, up to Totcols - 3. For
        ' example, bill mode with three heads gives Totcols 10, so indexes 5 to 7, and Slno 1 to 3
        ' picks each head's name as the caption. Only the first ledger column's footer gets the
        ' "Total:" prefix, because Athdr is cleared after the first pass.
        For i As Object = IIf(OptBill.Checked = True, 5, 2) To Totcols - 3
            Slno = Slno + 1
            GridView1.Columns(i).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns(i).DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
            GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

            GridView1.Columns(i).Caption = Lecodename(Slno)
            GridView1.Columns(i).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns(i).SummaryItem.DisplayFormat = Athdr + " {0:n" + m_IDecpos.ToString + "}"
            Athdr = ""
        Next


        GridView1.Columns("Date").Width = 80
        GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True

        GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(GridView1.Appearance.GroupFooter.Font, Drawing.FontStyle.Bold)

        GridV()

    End Sub
    ''' <summary>
    ''' Moves focus to the grid, ignoring any failure.
    ''' </summary>
    Private Sub GridV()
        Try
            GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Disables OK while the report loads; Finally re-enables it whether Load_Details ends
    ''' normally, exits early or throws.
    ''' </summary>
    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        BtnOk.Enabled = False
        Try
            Load_Details()
        Finally
            BtnOk.Enabled = True
        End Try

    End Sub
    Private Sub btnexit_Click(sender As Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' F3 opens the branch search for txtBc; any error is ignored.
    ''' </summary>
    Private Sub txtBc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")

            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' An empty code is accepted without a lookup. An unknown code or a failed lookup cancels
    ''' validation, so focus stays in the box; a known code updates the name label.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating

        Try
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
        Catch
            e.Cancel = True
        End Try

    End Sub

    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Enter opens the voucher behind the focused row. A zero s_vou means there is no voucher;
    ''' otherwise the number goes into the global m_Gvouno before the form is shown, which is how
    ''' the form receives it. The form is picked by the s_vtyp code, and some codes share a form: 01
    ''' and RD, 03 and PD, 05 and JD, 07 and SD. Unlisted codes do nothing, and errors are
    ''' swallowed.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown

        Try

            If e.KeyCode = Keys.Enter Then


                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) = 0 Then Exit Sub

                Select Case RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
                    Case "OD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        DRNote.Show()
                        Exit Sub
                    Case "OC"

                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        CRNote.Show()
                        Exit Sub
                    Case "01"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                        Exit Sub

                    Case "M1"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouXgrid.Show()
                        Exit Sub
                    Case "JX"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMCRXgrid.Show()
                        Exit Sub
                    Case "60" 'Contra
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Contravou.Show()
                        Exit Sub
                    Case "JY"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMDRXgrid.Show()
                        Exit Sub
                    Case "RD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                        Exit Sub
                    Case "02"

                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Salesvoucher.Show()
                        Exit Sub
                    Case "M3"

                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouXgrid.Show()
                        Exit Sub
                    Case "03"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                        Exit Sub
                    Case "PD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                        Exit Sub
                    Case "04"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Purchasevoucher.Show()
                        Exit Sub
                    Case "05"

                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                        Exit Sub
                    Case "JD"

                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                        Exit Sub
                    Case "06"

                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        PurchaseReturnvoucher.Show()
                        Exit Sub

                    Case "07"

                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                        Exit Sub
                    Case "SD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()

                        Exit Sub
                    Case "MJ"

                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BrJVXgrid.Show()
                        Exit Sub
                    Case "50"

                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouAdvXgrid.Show()
                        Exit Sub
                    Case "55"


                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouAdvXgrid.Show()
                        Exit Sub
                End Select




            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Blanks zero amounts so empty ledger cells look empty: columns past visible index 4 in bill
    ''' mode, or past 1 otherwise, matching the text column layout. Because it uses the visible
    ''' index, moving or hiding columns shifts which columns are affected.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try

            If OptBill.Checked = True Then
                If e.Column.VisibleIndex > 4 Then

                    If rnull(e.Value) = 0 Then
                        e.DisplayText = ""
                    End If
                End If
            Else
                If e.Column.VisibleIndex > 1 Then

                    If rnull(e.Value) = 0 Then
                        e.DisplayText = ""
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The print preview header carries the firm name and the chosen date range, on A4 with
        ' narrow margins.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm + vbCrLf + "Sales Register from " + Format(MskDtf.Value, "dd/MM/yyyy") + " To " + Format(MskDtt.Value, "dd/MM/yyyy")


        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5

        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()

    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown

    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Rows whose s_flg is "*" are drawn in bold black on light blue.
    ''' </summary>
    Private Sub Gridview1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try

            Dim stfg As String = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))

            If stfg = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New System.Drawing.Font(e.Appearance.Font, Drawing.FontStyle.Bold)

            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged

        ' Choosing an export format starts the export at once.
        ExportTo()
    End Sub
    ''' <summary>
    ''' The selected index picks the format: 0 xlsx, 1 xls, 2 PDF, 3 Docx, 4 HTML, 5 CSV, 6 RTF, 7
    ''' MHT, 8 TXT; any other index does nothing. The file name defaults to DAYBOOK, and cancelling
    ''' the dialog aborts. SchView is exported when Schflg is set, LedView when LedFlg is set, and
    ''' GridView1 otherwise.
    ''' </summary>
    Private Sub ExportTo()

        Dim sFilepath As String = ""

        SaveFileDialog1.FileName = "DAYBOOK"

        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            sFilepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXlsx(sFilepath)
            ElseIf LedFlg = True Then
                LedView.ExportToXlsx(sFilepath)
            Else


                GridView1.ExportToXlsx(sFilepath)
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"

            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sFilepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXls(sFilepath)
            ElseIf LedFlg = True Then
                LedView.ExportToXls(sFilepath)

            Else

                GridView1.ExportToXls(sFilepath)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then

            SaveFileDialog1.DefaultExt = "PDF"

            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            sFilepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToPdf(sFilepath)
            ElseIf LedFlg = True Then
                LedView.ExportToPdf(sFilepath)
            Else

                GridView1.ExportToPdf(sFilepath)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"

            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            sFilepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToDocx(sFilepath)
            ElseIf LedFlg = True Then
                LedView.ExportToDocx(sFilepath)
            Else

                GridView1.ExportToDocx(sFilepath)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then

            SaveFileDialog1.DefaultExt = "HTML"

            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            sFilepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToHtml(sFilepath)
            ElseIf LedFlg = True Then
                LedView.ExportToHtml(sFilepath)
            Else

                GridView1.ExportToHtml(sFilepath)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"

            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            sFilepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToCsv(sFilepath)
            ElseIf LedFlg = True Then
                LedView.ExportToCsv(sFilepath)
            Else

                GridView1.ExportToCsv(sFilepath)
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"

            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            sFilepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToRtf(sFilepath)
            ElseIf LedFlg = True Then
                LedView.ExportToRtf(sFilepath)
            Else

                GridView1.ExportToRtf(sFilepath)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"

            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            sFilepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToMht(sFilepath)
            ElseIf LedFlg = True Then
                LedView.ExportToMht(sFilepath)
            Else

                GridView1.ExportToMht(sFilepath)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"

            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            sFilepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToText(sFilepath)
            ElseIf LedFlg = True Then
                LedView.ExportToText(sFilepath)
            Else

                GridView1.ExportToText(sFilepath)
            End If
        End If
    End Sub


End Class
End Namespace
