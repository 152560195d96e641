' Builds an age-wise outstanding report as of a chosen date, split into up to six day-range
' buckets. The user ticks branches in a checklist and sets an optional account, group or rep, the
' day thresholds and several options. OK then turns the ticked branches into an XML string and
' calls one of two DBService methods. Load_Details sorts each returned amount into a bucket by the
' bill's age. It either adds one row per bill or adds up per account and lets Code_Total write one
' row when the account code changes. The table is bound to a DevExpress grid with group and footer
' sums, and export, print and the Enter-to-open-voucher handler all work on that grid.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Drawing
Imports System.Data
Imports System.IO
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Drawing
Imports System.ComponentModel
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.Skins
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Namespace allaNia
Public Class AgeOutNew
    ''' <summary>
    ''' XML list of the ticked branch codes, rebuilt by BtnGenerate_Click and passed to the
    ''' outstanding service call in Load_Details.
    ''' </summary>
    Dim BcString As String = ""
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' Schflg and LedFlg choose which view ExportTo writes. While either is set, Escape does not
    ''' offer to close the form.
    ''' </summary>
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String
    Dim Grdata As New ClassGrmas
    Dim Grdatafn As New ClassGrmasFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Grid row handle kept up to date by GridView1_FocusedRowChanged, so the Enter handler can
    ''' read the focused row's voucher columns.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Result table bound to GridView1. Load_Details rebuilds it on every run, so its columns and
    ''' their order set the grid's column names.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim Tpay As Double
    Dim Trct As Double
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf As Date
    ''' <summary>
    ''' Running totals for the current account, Tout of outstanding amount and Tamt of bill amount.
    ''' Load_Details resets them when the account code changes, and Code_Total writes them out.
    ''' </summary>
    Dim Tout, Tamt As Double
    ''' <summary>
    ''' Grand totals over all accounts, built up alongside the per-account totals and reset only at
    ''' the start of Load_Details.
    ''' </summary>
    Dim Gout, Gamt As Double
    ''' <summary>
    ''' Account code of the last row processed, compared with each new row to spot where one
    ''' account's rows end and the next begin.
    ''' </summary>
    Dim Pcod As String
    ''' <summary>
    ''' Per-account sums of the six age buckets, in the same order as columns BAL1 to BAL6.
    ''' </summary>
    Dim Tbal1 As Double
    Dim Tbal2 As Double
    Dim Tbal3 As Double
    Dim Tbal4 As Double
    Dim Tbal5 As Double
    Dim Tbal6 As Double
    ''' <summary>
    ''' Grand sums of the six age buckets across every account.
    ''' </summary>
    Dim Gbal1 As Double
    Dim Gbal2 As Double
    Dim Gbal3 As Double
    Dim Gbal4 As Double
    Dim Gbal5 As Double
    Dim Gbal6 As Double
    Dim PPcod As String
    Dim Des As String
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
    ''' Resets the as-on date to today. The ageing in Load_Details measures days back from this
    ''' date.
    ''' </summary>
    Public Sub Clearall()
        MskDtt.Value = Date.Today
    End Sub

    ''' <summary>
    ''' Keeps the form maximized each time it is activated, not only at first load.
    ''' </summary>
    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Form-level key handling. Escape offers to close only when neither Schflg nor LedFlg is set,
    ''' and otherwise just clears Schflg. Enter acts as Tab except on buttons and grids. F3 opens
    ''' the grid's find panel unless one of the lookup boxes has focus, because those boxes use F3
    ''' for their own search.
    ''' </summary>
    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Schflg = False And LedFlg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                    Close()
                    Exit Sub
                End If
            End If
            Schflg = False
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If TxtCode.Focused = False And TxtGc.Focused = False And TxtRep.Focused = False Then
                GridView1.ShowFindPanel()
            End If
        End If

    End Sub

    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fits the form to the screen's working area, then sizes the panel and grid from it,
        ' leaving 150 and 80 pixels for the controls above.
        Size = Screen.PrimaryScreen.WorkingArea.Size


        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150

        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height - 80
        CmbView.SelectedIndex = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""

        ' Points the web service at the configured URL before any validating lookup or report call
        ' uses it.
        DbService1.Url = m_URL
        If Len(Trim(txtBc.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtt.Text = Date.Today
        End If
        ' The branch picker button is shown only when branch accounting is on. Without it the
        ' checklist stays as DisplayList filled it.
        If m_Sysc.BranchAccounting = True Then
            lblbr.Visible = True
            BtnBrsearch.Visible = True
        End If

        DisplayList()
    End Sub

    ''' <summary>
    ''' Fills the branch checklist from brmas, sorted by branch name (column 2 of the query), with
    ''' the name as the item text and the code as subitem 1. BtnGenerate_Click later reads the code
    ''' from subitem 1.
    ''' </summary>
    Private Sub DisplayList()
        Dim Ds As New DataSet
        Dim Db As New DBService.DBService
        Dim Itm As ListViewItem
        Db.Url = m_URL
        Ds = Db.fvGetAQUERY(m_Constring, "select br_cod Code ,br_nm Branch from brmas with (nolock) order by 2", "QUERY_USER", "QUERY_PASSWORD")
        ListDt = Ds.Tables(0)
        ListCom.View = View.Details
        ListCom.GridLines = True
        ListCom.Items.Clear()
        For Each R As DataRow In ListDt.Rows
            ' If the user is tied to a branch, every other branch is left out, so only that one
            ' can be chosen.
            If m_UserBranch <> "" Then
                If Trim(m_UserBranch) <> Trim(RnullS(R(0))) Then
                    Continue For
                End If
            End If
            Itm = ListCom.Items.Add(RnullS(R(1)))
            Itm.SubItems.Add(RnullS(R(0)))
            Itm.Checked = True
        Next
        ' Setting ChkSel raises ChkSel_CheckedChanged only if its value changes. That handler
        ' ticks every item and sets the button text.
        ChkSel.Checked = True
    End Sub
    ''' <summary>
    ''' Builds the report. It clears the grid, resets all totals, fetches the outstanding rows for
    ''' the ticked branches, buckets each amount by age and fills M_Dt. Then it binds M_Dt and sets
    ''' up columns, captions and sums. The service rows are expected to come grouped by ac_cod,
    ''' because totals are flushed each time the code changes.
    ''' </summary>
    Private Sub Load_Details()
        ' Columns and data source are cleared first so the grid builds its columns again from the
        ' new M_Dt.
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Dim Ds As New DataSet
        Dim Dr As String = ""
        Dim Dt As New DataTable
        Dim Strg As String = ""
        Dim mNodays As Integer = 0
        Dim mBal1 As Double = 0
        Dim mBal2 As Double = 0
        Dim mBal3 As Double = 0
        Dim mBal4 As Double = 0
        Dim mBal5 As Double = 0
        Dim mBal6 As Double = 0
        Gamt = 0
        Gout = 0
        Tout = 0
        Tamt = 0
        Tbal1 = 0
        Tbal2 = 0
        Tbal3 = 0
        Tbal4 = 0
        Gbal1 = 0
        Gbal2 = 0
        Gbal3 = 0
        Gbal4 = 0
        Tbal5 = 0
        Tbal6 = 0
        Gbal5 = 0
        Gbal6 = 0
        PPcod = ""
        Pcod = ""
        Tpay = 0
        ' Column order here must match the positional values passed to Rows.Add both below and in
        ' Code_Total.
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Code", GetType(System.String)))
        M_Dt.Columns.Add(New DataColumn("Party", GetType(System.String)))
        M_Dt.Columns.Add(New DataColumn("Branch", GetType(System.String)))
        M_Dt.Columns.Add(New DataColumn("Billno", GetType(System.String)))
        M_Dt.Columns.Add(New DataColumn("Date", GetType(System.String)))
        M_Dt.Columns.Add(New DataColumn("Amount", GetType(System.Double)))
        M_Dt.Columns.Add(New DataColumn("BAL1", GetType(System.Double)))
        M_Dt.Columns.Add(New DataColumn("BAL2", GetType(System.Double)))
        M_Dt.Columns.Add(New DataColumn("BAL3", GetType(System.Double)))
        M_Dt.Columns.Add(New DataColumn("BAL4", GetType(System.Double)))
        M_Dt.Columns.Add(New DataColumn("BAL5", GetType(System.Double)))
        M_Dt.Columns.Add(New DataColumn("BAL6", GetType(System.Double)))
        M_Dt.Columns.Add(New DataColumn("Balance", GetType(System.Double)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(System.String)))
        M_Dt.Columns.Add(New DataColumn("s_vtyp", GetType(System.String)))
        M_Dt.Columns.Add(New DataColumn("s_vou", GetType(System.String)))
        M_Dt.Columns.Add(New DataColumn("Reference", GetType(System.String)))
        M_Dt.Columns.Add(New DataColumn("SalesMan", GetType(System.String)))
        ' With no rep entered, the report is filtered by account and group through GetoutgrpNEW.
        ' With a rep it uses GetOUTREPNEW, which takes the rep code and no group. OptBill picks
        ' "O" over "L", and ChkMaster is sent as 1 or 0.
        If Len(Trim(TxtRep.Text)) = 0 Then
            Ds = DbService1.GetoutgrpNEW(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), BcString, TxtCode.Text, Trim(TxtGc.Text), IIf(OptBill.Checked = True, "O", "L"), IIf(ChkMaster.Checked = True, 1, 0), "SERVICE_USER", "SERVICE_KEY")
        Else
            Ds = DbService1.GetOUTREPNEW(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), BcString, TxtCode.Text, IIf(OptBill.Checked = True, "O", "L"), Trim(TxtRep.Text), IIf(ChkMaster.Checked = True, 1, 0), "SERVICE_USER", "SERVICE_KEY_REP")

        End If

        Dt = Ds.Tables(0)
        For Each r As DataRow In Dt.Rows
            ' Rows whose outstanding amount rounds to nothing (under 0.001 either way) are
            ' skipped, so they add to no total.
            If Math.Abs(rnull(r("amount"))) < 0.001 Then
                Continue For
            End If
            ' Unless unadjusted entries are wanted, rows whose tc field is "2" are left out.
            If Not ChkUnadj.Checked Then
                If Trim(RnullS(r("tc"))) = "2" Then
                    Continue For
                End If
            End If

            mBal1 = 0
            mBal2 = 0
            mBal3 = 0
            mBal4 = 0
            mBal5 = 0
            mBal6 = 0

            ' Age is whole days from the bill date to the as-on date, so a bill dated after it has
            ' a negative age and lands in the first bucket.
            mNodays = DateDiff(DateInterval.Day, CDate(r("bdate")), MskDtt.Value)
            ' The chain needs thresholds that rise, which the Txtnod4 and Txtnod5 validators
            ' enforce for the last two. With 30, 60, 90, 0, 0, a 45-day bill goes to BAL2 and a
            ' 120-day bill to BAL4, because a zero fourth threshold makes BAL4 the "over 90"
            ' bucket. With 30, 60, 90, 120, 0, a 150-day bill goes to BAL5.
            If mNodays < Val(Txtnod.Text) Then
                mBal1 = rnull(r("amount"))
            ElseIf mNodays < Val(TxtNod2.Text) Then
                mBal2 = rnull(r("amount"))
            ElseIf mNodays < Val(Txtnod3.Text) Then
                mBal3 = rnull(r("amount"))
            ElseIf Val(Txtnod4.Text) = 0 Then
                mBal4 = rnull(r("amount"))
            ElseIf mNodays < Val(Txtnod4.Text) Then
                mBal4 = rnull(r("amount"))
            ElseIf Val(Txtnod5.Text) = 0 Then
                mBal5 = rnull(r("amount"))
            ElseIf mNodays < Val(Txtnod5.Text) Then
                mBal5 = rnull(r("amount"))
            Else
                mBal6 = rnull(r("amount"))

            End If

            ' A new account code closes the previous account. Its totals are written out only if
            ' its outstanding sum is not zero, then the per-account totals start again from zero.
            If Pcod <> Trim(RnullS(r("ac_cod"))) Then
                If Tout <> 0 Then
                    Code_Total()
                End If
                Tout = 0
                Tamt = 0
                Tbal1 = 0
                Tbal2 = 0
                Tbal3 = 0
                Tbal4 = 0
                Tbal5 = 0
                Tbal6 = 0
                Des = Trim(RnullS(r("ac_nm"))) & " " & Trim(RnullS(r("ac_pl")))
                PPcod = Trim(RnullS(r("ac_cod")))
            Else
                Des = ""
                PPcod = ""
            End If


            ' In detail mode each bill gets its own row. Amount holds le_amt, Balance holds the
            ' outstanding amount, and exactly one BAL column holds that amount. The voucher and
            ' flag columns are left blank.
            If Not Chksum.Checked Then
                M_Dt.Rows.Add(Trim(RnullS(r("ac_cod"))), Trim(RnullS(r("ac_nm"))) & " " & Trim(RnullS(r("ac_pl"))), RnullS(r("lebc")), RnullS(r("billno")), Format(CDate(r("bdate")), "dd/MM/yyyy"), Val(TransformN(rnull(r("le_amt")), 15, m_IDecpos, True, "")), Val(TransformN(mBal1, 15, m_IDecpos, True, "")), Val(TransformN(mBal2, 15, m_IDecpos, True, "")), Val(TransformN(mBal3, 15, m_IDecpos, True, "")), Val(TransformN(mBal4, 15, m_IDecpos, True, "")), mBal5, mBal6, Val(TransformN(rnull(r("amount")), 15, m_IDecpos, True, "")), "", "", "", RnullS(r("reference")), RnullS(r("salesman")))
            End If

            ' Always set after the branch above, so Code_Total uses the current account's name and
            ' code when the next code change or the end of the loop flushes it.
            Des = Trim(RnullS(r("ac_nm"))) & " " & Trim(RnullS(r("ac_pl")))
            PPcod = Trim(RnullS(r("ac_cod")))
            Pcod = Trim(RnullS(r("ac_cod")))


            ' Each kept row adds to both the per-account totals and the grand totals.
            Tamt = Tamt + rnull(r("le_amt"))
            Tout = Tout + rnull(r("amount"))
            Tbal1 = Tbal1 + mBal1
            Tbal2 = Tbal2 + mBal2
            Tbal3 = Tbal3 + mBal3
            Tbal4 = Tbal4 + mBal4
            Tbal5 = Tbal5 + mBal5
            Tbal6 = Tbal6 + mBal6
            Gbal1 = Gbal1 + mBal1
            Gbal2 = Gbal2 + mBal2
            Gbal3 = Gbal3 + mBal3
            Gbal4 = Gbal4 + mBal4
            Gbal5 = Gbal5 + mBal5
            Gbal6 = Gbal6 + mBal6
            Gamt = Gamt + rnull(r("le_amt"))
            Gout = Gout + rnull(r("amount"))
        Next
        ' Flushes the last account, which no later code change would close.
        If Tout <> 0 Then
            Code_Total()
        End If

        ' The view is bound to M_Dt with its columns cleared, so its columns are made from M_Dt.
        ' The lines that follow look them up by those field names.
        GridView1.Columns.Clear()
        GridControl1.MainView = GridView1
        GridControl1.DataSource = M_Dt

        GridView1.ShowFindPanel()

        ' Sorting is turned off on the code column and every amount column, which keeps detail
        ' rows in the order they were added.
        GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Amount").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

        GridView1.Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Balance").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Balance").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

        GridView1.Columns("BAL1").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("BAL1").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("BAL1").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("BAL1").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL1").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL2").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("BAL2").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("BAL2").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("BAL2").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL2").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL3").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("BAL3").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("BAL3").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("BAL3").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL3").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL4").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("BAL4").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("BAL4").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("BAL4").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL4").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL5").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("BAL5").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("BAL5").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("BAL5").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL5").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL6").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("BAL6").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("BAL6").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("BAL6").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("BAL6").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        ' Headings are built from the threshold text. With 30, 60 and 90 they read "<30 Days",
        ' "30-60 Days" and "60-90 Days".
        GridView1.Columns("BAL1").Caption = "<" & Trim(Txtnod.Text) & " Days"
        GridView1.Columns("BAL2").Caption = Trim(Txtnod.Text) & "-" & Trim(TxtNod2.Text) & " Days"
        GridView1.Columns("BAL3").Caption = Trim(TxtNod2.Text) & "-" & Trim(Txtnod3.Text) & " Days"
        ' A zero threshold turns the next heading into an open "Over" range, matching the
        ' bucketing above.
        If Val(Txtnod4.Text) = 0 Then
            GridView1.Columns("BAL4").Caption = "Over " & Trim(Txtnod3.Text) & " Days"
        Else
            GridView1.Columns("BAL4").Caption = Trim(Txtnod3.Text) & "-" & Trim(Txtnod4.Text) & " Days"
        End If
        If Val(Txtnod5.Text) = 0 Then
            GridView1.Columns("BAL5").Caption = "Over " & Trim(Txtnod4.Text) & " Days"
        Else
            GridView1.Columns("BAL5").Caption = Trim(Txtnod4.Text) & "-" & Trim(Txtnod5.Text) & " Days"
        End If
        GridView1.Columns("BAL6").Caption = "Over " & Trim(Txtnod5.Text) & " Days"
        GridView1.Columns("Party").Width = 200
        GridView1.Columns("Date").Width = 80
        GridView1.Columns("s_flg").Visible = False
        GridView1.Columns("s_vtyp").Visible = False
        GridView1.Columns("s_vou").Visible = False
        ' In summary mode each row stands for a whole account, so the bill, branch and date
        ' columns are hidden.
        If Chksum.Checked Then
            GridView1.Columns("Billno").Visible = False
            GridView1.Columns("Branch").Visible = False
            GridView1.Columns("Date").Visible = False
        Else
            GridView1.Columns("Billno").Visible = True
            GridView1.Columns("Date").Visible = True
        End If
        
        ' The branch column is hidden whenever branch accounting is off, whichever mode is in use.
        If m_Sysc.BranchAccounting = False Then
            GridView1.Columns("Branch").Visible = False
        End If
        ' BAL5 and BAL6 are hidden when their threshold is zero, since the bucketing leaves them
        ' empty then.
        If Val(Txtnod4.Text) = 0 Then
            GridView1.Columns("BAL5").Visible = False
        End If
        If Val(Txtnod5.Text) = 0 Then
            GridView1.Columns("BAL6").Visible = False
        End If
        GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True

        ' Group summaries are cleared before being added again, so running the report several
        ' times does not pile up duplicate footer items.
        GridView1.GroupSummary.Clear()
        ' Each amount column gets the same pair: a group-footer sum and a column-footer total,
        ' both shown with m_IDecpos decimals.
        Dim item1 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
        item1.FieldName = "Amount"
        item1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        item1.ShowInGroupColumnFooter = GridView1.Columns("Amount")
        item1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.GroupSummary.Add(item1)
        GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        Dim item2 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
        item2.FieldName = "Balance"
        item2.SummaryType = DevExpress.Data.SummaryItemType.Sum
        item2.ShowInGroupColumnFooter = GridView1.Columns("Balance")
        item2.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.GroupSummary.Add(item2)
        GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


        Dim itemb1 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem()
        itemb1.FieldName = "BAL1"
        itemb1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        itemb1.ShowInGroupColumnFooter = GridView1.Columns("BAL1")
        itemb1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.GroupSummary.Add(itemb1)
        GridView1.Columns.ColumnByFieldName("BAL1").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("BAL1").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


        Dim itemb2 As New DevExpress.XtraGrid.GridGroupSummaryItem
        itemb2.FieldName = "BAL2"
        itemb2.SummaryType = DevExpress.Data.SummaryItemType.Sum
        itemb2.ShowInGroupColumnFooter = GridView1.Columns("BAL2")
        itemb2.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.GroupSummary.Add(itemb2)
        GridView1.Columns.ColumnByFieldName("BAL2").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("BAL2").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


        Dim itemb3 As New DevExpress.XtraGrid.GridGroupSummaryItem
        itemb3.FieldName = "BAL3"
        itemb3.SummaryType = DevExpress.Data.SummaryItemType.Sum
        itemb3.ShowInGroupColumnFooter = GridView1.Columns("BAL3")
        itemb3.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.GroupSummary.Add(itemb3)
        GridView1.Columns.ColumnByFieldName("BAL3").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("BAL3").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


        Dim itemb4 As New DevExpress.XtraGrid.GridGroupSummaryItem
        itemb4.FieldName = "BAL4"
        itemb4.SummaryType = DevExpress.Data.SummaryItemType.Sum
        itemb4.ShowInGroupColumnFooter = GridView1.Columns("BAL4")
        itemb4.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.GroupSummary.Add(itemb4)
        GridView1.Columns.ColumnByFieldName("BAL4").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("BAL4").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        Dim itemb5 As New DevExpress.XtraGrid.GridGroupSummaryItem
        itemb5.FieldName = "BAL5"
        itemb5.SummaryType = DevExpress.Data.SummaryItemType.Sum
        itemb5.ShowInGroupColumnFooter = GridView1.Columns("BAL5")
        itemb5.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.GroupSummary.Add(itemb5)
        GridView1.Columns.ColumnByFieldName("BAL5").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("BAL5").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


        Dim itemb6 As New DevExpress.XtraGrid.GridGroupSummaryItem
        itemb6.FieldName = "BAL6"
        itemb6.SummaryType = DevExpress.Data.SummaryItemType.Sum
        itemb6.ShowInGroupColumnFooter = GridView1.Columns("BAL6")
        itemb6.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.GroupSummary.Add(itemb6)
        GridView1.Columns.ColumnByFieldName("BAL6").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("BAL6").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        ' Expands all groups so their footer sums show, then focuses the grid.
        GridView1.ExpandAllGroups()
        GridV()
    End Sub
    ''' <summary>
    ''' Writes one summary row for the account just finished, only when summary mode is on. It takes
    ''' the code and name from Pcod and Des and the figures from the per-account totals, and leaves
    ''' the trailing columns to their defaults.
    ''' </summary>
    Private Sub Code_Total()
        If Chksum.Checked Then
            M_Dt.Rows.Add(Pcod, Des, "", "", "", Val(TransformN(Tamt, 15, m_IDecpos, True, "")), Val(TransformN(Tbal1, 15, m_IDecpos, True, "")), Val(TransformN(Tbal2, 15, m_IDecpos, True, "")), Val(TransformN(Tbal3, 15, m_IDecpos, True, "")), Val(TransformN(Tbal4, 15, m_IDecpos, True, "")), Tbal5, Tbal6, Val(TransformN(Tout, 15, m_IDecpos, True, "")), "")
        End If
       
    End Sub
    ''' <summary>
    ''' Moves focus to the grid, ignoring any error if that fails.
    ''' </summary>
    Private Sub GridV()
        Try

            GridView1.Focus()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Runs the report. It hides the branch picker and writes the ticked branch codes as a
    ''' DataTable named "Table" to an XML string in BcString. It returns without loading if nothing
    ''' is ticked.
    ''' </summary>
    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        FraSel.Visible = False
        Dim Cnt As Integer = 0
        Dim sw As New StringWriter
        BcString = ""
        Dim Dt As New DataTable
        Dt = New DataTable
        Dt.Columns.Add(New DataColumn("BRCOD", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("BRID", GetType(System.String)))
        Dim I As Integer
        For I = 0 To ListCom.Items.Count - 1
            If ListCom.Items(I).Checked = True Then
                Cnt = Cnt + 1
                Dt.Rows.Add(Trim(RnullS(ListCom.Items(I).SubItems(1).Text)), 0)
            End If
        Next
        If Cnt = 0 Then
            Exit Sub
        End If
        ' The table needs a name before WriteXml can write it.
        Dt.TableName = "Table"
        Dt.WriteXml(sw)
        BcString = sw.ToString
        ' OK is disabled while loading to block a second run, and the Finally turns it back on
        ' even if Load_Details throws.
        BtnOk.Enabled = False
        Try
            Load_Details()
        Finally
            BtnOk.Enabled = True
        End Try


    End Sub
    ''' <summary>
    ''' Both this handler and BtnClose_Click are wired to BtnClose.Click.
    ''' </summary>
    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' F3 opens the branch lookup, which fills txtBc. Errors are swallowed.
    ''' </summary>
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' An empty branch is accepted. An unknown branch, or a failed lookup, cancels validation so
    ''' focus stays in the box. A valid one shows its name.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try


            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the visible index of the focused column.
    ''' </summary>
    Private Sub GridView1_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter opens the voucher form matching the focused row's s_vtyp. The s_vou number goes into
    ''' the shared m_Gvouno before the form is shown. Rows whose s_vou reads as zero open nothing,
    ''' and any error is ignored.
    ''' </summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) = 0 Then
                    Exit Sub
                End If
                Select Case RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
                    ' Some forms serve more than one type: 01 and RD open ReceiptVoucher, 03 and
                    ' PD open Paymentvoucher, 05 and JD open Journalvoucher, and 07 and SD open
                    ' SalesReturnvoucher. Type codes not listed do nothing.
                    Case "OD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        DRNote.Show()
                    Case "OC"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        CRNote.Show()
                    Case "01"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    Case "M1"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouXgrid.Show()
                    Case "JX"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMCRXgrid.Show()
                    Case "60"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Contravou.Show()
                    Case "JY"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMDRXgrid.Show()
                    Case "RD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    Case "02"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Salesvoucher.Show()
                    Case "M3"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouXgrid.Show()
                    Case "03"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    Case "PD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    Case "04"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Purchasevoucher.Show()
                    Case "05"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    Case "JD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    Case "06"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        PurchaseReturnvoucher.Show()
                    Case "07"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    Case "SD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    Case "MJ"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BrJVXgrid.Show()
                    Case "50"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouAdvXgrid.Show()
                    Case "55"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouAdvXgrid.Show()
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
    ''' Shows zero values in BAL1 to BAL4 as blank cells, so a detail row shows only its one filled
    ''' bucket. The stored values and sums are not changed.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText

        Try
            If e.Column.FieldName = "BAL1" Or e.Column.FieldName = "BAL2" Or e.Column.FieldName = "BAL3" Or e.Column.FieldName = "BAL4" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtBc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBc.TextChanged

    End Sub

    ''' <summary>
    ''' Prints the grid on A4 with small margins. The header is the firm name and the as-on date,
    ''' and the print is shown in the ribbon preview.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbNewLine & "Agewie Outstanding Report as on " & Format(MskDtt.Value, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridControl1.Click


    End Sub

    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown


    End Sub
    ''' <summary>
    ''' Tracks the focused row for the Enter handler.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub
    ''' <summary>
    ''' Rows with "*" in the hidden s_flg column are drawn bold on light blue.
    ''' </summary>
    Private Sub Gridview1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle

        Try
            Dim checkstrk As String = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If checkstrk = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged

        ExportTo()
    End Sub

    ''' <summary>
    ''' Exports to the format picked in CmbExport: 0 xlsx, 1 xls, 2 PDF, 3 Docx, 4 HTML, 5 CSV, 6
    ''' RTF, 7 MHT, 8 text. Each writes from SchView, LedView or GridView1, as Schflg and LedFlg
    ''' decide. Cancelling the save dialog exports nothing.
    ''' </summary>
    Private Sub ExportTo()
        Dim FName As String = ""
        SaveFileDialog1.FileName = "DAYBOOK"

        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXlsx(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToXlsx(FName)
            Else
                GridView1.ExportToXlsx(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXls(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToXls(FName)
            Else
                GridView1.ExportToXls(FName)
            End If


        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToPdf(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToPdf(FName)
            Else
                GridView1.ExportToPdf(FName)
            End If


        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToDocx(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToDocx(FName)
            Else
                GridView1.ExportToDocx(FName)
            End If


        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToHtml(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToHtml(FName)
            Else
                GridView1.ExportToHtml(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToCsv(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToCsv(FName)
            Else
                GridView1.ExportToCsv(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToRtf(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToRtf(FName)
            Else
                GridView1.ExportToRtf(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToMht(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToMht(FName)
            Else
                GridView1.ExportToMht(FName)
            End If


        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToText(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToText(FName)
            Else
                GridView1.ExportToText(FName)
            End If

        Else
        End If

    End Sub

    ''' <summary>
    ''' F3 opens the account lookup, filtered to AC_UNTYP='SD', only once some text has been typed.
    ''' </summary>
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            If Len(Trim(TxtCode.Text)) = 0 Then
            Else
                m_SrchAcmas(TxtCode, "AC_UNTYP='SD'")

            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' An unknown account keeps focus in the box, and a known one shows its name and place. Lookup
    ''' errors are swallowed without cancelling, so the text is kept.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If Len(Trim(TxtCode.Text)) = 0 Then
                Exit Sub
            End If
            AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl
        Catch ex As Exception

        End Try



    End Sub
    Private Sub TxtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged

    End Sub

    ''' <summary>
    ''' F3 opens the group lookup into TxtGc.
    ''' </summary>
    Private Sub TxtGc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGc.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtGc)
        End If

    End Sub

    ''' <summary>
    ''' An empty group is accepted. A group that is not found cancels validation, and a found one
    ''' shows its name.
    ''' </summary>
    Private Sub TxtGc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtGc.Validating
        If Trim(TxtGc.Text) = "" Then
            Exit Sub
        End If
        Grdatafn.GetGrmas(Trim(TxtGc.Text), Grdata, DbService1)
        If Grdata.GrExists = True Then
            LblGc.Text = Grdata.Grnm
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' F3 opens the rep lookup. A filled TxtRep makes Load_Details use the rep service call.
    ''' </summary>
    Private Sub TxtRep_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRep.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRep)
        Else
        End If
    End Sub

    Private Sub TxtRep_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRep.TextChanged

    End Sub

    ''' <summary>
    ''' A fourth threshold that is not above the third becomes 0, which makes BAL4 the "over third"
    ''' bucket and hides BAL5 and BAL6. For example, third 90 and fourth 60 gives 0.
    ''' </summary>
    Private Sub Txtnod4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtnod4.Validating
        If Val(Txtnod4.Text) <> 0 Then
            If Val(Txtnod4.Text) <= Val(Txtnod3.Text) Then
                Txtnod4.Text = 0
            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' A fifth threshold becomes 0 unless it is above a fourth threshold that is not zero. For
    ''' example, fourth 0 and fifth 150 gives 0, so BAL6 stays hidden.
    ''' </summary>
    Private Sub Txtnod5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtnod5.Validating
        If Val(Txtnod5.Text) <> 0 Then
            If Val(Txtnod5.Text) <= Val(Txtnod4.Text) Or Val(Txtnod4.Text) = 0 Then
                Txtnod5.Text = 0
            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Reloads the branch list, which ticks every branch again, and opens the picker.
    ''' </summary>
    Private Sub BtnBrsearch_Click(sender As Object, e As EventArgs) Handles BtnBrsearch.Click
        DisplayList()
        FraSel.Visible = True
    End Sub


    ''' <summary>
    ''' Ticks or unticks every branch to match ChkSel and swaps its caption. The caption is set
    ''' inside the loop, so it stays the same when the list is empty.
    ''' </summary>
    Private Sub ChkSel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSel.CheckedChanged
        Dim i As Integer
        For i = 0 To ListCom.Items.Count - 1
            If ChkSel.Checked = True Then
                ListCom.Items(i).Checked = True
                ChkSel.Text = "Deselect All"
            Else
                ListCom.Items(i).Checked = False
                ChkSel.Text = "Select All"
            End If
        Next
    End Sub

    ''' <summary>
    ''' The picker closes when it loses focus or when Done is pressed, and also when OK starts the
    ''' report.
    ''' </summary>
    Private Sub FraSel_LostFocus(sender As Object, e As EventArgs) Handles FraSel.LostFocus
        FraSel.Visible = False
    End Sub

    Private Sub FraSel_Enter(sender As Object, e As EventArgs) Handles FraSel.Enter

    End Sub

    Private Sub BtnDone_Click(sender As Object, e As EventArgs) Handles BtnDone.Click
        FraSel.Visible = False
    End Sub
End Class
End Namespace
