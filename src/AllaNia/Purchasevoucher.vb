' Runs a purchase voucher entry form: the header takes a branch and a type "1" account, and the
' grid KtFlex1 takes the opposite accounts, amounts and optional profit centres. Each lookup goes
' through DbService1 into the shared ClassAcmas, ClassBrmas and ClassPrmas records, and each
' validator writes the found id into the control's Tag. Focusing Txtvou clears the form and
' fetches the next voucher number, which becomes LastVou. Validating a number up to LastVou loads
' that voucher into RctData and SpDt, and scatter copies both onto the screen. Saving rebuilds
' SpDt from the grid, serialises it to XML and sends it with the header fields through
' RctDataFn.AddPuVou.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Security.Cryptography
Imports System.Xml.Serialization


Namespace allaNia
Public Class Purchasevoucher
    ''' <summary>
    ''' Drag state for moving the form by its header panel; mousex and mousey hold the cursor's
    ''' offset from the form's top-left corner, taken on MouseDown.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim LastCol As Integer, Billrow As Integer, Crow As Integer, Ccol As Integer
    Dim Esc As Boolean
    Dim sSrchFlg As String
    ''' <summary>
    ''' Set by Txtvou_Validating when the typed number matches an existing voucher. scatter copies
    ''' header fields only when it is set, and CmdSave_Click lets an empty edited voucher be saved.
    ''' </summary>
    Dim Editing As Boolean
    Dim Acdata As New ClassAcmas, Brdata As New ClassBrmas, BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' RctData holds the current voucher header. GetPuVou fills it on load and SaveData refills it
    ''' just before AddPuVou; its VouExists flag chooses between update and insert.
    ''' </summary>
    Dim AcdataFn As New ClassAcmasFn, RctData As New ClassPUVou, RctDataFn As New ClassPuVouFn
    Dim Profitdata As New ClassPrmas, ProfitDataFn As New ClassPrmasFn
    ''' <summary>
    ''' SpDt holds the voucher lines: GetPuVou fills it for scatter, and SaveData rebuilds it from
    ''' the grid. LastVou is the highest number Txtvou and NumUpdown accept, taken from the next
    ''' voucher number on focus.
    ''' </summary>
    Dim SpDt As New DataTable, ColDt As New DataTable, Pbilldt As New DataTable, RtcColDt As New DataTable, Acdt As New DataTable, LastVou As Double
    Dim M_VehRDt As New DataTable
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    Public Shared i As Integer
    Dim ChequeDt As Date
    ''' <summary>
    ''' Result of AddPuVou. SaveData resets it to False first, so every early exit or exception
    ''' before the call counts as a failed save.
    ''' </summary>
    Dim Saved As Boolean
    Private Sub Purchasevoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' With auto-validation off, the form can close even while the focused control's
            ' Validating handler would cancel, for example on a blank account code.
            Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch

        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter moves to the next control like Tab, except on buttons and grids, which keep
            ' their own Enter handling.
            If e.KeyCode = Keys.Enter Then
                If TypeOf (Me.ActiveControl) Is Button Or TypeOf (Me.ActiveControl) Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then
                    Exit Sub
                End If
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced before it reaches the focused control, so semicolons can't
        ' be entered in this form.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub
   
    ''' <summary>
    ''' Sets save permission and the service URL, then the default branch. With branch accounting
    ''' on, the branch fields are shown, and a fixed m_BranchCode makes the branch read-only. It
    ''' ends by running the branch validator to fill the name label and Tag.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmdSave.Enabled = m_PuRight

            DbService1.Url = m_URL

            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""


            If m_Sysc.BranchAccounting Then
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
            ' e is Nothing here, so a cancel attempt raises an exception that the validator's own
            ' Try absorbs. Only its success path, setting LblBc and TxtBc.Tag, has an effect.
            TxtBc_Validating(Me, Nothing)

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fills the combo with report files matching the pattern Fl from the Reports folder and strips
    ''' the folder prefix. Example: for startup path "C:\App", BaseLen is 15, so
    ''' "C:\App\Reports\pv.rpt" becomes "pv.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As System.Windows.Forms.ComboBox, ByVal Fl As String)
        Dim Files() As String = Directory.GetFiles(Application.StartupPath + "\Reports", Fl)
        Ctl.Items.Clear()
        Dim fn As String, StrLen, BaseLen As Integer
        For Each fn In Files
            If File.Exists(fn) Then
                StrLen = Len(fn)
                BaseLen = Len(Application.StartupPath + "\Reports\")
                Ctl.Items.Add(Mid(fn, BaseLen + 1, StrLen - BaseLen))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Asks the service for an account's rows (amt, mth, yr) between the two dates and plots each
    ''' amount in the "Balance" series at x = 1, 2, 3 and so on.
    ''' </summary>
    Private Sub GETCHART(id As Double, Dtf As String, Dtt As String)
        Dim dt = New DataTable()
        Dim i As Integer = 1
        DbService1.Url = m_URL

        Dim ds As DataSet = DbService1.fvGetCHART(m_Constring, id, Dtf, Dtt, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        dt = ds.Tables(0)
        Dim objDataPoint As DataPoint = New DataPoint()

        ' Clearing first makes each new lookup replace the previous chart rather than add to it.
        Chart.Series.Clear()

        Chart.Series.Add("Balance")
        For Each row As DataRow In dt.Rows
            objDataPoint = New DataPoint()
            objDataPoint.SetValueXY(i, rnull(row("amt")))
            ' An extra empty series is added per row. Its name pairs the point index with that
            ' row's month and year, such as "1-mth/yr".
            Chart.Series.Add(i & "-" & RnullS(row("mth")) & "/" & RnullS(row("yr")))
            Chart.Series("Balance").Points.Add(objDataPoint)
            i = i + 1
        Next row

    End Sub
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the account search limited to ac_typ='1', the same type that
                ' TxtCode_Validating insists on.
                m_SrchAcmas(TxtCode, "ac_typ='1'")
            End If
        Catch
        End Try
    End Sub
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try

            ' Validation is skipped when focus is heading to the exit or close button, so the user
            ' can leave with an invalid field.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            ' The lookup fills the shared Acdata. The code is kept only if the account exists and
            ' its type is "1", and the Tag gets Acid, which SaveData reads as RctData.Acid.
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True
                Exit Sub
            End If
            If Acdata.Actyp <> "1" Then
                e.Cancel = True
                Exit Sub
            End If

            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid
            ' When the chart box is ticked, the account's balance is drawn from the accounting
            ' start date to the voucher date.
            If Chkchart.Checked Then GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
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
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            ' On success the Tag holds Brid, which SaveData sends as RctData.Brid.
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
        Dim I As Integer, s As String

        Try
            ' The total is recomputed before the checks, so LblTotal matches the grid as it
            ' stands.
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' A new voucher with a zero total and no first-line account returns quietly to the
            ' number field. An edited voucher is allowed through even when empty.
            If Not Editing And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            ' Back-days window: the date must fall within m_Backdays days ending at m_Date. With
            ' m_Backdays = 3 and m_Date on the 10th, the lower bound is 10 - 2 = the 8th, so the
            ' 8th to the 10th pass. yyyyMMdd strings sort in date order.
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If

            ' Disabled while saving so a second click can't submit the same voucher twice.
            CmdSave.Enabled = False
            ' SaveData shows its own errors, so ClearAll and the refocus below run only when the
            ' save went through. ClearAll re-enables Save according to m_PuRight.
            SaveData()
            ' A failed save restores the button from m_PuRight and keeps the entered data on
            ' screen.
            If Not Saved Then CmdSave.Enabled = m_PuRight : Exit Sub
            ClearAll()
            Txtvou.Focus()

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Turns the grid into the XML line table, checks the header, fills RctData and calls AddPuVou.
    ''' Saved becomes True only from the service's answer, and any exception is shown with MsgBox.
    ''' </summary>
    Private Sub SaveData()
        Saved = False
        Try

            Dim le_sn As String, RI As Integer, C, r As Integer, acid As Integer, lechdt, ledt As Date, s, untyp, Rc As String, I As Integer, lecldt As Date, j As Integer, D As Object, K As Integer, Accode As String, ESTR As String
            Dim writer As New StringWriter(), Writer1 As New StringWriter(), Det As New DataTable, Brcode As String, C1 As Object, p As Integer, Provn As String

            ' A fresh table replaces whatever GetPuVou loaded. Its column order must match the
            ' positional Rows.Add below, and its names must match the fields scatter reads.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_amt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(Date)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))
            ' Row 0 is the grid header. Rows without an account code, such as the trailing blank
            ' row, are skipped, and le_sn takes the grid row index.
            For I = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    ' A blank clearing date or cheque date falls back to the voucher date. The
                    ' string is turned into a Date by VB's implicit conversion.
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 7)))) <> 0 Then lecldt = KtFlex1.TextMatrix(I, 7) Else lecldt = Format(dtpdt.Value, "yyyy-MM-dd")
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 4)))) <> 0 Then
                        lechdt = KtFlex1.TextMatrix(I, 4)
                    Else
                        lechdt = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If


                    ' Grid columns 1 to 14 map in order onto le_cod to le_prid. The amount and
                    ' both ids go through rnull, and the rest through RnullS.
                    SpDt.Rows.Add(I, UCase(RnullS(KtFlex1.TextMatrix(I, 1))), RnullS(KtFlex1.TextMatrix(I, 2)), RnullS(KtFlex1.TextMatrix(I, 3)), lechdt, rnull(KtFlex1.TextMatrix(I, 5)), RnullS(KtFlex1.TextMatrix(I, 6)), lecldt, RnullS(KtFlex1.TextMatrix(I, 8)), RnullS(KtFlex1.TextMatrix(I, 9)), RnullS(KtFlex1.TextMatrix(I, 10)),
                                         RnullS(KtFlex1.TextMatrix(I, 11)), RnullS(KtFlex1.TextMatrix(I, 12)), rnull(KtFlex1.TextMatrix(I, 13)), rnull(KtFlex1.TextMatrix(I, 14)))
                End If
            Next I
            ' The table name becomes the row element name in the XML sent as RctData.Det.
            SpDt.TableName = "Table"
            SpDt.WriteXml(writer)

            ' These checks run after the XML is built. Exiting here leaves Saved False, so the
            ' caller re-enables Save.
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            Calc_Total()
            RctData.Accod = Trim(TxtCode.Text)
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            RctData.Bdt = Format(DtpBdt.Value, "yyyy-MM-dd")
            ' VouExists still reflects the last GetPuVou. A new voucher gets the voucher date as
            ' its clearing date and an empty flag.
            If RctData.VouExists Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
            End If
            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            ' The header line is the supplier's bill: its reference is the bill number (read back from Lern
            ' on reopening). The opposite account is taken from the first grid line only.
            RctData.Lern = Trim(TxtRem.Text)
            RctData.Leopc = Trim(RnullS(KtFlex1.TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 13))
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = writer.ToString()

            ' The header record and the line XML go to the service together.
            Saved = RctDataFn.AddPuVou(RctData, RctData.Det, DbService1)


        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the loaded voucher onto the form. Header fields are copied only when Editing, but the
    ''' grid is always rebuilt from SpDt, so the grid ends with one empty row after the loaded
    ''' lines.
    ''' </summary>
    Public Sub scatter()
        Dim rw As DataRow
        Try
            If Editing Then

                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Lern))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                DtpBdt.Text = RctData.Bdt
                ' Re-running both validators restores the Tag ids that SaveData reads. It also
                ' refreshes the labels and, when the box is ticked, the chart.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)

                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If

                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry window can be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False
            End If

            ' After ClearFlex the grid has the header plus one blank row, so the first line lands
            ' in row 1.
            ClearFlex()
            For Each rw In SpDt.Rows


                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(rw("le_sn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(rw("le_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(rw("ac_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(rw("le_rn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Rnulld(rw("le_chdt"))
                ' Each line fills the current last row and then a new blank row is appended.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(rw("le_amt")), 12, m_IDecpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(rw("le_rem"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Rnulld(rw("le_cdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = RnullS(rw("le_flg"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(rw("le_pc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(rw("pr_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(rw("ac_untyp"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(rw("le_rc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = rnull(rw("le_acid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(rw("le_prid"))

                KtFlex1.Rows = KtFlex1.Rows + 1

            Next rw


            ' Recomputes the total and renumbers column 0 by grid position.
            Calc_Total()
            KtFlex1.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the grid to 15 columns, a header row and one blank data row. Zero-width columns carry
    ''' the reference, dates, flag, unit type, rc and ids; the profit centre code and name are shown
    ''' only when m_Sysc.Profitcentre is on.
    ''' </summary>
    Private Sub ClearFlex()


        KtFlex1.CellFontSize = 10
        ' Fixed rows go to zero before rows and contents are wiped, then come back as one header
        ' row over one empty data row.
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = RGB(62, 122, 172)
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 15
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 2000
        KtFlex1.ColWidth(2) = 6500
        KtFlex1.ColWidth(3) = 0
        KtFlex1.ColWidth(4) = 0
        KtFlex1.ColWidth(5) = 1800
        KtFlex1.ColWidth(6) = 0
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        If Not m_Sysc.Profitcentre Then
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(10) = 0
        Else
            KtFlex1.ColWidth(9) = 800
            KtFlex1.ColWidth(10) = 2000
        End If
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0

        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "A/C Code"
        KtFlex1.TextMatrix(0, 2) = "Description                 "
        KtFlex1.TextMatrix(0, 3) = "Ref.No."
        KtFlex1.TextMatrix(0, 4) = "Chq.Date"
        KtFlex1.TextMatrix(0, 5) = "Amount"
        KtFlex1.TextMatrix(0, 6) = "Remark"
        KtFlex1.TextMatrix(0, 7) = "Cl.Date"
        KtFlex1.TextMatrix(0, 8) = "Flg"
        KtFlex1.TextMatrix(0, 9) = "P.Centre"
        KtFlex1.TextMatrix(0, 10) = "Name"
        KtFlex1.TextMatrix(0, 11) = "untyp"
        KtFlex1.TextMatrix(0, 12) = "rc"
        KtFlex1.TextMatrix(0, 13) = "acid"
        KtFlex1.TextMatrix(0, 14) = "prid"

        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ColAlignment(3) = 1
        KtFlex1.ColAlignment(4) = 3
        KtFlex1.ColAlignment(5) = 3

        KtFlex1.ValidChar = Valid_string
        ' Columns 0, 2 and 10 are filled by code (serial, account name, profit centre name) and
        ' are listed in SkipCol.
        KtFlex1.SkipCol = "00,02,10"

        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.dd_mm_yyyy)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""

    End Sub
    ''' <summary>
    ''' Sums column 5 over rows with an account code and writes the row index into column 0 of every
    ''' row. Example: lines of 100 and 250.5 plus a blank row give 350.5, shown at width 12 with
    ''' m_IDecpos decimals.
    ''' </summary>
    Private Sub Calc_Total()
        Dim I%, r&, Tot#, A#
        Try
            Tot = 0
            For I = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    A = rnull(KtFlex1.TextMatrix(I, 5))
                    Tot = Tot + A
                End If

                KtFlex1.TextMatrix(I, 0) = I
            Next
            LblTotal.Text = TransformN(Tot, 12, m_IDecpos, True, "")
            ' Tag is reset here, as in ClearFlex and scatter; KtValidate sets it to "10" after
            ' accepting an account.
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Clears the narration, bill reference, account code and grid, and puts the service's next
    ''' voucher number in Txtvou. Branch and date are left as they were.
    ''' </summary>
    Public Sub ClearAll()
        Try
            CmdSave.Enabled = m_PuRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtCode.Text = ""
            Txtvou.Text = RctDataFn.Get_Vou(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)

        End Try
    End Sub
 
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()

    End Sub
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            ' Every visit to the number field starts from a cleared form. The next number becomes
            ' LastVou, so only that number or earlier ones can be opened.
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            ' Assigning the spinner fires its ValueChanged handler when the value changes, and
            ' that handler loads this number through Txtvou_Validating.
            NumUpdown.Value = LastVou
            ' A pending m_Gvouno is used once and then reset. It raises LastVou to that number,
            ' and the Tab moves on so validation loads it.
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
    ''' Rejects numbers above LastVou and turns 0 into 1. It loads the voucher through GetPuVou,
    ''' rejects an existing voucher from another branch when the user is bound to one, and takes
    ''' save permission from m_Editvoucher.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' From NumUpdown_ValueChanged, e is Nothing, but the spinner is clamped to LastVou
            ' first, so this branch isn't reached from there.
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            ElseIf Val(Txtvou.Text) = 0 Then
                Txtvou.Text = "1"
            End If

            RctDataFn.GetPuVou(Val(Txtvou.Text), RctData, SpDt, DbService1)

            If Not RctData.VouExists Then
                Editing = False
            Else
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                Editing = True
                If m_Editvoucher = 0 Then CmdSave.Enabled = False Else CmdSave.Enabled = m_PuRight

            End If
            ' Runs for new vouchers too: with Editing False, the header is left alone and only the
            ' grid is rebuilt from SpDt.
            Call scatter()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Three windows apply in turn: the accounting year, the entry window, then the back-days
    ''' window. Failing any of them keeps focus on the date.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try

            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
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
    ''' F3 (114) opens the account search in column 1 or the profit centre search in column 9.
    ''' LblError carries the text to and from the search routines. F2 (113) pastes clipboard text
    ''' without CR or LF into the cell. Each path then runs KtValidate directly.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim ROW As Double = KtFlex1.Row
        If e.keyCode = 114 Then   'F3
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)

                    Exit Sub
                Else
                    LblError.Text = ""
                End If
            End If

            If KtFlex1.Col = 9 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchPROFIT(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text


                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        ElseIf e.keyCode = 113 Then   'F2  Paste

            KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), vbCr, ""))
            KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
            KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
            KtFlex1_KtValidate(Me, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Column 5 refreshes the total. Column 9 checks the profit centre and writes its name to
    ''' column 10. In column 1, "." jumps to the narration, the header account is refused, and an
    ''' unknown code opens a prefilled search; a found account fills columns 2, 11 and 13.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate

        Dim pcdt As New DataTable, I As Integer, D As Date, untyp As String, ROW As Integer, Dr As DataRow, Acid As Double
        If KtFlex1.Col = 5 Then Calc_Total()
        If KtFlex1.Col = 9 Then

            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then Exit Sub
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)

            If Not Profitdata.PrExists Then
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = LblError.Text
                    KtFlex1.Refresh()
                    ' After a pick, the sent Enter makes the grid validate the cell again with the
                    ' chosen code. Valid False rejects the value typed first.
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                    LblError.Text = ""

                    KtFlex1.Valid = False
                    Exit Sub
                Else
                    LblError.Text = ""
                    KtFlex1.Valid = False
                    Exit Sub
                End If
            Else
                KtFlex1.Refresh()
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = Profitdata.Prnm
            End If

        ElseIf KtFlex1.Col = 1 Then
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
            ElseIf Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                LblError.Text = "Duplicate Code"
                MsgBox(LblError.Text)

                LblError.Text = ""

                KtFlex1.Valid = False
                Exit Sub
            Else

                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                If Not Acdata.AcExists Then

                    If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                        LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                        m_SrchAcmas(LblError, "")
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                        KtFlex1.Refresh()
                        If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{enter}")
                        LblError.Text = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                Else
                    KtFlex1.Refresh()
                    ' The description shown is the account name followed by Acpl.
                    KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm & " " & Acdata.Acpl
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = Acdata.AcUntyp
                    KtFlex1.TextMatrix(KtFlex1.Row, 13) = Acdata.Acid
                    If Chkchart.Checked Then GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
                End If
                KtFlex1.Tag = "10"
            End If
        End If
    End Sub
    Private Sub KtFlex1_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        ' While the current row has no account code, moving to any column from 1 upward snaps back
        ' to column 1, so the code has to be entered first.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub BtnHeaderMax_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BtnHeaderClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        ' Example: with the cursor at X 300 and Left at 100, mousex is 200; moving the cursor to
        ' 350 sets Left to 150.
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    Private Sub NumUpdown_ValueChanged(sender As Object, e As EventArgs) Handles NumUpdown.ValueChanged
        ' A value above LastVou is pulled back. That assignment fires this handler again with
        ' LastVou, which then loads LastVou.
        If (Convert.ToDouble(NumUpdown.Value) > LastVou) Then
            NumUpdown.Value = LastVou
            Exit Sub
        End If
        Txtvou.Text = NumUpdown.Value
        ' The validator is called with e Nothing and loads the chosen voucher straight away.
        Txtvou_Validating(Me, Nothing)

    End Sub
End Class
End Namespace
