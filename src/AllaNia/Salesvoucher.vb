' A double-entry voucher form: a voucher number picked in Txtvou or NumUpdown is loaded through
' RctDataFn.GetSv into RctData (header) and SpDt (lines), and scatter copies both onto the form
' and the KtFlex1 grid. Grid edits are checked in KtFlex1_KtValidate, which looks up accounts and
' profit centres and keeps each row to either a debit or a credit. Calc_Total keeps the two totals
' current. CmdSave_Click checks the branch, the date window and that debits equal credits, then
' SaveData writes the grid rows as XML into RctData.Det and sends them through AddSv. ClearAll
' then resets the form to the next free voucher number, which LastVou also uses as the upper limit
' for browsing.
Imports System.IO
Namespace allaNia
Public Class Salesvoucher
    ''' <summary>
    ''' Header-panel drag state: mousex and mousey hold the cursor's offset from the form's top-left
    ''' corner while drag is True.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    ''' <summary>
    ''' True once an existing voucher has been loaded; scatter copies the header fields only in that
    ''' case.
    ''' </summary>
    Dim Editing As Boolean
    Dim RctData As New ClassSV
    Dim RctDataFn As New ClassSVFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    ''' <summary>
    ''' Voucher lines: filled by GetSv when a voucher loads, read by scatter into the grid, and
    ''' rebuilt from the grid by SaveData.
    ''' </summary>
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    ''' <summary>
    ''' Highest voucher number the user may move to; set from the next free number when Txtvou gets
    ''' focus.
    ''' </summary>
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    Public Shared i As Integer
    Dim ChequeDt As Date
    ''' <summary>
    ''' Result of the last SaveData call; CmdSave_Click reads it to decide between clearing the form
    ''' and re-enabling Save.
    ''' </summary>
    Dim Saved As Boolean

    Private Sub Salesvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = Windows.Forms.FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Enter acts as Tab to move through the fields, except on buttons and grids, where Enter keeps
    ''' its own meaning.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then If TypeOf (Me.ActiveControl) Is Button Or TypeOf (Me.ActiveControl) Is DataGridView Or TypeOf (Me.ActiveControl) Is DataGrid Then Exit Sub Else System.Windows.Forms.SendKeys.Send("{tab}")
        Catch
        End Try
    End Sub


    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Any semicolon typed on the form is discarded.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub
    ''' <summary>
    ''' Sets save rights, the service URL and the starting branch. With branch accounting on and
    ''' m_BranchCode set, the branch is fixed and looked up at once. The closing TxtBc_Validating
    ''' call has e set to Nothing, so it fills LblBc and TxtBc.Tag only when the branch exists;
    ''' otherwise the e.Cancel line throws inside that handler's Try and nothing changes.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmdSave.Enabled = m_SvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""

            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True : TxtBc.Visible = True : LblBr.Visible = True
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode : BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1) : LblBc.Text = Brdata.Brnm : TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            TxtBc_Validating(Me, Nothing)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fills Ctl with the names of files in the Reports folder under the startup path that match
    ''' the pattern Fl, with the folder prefix removed. For example, with startup path C:\App and
    ''' file C:\App\Reports\sv.rpt, lb is 15 and l is 21, so Mid returns the 6 characters "sv.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim ff() As String
        Dim strFl As String
        Dim l As Integer, lb As Integer
        ff = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each strFl In ff
            If File.Exists(strFl) = True Then l = Len(strFl) : lb = Len(Application.StartupPath & "\Reports\") : Ctl.Items.Add(Mid(strFl, lb + 1, l - lb))
        Next
    End Sub
    ''' <summary>
    ''' Fetches one row per month for account id between Dtf and Dtt and plots the amt column as the
    ''' "Balance" series. X values run 1, 2, 3 in row order. For each row it also adds an empty
    ''' series named with the X value, month and year, e.g. "2-" followed by the second row's
    ''' mth/yr.
    ''' </summary>
    Private Sub GETCHART(ByVal id As Double, ByVal Dtf As String, ByVal Dtt As String)
        Dim da As New DataTable
        Dim xval As Integer = 1
        DbService1.Url = m_URL

        Dim ds As DataSet = DbService1.fvGetCHART(m_Constring, id, Dtf, Dtt, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        da = ds.Tables(0)
        Dim dataPoint As New DataVisualization.Charting.DataPoint()
        Chart.Series.Clear()
        Chart.Series.Add("Balance")
        For Each Dtr As DataRow In da.Rows
            dataPoint = New DataVisualization.Charting.DataPoint()
            dataPoint.SetValueXY(xval, rnull(Dtr("amt")))
            Chart.Series.Add(xval & "-" & RnullS(Dtr("mth")) & "/" & RnullS(Dtr("yr")))

            Chart.Series("Balance").Points.Add(dataPoint)
            xval = xval + 1
        Next
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then Call m_SrchBranch(TxtBc, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Leaving toward CmdExit or the header close button is allowed without checks so the form can
    ''' always be closed. A blank or unknown branch keeps focus here. On success, Tag keeps the
    ''' branch id, which SaveData reads as RctData.Brid.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm : TxtBc.Tag = Brdata.Brid
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Order matters: Calc_Total runs first so the tally check below compares totals that match the
    ''' current grid.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                If TxtBc.Visible Then TxtBc.Focus()
                Exit Sub
            End If
            ' A new voucher with a zero credit total and no account in the first row is treated as
            ' empty: focus goes back to the voucher number without a message.
            If Editing = False And Val(LblCrTotal.Text) = 0 And Len(RnullS(KtFlex1.get_TextMatrix(1, 1))) = 0 Then Txtvou.Focus() : Exit Sub
            ' With m_Backdays = 3, dates from m_Date minus 2 days up to m_Date pass. Both sides
            ' are formatted as yyyyMMdd, so comparing the strings gives date order.
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : dtpdt.Focus() : Exit Sub
            End If

            ' The check compares Val of the formatted total labels, so it uses the same rounding
            ' the user sees.
            If Val(LblCrTotal.Text) <> Val(LblDrtotal.Text) Then MessageBox.Show("Debit/Credit Not tallied ! Cannot Save") : KtFlex1.Focus() : Exit Sub
            ' Save stays disabled until ClearAll or a failed save sets it back to m_SvRight.
            CmdSave.Enabled = False
            Call SaveData()
            ' SaveData shows its own errors, so ClearAll runs here only when the save went
            ' through.
            If Not Saved Then CmdSave.Enabled = m_SvRight : Exit Sub
            Call ClearAll()
            Txtvou.Focus()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds SpDt from the grid with 16 columns in grid-column order (le_sn is the grid row
    ''' index) and sends it as XML in RctData.Det with the header fields. Rows with a blank account
    ''' code are skipped. Any exception is shown as a message and leaves Saved False.
    ''' </summary>
    Private Sub SaveData()
        Saved = False
        Try
            Dim Hdt As Date
            Dim Spwriter As StringWriter
            Spwriter = New StringWriter
            Dim SpWriter1 As StringWriter
            Dim SpCol As DataTable
            SpCol = New DataTable
            SpWriter1 = New StringWriter
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_DRamt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_CRamt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(Date)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))

            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) <> 0 Then
                    ' The per-line date comes from hidden column 7 when present; otherwise it
                    ' falls back to the voucher date with the time stripped.
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 7)))) <> 0 Then Hdt = CDate(KtFlex1.get_TextMatrix(i, 7)) Else Hdt = CDate(Format(dtpdt.Value, "yyyy-MM-dd"))
                    SpDt.Rows.Add(i, UCase(RnullS(KtFlex1.get_TextMatrix(i, 1))), RnullS(KtFlex1.get_TextMatrix(i, 2)), _
                        RnullS(KtFlex1.get_TextMatrix(i, 3)), RnullS(KtFlex1.get_TextMatrix(i, 4)), rnull(KtFlex1.get_TextMatrix(i, 5)), rnull(KtFlex1.get_TextMatrix(i, 6)), _
                        Hdt, RnullS(KtFlex1.get_TextMatrix(i, 8)), RnullS(KtFlex1.get_TextMatrix(i, 9)), RnullS(KtFlex1.get_TextMatrix(i, 10)), _
                        RnullS(KtFlex1.get_TextMatrix(i, 11)), RnullS(KtFlex1.get_TextMatrix(i, 12)), rnull(KtFlex1.get_TextMatrix(i, 13)), rnull(KtFlex1.get_TextMatrix(i, 14)), RnullS(KtFlex1.get_TextMatrix(i, 15)))
                End If
            Next i
            ' The table name is set before WriteXml because the name becomes the element name of
            ' each row in the XML.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Spwriter)
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            Call Calc_Total()
            ' editdata 1 updates the voucher that was loaded; 0 adds a new one. This uses the
            ' VouExists result from the last GetSv call.
            If RctData.VouExists Then RctData.editdata = 1 Else RctData.editdata = 0
            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = CDate(Format(dtpdt.Value, "yyyy-MM-dd"))
            RctData.Lern = Trim(TxtRem.Text)
            ' Opcid is taken from the account id in grid row 1, the first line of the voucher.
            RctData.Opcid = rnull(KtFlex1.get_TextMatrix(1, 13))
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Spwriter.ToString
            Saved = RctDataFn.AddSv(RctData, RctData.Det, DbService1)
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Header fields are copied only when Editing. The date check disables Save for a voucher
    ''' outside the entry period. Lines are always reloaded: each SpDt row is written into the
    ''' current last grid row, and a new row is then appended, so the grid ends with one blank entry
    ''' row. For example, two lines fill rows 1 and 2, and Rows ends at 4.
    ''' </summary>
    Sub scatter()
        Try
            If Editing Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Lern))
                Call TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True : TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False
            End If
            Call ClearFlex()

            For Each Rows As DataRow In SpDt.Rows
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, rnull(Rows("le_sn")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(Rows("le_cod")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(Rows("ac_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, RnullS(Rows("le_rn")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, TransformN(rnull(Rows("le_DRamt")), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, TransformN(rnull(Rows("le_CRamt")), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, CDate(RnullS(Rows("le_cdt"))))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, RnullS(Rows("le_flg")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, RnullS(Rows("le_pc")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, RnullS(Rows("pr_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, RnullS(Rows("ac_untyp")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, RnullS(Rows("le_rc")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, rnull(Rows("le_acid")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, rnull(Rows("le_prid")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 15, RnullS(Rows("le_REM")))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next Rows
            Call Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Resets KtFlex1 to a header row plus one empty row and 16 columns. Columns of width 0 are
    ''' hidden and carry data SaveData needs (dates, flag, unit type, account and profit-centre
    ''' ids). The profit-centre code and name columns are shown only when m_Sysc.Profitcentre is on.
    ''' Column formats limit codes to 15 characters, references to 25, and amounts to 12 digits with
    ''' m_IDecpos decimals.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &HAC7A3E
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 16
        KtFlex1.set_ColWidth(0, 500)
        KtFlex1.set_ColWidth(1, 2000)
        KtFlex1.set_ColWidth(2, 2500)
        KtFlex1.set_ColWidth(3, 2500)
        KtFlex1.set_ColWidth(4, 0)
        KtFlex1.set_ColWidth(5, 1800)
        KtFlex1.set_ColWidth(6, 1800)
        KtFlex1.set_ColWidth(7, 0)
        KtFlex1.set_ColWidth(8, 0)
        If m_Sysc.Profitcentre = False Then
            KtFlex1.set_ColWidth(9, 0)
            KtFlex1.set_ColWidth(10, 0)
        Else
            KtFlex1.set_ColWidth(9, 800)
            KtFlex1.set_ColWidth(10, 2000)
        End If
        KtFlex1.set_ColWidth(11, 0)
        KtFlex1.set_ColWidth(12, 0)
        KtFlex1.set_ColWidth(13, 0)
        KtFlex1.set_ColWidth(14, 0)
        KtFlex1.set_ColWidth(15, 2500)
        KtFlex1.set_TextMatrix(0, 0, "Sn")
        KtFlex1.set_TextMatrix(0, 1, "A/C Code")
        KtFlex1.set_TextMatrix(0, 2, "Description                 ")
        KtFlex1.set_TextMatrix(0, 3, "Ref.No.")
        KtFlex1.set_TextMatrix(0, 4, "Chq.Date")
        KtFlex1.set_TextMatrix(0, 5, "Dr.Amount")
        KtFlex1.set_TextMatrix(0, 6, "Cr.Amount")
        KtFlex1.set_TextMatrix(0, 7, "Cl.Date")
        KtFlex1.set_TextMatrix(0, 8, "Flg")
        KtFlex1.set_TextMatrix(0, 9, "P.Centre")
        KtFlex1.set_TextMatrix(0, 10, "Name")
        KtFlex1.set_TextMatrix(0, 11, "untyp")
        KtFlex1.set_TextMatrix(0, 12, "rc")
        KtFlex1.set_TextMatrix(0, 13, "acid")
        KtFlex1.set_TextMatrix(0, 14, "prid")
        KtFlex1.set_TextMatrix(0, 15, "Remark")
        KtFlex1.set_ColAlignment(1, 1)
        KtFlex1.set_ColAlignment(2, 1)
        KtFlex1.set_ColAlignment(3, 1)
        KtFlex1.set_ColAlignment(4, 3)
        KtFlex1.set_ColAlignment(5, 3)
        KtFlex1.set_ColAlignment(6, 3)
        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.dd_mm_yyyy)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)
        KtFlex1.ColFormat(15, Flexsg.sgFormat.General, 100, 0)
        Call Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub

    ''' <summary>
    ''' Sums Dr (col 5) and Cr (col 6) over rows that have an account code, so the blank trailing
    ''' row and cleared rows add nothing. Every row, blank ones included, is renumbered in column 0.
    ''' For example, rows of Dr 250 and Cr 250 give both labels 250 at m_IDecpos decimals.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim amt As Double
            Dim Cramt As Double = 0, Dramt As Double = 0
            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) <> 0 Then
                    amt = rnull(KtFlex1.get_TextMatrix(i, 5))
                    Dramt = Dramt + amt
                    Cramt = Cramt + rnull(KtFlex1.get_TextMatrix(i, 6))
                End If
                KtFlex1.set_TextMatrix(i, 0, i)
            Next
            LblCrTotal.Text = TransformN(Cramt, 12, m_IDecpos, True, "")
            LblDrtotal.Text = TransformN(Dramt, 12, m_IDecpos, True, "")
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Restores Save to the user's right, empties the fields and grid, and asks the service for the
    ''' next voucher number.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = m_SvRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            Txtvou.Text = RctDataFn.Get_Vou(DbService1)
            LblCrTotal.Text = ""
            LblDrtotal.Text = ""
            SpDt.Clear()
            Call ClearFlex()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Each time focus enters the voucher box the form is cleared, and the next free number becomes
    ''' LastVou and the spinner value. A nonzero m_Gvouno is used once to jump to that voucher. It
    ''' is reset to 0 and Tab is sent so Txtvou_Validating loads it; LastVou becomes that number.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            Call ClearAll()

            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1

            LastVou = Val(Txtvou.Text)
            NumUpdown.Value = LastVou
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try


    End Sub


    ''' <summary>
    ''' Accepts only numbers from 1 to LastVou, with 0 treated as 1. For example, with LastVou 51,
    ''' typing 60 keeps focus here. An existing voucher from a different branch is refused when the
    ''' user is fixed to a branch. With m_Editvoucher 0, existing vouchers open with Save disabled.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) > LastVou Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            RctDataFn.GetSv(Val(Txtvou.Text), RctData, SpDt, DbService1)

            If RctData.VouExists = False Then Editing = False
            If RctData.VouExists Then
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then MsgBox("This entry doesnot belongs to this branch") : e.Cancel = True : Exit Sub
                End If
                Editing = True
                ' Save is enabled here only up to m_SvRight.
                If m_Editvoucher = 0 Then CmdSave.Enabled = False Else CmdSave.Enabled = m_SvRight
            End If
            Call scatter()
        Catch
        End Try
    End Sub

   
    ''' <summary>
    ''' The date must pass three windows in turn: the accounting year, the entry period, and, when
    ''' m_Backdays is set, the back-days range ending at m_Date.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then e.Cancel = True : Exit Sub
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then e.Cancel = True : Exit Sub
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or _
               Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : e.Cancel = True : Exit Sub
            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Key codes are the Windows virtual keys: 114 is F3, 113 is F2 and 115 is F4.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim ii As Double
        Dim SaveCol As Integer
        ii = KtFlex1.Row
        ' F3 opens the account search on the code column, or the profit-centre search on column 9.
        ' The pick is written into the cell and validated at once; LblError is only a carrier for
        ' the search result.
        If e.keyCode = 114 Then
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                Call m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then KtFlex1_KtValidate(Me, Nothing) : Exit Sub Else LblError.Text = ""
            End If
            If KtFlex1.Col = 9 Then
                LblError.Text = KtFlex1.CtlText
                Call m_SrchPROFIT(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then KtFlex1_KtValidate(Me, Nothing) Else LblError.Text = ""
            End If
        ElseIf e.keyCode = 113 Then
            KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, Chr(13), ""))
            KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, Chr(10), ""))
            KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, KtFlex1.CtlText)
            KtFlex1_KtValidate(Me, Nothing)
        ElseIf e.keyCode = 115 Then
            SaveCol = KtFlex1.Col
            KtFlex1.Edit = True
            KtFlex1.Refresh()
            KtFlex1.CtlText = KtFlex1.get_TextMatrix(KtFlex1.Row, KtFlex1.Col)
            KtFlex1.Col = SaveCol
            KtFlex1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs after a cell edit. On the amount columns, a nonzero debit clears that row's credit and
    ''' the reverse, so each line is one-sided, and the totals are recomputed.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim TmpDt As New DataTable
        If KtFlex1.Col = 5 Then
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)) <> 0 Then KtFlex1.set_TextMatrix(KtFlex1.Row, 6, "")
            Call Calc_Total()

        End If
        If KtFlex1.Col = 6 Then
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 6)) <> 0 Then KtFlex1.set_TextMatrix(KtFlex1.Row, 5, "")
            Call Calc_Total()

        End If
        ' An unknown profit-centre code opens the search pre-filled with the typed text. A pick is
        ' written back and Enter is sent so this handler checks it again. Valid False rejects the
        ' current entry either way.
        If KtFlex1.Col = 9 Then
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) = 0 Then Exit Sub
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            If Profitdata.PrExists = False Then
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))
                    Call m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 9, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = "" : LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                    LblError.Text = ""
                    KtFlex1.Valid = False
                End If
            Else
                KtFlex1.Refresh()
                KtFlex1.set_TextMatrix(KtFlex1.Row, 10, Profitdata.Prnm)
            End If
        ElseIf KtFlex1.Col = 1 Then
            ' A lone "." in the code column ends line entry and moves to the narration box.
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = "." Then TxtNar.Focus() : Exit Sub
            AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
            ' An unknown, non-blank code opens the account search. A pick is written back and
            ' Enter is sent so the code is checked again, and Valid False rejects the current
            ' entry.
            If Acdata.AcExists = False Then
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))
                    Call m_SrchAcmas(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 1, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{enter}")
                    LblError.Text = ""
                    KtFlex1.Valid = False
                    Exit Sub
                End If
            Else
                KtFlex1.Refresh()
                ' A known account fills the description from Acnm and Acpl, plus hidden unit type
                ' and id. A blank reference takes TxtRem as its default. The chart is redrawn only
                ' when Chkchart is checked.
                KtFlex1.set_TextMatrix(KtFlex1.Row, 2, Acdata.Acnm & " " & Acdata.Acpl)
                KtFlex1.set_TextMatrix(KtFlex1.Row, 11, Acdata.AcUntyp)
                KtFlex1.set_TextMatrix(KtFlex1.Row, 13, Acdata.Acid)
                If Len(Trim(KtFlex1.get_TextMatrix(KtFlex1.Row, 3))) = 0 Then KtFlex1.set_TextMatrix(KtFlex1.Row, 3, Trim(TxtRem.Text))
                If Chkchart.Checked = True Then Call GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))

            End If
            KtFlex1.Tag = "10"
        Else
        End If
    End Sub
    ''' <summary>
    ''' While the current row has no account code, the cursor is kept in the code column so other
    ''' cells cannot be filled first.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
    End Sub


    Private Sub BtnHeaderMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub

   
    ''' <summary>
    ''' Stores the cursor offset inside the form, so MouseMove keeps that point under the cursor
    ''' while the header is dragged.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False

    End Sub

    Private Sub LblCabank_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub dtpdt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpdt.ValueChanged
    End Sub


    ''' <summary>
    ''' The spinner browses vouchers up to LastVou. Values above it snap back. Valid values load
    ''' through Txtvou_Validating with e set to Nothing, so a refused branch shows its message but
    ''' then leaves the form unchanged.
    ''' </summary>
    Private Sub NumUpdown_ValueChanged(sender As Object, e As EventArgs) Handles NumUpdown.ValueChanged
        If Convert.ToDouble(NumUpdown.Value) <= LastVou Then
            Txtvou.Text = NumUpdown.Value
            Call Txtvou_Validating(Me, Nothing)
        Else
            NumUpdown.Value = LastVou
        End If
    End Sub
End Class
End Namespace
