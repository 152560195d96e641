' Builds a sales return register for a date range and branch, with one column per account and one
' row per bill, per date or per month, depending on the option chosen. Load sets the date range
' and the branch fields, and the Generate button runs Load_Details. Load_Details first reads the
' account header rows to create the columns, then reads the detail entries, folds them into rows
' and binds the table to GridView1 with number formats and column sums. Display handlers blank
' zero amounts and highlight rows whose s_flg is "*". Enter on a row opens a voucher form picked
' by the row's type code, and the print and export handlers send the grid or another view to
' preview or to a file.
Imports System.Math
Imports System.ComponentModel
Namespace allaNia
Public Class AcSalesRetRegNew

    ''' <summary>
    ''' Running count of the columns added to Pdt in Load_Details. The summary-format loop uses it
    ''' to find the last account column.
    ''' </summary>
    Dim Totcols As Integer
    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    ''' <summary>
    ''' Sets the from-date to today. SalesJournal_Load calls this first and then overwrites the
    ''' from-date with the accounting start date, so on load only direct callers keep today's date.
    ''' </summary>
    Public Sub Clearall()
        Me.MskDtf.Value = Date.Today
    End Sub

    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Escape asks before closing, but only when neither Schflg nor LedFlg is set, and then clears
    ''' Schflg. Enter on any control except a button or grid sends Tab to move focus on, so a grid
    ''' keeps Enter for its own row handling.
    ''' </summary>
    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Schflg = False And LedFlg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                    Return
                End If
            End If
            Schflg = False
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf (Me.ActiveControl) Is Button Or TypeOf (Me.ActiveControl) Is DataGridView Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            GridView1.ShowFindPanel()
        End If
    End Sub


#Region "Acrep"
    ''' <summary>
    ''' Row counter in Load_Details. Because rows are added in order, Slno - 1 is the index of the
    ''' row just added. After the rows are built it is reused as a 1-based index into sName for the
    ''' column captions.
    ''' </summary>
    Dim Slno As Integer
    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' Schflg and LedFlg decide which view ExportTo writes (SchView, LedView or GridView1) and
    ''' whether Escape offers to close the form.
    ''' </summary>
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String

    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn

    ''' <summary>
    ''' Row handle of the focused grid row, kept up to date by GridView1_FocusedRowChanged and read
    ''' when Enter opens a voucher.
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
    Dim Ccol As Integer

    Dim Srow As Integer
    Dim Scol As Integer


    Dim Lrow As Integer
    Dim Lcol As Integer
    Dim Ldt As New DataTable

    ''' <summary>
    ''' Sizes the form and grid to the screen's working area, sets the date range from the
    ''' accounting start date to today, and sets up the branch. Branch fields are shown only under
    ''' branch accounting. A fixed m_BranchCode locks the code, and a user branch disables the box.
    ''' The branch name label is then filled from the branch master.
    ''' </summary>
    Private Sub SalesJournal_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load


        With Me
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With

        Me.Panel1.Width = Me.Width - 20
        Me.Panel1.Height = Me.Height - 100

        Me.GridControl1.Width = Panel1.Width - 15
        Me.GridControl1.Height = Panel1.Height - 50

        Me.CmbView.SelectedIndex = 0

        Call Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""

        DbService1.Url = m_URL
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""

        ' This runs after Clearall, so the from-date starts at the accounting start date and not
        ' at today.
        MskDtf.Text = m_Sysc.AcStartDate
        MskDtt.Text = Date.Today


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

        ' Looks up the branch master for the code now in the box, so the label shows the name of
        ' the default or fixed branch.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm

    End Sub
    ''' <summary>
    ''' Builds the register table. The header query gives one row per account, and each becomes a
    ''' Double column named by its upper-cased LE_COD. The detail query's entries are summed into
    ''' those columns per group. A group's row is written when the grouping key changes, and the
    ''' last group is written after the loop. The table is then bound to GridView1 and formatted.
    ''' With no header rows it shows a message and stops before touching the grid.
    ''' </summary>
    Private Sub Load_Details()
        Dim Cdt As New DataTable
        Dim Pdt As New DataTable
        Dim Ovdb As Double = 0
        Dim irt As String = ""
        Dim a As String = ""
        Dim b As String
        Dim c As String
        Dim Grstot As String
        Totcols = 0

        Dim rowno As Integer = 0
        Dim Itotchg As String = ""
        Dim r As String = ""
        Dim aa As String = ""
        Dim Inscd As String
        Slno = 0

        Pdt = New DataTable
        Pdt.Clear()
        Cdt = New DataTable
        Cdt.Clear()

        ' Header query for the chosen range and branch. Its rows define the account columns, in
        ' the order returned.
        Csrdatafn.GetGstSrethead(Format((Me.MskDtf.Value), "yyyy/MM/dd"), Format((Me.MskDtt.Value), "yyyy/MM/dd"), Trim(txtBc.Text), Cdt)

        If Cdt.Rows.Count < 1 Then
            MsgBox("No records found")
            Exit Sub
        End If

        ' These arrays are indexed from 1 to rowno (one slot per header account), so they are
        ' sized Count + 1 and slot 0 is left unused. cur holds the running amounts of the open
        ' group, sCode the codes matched against detail rows, dCode the column names and sName the
        ' captions.
        Dim cur As Double() = New Double(Cdt.Rows.Count) {}
        Dim sCode As String() = New String(Cdt.Rows.Count) {}
        Dim sName As String() = New String(Cdt.Rows.Count) {}
        Dim cCode As String() = New String(Cdt.Rows.Count) {}
        Dim dCode As String() = New String(Cdt.Rows.Count) {}
        Dim gCode As String() = New String(Cdt.Rows.Count) {}
        Dim tCode As String() = New String(Cdt.Rows.Count) {}

        ' Column order matters to later code. SlNo and Date come first, then in bill mode BillNo,
        ' Party and RegNo, then the account columns, then Net and s_flg. The display-text handler
        ' and the caption loop count positions from this layout.
        Pdt.Columns.Add(New DataColumn("SlNo", GetType(String)))
        Pdt.Columns.Add(New DataColumn("Date", GetType(String)))
        Totcols = 2

        If OptBill.Checked = True Then
            Pdt.Columns.Add(New DataColumn("BillNo", GetType(String)))
            Pdt.Columns.Add(New DataColumn("Party", GetType(String)))
            Pdt.Columns.Add(New DataColumn("RegNo", GetType(String)))

            Totcols = 5
        End If

        For Each sr As DataRow In Cdt.Rows
            b = Trim(UCase(RnullS(sr("LE_COD"))))
            Pdt.Columns.Add(New DataColumn(b, GetType(Double)))
            Totcols = Totcols + 1
            rowno = rowno + 1
            dCode(rowno) = b
            sCode(rowno) = UCase(RnullS(sr("LE_COD")))
            sName(rowno) = RnullS(sr("AC_NM"))


        Next
        ' drate holds each account's grand total over all emitted groups, and grows as each
        ' group's row is written.
        Dim crate(rowno) As Double
        Dim drate(rowno) As Double

        For Row As Integer = 1 To rowno
            crate(rowno) = 0
            drate(rowno) = 0
        Next


        Dim ds As New DataSet
        ' Net holds the sum of a row's account columns. s_flg is added last and hidden in the
        ' grid, and RowCellStyle reads it to highlight rows.
        Pdt.Columns.Add(New DataColumn("Net", GetType(Double)))
        Pdt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        Totcols = Totcols + 2
        b = 0 : c = "" : Grstot = ""
        ' With chngflg False, no group is open yet, so the first detail row only opens a group and
        ' emits nothing.
        Dim chngflg As Boolean = False

        Cdt = New DataTable
        Cdt.Clear()
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Dim ds1 As New DataSet
        Dim Cdat As String = ""
        ' The detail entries for the same range and branch. Only consecutive rows with the same
        ' key merge into one register row, so a key that reappears later in the result starts a
        ' new row.
        Csrdatafn.GetRptGstsretgrid(CDate(Trim(MskDtf.Text)), CDate(Trim(MskDtt.Text)), Trim(txtBc.Text), Cdt)


        For Each sr As DataRow In Cdt.Rows

            ' The grouping key: voucher type plus number in bill mode, the entry date in date
            ' mode, otherwise the month as "MMM-yyyy". Rows from the same month therefore fall
            ' into one row only in month mode.
            If OptBill.Checked = True Then
                a = RnullS(sr("LE_VTYP")) & RnullS(sr("LE_VN"))
            ElseIf OptDate.Checked = True Then
                a = RnullS(sr("LE_DT"))
            Else
                a = Format((sr("LE_DT")), "MMM-yyyy")
            End If
            ' A key different from the open group's key closes that group. Example: keys A, A, B.
            ' Row 1 opens A. Row 2 adds to A. Row 3 writes A's row, then opens B, and B is written
            ' after the loop.
            If b <> a And chngflg Then

                Slno = Slno + 1

                ' At this point b, Itotchg, c, Ovdb and irt still hold values from the last detail
                ' row of the group being closed, because they are updated only after this block.
                ' In bill mode that voucher number and type are sent to the web service to fetch
                ' the party name and registration number, which stay blank if it returns no rows.
                If OptBill.Checked Then
                    DbService1.Url = m_URL
                    r = ""
                    aa = ""
                    ds = DbService1.fvGetRptACSalesRETREGCR(m_Constring, Ovdb, irt)
                    If ds.Tables(0).Rows.Count > 0 Then
                        r = Trim(RnullS(ds.Tables(0).Rows(0)("ac_nm")))
                        aa = Trim(RnullS(ds.Tables(0).Rows(0)("ad_stno")))
                    End If
                    Pdt.Rows.Add(Slno, Itotchg, c, r, aa)
                Else
                    If OptDate.Checked Then
                        Pdt.Rows.Add(Slno, Itotchg)
                    Else
                        Pdt.Rows.Add(Slno, b)
                    End If

                End If
                Inscd = ""
                Dim mrkup As Double = 0
                ' Copies each account's running amount into the new row, sums them into Net, adds
                ' them to the grand totals, and clears cur for the next group.
                For Row As Integer = 1 To rowno
                    Pdt.Rows(Slno - 1)(dCode(Row)) = cur(Row)
                    mrkup = mrkup + cur(Row)
                    drate(Row) = drate(Row) + cur(Row)
                    cur(Row) = 0
                Next
                Pdt.Rows(Slno - 1)("Net") = mrkup
                Pdt.AcceptChanges()
                c = "" : Grstot = ""
            End If

            If OptBill.Checked Then
                b = RnullS(sr("LE_VTYP")) & RnullS(sr("LE_VN"))
            ElseIf OptDate.Checked Then
                b = RnullS(sr("LE_DT"))
            Else
                b = Format((sr("LE_DT")), "MMM-yyyy")
            End If
            ' Remembers this detail row as the current group: its key, date text, reference
            ' (le_rn), and voucher number and type, which are needed if the group is closed on the
            ' next key change.
            chngflg = True
            Itotchg = Format((sr("le_dt")), "dd/MM/yyyy")
            c = Trim(RnullS(sr("le_rn")))
            Ovdb = (rnull(sr("le_vn")))
            irt = (RnullS(sr("le_vtyp")))

            aa = ""
            r = ""


            ' Adds the entry amount to the header account whose code matches le_cod. An entry
            ' whose code matches no header account is added to no column and to no Net.
            For Row As Integer = 1 To rowno
                If sCode(Row) = UCase(RnullS(sr("le_cod"))) Then
                    cur(Row) = cur(Row) + (rnull(sr("le_amt")))
                End If
            Next
        Next

        If Cdt.Rows.Count < 1 Then
            MsgBox("No records found")
            Exit Sub
        End If
        ' Writes the row for the last open group, which no key change closed. The steps are the
        ' same as inside the loop.
        Slno = Slno + 1

        If OptBill.Checked Then
            DbService1.Url = m_URL
            r = ""
            aa = ""
            ds = DbService1.fvGetRptACSalesRETREGCR(m_Constring, Ovdb, irt)
            If ds.Tables(0).Rows.Count > 0 Then
                r = Trim(RnullS(ds.Tables(0).Rows(0)("ac_nm")))
                aa = Trim(RnullS(ds.Tables(0).Rows(0)("ad_stno")))
            End If

            Pdt.Rows.Add(Slno, Itotchg, c, r, aa)
        Else
            If OptDate.Checked Then
                Pdt.Rows.Add(Slno, Itotchg)
            Else
                Pdt.Rows.Add(Slno, b)
            End If
        End If
        Inscd = ""
        Dim mrkup1 As Double = 0
        For Row As Integer = 1 To rowno
            Pdt.Rows(Slno - 1)(dCode(Row)) = cur(Row)
            mrkup1 = mrkup1 + cur(Row)
            drate(Row) = drate(Row) + cur(Row)
            cur(Row) = 0
        Next
        Pdt.Rows(Slno - 1)("Net") = mrkup1
        Pdt.AcceptChanges()
        ' Adds a marker row with an empty SlNo and "Total" in the Date column. Its amount cells
        ' stay empty, and the grid footer summaries give the column sums.
        Pdt.Rows.Add("", "Total")
        Slno = Slno + 1
        Dim mrkup2 As Double = 0
        For Row As Integer = 1 To rowno
            mrkup2 = mrkup2 + drate(Row)
            drate(Row) = 0
        Next

        Dim Coffset As Integer
        Coffset = 0
        ' Columns are cleared before binding so the grid builds them again from Pdt's current
        ' layout, whose account columns depend on the header query.
        GridView1.Columns.Clear()
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.DataSource = Pdt
        GridView1.ShowFindPanel()
        GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Net").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Net").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("Net").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Net").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("s_flg").Visible = False


        ' Footer sum of Net, shown with m_IDecpos decimal places.
        GridView1.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = " {0:n" & m_IDecpos.ToString & "}"

        Slno = 0
        aa = "Total:"
        ' Walks only the account columns. Example: bill mode with 3 accounts gives columns 0–4
        ' fixed, 5–7 accounts, 8 Net and 9 s_flg. Totcols is then 10, so hcount runs from 5 to 7
        ' and Slno from 1 to 3 to take the captions from sName.
        For hcount As Object = IIf(OptBill.Checked, 5, 2) To Totcols - 3
            Slno = Slno + 1

            GridView1.Columns(hcount).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns(hcount).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns(hcount).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(hcount).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

            GridView1.Columns(hcount).Caption = (sName(Slno))

            GridView1.Columns(hcount).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            ' Only the first account column's footer is prefixed with "Total:", because aa is
            ' cleared after the first pass.
            GridView1.Columns(hcount).SummaryItem.DisplayFormat = aa & " {0:n" & m_IDecpos.ToString & "}"
            aa = ""
        Next


        Me.GridView1.Columns("Date").Width = 80
        Me.GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue

        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True
        GridView1.Appearance.FooterPanel.Font = New Font(GridView1.Appearance.GroupFooter.Font, FontStyle.Bold)

        Call GridV()

    End Sub
    ''' <summary>
    ''' Moves focus to the grid after loading. A focus failure is ignored so it does not break
    ''' report generation.
    ''' </summary>
    Private Sub GridV()
        Try
            GridView1.Focus()
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Disables the button while the report builds so it can't be started twice. Finally enables it
    ''' again even if Load_Details throws.
    ''' </summary>
    Private Sub BtnGenerate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        BtnOk.Enabled = False


        Try
            Call Load_Details()
        Finally
            BtnOk.Enabled = True
        End Try

    End Sub

    Private Sub btnexit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' F3 in the branch box opens the shared branch search for that box.
    ''' </summary>
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty code is accepted. A code the branch master doesn't know, or a failed lookup,
    ''' cancels validation and keeps focus in the box. A known code shows the branch name.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
            Else
                LblBc.Text = Brdata.Brnm
            End If
        Catch ex As Exception
            e.Cancel = True
        End Try
    End Sub

    Private Sub GridView1_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            Ccol = e.FocusedColumn.VisibleIndex

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter on a row whose s_vou is non-zero opens a voucher form chosen by the row's s_vtyp code.
    ''' The voucher number is passed through m_Gvouno, which must be set before Show. Some codes
    ''' share a form: "01" and "RD" open ReceiptVoucher, "03" and "PD" Paymentvoucher, "05" and "JD"
    ''' Journalvoucher, "07" and "SD" SalesReturnvoucher. Unlisted codes do nothing, and errors are
    ''' ignored.
    ''' </summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridView1.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) <> 0 Then
                    Select Case RnullS(Me.GridView1.GetRowCellValue(Crow, "s_vtyp"))

                        Case "OD"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call DRNote.Show()

                        Case "OC"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call CRNote.Show()

                        Case "01"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call ReceiptVoucher.Show()

                        Case "M1"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call BRRctvouXgrid.Show()

                        Case "JX"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call BRJVMCRXgrid.Show()

                        Case "60"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call Contravou.Show()

                        Case "JY"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call BRJVMDRXgrid.Show()

                        Case "RD"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call ReceiptVoucher.Show()

                        Case "02"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call Salesvoucher.Show()

                        Case "M3"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call BRPayvouXgrid.Show()

                        Case "03"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call Paymentvoucher.Show()

                        Case "PD"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call Paymentvoucher.Show()

                        Case "04"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call Purchasevoucher.Show()

                        Case "05"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call Journalvoucher.Show()

                        Case "JD"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call Journalvoucher.Show()

                        Case "06"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call PurchaseReturnvoucher.Show()

                        Case "07"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call SalesReturnvoucher.Show()

                        Case "SD"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call SalesReturnvoucher.Show()

                        Case "MJ"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call BrJVXgrid.Show()

                        Case "50"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call BRRctvouAdvXgrid.Show()

                        Case "55"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Call BRPayvouAdvXgrid.Show()
                    End Select

                End If

            End If
        Catch ex As Exception

        End Try


    End Sub

#End Region
    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Blanks zero amounts so that empty account cells read as empty. The first numeric column is
    ''' visible index 5 in bill mode and 2 otherwise, matching the fixed columns Load_Details adds.
    ''' Fixed columns keep their text.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If OptBill.Checked = True Then
                If (e.Column.VisibleIndex > 4) Then
                    If rnull(e.Value) = 0 Then
                        e.DisplayText = ""
                    End If
                End If
            Else
                If (e.Column.VisibleIndex > 1) Then
                    If rnull(e.Value) = 0 Then
                        e.DisplayText = ""
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtBc_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtBc.TextChanged

    End Sub

    ''' <summary>
    ''' Print preview of the grid. The header is the firm name and the chosen date range, and the
    ''' page is A4 with narrow margins.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Me.GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Sales Return Register from " + Format((Me.MskDtf.Value), "dd/MM/yyyy") + " To " + Format((Me.MskDtt.Value), "dd/MM/yyyy")
        Me.PrintingSystem1.PageSettings.TopMargin = 0

        Me.PrintingSystem1.PageSettings.BottomMargin = 5
        Me.PrintingSystem1.PageSettings.LeftMargin = 5
        Me.PrintingSystem1.PageSettings.RightMargin = 5
        Me.PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridControl1.KeyDown

    End Sub

    ''' <summary>
    ''' Keeps Crow on the focused row so GridView1_KeyDown reads the voucher from the right row.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Rows whose hidden s_flg is "*" are drawn bold in black on light blue. Errors while reading
    ''' the flag leave the default style.
    ''' </summary>
    Private Sub Gridview1_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Dim flg As String
        Try

            flg = RnullS(Me.GridView1.GetRowCellValue(e.RowHandle, "s_flg"))

            If flg = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmbExport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbExport.SelectedIndexChanged
        Call ExportTo()
    End Sub
    ''' <summary>
    ''' Each index in CmbExport maps to a format: 0 xlsx, 1 xls, 2 PDF, 3 Docx, 4 HTML, 5 CSV, 6
    ''' RTF, 7 MHT, 8 TXT. Cancelling the save dialog exports nothing. SchView is written when
    ''' Schflg is set, else LedView when LedFlg is set, else the register grid. Any other index does
    ''' nothing.
    ''' </summary>
    Private Sub ExportTo()
        Dim sfile As String = ""
        SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXlsx(sfile)
            ElseIf LedFlg Then
                LedView.ExportToXlsx(sfile)
            Else
                GridView1.ExportToXlsx(sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXls(sfile)
            ElseIf LedFlg Then
                LedView.ExportToXls(sfile)
            Else
                GridView1.ExportToXls(sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToPdf(sfile)
            ElseIf LedFlg Then
                LedView.ExportToPdf(sfile)
            Else
                GridView1.ExportToPdf(sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToDocx(sfile)
            ElseIf LedFlg Then
                LedView.ExportToDocx(sfile)
            Else
                GridView1.ExportToDocx(sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToHtml(sfile)
            ElseIf LedFlg Then
                LedView.ExportToHtml(sfile)
            Else
                GridView1.ExportToHtml(sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToCsv(sfile)
            ElseIf LedFlg Then
                LedView.ExportToCsv(sfile)
            Else
                GridView1.ExportToCsv(sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToRtf(sfile)
            ElseIf LedFlg Then
                LedView.ExportToRtf(sfile)
            Else
                GridView1.ExportToRtf(sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToMht(sfile)
            ElseIf LedFlg Then
                LedView.ExportToMht(sfile)
            Else
                GridView1.ExportToMht(sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToText(sfile)
            ElseIf LedFlg Then
                LedView.ExportToText(sfile)
            Else
                GridView1.ExportToText(sfile)
            End If
        Else

        End If

    End Sub
End Class
End Namespace
