' Builds a day book for a date range and branch and shows it in a DevExpress grid. Load_Details
' gets the opening balance and the ledger entries from DbService1, then walks the entries in order
' into M_Dt, adding opening balance, entry, remark, narration, closing balance and total rows for
' each day. GridV then sets captions and formats on the columns that binding created, so it must
' run after the data source is set. RowCellStyle, CustomColumnDisplayText and the Enter handler
' read the hidden s_flg, s_vou and s_vtyp columns to style summary rows, blank zero amounts and
' open the matching voucher form. ExportTo writes whichever view is active to the file format
' picked in CmbExport.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraExport
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.DashboardCommon

Namespace allaNia
Public Class DaybookNew
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Report helper objects. They are created with the form but not used by the code shown here.
    ''' </summary>
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn

    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' Schflg and LedFlg choose which view ExportTo writes and whether Escape offers to close the
    ''' form. Schflg is cleared on each Escape.
    ''' </summary>
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Crow holds the focused grid row handle, set in FocusedRowChanged and read by the Enter
    ''' handler. Ccol holds the focused column's visible index.
    ''' </summary>
    Dim Crow, Srow, Scol, Lrow, Lcol, Ccol As Integer

    ''' <summary>
    ''' M_Dt is rebuilt on each Load_Details call and is the grid's data source.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Tpay and Trct are the running payment and receipt totals for the current day of cash
    ''' entries. They are reset at each day break.
    ''' </summary>
    Dim Tpay As Double
    Dim Trct As Double
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf, Dtt As Date
    ''' <summary>
    ''' Opb starts as the opening balance from the service and becomes the previous day's closing
    ''' balance at each day break.
    ''' </summary>
    Dim Opb As Double
    ''' <summary>
    ''' Pdat holds the date of the last entry processed, so a change of date can be detected.
    ''' </summary>
    Dim Pdat As Date
    Dim Acname As String
    Dim LedDt As New DataTable
    ''' <summary>
    ''' Clb is the closing balance, always Opb + Trct - Tpay.
    ''' </summary>
    Dim Clb, Zflg As Double
    Dim Ldt As New DataTable

    ''' <summary>
    ''' Only resets the from-date. The to-date and branch keep their values.
    ''' </summary>
    Sub Clearall()
        MskDtf.Value = Date.Today
    End Sub

    Private Sub StockStatement_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BatchStock_KeyDown(ByVal sender As Object, _
ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape offers to close the form only when neither the schedule flag nor the ledger flag
        ' is set.
        If e.KeyCode = Keys.Escape Then
            If Schflg = False And LedFlg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                    Me.Close()
                    Return
                End If

            End If
            Schflg = False
        End If
        ' Enter acts like Tab to move between fields. Buttons and grids are left out so they still
        ' handle Enter themselves.
        If e.KeyCode = Keys.Enter Then
            If TypeOf (Me.ActiveControl) Is Button Or TypeOf (Me.ActiveControl) Is DataGridView Then
                Exit Sub
            End If

            SendKeys.Send("{tab}")
        End If
        If e.KeyCode = Keys.F3 Then
            ' F3 in the branch box opens the branch search instead (see txtBc_KeyDown), so the
            ' grid's find panel is not shown there.
            If txtBc.Focused = False Then
                GridView1.ShowFindPanel()
            End If

        End If
    End Sub

    Private Sub SalesJournal_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        With Me
            ' Fills the working area, then sizes the panel and grid to fit with a fixed margin at
            ' the bottom for the controls.
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height

        CmbView.SelectedIndex = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' With branch accounting on, the branch controls are shown. A fixed m_BranchCode locks the
        ' box to that branch and shows its name. A user branch disables the box.
        If m_Sysc.BranchAccounting = True Then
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
    ''' Rebuilds the whole report. Each new date gets an Opening Balance row, each entry gets a row,
    ''' and narrations follow their voucher. Each day ends with a Closing Balance row and a Total
    ''' row. Rows flagged "*" are styled as summary rows.
    ''' </summary>
    Private Sub Load_Details()
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        ' The grid is detached before M_Dt is replaced, so it never shows a table that is half
        ' built.
        GridControl1.DataSource = Nothing
        Dim DayBookDs As New DataSet
        Dim rdt As DataTable
        Dim drv, crv As Double
        Dim rec, pay As Double
        Dim vtyp, vtyp1, mAuth, prevvou As String
        Dim DrC, CrC As Double

        mAuth = ""
        prevvou = ""
        DrC = 0
        CrC = 0
        drv = 0
        crv = 0

        DbService1.Url = m_URL
        Dtf = MskDtf.Value
        Dim Fdate As String = Format(Dtf, "yyyy-MM-dd").ToString
        Dtt = MskDtt.Value
        Dim Tdate As String = Format(Dtt, "yyyy-MM-dd").ToString
        Pdat = Dtf
        Tpay = 0
        Trct = 0
        M_Dt.Clear()
        M_Dt = New DataTable
        ' Eleven columns. Rows added with fewer values leave the rest null, so narration and
        ' remark rows have no s_flg and get no highlight.
        M_Dt.Columns.Add(New DataColumn("s_dt", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_no", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_ref", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_des", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_rct", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("s_pay", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("s_dr", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("s_cr", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        ' Opening balance as of the from-date for the branch. An empty result counts as zero.
        DayBookDs = DbService1.fvGetOpb(m_Constring, Fdate, txtBc.Text)
        If DayBookDs.Tables(0).Rows.Count > 0 Then
            Opb = rnull(DayBookDs.Tables(0).Rows(0).Item("opb"))
        Else
            Opb = 0
        End If
        ' The opening balance goes in the Receipt column. This way it adds into the Total row's
        ' receipt figure.
        M_Dt.Rows.Add(Format(Dtf, "dd/MM/yyyy"), "", "", "Opening Balance", Val(TransformN(Opb, 12, m_IDecpos, True, "")), 0, 0, 0, "*")
        ' Ledger entries for the range and branch, with the system cash code. The loop below needs
        ' rows grouped by le_dt, since a day break fires only when the date changes.
        DayBookDs = DbService1.fvGetDayBook4(m_Constring, Fdate, Tdate, txtBc.Text, m_Sysc.CashCode)
        rdt = DayBookDs.Tables(0)
        For Each dr As DataRow In rdt.Rows
            ' A day break happens only when the date changes and the day has a non-zero total. If
            ' the first entries fall after Dtf, no break fires, so the first opening row keeps
            ' Dtf's date. A day whose amounts sum to zero runs into the next day with no closing
            ' rows between.
            If Pdat <> dr.Item("le_dt") And (Tpay + Trct + DrC + CrC) <> 0 Then
                ' Narration still pending from the day's last voucher is written before that day's
                ' closing rows.
                If Len(Trim(mAuth)) <> 0 Then
                    M_Dt.Rows.Add("", "", "", Proper(mAuth))
                    mAuth = ""
                End If

                ' Example: Opb 1000, receipts 500, payments 200 give Clb 1300. Clb goes in the
                ' Payment column, so the Total row shows 1500 receipts (500 + 1000) against 1500
                ' payments (1300 + 200), and the two sides balance.
                Clb = Opb + Trct - Tpay
                M_Dt.Rows.Add("", "", "", "Closing Balance", 0, Val(TransformN(Clb, 12, m_IDecpos, True, "")), 0, 0, "*")
                M_Dt.Rows.Add("", "", "", "Total", Val(TransformN(Trct + Opb, 12, m_IDecpos, True, "")), Val(TransformN(Clb + Tpay, 12, m_IDecpos, True, "")), _
                                        Val(TransformN(DrC, 13, m_IDecpos, True, "")), Val(TransformN(CrC, 13, m_IDecpos, True, "")), "*")
                ' The closing balance carries forward as the next day's opening balance. The day's
                ' totals then restart at zero.
                Opb = Clb
                Trct = 0
                Tpay = 0
                CrC = 0
                DrC = 0
                M_Dt.Rows.Add(Format(dr.Item("le_dt"), "dd/MM/yyyy"), "", "", "Opening Balance", Val(TransformN(Opb, 12, m_IDecpos, True, "")), 0, 0, 0, "*")
            End If
            Pdat = dr.Item("le_dt")

            ' ctyp 0 entries affect the cash balance and fill the Receipt/Payment columns. Other
            ' entries fill only Debit/Credit, and their running totals DrC and CrC never enter
            ' Clb.
            If rnull(dr.Item("ctyp")) = 0 Then
                ' When le_tc is "1", the amount is added to Tpay and held in rec, which goes in
                ' the Payment column (s_pay). Otherwise it is added to Trct and held in pay, which
                ' goes in the Receipt column (s_rct). Each value therefore lands in the column of
                ' the total it feeds.
                If RnullS(dr.Item("le_tc")) = "1" Then
                    Tpay = Tpay + rnull(dr.Item("le_amt"))
                    rec = rnull(dr.Item("le_amt"))
                    pay = 0
                Else
                    Trct = Trct + rnull(dr.Item("le_amt"))
                    pay = rnull(dr.Item("le_amt"))
                    rec = 0
                End If
                drv = 0
                crv = 0
            Else
                pay = 0
                rec = 0

                If RnullS(dr.Item("le_tc")) = "1" Then
                    drv = rnull(dr.Item("le_amt"))
                    DrC = DrC + drv
                    crv = 0
                Else
                    crv = rnull(dr.Item("le_amt"))
                    drv = 0
                    CrC = CrC + crv
                End If

            End If

            ' vtyp starts as the raw code and is replaced by a short label for the codes listed
            ' below. Any other code, for example "OD" or "M1", shows as is in the voucher number
            ' column.
            vtyp = RnullS(dr.Item("le_vtyp"))
            vtyp1 = RnullS(dr.Item("le_vtyp"))

            If vtyp1 = "01" Or vtyp1 = "50" Then
                vtyp = "Rv"

            ElseIf vtyp1 = "02" Then
                vtyp = "Sv"

            ElseIf vtyp1 = "03" Or vtyp1 = "55" Then
                vtyp = "Pv"

            ElseIf vtyp1 = "04" Then
                vtyp = "Pu"

            ElseIf vtyp1 = "05" Then
                vtyp = "Jv"

            ElseIf vtyp1 = "06" Then
                vtyp = "Pr"

            ElseIf vtyp1 = "07" Then
                vtyp = "Sr"
            End If
            ' The voucher key is type plus number. When it changes, the previous voucher's
            ' narration is written once below its last entry. This assumes entries of one voucher
            ' come one after another.
            If prevvou <> Trim(RnullS(dr.Item("le_vtyp")) & RnullS(dr.Item("le_vn"))) And Len(Trim(mAuth)) <> 0 Then
                M_Dt.Rows.Add("", "", "", Proper(mAuth))
                mAuth = ""
            End If

            ' Amounts pass through TransformN's text form and are read back by Val into the Double
            ' columns. s_vou and s_vtyp keep the raw number and type code for the drill-down in
            ' GridView1_KeyDown.
            M_Dt.Rows.Add(Format(dr.Item("le_dt"), "dd/MM/yyyy"), vtyp & " " & RnullS(dr.Item("le_vn")), _
                          RnullS(dr.Item("le_rn")), Proper(RnullS(dr.Item("ac_nm"))), _
                          Val(TransformN(pay, 12, m_IDecpos, True, "")), Val(TransformN(rec, 12, m_IDecpos, True, "")), Val(TransformN(drv, 13, m_IDecpos, True, "")), Val(TransformN(crv, 13, m_IDecpos, True, "")), "", RnullS(dr.Item("le_vn")), RnullS(dr.Item("le_vTyp")))
            ' A non-empty entry remark gets its own row in the Particulars column, right below the
            ' entry.
            If Len(Trim(RnullS(dr.Item("le_rem")))) <> 0 Then
                M_Dt.Rows.Add("", "", "", Proper(RnullS(dr.Item("le_rem"))))
            End If
            prevvou = Trim(RnullS(dr.Item("le_vtyp")) & RnullS(dr.Item("le_vn")))
            ' The narration is held back until the voucher or date changes, or the loop ends.
            mAuth = Trim(RnullS(dr.Item("na_nar")))
        Next
        ' The last day is closed after the loop, the same way as at a day break. With no entries
        ' at all, only the opening row and these two rows remain.
        Clb = Opb + Trct - Tpay

        If Len(Trim(mAuth)) <> 0 Then
            M_Dt.Rows.Add("", "", "", Proper(mAuth))

        End If
        M_Dt.Rows.Add("", "", "", "Closing Balance", 0, Val(TransformN(Clb, 12, m_IDecpos, True, "")), 0, 0, "*")
        M_Dt.Rows.Add("", "", "", "Total", Val(TransformN(Trct + Opb, 12, m_IDecpos, True, "")), Val(TransformN(Clb + Tpay, 12, m_IDecpos, True, "")), _
                                       Val(TransformN(DrC, 13, m_IDecpos, True, "")), Val(TransformN(CrC, 13, m_IDecpos, True, "")), "*")
        GridControl1.DataSource = M_Dt
        GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True
        GridV()
    End Sub
    ''' <summary>
    ''' Runs only for view index 0. Any error here, such as a missing column, is swallowed and the
    ''' grid keeps its default layout.
    ''' </summary>
    Private Sub GridV()

        Dim i As Integer = 0
        Try
            ''grid view
            If CmbView.SelectedIndex = 0 Then
                GridControl1.MainView = GridView1
                GridView1.Columns("s_rct").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Str puts a leading space before the number, which Trim removes. For example,
                ' m_IDecpos 2 gives the format "N2".
                GridView1.Columns("s_rct").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("s_rct").Caption = "Receipt"
                GridView1.Columns("s_rct").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("s_rct").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("s_pay").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns("s_pay").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("s_pay").Caption = "Payment"
                GridView1.Columns("s_pay").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("s_pay").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("s_dr").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns("s_dr").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("s_dr").Caption = "Debit"
                GridView1.Columns("s_dr").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("s_dr").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("s_cr").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns("s_cr").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("s_cr").Caption = "Credit"
                GridView1.Columns("s_cr").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("s_cr").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("s_dt").Caption = "Date"
                GridView1.Columns("s_no").Caption = "Vou.No."
                GridView1.Columns("s_ref").Caption = "Ref.No."
                GridView1.Columns("s_des").Caption = "Particulars"
                GridView1.Columns("s_des").Width = 200
                ' Hidden columns still hold the flags and voucher keys read by the styling and
                ' drill-down handlers.
                GridView1.Columns("s_flg").Visible = False
                GridView1.Columns("s_vou").Visible = False
                GridView1.Columns("s_vtyp").Visible = False
            End If

            GridView1.Focus()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnGenerate_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click

        ' The button stays disabled while the report builds, so a second click cannot start
        ' another load.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True

    End Sub

    Private Sub btnexit_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If (e.KeyCode = Keys.F3) Then
                ' F3 opens the branch search, which fills txtBc.
                Call m_SrchBranch(txtBc, "")
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' An empty branch box passes validation without a lookup.
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            ' An unknown branch cancels validation, so focus stays in the box. LblBc keeps its
            ' last name.
            If Not Brdata.BrExists Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm


        Catch ex As Exception

        End Try
    End Sub
    Private Sub GridView1_FocusedColumnChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try

            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then

                ' Summary, narration and remark rows have an empty or missing s_vou, so Enter does
                ' nothing on them.
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) <> 0 Then
                    ' Dispatch uses the raw type code, not the short label shown in the grid. The
                    ' voucher number goes into the shared m_Gvouno before the form is shown, so
                    ' the target form can load that voucher. Codes not listed are ignored.
                    Select Case RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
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


            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' Columns are matched on the captions set in GridV. Zero amounts, including empty
            ' cells on narration rows, show as blank.
            If e.Column.ToString = "Debit" Or e.Column.ToString = "Credit" Or _
                e.Column.ToString = "Payment" Or e.Column.ToString = "Receipt" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtBc_TextChanged(sender As Object, e As System.EventArgs) Handles txtBc.TextChanged

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        ' The print header gives the firm name and the date range currently in the pickers, which
        ' can differ from the range last loaded.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Day Book from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")

        ' A4 with narrow margins and no top margin, then a ribbon print preview of the grid.
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()

    End Sub

    Private Sub GridControl1_Click(sender As System.Object, e As System.EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown

    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Crow is the row the Enter drill-down acts on.
        Crow = e.FocusedRowHandle

    End Sub

    Private Sub Gridview1_RowCellStyle(sender As System.Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Dim flg As String
        Try
            flg = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            ' Rows flagged "*" (opening balance, closing balance and total) are drawn bold, in
            ' black on light blue.
            If flg = "*" Then
                e.Appearance.BackColor = Drawing.Color.LightBlue
                e.Appearance.ForeColor = Drawing.Color.Black
                e.Appearance.Font = New Drawing.Font(e.Appearance.Font, Drawing.FontStyle.Bold)
            End If


        Catch ex As Exception

        End Try

    End Sub

    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ' Export starts on a change of selection, so picking the same format again does not export
        ' again.
        ExportTo()
    End Sub
    ''' <summary>
    ''' Each CmbExport index maps to one format, from 0 for xlsx to 8 for text. The view exported is
    ''' SchView when Schflg is set, then LedView when LedFlg is set, otherwise GridView1. Cancelling
    ''' the save dialog exports nothing. Any other index does nothing.
    ''' </summary>
    Private Sub ExportTo()
        Dim mPath As String = ""
        ' The default file name is DAYBOOK. DefaultExt is applied only when the user types a name
        ' with no extension.
        Me.SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            Me.SaveFileDialog1.DefaultExt = "xlsx"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            mPath = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXlsx(mPath)
            ElseIf LedFlg = True Then
                LedView.ExportToXlsx(mPath)
            Else
                GridView1.ExportToXlsx(mPath)
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            Me.SaveFileDialog1.DefaultExt = "xls"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            mPath = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXls(mPath)
            ElseIf LedFlg = True Then
                LedView.ExportToXls(mPath)
            Else
                GridView1.ExportToXls(mPath)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            Me.SaveFileDialog1.DefaultExt = "PDF"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            mPath = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToPdf(mPath)
            ElseIf LedFlg = True Then
                LedView.ExportToPdf(mPath)
            Else
                GridView1.ExportToPdf(mPath)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            Me.SaveFileDialog1.DefaultExt = "Docx"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            mPath = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToDocx(mPath)
            ElseIf LedFlg = True Then
                LedView.ExportToDocx(mPath)
            Else
                GridView1.ExportToDocx(mPath)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            Me.SaveFileDialog1.DefaultExt = "HTML"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            mPath = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToHtml(mPath)
            ElseIf LedFlg = True Then
                LedView.ExportToHtml(mPath)
            Else
                GridView1.ExportToHtml(mPath)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            Me.SaveFileDialog1.DefaultExt = "CSV"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            mPath = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToCsv(mPath)
            ElseIf LedFlg = True Then
                LedView.ExportToCsv(mPath)
            Else
                GridView1.ExportToCsv(mPath)
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            Me.SaveFileDialog1.DefaultExt = "RTF"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            mPath = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToRtf(mPath)
            ElseIf LedFlg = True Then
                LedView.ExportToRtf(mPath)
            Else
                GridView1.ExportToRtf(mPath)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            Me.SaveFileDialog1.DefaultExt = "MHT"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            mPath = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToMht(mPath)
            ElseIf LedFlg = True Then
                LedView.ExportToMht(mPath)
            Else
                GridView1.ExportToMht(mPath)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            Me.SaveFileDialog1.DefaultExt = "TXT"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            mPath = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToText(mPath)
            ElseIf LedFlg = True Then
                LedView.ExportToText(mPath)
            Else
                GridView1.ExportToText(mPath)
            End If
        Else
        End If

    End Sub

End Class
End Namespace
