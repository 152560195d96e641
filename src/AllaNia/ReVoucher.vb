' Loads a posted return voucher by number, lets its lines be edited in the KtFlex1 grid, and saves
' it back through DbService1. Focus on Txtvou clears the screen. Txtvou_Validating then fetches
' the voucher into RctData and SpDt, and scatter copies both onto the header fields and the grid.
' While lines are edited, KtFlex1_KtValidate looks up account and profit-centre codes, and
' Calc_Total keeps the debit and credit totals current. CmdSave_Click checks branch, date window
' and balance, then SaveData rebuilds SpDt from the grid, serializes it to XML and calls AddRevou.
' ClearAll resets the form only after a successful save.
Imports System.Data.SqlClient
Imports System.IO


Namespace allaNia
''' <summary>
''' Posted return entry ('Re' vouchers, opened from LedgerNew and UnAdjRct), the twin of SEvoucher
''' without its balance chart: a posted voucher is loaded by number into the KtFlex1 grid, edited,
''' checked for branch, date range and debit/credit balance, then sent back through DbService1 as
''' XML detail rows.
''' </summary>
Public Class ReVoucher

    ''' <summary>
    ''' Drag state for the PnlHeader mouse handlers, which move the form while the header is held
    ''' down.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Dim Srv As New DBService.DBService
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    ''' <summary>
    ''' True only after Txtvou_Validating has found a voucher the user's branch may open. scatter
    ''' fills the header only when it is set, and CmdSave_Click uses it to tell an empty new entry
    ''' from a loaded one.
    ''' </summary>
    Dim Editing As Boolean

    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn

    ''' <summary>
    ''' Keeps the last GetRevou result until the next lookup. SaveData fills its header fields from
    ''' the screen and sends it to AddRevou.
    ''' </summary>
    Dim RctData As New ClassSV
    Dim RctDataFn As New ClassSVFn

    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    ''' <summary>
    ''' Detail rows: GetRevou fills it and scatter reads it. SaveData replaces it with a new table
    ''' built from the grid, using the same column names.
    ''' </summary>
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    ''' <summary>
    ''' Highest voucher number Txtvou_Validating accepts. Txtvou_GotFocus sets it from the typed
    ''' number or from m_Gvouno.
    ''' </summary>
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Loop counter for SaveData and Calc_Total. Because it is Shared, every open ReVoucher form
    ''' uses the same variable.
    ''' </summary>
    Public Shared i As Integer
    Dim ChequeDt As Date
    ''' <summary>
    ''' SaveData sets this to False on entry and to True only when AddRevou reports success.
    ''' CmdSave_Click reads it to decide whether to reset the form.
    ''' </summary>
    Dim Saved As Boolean
    Private Sub ReVoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Turning off AutoValidate stops the Validating handlers, which cancel on blank or unknown
    ''' values, from holding the form open while it closes.
    ''' </summary>
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form after a Yes answer, and No is the default button. Enter acts as Tab
    ''' except on buttons and grids, where Enter keeps its own meaning.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    Me.Close()
                    Exit Sub
                End If
            ElseIf e.KeyCode = Keys.Enter Then
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then
                    Exit Sub
                End If
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Replacing the character with NullChar drops it, so a semicolon cannot be typed into any
        ' control on this form.
        If e.KeyChar = ";" Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Save stays disabled for users without m_SrRight. ClearAll and Txtvou_Validating
            ' reapply the same right.
            CmdSave.Enabled = m_SrRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            ' With branch accounting the branch fields are shown. A non-blank m_BranchCode fixes
            ' the branch to that code and makes it read-only, and a user branch disables the box
            ' as well.
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then
                    TxtBc.Enabled = False
                End If
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Runs the branch lookup once at start, so LblBc and TxtBc.Tag (the branch id SaveData
            ' sends) are filled before the first save.
            TxtBc_Validating(Me, Nothing)
        Catch
        End Try
    End Sub
    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Leaving is allowed when focus moves to an exit button. A blank or unknown branch code keeps
    ''' focus in the box. A found branch stores its id in Tag, which SaveData reads with Val.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
        End Try
    End Sub
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                If TxtBc.Visible Then TxtBc.Focus()
                Exit Sub
            End If
            ' A new entry with no credit total and no account on the first line has nothing to
            ' save, so focus goes back to the voucher number.
            If Editing = False And Val(LblCrTotal.Text) = 0 And Len(RnullS(KtFlex1.get_TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then

                ' Dates are compared as yyyyMMdd strings, so text order matches date order and the
                ' time of day is ignored. With m_Backdays = 3 and m_Date = 10 June, the lower
                ' bound is m_Date minus 2 days = 8 June, so 8–10 June pass.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    dtpdt.Focus()
                    Exit Sub
                End If
            End If
            ' Both totals were just recomputed by Calc_Total at the top, so they reflect the grid
            ' as it stands.
            If Val(LblCrTotal.Text) <> Val(LblDrtotal.Text) Then
                MessageBox.Show("Debit/Credit Not tallied ! Cannot Save")
                KtFlex1.Focus()
                Exit Sub
            End If
            ' Save is disabled before saving. ClearAll turns it back on according to m_SrRight.
            CmdSave.Enabled = False
            ' SaveData shows its own errors, so ClearAll runs only when the save went through.
            SaveData()
            If Not Saved Then CmdSave.Enabled = m_SrRight : Exit Sub
            ClearAll()

            Txtvou.Focus()
        Catch
        End Try
    End Sub
    Private Sub SaveData()
        Saved = False
        Try

            Dim od As Date
            Dim sWriter As New StringWriter
            Dim dt As New DataTable
            Dim sWriter1 As New StringWriter
            SpDt = New DataTable


            ' The columns match grid columns 1 to 15 in order, plus a serial number. scatter reads
            ' the same names back when a voucher is loaded.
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
            ' Lines with a blank account code are skipped. le_sn takes the grid row number, so a
            ' skipped row leaves a gap in the serials.
            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) = 0 Then Continue For
                ' Hidden column 7 holds the date that came with a loaded line. A line typed in on
                ' screen has none and takes the voucher date, e.g. dtpdt = 5 March gives le_cdt 5
                ' March.
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 7)))) <> 0 Then
                    od = KtFlex1.get_TextMatrix(i, 7)

                Else
                    od = Format(dtpdt.Value, "yyyy-MM-dd")


                End If
                ' Amounts and the two id columns (13, 14) pass through rnull, and text columns
                ' pass through RnullS.
                SpDt.Rows.Add(i, UCase(RnullS(KtFlex1.get_TextMatrix(i, 1))), RnullS(KtFlex1.get_TextMatrix(i, 2)), RnullS(KtFlex1.get_TextMatrix(i, 3)), RnullS(KtFlex1.get_TextMatrix(i, 4)) _
                              , rnull(KtFlex1.get_TextMatrix(i, 5)), rnull(KtFlex1.get_TextMatrix(i, 6)), od, RnullS(KtFlex1.get_TextMatrix(i, 8)), RnullS(KtFlex1.get_TextMatrix(i, 9)), RnullS(KtFlex1.get_TextMatrix(i, 10)) _
                              , RnullS(KtFlex1.get_TextMatrix(i, 11)), RnullS(KtFlex1.get_TextMatrix(i, 12)), rnull(KtFlex1.get_TextMatrix(i, 13)), rnull(KtFlex1.get_TextMatrix(i, 14)), RnullS(KtFlex1.get_TextMatrix(i, 15)))
            Next
            ' The table name becomes the element name of each row in the XML written next.
            SpDt.TableName = "Table"

            ' WriteXml sends the rows to the StringWriter as XML text. That text becomes
            ' RctData.Det, the detail passed to AddRevou.
            SpDt.WriteXml(sWriter)
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            Calc_Total()
            ' RctData still holds the last GetRevou result. A voucher found there is saved as an
            ' edit (1), otherwise as new (0).
            If RctData.VouExists Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
            End If
            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            RctData.Lern = Trim(TxtRem.Text)
            ' The operation account id is taken from the acid in column 13 of the first grid line.
            RctData.Opcid = rnull(KtFlex1.get_TextMatrix(1, 13))
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = sWriter.ToString
            Saved = RctDataFn.AddRevou(RctData, RctData.Det, DbService1)
        Catch
            ' On any error, Saved stays False, so CmdSave_Click turns the Save button back on and
            ' keeps the entry on screen.
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the header from RctData when Editing, then refills the grid from SpDt. SpDt was filled
    ''' by GetRevou.
    ''' </summary>
    Public Sub scatter()

        Try
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Lern))
                ' Runs the branch lookup again so LblBc and TxtBc.Tag match the loaded voucher's
                ' branch.
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A loaded voucher dated outside the entry period, or on the login date, is shown
                ' with Save disabled.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Or Format(dtpdt.Value, "yyyyMMdd") = Format(m_logedinDate, "yyyyMMdd") Then
                    CmdSave.Enabled = False
                End If

            End If
            ' ClearFlex leaves a header row and one blank row. Each record fills the last row and
            ' then adds another, so the grid ends with a blank row for entry. Three records take
            ' Rows from 2 to 5, filling rows 1–3 and leaving row 4 empty.
            ClearFlex()
            For Each DrR As DataRow In SpDt.Rows
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, rnull(DrR("le_sn")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(DrR("le_cod")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(DrR("ac_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, RnullS(DrR("le_rn")))
                ' Amounts are shown through TransformN with width 12 and m_IDecpos decimals, the
                ' same format as the totals.
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, TransformN(rnull(DrR("le_DRamt")), 12, m_IDecpos, True))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, TransformN(rnull(DrR("le_CRamt")), 12, m_IDecpos, True))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, CDate(RnullS(DrR("le_cdt"))))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, RnullS(DrR("le_flg")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, RnullS(DrR("le_pc")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, RnullS(DrR("pr_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, RnullS(DrR("ac_untyp")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, RnullS(DrR("le_rc")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, rnull(DrR("le_acid")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, rnull(DrR("le_prid")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 15, RnullS(DrR("le_REM")))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid: setting Rows to 0 and calling Clear drops every old line, then it sets up
    ''' one header row and 16 columns. A width of 0 hides columns 4, 7, 8 and 11–14, and columns
    ''' 9–10 too when profit centres are off.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = 11303486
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

        KtFlex1.set_ColWidth(11, 0) 'Col width of untyp
        KtFlex1.set_ColWidth(12, 0)
        KtFlex1.set_ColWidth(13, 0)
        KtFlex1.set_ColWidth(14, 0)
        KtFlex1.set_ColWidth(15, 2500) 'Col width of remarks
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
        ' Typing is limited to Valid_string, and columns 5 and 6 accept numbers of width 12 with
        ' m_IDecpos decimals.
        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.dd_mm_yyyy)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3)
        KtFlex1.ColFormat(15, Flexsg.sgFormat.General, 100)
        ' Renumbers the rows and sets both totals to zero for the empty grid.
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub
    ''' <summary>
    ''' Sums debit (column 5) and credit (column 6) over the lines that have an account code, and
    ''' writes each row's number into column 0. For lines of Dr 100, Cr 60 and Cr 40, both totals
    ''' show 100, so the entry tallies.
    ''' </summary>
    Private Sub Calc_Total()
        Dim DrAmt As Double
        Dim CrAmt As Double
        Dim Amt As Double
        Try
            CrAmt = 0
            DrAmt = 0
            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(Module1.RnullS(KtFlex1.get_TextMatrix(i, 1)))) <> 0 Then
                    Amt = Module1.rnull(KtFlex1.get_TextMatrix(i, 5))
                    DrAmt = DrAmt + Amt
                    Amt = Module1.rnull(KtFlex1.get_TextMatrix(i, 6))
                    CrAmt = CrAmt + Amt
                End If
                KtFlex1.set_TextMatrix(i, 0, i)
            Next
            LblCrTotal.Text = TransformN(CrAmt, 12, m_IDecpos, True)
            LblDrtotal.Text = TransformN(DrAmt, 12, m_IDecpos, True)
            ' KtFlex1_KtValidate sets the grid Tag to "10" after an account lookup, and it is
            ' cleared again here.
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Resets header fields, totals, SpDt rows and the grid, and puts Save back according to
    ''' m_SrRight. Setting Editing to False means the next save check treats the screen as a new
    ''' entry.
    ''' </summary>
    Public Sub ClearAll()
        Try
            CmdSave.Enabled = m_SrRight
            Editing = False
            TxtNar.Text = ""
            TxtRem.Text = ""
            Txtvou.Text = ""
            LblCrTotal.Text = ""
            LblDrtotal.Text = ""
            SpDt.Clear()
            ClearFlex()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering the voucher box always clears the screen first. A number waiting in m_Gvouno is
    ''' taken once and then zeroed so it is not reused. Tab then moves on so Txtvou_Validating loads
    ''' that voucher.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = 1
            End If
            LastVou = Val(Txtvou.Text)
            NumUpdown.Value = LastVou
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                NumUpdown.Value = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Rejects a blank number or one above LastVou, and turns 0 into 1. A number GetRevou cannot
    ''' find keeps focus in the box. A branch-locked user cannot open a voucher from another branch.
    ''' With m_Editvoucher = 0 a found voucher is shown read-only.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = "1"
            End If
            Editing = False
            RctDataFn.GetRevou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If Not RctData.VouExists Then
                e.Cancel = True
            Else
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_SrRight
                End If
            End If
            ' scatter runs whether or not the voucher was found. With Editing False it only
            ' refills the grid from SpDt.
            scatter()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The date must pass three checks before focus can leave: it must lie in the accounting year,
    ''' in the entry period, and in the back-days window that CmdSave_Click checks again.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' F3 opens the account search on column 1 or the profit-centre search on column 9. LblError
    ''' carries the cell text into the search and the chosen code back out, and a non-empty result
    ''' is validated at once. F2 pastes clipboard text with CR and LF removed. F4 opens the current
    ''' cell for editing with its current text.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim X As Double
        Dim Arowx As Integer
        X = KtFlex1.Row()
        If e.keyCode = Keys.F3 Then
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
            If KtFlex1.Col = 9 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchPROFIT(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        ElseIf e.keyCode = Keys.F2 Then
            KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, Chr(13), ""))
            KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, Chr(10), ""))
            KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, KtFlex1.CtlText)
            KtFlex1_KtValidate(Me, Nothing)
        ElseIf e.keyCode = Keys.F4 Then
            Arowx = KtFlex1.Col
            KtFlex1.Edit = True
            KtFlex1.Refresh()
            KtFlex1.CtlText = KtFlex1.get_TextMatrix(KtFlex1.Row, KtFlex1.Col)
            KtFlex1.Col = Arowx
            KtFlex1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Debit and credit on a line exclude each other: a non-zero value in one clears the other. If
    ''' a line had Cr 50 and Dr 50 is typed, the credit is blanked and the totals are recomputed.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim ColDt As New DataTable
        If KtFlex1.Col = 5 Then
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)) <> 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 6, "")
            End If
            Calc_Total()

        End If
        If KtFlex1.Col = 6 Then
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 6)) <> 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 5, "")
            End If
            Calc_Total()
        End If
        ' An unknown profit-centre code opens the search with that text. Valid = False keeps the
        ' cell from being accepted, and an Enter key is queued only when a code was picked.
        If KtFlex1.Col = 9 Then
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) = 0 Then Exit Sub
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)

            If Not (Profitdata.PrExists) Then
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 9, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                    LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                    LblError.Text = ""
                    KtFlex1.Valid = False
                End If
            Else
                KtFlex1.Refresh()
                KtFlex1.set_TextMatrix(KtFlex1.Row, 10, Profitdata.Prnm)
            End If
        End If

        ' Typing "." as the account code moves focus to the narration, which ends line entry. A
        ' found account fills the name with Acpl, the untyp, the acid, and a default reference
        ' from TxtRem if the reference is empty.
        If KtFlex1.Col = 1 Then
            If (Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = ".") Then
                TxtNar.Focus()
                Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
            If Not (Acdata.AcExists) Then
                ' An unknown non-blank code goes to the account search, and the cell stays invalid
                ' until a code is accepted.
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))
                    m_SrchAcmas(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 1, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{enter}")
                    End If
                    LblError.Text = ""
                    KtFlex1.Valid = False
                    Exit Sub
                End If
            Else
                KtFlex1.Refresh()
                KtFlex1.set_TextMatrix(KtFlex1.Row, 2, Acdata.Acnm & " " & Acdata.Acpl)
                KtFlex1.set_TextMatrix(KtFlex1.Row, 11, Acdata.AcUntyp)
                KtFlex1.set_TextMatrix(KtFlex1.Row, 13, Acdata.Acid)
                If Len(Trim(KtFlex1.get_TextMatrix(KtFlex1.Row, 3))) = 0 Then
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 3, Trim(TxtRem.Text))
                End If
                KtFlex1.Tag = "10"
            End If
        End If

    End Sub
    ''' <summary>
    ''' On a row without an account code, the cursor is moved back to column 1, so amounts cannot be
    ''' entered before the account.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
    End Sub
    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True  'Sets drag to true.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then 'Only run if the drag variable is true (basically if the user is clicking on the form)
            Me.Left = Windows.Forms.Cursor.Position.X - mousex 'Sets the location of the form to the position of the cursor on the screen minus the position on the form that is being clicked.
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False 'Sets drag to false since the user has released the mouse button.
    End Sub

    Private Sub LblCabank_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dtpdt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpdt.ValueChanged

    End Sub

    ''' <summary>
    ''' Changing the spinner copies its value into Txtvou and runs the voucher lookup directly,
    ''' which loads that number's voucher.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumUpdown.ValueChanged
        Txtvou.Text = NumUpdown.Value
        Txtvou_Validating(Me, Nothing)
    End Sub
End Class
End Namespace
