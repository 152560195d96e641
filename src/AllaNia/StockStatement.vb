' Windows form that builds a stock statement for a chosen date range and branch, either as a grid
' on screen or through a Crystal Reports file. The user picks a list type, which DisplayList turns
' into a one-letter option and a list of codes that can be ticked. Generate and Print turn that
' list, ticks included, into XML and pass it with the dates, option and branch to
' GetStockStatement. Load_Details reshapes the returned rows into a grouped text table with
' header, detail, group total and grand total rows, and Calc_Total then colours those rows by
' their hidden flag. Opt and ListString are shared form state, so the list must be displayed
' before either report runs.
Imports System.Windows.Forms
Imports DevExpress
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports allaNia.ModuleSrch

Namespace allaNia
Public Class StockStatement
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
    ''' <summary>
    ''' Code list shown in DgOrd; GetList fills it, and DisplayList then adds the boolean Sel column
    ''' that the tick handlers write to.
    ''' </summary>
    Dim ListDt As New DataTable
    ''' <summary>
    ''' XML text of the list table, rebuilt by the Generate and Print handlers just before each
    ''' report so the current ticks reach GetStockStatement.
    ''' </summary>
    Dim ListString As String
    ''' <summary>
    ''' List type letter: C, G or T for list indexes 0, 1 and 2. Any other index leaves the previous
    ''' letter in place.
    ''' </summary>
    Dim Opt As String
    ''' <summary>
    ''' Branch record that GetBrmas fills in place; the form reads its name and existence flag.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn

    ''' <summary>
    ''' Resets the date to today and both combo boxes to their first entry, then reloads the list
    ''' for the first list type.
    ''' </summary>
    Public Sub Clearall()
        DtpFr.Value = Date.Today
        cmbList.SelectedIndex = 0
        CmbVal.SelectedIndex = 0
        DisplayList()
    End Sub
    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Escape asks before closing, with No as the default button. Enter moves to the next control
    ''' by sending Tab, except on buttons and grids, where Enter keeps its own meaning.
    ''' </summary>
    Private Sub BatchStock_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            If MsgBox("Do You Want to Exit", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle)) = vbYes Then
                Me.Close()
            Else
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sizes the form to the screen's working area, with the result panel and grid 125 pixels
    ''' shorter and 15 narrower. It then resets the inputs, lists the report files and sets up the
    ''' branch box.
    ''' </summary>
    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Size = Screen.PrimaryScreen.WorkingArea.Size()
        PnlMain.Height = Me.Height - 125
        PnlMain.Width = Me.Width - 15
        DgvRpt.Height = Me.Height - 125
        DgvRpt.Width = Me.Width - 15
        Clearall()
        Get_Rpt(CmbRpt, "STOCKSTATEMENT*.RPT")
        ' Setting index 0 raises an exception if no matching report file was found.
        CmbRpt.SelectedIndex = 0
        ' 423 is the expanded height of the input frame that shows the list; the report buttons
        ' shrink it to 45.
        FraInput.Height = 423
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' With branch accounting on, the branch controls are shown. A fixed branch code locks the
        ' box to that branch and shows its name, and a user branch disables the box entirely.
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
            ' Without branch accounting the default branch is used, and the visibility of the
            ' branch controls is not changed here.
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    ''' <summary>
    ''' Maps the list combo to the option letter, has GetList fill ListDt for it, and binds the
    ''' table to DgOrd with styled headers.
    ''' </summary>
    Private Sub DisplayList()
        If cmbList.SelectedIndex = 0 Then
            Opt = "C"
        ElseIf cmbList.SelectedIndex = 1 Then
            Opt = "G"
        ElseIf cmbList.SelectedIndex = 2 Then
            Opt = "T"
        End If
        Csrdatafn.GetList(Opt, ListDt)
        DgOrd.Refresh()
        DgOrd.DataSource = ListDt
        DgOrd.EnableHeadersVisualStyles = False
        DgOrd.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgOrd.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        ' Existing and new rows take the False default, so every code starts unticked. The mouse
        ' and ChkSel handlers change it, and it reaches the query inside ListString.
        Dim Col As New DataColumn("Sel")
        Col.DataType = Type.GetType("System.Boolean")
        Col.DefaultValue = False
        ListDt.Columns.Add(Col)
        With DgOrd.Columns
            ' The code stays in the table, and so in ListString, but is hidden from the user.
            .Item("code").Visible = False
            .Item("Name").Width = 300
            .Item("Name").HeaderText = "Description"
            .Item("Name").DisplayIndex = 1
            .Item("Name").ReadOnly = True
        End With
    End Sub

    ''' <summary>
    ''' Fetches statement rows for the chosen dates, option, list and branch, then builds DtTmp as
    ''' display text. It writes a # header row at each new code, one detail row per source row, and
    ''' a * Total row when the code changes. It closes with a final Total, plus a Grand Total when
    ''' earlier groups added values.
    ''' </summary>
    Public Sub Load_Details()

        Dim DtDet As DataTable = New DataTable
        Dim DtTmp As DataTable = New DataTable
        ' Despite their names, these sums and the two below hold values, not quantities. They are
        ' the grand sums and are never reset.
        Dim Opqty As Double, Rctqty As Double, issqty As Double, clqty As Double
        Dim Othrctqty As Double, othissqty As Double
        ' Group value sums, cleared after each group Total row is written.
        Dim Opstk As Double, Rctstk As Double, Issstk As Double, Clstk As Double
        Dim Othrct As Double, Othiss As Double
        Dim TmpKey As String
        ' Per-row quantities split into whole packs and loose units; they are reset at the top of
        ' every row.
        Dim TmpLooseOp As Double, TmpLooseRct As Double, TmpLooseIss As Double, TmpLooseClqty As Double
        Dim TmpopStk As Double, TmpRctStk As Double, TmpIssStk As Double, TmpclStk As Double
        Dim TmpLooseOthRct As Double, TmpLooseOthIss As Double
        Dim TmpOthrct As Double, TmpOthIss As Double
        Dim rctfqty As Double, TmpLooseRctf As Double
        ' Closing value of the current row only. It is shown in that row's Cl.Value cell and added
        ' to both closing sums.
        Dim Bcl As Double
        Opstk = 0 : Opqty = 0
        Rctstk = 0 : Rctqty = 0
        Othrct = 0 : Othrctqty = 0
        Issstk = 0 : issqty = 0
        Othiss = 0 : othissqty = 0
        Clstk = 0 : clqty = 0

        ' An empty key with zero sums keeps the first row from writing a Total for a group that
        ' does not exist.
        TmpKey = ""
        DtTmp.Clear()
        DtTmp = New DataTable
        DtTmp.Columns.Add(New DataColumn("Particulars", GetType(String)))
        DtTmp.Columns.Add(New DataColumn("Packing", GetType(String)))
        DtTmp.Columns.Add(New DataColumn("Op.Stock", GetType(String)))
        DtTmp.Columns.Add(New DataColumn("Purchase", GetType(String)))
        DtTmp.Columns.Add(New DataColumn("Free", GetType(String)))
        DtTmp.Columns.Add(New DataColumn("Other.Rct", GetType(String)))
        DtTmp.Columns.Add(New DataColumn("Sales", GetType(String)))
        DtTmp.Columns.Add(New DataColumn("Other.Issue", GetType(String)))
        DtTmp.Columns.Add(New DataColumn("Cl.Stock", GetType(String)))
        DtTmp.Columns.Add(New DataColumn("Cl.Value", GetType(String)))
        DtTmp.Columns.Add(New DataColumn("s_flg", GetType(String)))
        ' The day before the from date goes as the first argument, alongside the from and to dates
        ' as text.
        Csrdatafn.GetStockStatement(DateAdd("d", -1, DtpFr.Value), DtpFr.Text, DtPto.Text, Opt, ListString, Trim(txtBc.Text), DtDet)
        For Each row As DataRow In DtDet.Rows
            ' A code change closes the previous group, but only if its six value sums do not add
            ' up to zero. Values such as 5 and -5 cancel out and produce no Total row.
            If TmpKey <> Trim(Rnulls(row.Item("code"))) And Opstk + Rctstk + Othrct + Issstk + Othiss + Clstk <> 0 Then

                ' Packing and Free stay blank in total rows because only values are summed. The *
                ' flag marks the row for Calc_Total.
                DtTmp.Rows.Add("Total", "", Transformn(Opstk, 12, m_IDecpos, True, ""), Transformn(Rctstk, 12, m_IDecpos, True, ""), "", _
                               Transformn(Othrct, 12, m_IDecpos, True, ""), Transformn(Issstk, 12, m_IDecpos, True, ""), Transformn(Othiss, 12, m_IDecpos, True, ""), "", Transformn(Clstk, 12, m_IDecpos, True, ""), "*")

                Opstk = 0 : Rctstk = 0 : Othrct = 0 : Issstk = 0 : Othiss = 0 : Clstk = 0
            End If
            TmpLooseOp = 0 : TmpLooseRct = 0 : TmpLooseIss = 0 : TmpLooseClqty = 0
            TmpopStk = 0 : TmpRctStk = 0 : TmpIssStk = 0 : TmpclStk = 0
            TmpLooseOthRct = 0 : TmpLooseOthIss = 0 : TmpOthrct = 0 : TmpOthIss = 0
            ' With more than one unit per pack, each quantity is split into whole packs and loose
            ' units. For example, pm_un 12 and opqty 30 give Int(30/12) = 2 packs and 30 - 24 = 6
            ' loose. Int rounds down, so -30 gives -3 packs and 6 loose.
            If Rnull(row.Item("PM_UN")) <> 1 AndAlso Rnull(row.Item("PM_UN")) <> 0 Then
                TmpopStk = Int(Rnull(row.Item("opqty")) / IIf(Rnull(row.Item("pm_un")) = 0, 1, Rnull(row.Item("pm_un"))))
                TmpLooseOp = Rnull(row.Item("opqty")) - (TmpopStk * Rnull(row.Item("pm_un")))

                TmpRctStk = Int(Rnull(row.Item("rctqty")) / IIf(Rnull(row.Item("pm_un")) = 0, 1, Rnull(row.Item("pm_un"))))
                TmpLooseRct = Rnull(row.Item("rctqty")) - (TmpRctStk * Rnull(row.Item("pm_un")))

                TmpOthrct = Int(Rnull(row.Item("othrctqty")) / IIf(Rnull(row.Item("pm_un")) = 0, 1, Rnull(row.Item("pm_un"))))
                TmpLooseOthRct = Rnull(row.Item("othrctqty")) - (TmpOthrct * Rnull(row.Item("pm_un")))

                rctfqty = Int(Rnull(row.Item("rctfqty")) / IIf(Rnull(row.Item("pm_un")) = 0, 1, Rnull(row.Item("pm_un"))))
                TmpLooseRctf = Rnull(row.Item("rctfqty")) - (rctfqty * Rnull(row.Item("pm_un")))

                TmpIssStk = Int(Rnull(row.Item("issqty")) / IIf(Rnull(row.Item("pm_un")) = 0, 1, Rnull(row.Item("pm_un"))))
                TmpLooseIss = Rnull(row.Item("issqty")) - (TmpIssStk * Rnull(row.Item("pm_un")))

                TmpOthIss = Int(Rnull(row.Item("othissqty")) / IIf(Rnull(row.Item("pm_un")) = 0, 1, Rnull(row.Item("pm_un"))))
                TmpLooseOthIss = Rnull(row.Item("othissqty")) - (TmpOthIss * Rnull(row.Item("pm_un")))

                TmpclStk = Int(Rnull(row.Item("clqty")) / IIf(Rnull(row.Item("pm_un")) = 0, 1, Rnull(row.Item("pm_un"))))
                TmpLooseClqty = Rnull(row.Item("clqty")) - (TmpclStk * Rnull(row.Item("pm_un")))

            Else
                ' A packing of 1 or 0 needs no split, so the full quantity is shown and the
                ' loose part stays zero.
                TmpopStk = Rnull(row.Item("opqty"))
                TmpLooseOp = 0
                TmpRctStk = Rnull(row.Item("rctqty"))
                TmpLooseRct = 0
                TmpOthrct = Rnull(row.Item("othrctqty"))
                TmpLooseOthRct = 0
                rctfqty = Rnull(row.Item("rctfqty"))
                TmpLooseRctf = 0
                TmpIssStk = Rnull(row.Item("issqty"))
                TmpLooseIss = 0
                TmpOthIss = Rnull(row.Item("othissqty"))
                TmpLooseOthIss = 0
                TmpclStk = Rnull(row.Item("clqty"))
                TmpLooseClqty = 0
            End If

            ' Value list index 0 sums the prtval columns and any other index sums the srtval
            ' columns. The same value goes into both the group sum and the grand sum.
            If (CmbVal.SelectedIndex = 0) Then
                Opstk += Rnull(row.Item("opprtval"))
                Opqty += Rnull(row.Item("opprtval"))
                Rctstk += Rnull(row.Item("rctprtval"))
                Rctqty += Rnull(row.Item("rctprtval"))
                Othrct += Rnull(row.Item("othrctprtval"))
                Othrctqty += Rnull(row.Item("othrctprtval"))
                Issstk += Rnull(row.Item("issprtval"))
                issqty += Rnull(row.Item("issprtval"))
                Othiss += Rnull(row.Item("othissprtval"))
                othissqty += Rnull(row.Item("othissprtval"))
                Bcl = Rnull(row.Item("clprtval"))
            Else
                Opstk += Rnull(row.Item("opsrtval"))
                Opqty += Rnull(row.Item("opsrtval"))
                Rctstk += Rnull(row.Item("rctsrtval"))
                Rctqty += Rnull(row.Item("rctsrtval"))
                Othrct += Rnull(row.Item("othrctsrtval"))
                Othrctqty += Rnull(row.Item("othrctsrtval"))
                Issstk += Rnull(row.Item("isssrtval"))
                issqty += Rnull(row.Item("isssrtval"))
                Othiss += Rnull(row.Item("othisssrtval"))
                othissqty += Rnull(row.Item("othisssrtval"))
                Bcl = Rnull(row.Item("clsrtval"))
            End If
            Clstk += Bcl
            clqty += Bcl

            ' The # name header is written before the first detail row of each code, after any
            ' Total row for the previous code.
            If (TmpKey <> Trim(Rnulls(row.Item("code")))) Then
                DtTmp.Rows.Add(Rnulls(row.Item("name")), "", "", "", "", _
                               "", "", "", "", "", "#")
            End If
            ' The key is updated only after both comparisons above, so they always see the
            ' previous row's code.
            TmpKey = Trim(Rnulls(row.Item("code")))
            ' Each quantity cell is the whole-pack count, followed by a dot and the loose count
            ' only when that count is nonzero. Only ten values are passed, so s_flg stays empty
            ' and Calc_Total leaves the row's style alone.
            DtTmp.Rows.Add(Rnulls(row.Item("pm_nm")), Rnulls(row.Item("pm_un")), _
             Trim(Transformn(TmpopStk, 10, m_Iqtypos, True, "")) & IIf(TmpLooseOp <> 0, "." & Trim(Transformn(TmpLooseOp, 10, m_Iqtypos, True, "")), ""), _
             Trim(Transformn(TmpRctStk, 10, m_Iqtypos, True, "")) & IIf(TmpLooseRct <> 0, "." & Trim(Transformn(TmpLooseRct, 10, m_Iqtypos, True, "")), ""), _
             Trim(Transformn(rctfqty, 10, m_Iqtypos, True, "")) & IIf(TmpLooseRctf <> 0, "." & Trim(Transformn(TmpLooseRctf, 10, m_Iqtypos, True, "")), ""), _
             Trim(Transformn(TmpOthrct, 10, m_Iqtypos, True, "")) & IIf(TmpLooseOthRct <> 0, "." & Trim(Transformn(TmpLooseOthRct, 10, m_Iqtypos, True, "")), ""), _
             Trim(Transformn(TmpIssStk, 10, m_Iqtypos, True, "")) & IIf(TmpLooseIss <> 0, "." & Trim(Transformn(TmpLooseIss, 10, m_Iqtypos, True, "")), ""), _
             Trim(Transformn(TmpOthIss, 10, m_Iqtypos, True, "")) & IIf(TmpLooseOthIss <> 0, "." & Trim(Transformn(TmpLooseOthIss, 10, m_Iqtypos, True, "")), ""), _
             Trim(Transformn(TmpclStk, 10, m_Iqtypos, True, "")) & IIf(TmpLooseClqty <> 0, "." & Trim(Transformn(TmpLooseClqty, 10, m_Iqtypos, True, "")), ""), _
             Transformn(Bcl, 12, m_IDecpos, True, ""))
        Next

        ' The last group is closed here unconditionally, so even an empty result produces one
        ' Total row of zeros.
        DtTmp.Rows.Add("Total", "", Transformn(Opstk, 12, m_IDecpos, True, ""), Transformn(Rctstk, 12, m_IDecpos, True, ""), "", _
       Transformn(Othrct, 12, m_IDecpos, True, ""), Transformn(Issstk, 12, m_IDecpos, True, ""), Transformn(Othiss, 12, m_IDecpos, True, ""), "", Transformn(Clstk, 12, m_IDecpos, True, ""), "*")
        ' The grand sums differ from the last group's sums only when earlier groups added
        ' values. A single group therefore gets no separate grand total row.
        If clqty <> Clstk Or Opqty <> Opstk Or Rctqty <> Rctstk Or Othrctqty <> Othrct Or issqty <> Issstk Or othissqty <> Othiss Then
            DtTmp.Rows.Add("Grand Total", "", Transformn(Opqty, 12, m_IDecpos, True, ""), Transformn(Rctqty, 12, m_IDecpos, True, ""), "", _
           Transformn(Othrctqty, 12, m_IDecpos, True, ""), Transformn(issqty, 12, m_IDecpos, True, ""), Transformn(othissqty, 12, m_IDecpos, True, ""), "", Transformn(clqty, 12, m_IDecpos, True, ""), "*")
        End If

        ' Binding comes before the column settings below, because those settings look up the
        ' columns by DtTmp's names.
        DgvRpt.DataSource = DtTmp

        DgvRpt.EnableHeadersVisualStyles = False
        DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        DgvRpt.ReadOnly = True

        ' s_flg only steers styling and stays hidden.
        DgvRpt.Columns("s_flg").Visible = False
        DgvRpt.Columns("Particulars").Width = 250
        DgvRpt.Columns("Packing").Width = 50
        DgvRpt.Columns("Free").Width = 50
        DgvRpt.Columns("OP.Stock").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Op.Stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Purchase").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Purchase").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Free").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Free").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Other.Rct").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Other.Rct").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Sales").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Sales").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Other.Issue").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Other.Issue").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Cl.Stock").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Cl.stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Cl.Value").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Cl.Value").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Styling runs last, once the rows exist in the grid.
        Calc_Total()
    End Sub

    ''' <summary>
    ''' Computes nothing despite its name. It colours * rows steel blue with white bold text and #
    ''' rows light steel blue with dark bold text.
    ''' </summary>
    Private Sub Calc_Total()
        Dim J As Integer
        Dim K As Integer
        For Each DGR As DataGridViewRow In DgvRpt.Rows
            If Rnulls(DgvRpt.Rows(DGR.Index).Cells("s_flg").Value) = "*" Then
                ' Cells 0 to 9 are the visible columns; index 10 is the hidden s_flg.
                For J = 0 To 9
                    DgvRpt.Rows(DGR.Index).Cells(J).Style.BackColor = Color.SteelBlue
                    DgvRpt.Rows(DGR.Index).Cells(J).Style.ForeColor = Color.White
                    DgvRpt.Rows(DGR.Index).Cells(J).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
                Next
            End If

            If Rnulls(DgvRpt.Rows(DGR.Index).Cells("s_flg").Value) = "#" Then
                For K = 0 To 9
                    DgvRpt.Rows(DGR.Index).Cells(K).Style.BackColor = Color.LightSteelBlue
                    DgvRpt.Rows(DGR.Index).Cells(K).Style.ForeColor = Color.MidnightBlue
                    DgvRpt.Rows(DGR.Index).Cells(K).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
                Next
            End If

        Next
    End Sub
    ''' <summary>
    ''' Collapses the input frame, writes the bound list table, ticks included, to XML in
    ''' ListString, and rebuilds the grid with the button disabled meanwhile.
    ''' </summary>
    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnGenerate.Click
        FraInput.Height = 45
        Dim StringWrite As New StringWriter()
        Dim table As New DataTable
        table = DgOrd.DataSource
        table.WriteXml(StringWrite)
        ListString = StringWrite.ToString()
        BtnGenerate.Enabled = False
        Load_Details()
        BtnGenerate.Enabled = True
    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        Me.Dispose()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs)
        Clearall()
    End Sub

    ''' <summary>
    ''' Prepares ListString the same way as Generate, but hands it to View_Report, which queries
    ''' afresh instead of reusing the grid.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Dim StringWrite As New StringWriter()
        Dim table As New DataTable
        table = DgOrd.DataSource
        table.WriteXml(StringWrite)
        ListString = StringWrite.ToString()
        FraInput.Height = 45
        BtnPrint.Enabled = False
        View_Report()
        BtnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the combo with the file names in the Reports folder under the start-up path that match
    ''' the pattern. It strips the folder prefix so only the bare name remains, and View_Report adds
    ''' the prefix back. A missing Reports folder makes GetFiles raise an exception.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim myFiles() As String = Directory.GetFiles(Application.StartupPath & "\Reports", Fl) 'get all the files
        Dim fileNames As String
        Ctl.Items.Clear()
        For Each fileNames In myFiles
            Dim len1 As Integer, Len2 As Integer
            If File.Exists(fileNames) Then
                Len2 = Len(fileNames)
                len1 = Len(Application.StartupPath & "\Reports\")
                ' With a start-up path of D:\Shop, D:\Shop\Reports\STOCKSTATEMENT1.RPT loses its
                ' 15-character prefix, leaving STOCKSTATEMENT1.RPT.
                Ctl.Items.Add(Mid(fileNames, len1 + 1, Len2 - len1))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the chosen report file and fetches the raw statement rows with the same arguments as
    ''' Load_Details. Those rows go to the report unchanged, with firm name, address, a heading
    ''' built from both dates in dd/MM/yyyy form, and the value list index as Vtyp. The viewer opens
    ''' without blocking the form.
    ''' </summary>
    Sub View_Report()
        Dim frmrptv As Rpt_Viewer = New Rpt_Viewer
        Dim Dt As DataTable
        Dim rptDoc As ReportDocument = New ReportDocument()
        Dim str As String
        Dt = New DataTable
        str = Application.StartupPath
        rptDoc.Load(Application.StartupPath & "\Reports\" & CmbRpt.Text)
        Csrdatafn.GetStockStatement(DateAdd("d", -1, DtpFr.Value), DtpFr.Text, DtPto.Text, Opt, ListString, Trim(txtBc.Text), Dt)
        rptDoc.SetDataSource(Dt)
        rptDoc.SetParameterValue("Firmnm", Trim(m_sFirm))
        rptDoc.SetParameterValue("Firmad", Trim(m_sFirmAdd))
        rptDoc.SetParameterValue("Hdg", "Stock Statement From " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy"))
        rptDoc.SetParameterValue("Vtyp", CmbVal.SelectedIndex)
        frmrptv.CrptV.ReportSource = rptDoc
        frmrptv.Show()
    End Sub

    ''' <summary>
    ''' Changing the list type reloads the list for the new option letter.
    ''' </summary>
    Private Sub cmbList_TextChanged(sender As Object, e As EventArgs) Handles cmbList.TextChanged
        DisplayList()
    End Sub

    ''' <summary>
    ''' Any mouse click in the grid flips Sel on the current row; with no current row nothing
    ''' happens.
    ''' </summary>
    Private Sub DgOrd_MouseClick(sender As Object, e As MouseEventArgs) Handles DgOrd.MouseClick
        If DgOrd.CurrentRow Is Nothing Then Exit Sub
        If DgOrd.Rows(DgOrd.CurrentRow.Index).Cells("Sel").Value = True Then
            DgOrd.Rows(DgOrd.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgOrd.Rows(DgOrd.CurrentRow.Index).Cells("Sel").Value = True
        End If
    End Sub

    ''' <summary>
    ''' Sets every row's Sel to the check box state, overwriting individual ticks.
    ''' </summary>
    Private Sub ChkSel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSel.CheckedChanged
        For Each DR As DataGridViewRow In DgOrd.Rows
            If ChkSel.Checked = True Then
                DR.Cells("Sel").Value = True
            Else
                DR.Cells("Sel").Value = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reopens the input frame to its expanded height so the list can be edited again.
    ''' </summary>
    Private Sub BtnList_Click(sender As Object, e As EventArgs) Handles BtnList.Click
        FraInput.Height = 423
    End Sub

    ''' <summary>
    ''' F3 opens the branch search for this box; any exception is ignored.
    ''' </summary>
    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A blank or unknown branch code cancels validation, keeping focus in the box; a valid code
    ''' shows its name. If the lookup throws, the empty Catch lets validation pass without updating
    ''' the name.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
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
        Catch
        End Try
    End Sub

    Private Sub BtnPrint_Click_1(sender As Object, e As EventArgs) Handles BtnPrint.Click

    End Sub
End Class
End Namespace
