' Enters, loads and saves a voucher made of a header account and branch plus a grid of account
' lines whose amounts add up to the voucher total, and can split that total against outstanding
' bills. The voucher number box drives the form: gaining focus clears the form and fetches the
' next number, and validating it loads an existing voucher through RctDataFn into RctData and
' SpDt, which scatter copies into KtFlex1. Saving runs the other way: grid rows are packed into
' SpDt and written as XML into RctData.Det, and RctData is handed to AddPRVou. The bill-adjustment
' panel (FraCol with ColGrid) disables the main and save frames while it is open. Its rows are
' written back as hash entries of type "06", keyed by voucher number and line number, when the
' grid loses focus.
Imports System
Imports System.Data
Imports System.Math
Imports DevExpress.Data
Imports System.IO

Namespace allaNia
Public Class PurchaseReturnvoucher
    ''' <summary>
    ''' Set while the mouse button is held on the header panel. With mousex and mousey, the cursor
    ''' offset from the form's corner taken at mouse down, it lets the move handler keep the form
    ''' under the same point of the cursor.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim LastCol As Integer
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    ''' <summary>
    ''' Set by Escape in the bill grid, so ColGrid_LostFocus writes the adjustments back. Get_Bills
    ''' resets it each time the panel opens.
    ''' </summary>
    Dim Esc As Boolean
    Dim sSrchFlg As String
    ''' <summary>
    ''' True after Txtvou_Validating finds an existing voucher. scatter fills the header fields from
    ''' RctData only in that case, and CmdSave_Click skips saving an empty voucher only when this is
    ''' False.
    ''' </summary>
    Dim Editing As Boolean
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassPRVou
    Dim RctDataFn As New ClassPRVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    ''' <summary>
    ''' Holds the voucher lines in the le_* column layout. GetPRVou fills it when a voucher is
    ''' loaded and scatter reads it; SaveData rebuilds it from the grid before serialising it.
    ''' </summary>
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    ''' <summary>
    ''' Scratch table reused by Get_Bills, first for the saved hash adjustments and then for the
    ''' open bills.
    ''' </summary>
    Dim Pbilldt As New DataTable
    ''' <summary>
    ''' Data source of ColGrid. ClearColgrid rebuilds it each time the bill panel opens, and
    ''' Get_Bills adds a Sel column at the end.
    ''' </summary>
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    ''' <summary>
    ''' Highest voucher number the user may open: the next free number from Get_Vou, or the number
    ''' passed in m_Gvouno. Txtvou_Validating and NumUpdown refuse anything above it.
    ''' </summary>
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    Public Shared i As Integer
    Dim ChequeDt As Date
    ''' <summary>
    ''' Result of the last AddPRVou call. SaveData resets it first, so an early exit or an exception
    ''' counts as not saved.
    ''' </summary>
    Dim Saved As Boolean

    ''' <summary>
    ''' Restores a minimized form whenever it is activated.
    ''' </summary>
    Private Sub PurchaseReturnvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Turning off auto-validation lets the form close even while a field's Validating handler
    ''' would cancel, such as one holding a blank account code.
    ''' </summary>
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Escape offers to close the form only while the bill panel is hidden, because ColGrid uses
    ''' Escape to leave the panel. Enter acts as Tab to move through fields, except on buttons and
    ''' grids, where Enter has its own meaning.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                If FraCol.Visible = False Then
                    If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        Me.Close()
                    End If
                End If
            Else
                If e.KeyCode = Keys.Enter Then
                    If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then Exit Sub
                    SendKeys.Send("{tab}")
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Semicolons typed on the form are discarded.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then
            e.KeyChar = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Sets save rights, the service address and the default branch. With branch accounting on, a
    ''' user bound to a branch gets that branch filled in and locked; otherwise the default branch
    ''' is used. The closing TxtBc_Validating call looks the branch up so its name label and Tag,
    ''' the branch id saved with the voucher, are filled before any entry.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmdSave.Enabled = m_PrRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""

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
            TxtBc_Validating(Me, Nothing)
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Fills the combo with the names of files in the Reports folder under the start folder that
    ''' match the pattern, without the folder prefix. For start folder S, S\Reports\a.rpt is added
    ''' as a.rpt, because i is the prefix length and Mid takes the L - i characters after it.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As System.Windows.Forms.ComboBox, ByVal Fl As String)
        Dim i As Integer
        Dim L As Integer

        Dim sFiles() As String
        sFiles = System.IO.Directory.GetFiles(Application.StartupPath + "\Reports", Fl)
        Ctl.Items.Clear()
        For Each strFile As String In sFiles
            If System.IO.File.Exists(strFile) Then
                L = Len(strFile)
                i = Len(Application.StartupPath + "\Reports\")
                Ctl.Items.Add(Mid(strFile, i + 1, L - i))
            End If
        Next

    End Sub
    ''' <summary>
    ''' Asks the service for balance figures of account id between the two yyyy-MM-dd dates and
    ''' plots them in the Balance series. Points are numbered 1, 2, 3 on the X axis in row order,
    ''' and each row also adds a series named like 1-mth/yr from the row's mth and yr fields.
    ''' </summary>
    Private Sub GETCHART(ByVal id As Double, ByVal Dtf As String, ByVal Dtt As String)
        Dim ChartDt As New DataTable
        Dim i As Integer = 1
        Dim datapoint As DataVisualization.Charting.DataPoint

        DbService1.Url = m_URL
        Dim ds As DataSet = DbService1.fvGetCHART(m_Constring, id, Dtf, Dtt, "<service-user>", "<service-password>")
        ChartDt = ds.Tables(0)
        datapoint = New DataVisualization.Charting.DataPoint()
        Chart.Series.Clear()
        Chart.Series.Add("Balance")
        For Each Row As DataRow In ChartDt.Rows
            datapoint = New DataVisualization.Charting.DataPoint()
            datapoint.SetValueXY(i, rnull(Row("amt")))
            Chart.Series.Add(i & "-" & RnullS(Row("mth")) & "/" & RnullS(Row("yr")))
            Chart.Series("Balance").Points.Add(datapoint)
            i = i + 1
        Next
    End Sub

    ''' <summary>
    ''' F3 opens the account search limited to accounts of type 1, the type TxtCode_Validating
    ''' insists on.
    ''' </summary>
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchAcmas(TxtCode, "ac_typ='1'")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The header account must be non-blank, must exist and must be of type 1; otherwise focus
    ''' stays in the box. A valid code stores its id in Tag, which SaveData sends as Acid, and
    ''' redraws the balance chart up to the voucher date when the chart box is ticked. Leaving
    ''' through Exit or the close button skips the checks.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            If Not Acdata.Actyp = "1" Then
                e.Cancel = True
                Exit Sub
            End If
            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid
            If Chkchart.Checked = True Then
                GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
            End If


        Catch
        End Try

    End Sub

   
    ''' <summary>
    ''' F3 opens the branch search with no filter.
    ''' </summary>
    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' A blank or unknown branch keeps focus. A known one shows its name and keeps its id in Tag
    ''' for SaveData and Fill_BillBack.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates the total, then refuses a blank branch. A new voucher with a zero total and no
    ''' code in the first line counts as nothing to save, and focus returns to the voucher number.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                Windows.Forms.MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            If Editing = False And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.get_TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            ' With m_Backdays set, the voucher date must fall between m_Date minus (m_Backdays -
            ' 1) days and m_Date itself. For m_Backdays 3 and m_Date on the 10th, the window is
            ' the 8th to the 10th. The yyyyMMdd strings compare correctly as text because they are
            ' fixed width.
            If Not m_Backdays = 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            ' Save stays disabled while SaveData runs.
            CmdSave.Enabled = False
            SaveData()
            ' SaveData reports its own errors, so the form is cleared only when the voucher was
            ' saved.
            If Not Saved Then CmdSave.Enabled = m_PrRight : Exit Sub
            ' ClearAll fetches the next voucher number and empties the grid. Focusing Txtvou then
            ' runs its GotFocus handler, which clears again and sets LastVou.
            ClearAll()
            Txtvou.Focus()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Every grid line with an account code becomes an SpDt row, the table is written as XML under
    ''' the name Table, and the header fields go into RctData with that XML in Det. Only the
    ''' AddPRVou result sets Saved; an exception is shown and leaves Saved False.
    ''' </summary>
    Private Sub SaveData()
        Dim dt1 As DateTime
        Dim dt2 As DateTime
        Saved = False
        Try
            Dim oStringWriter As New System.IO.StringWriter()
            Dim Det As DataTable
            Det = New DataTable
            Dim DetStr As New System.IO.StringWriter()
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
            ' Row 0 is the grid header. A non-zero code length converts to True, so only lines
            ' with a code are kept; blank rows in between are skipped, and each kept row keeps its
            ' grid row number as le_sn.
            For r As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(r, 1)))) Then

                    ' Column 7 (Cl.Date) and column 4 (Chq.Date) fall back to the voucher date
                    ' when empty, so every saved line carries both dates.
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(r, 7)))) <> 0 Then
                        dt1 = KtFlex1.get_TextMatrix(r, 7)
                    Else
                        dt1 = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(r, 4)))) <> 0 Then
                        dt2 = KtFlex1.get_TextMatrix(r, 4)
                    Else
                        dt2 = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If


                    ' Values follow SpDt's column order: grid columns 1 to 3 as code, name and
                    ' ref, then the cheque date, amount, remark and clearing date, then columns 8
                    ' to 14 as flag, profit centre, its name, untyp, rc, account id and
                    ' profit-centre id.
                    SpDt.Rows.Add(r, _
                        RnullS(KtFlex1.get_TextMatrix(r, 1)), _
                        RnullS(KtFlex1.get_TextMatrix(r, 2)), _
                        RnullS(KtFlex1.get_TextMatrix(r, 3)), _
                        dt2, _
                        rnull(KtFlex1.get_TextMatrix(r, 5)), _
                        RnullS(KtFlex1.get_TextMatrix(r, 6)), _
                       dt1, _
                        RnullS(KtFlex1.get_TextMatrix(r, 8)), _
                       RnullS(KtFlex1.get_TextMatrix(r, 9)), _
                       RnullS(KtFlex1.get_TextMatrix(r, 10)), _
                       RnullS(KtFlex1.get_TextMatrix(r, 11)), _
                       RnullS(KtFlex1.get_TextMatrix(r, 12)), _
                       rnull(KtFlex1.get_TextMatrix(r, 13)), _
                       rnull(KtFlex1.get_TextMatrix(r, 14)))
                End If

            Next
            SpDt.TableName = "Table"
            SpDt.WriteXml(oStringWriter)
            ' These header checks run after the XML is built but before RctData is touched, so an
            ' early exit sends nothing and leaves Saved False.
            If Not Len(Trim(TxtCode.Text)) > 0 Then
                Windows.Forms.MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If

            If Len(Trim(TxtBc.Text)) = 0 Then
                Windows.Forms.MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' Recomputed so LeAmt matches the lines just collected.
            Calc_Total()
            RctData.Accod = Trim(TxtCode.Text)
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = (Val(LblTotal.Text))
            RctData.Remark = Trim(TxtRem.Text)
            RctData.Bdt = Format(DtpBdt.Value, "yyyy-MM-dd")
            ' VouExists comes from the last GetPRVou call in Txtvou_Validating. An existing
            ' voucher is sent as an edit (editdata 1); a new one also gets its clearing date set
            ' to the voucher date and an empty flag.
            If RctData.VouExists = True Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
            End If
            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = CDate(Format(dtpdt.Value, "yyyy-MM-dd"))
            RctData.Lern = Trim(TxtRem.Text)
            ' The first grid line's code and account id go into the header as Leopc and Opcid.
            RctData.Leopc = Trim(RnullS(KtFlex1.get_TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.get_TextMatrix(1, 13))
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = oStringWriter.ToString()
            Saved = RctDataFn.AddPRVou(RctData, RctData.Det, DbService1)

        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Copies a loaded voucher onto the form. Header fields are filled only when Editing; the grid
    ''' is always rebuilt from SpDt, which may be empty for a new number.
    ''' </summary>
    Sub scatter()
        Dim dr As DataRow
        Try
            If Editing = True Then

                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Lern))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                DtpBdt.Text = RctData.Bdt
                ' Running the validators refreshes TxtCode.Tag and TxtBc.Tag, the ids SaveData
                ' sends, along with the name labels.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt

                ' A voucher dated outside the entry window can be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If

            ClearFlex()

            ' Each line is written into the grid's last row and a row is then added, so the grid
            ' always ends with one blank row ready for entry. Amounts are reformatted 12 wide with
            ' m_IDecpos decimals.
            For Each dr In SpDt.Rows
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, rnull(dr("le_sn")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(dr("le_cod")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(dr("ac_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, RnullS(dr("le_rn")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, TransformN(rnull(dr("le_amt")), 12, m_IDecpos))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, RnullS(dr("le_rem")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, Rnulld(dr("le_cdt")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, RnullS(dr("le_flg")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, RnullS(dr("le_pc")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, RnullS(dr("pr_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, RnullS(dr("ac_untyp")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, RnullS(dr("le_rc")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, rnull(dr("le_acid")))

                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, rnull(dr("le_prid")))

                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Resets KtFlex1 to a header row plus one blank line, with 15 columns. Only Sn, A/C Code,
    ''' Description and Amount are visible, plus P.Centre and Name when profit centres are on. The
    ''' other columns have width 0 but still carry the data SaveData reads back.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &HAC7A3E
        ' Dropping to zero rows and zero fixed rows first lets Clear wipe everything before the
        ' layout is rebuilt.
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 15
        KtFlex1.set_ColWidth(0, 500)
        KtFlex1.set_ColWidth(1, 2000)
        KtFlex1.set_ColWidth(2, 6500)
        KtFlex1.set_ColWidth(3, 0)
        KtFlex1.set_ColWidth(4, 0)
        KtFlex1.set_ColWidth(5, 1800)
        KtFlex1.set_ColWidth(6, 0)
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


        KtFlex1.set_TextMatrix(0, 0, "Sn")
        KtFlex1.set_TextMatrix(0, 1, "A/C Code")
        KtFlex1.set_TextMatrix(0, 2, "Description                 ")
        KtFlex1.set_TextMatrix(0, 3, "Ref.No.")
        KtFlex1.set_TextMatrix(0, 4, "Chq.Date")
        KtFlex1.set_TextMatrix(0, 5, "Amount")
        KtFlex1.set_TextMatrix(0, 6, "Remark")
        KtFlex1.set_TextMatrix(0, 7, "Cl.Date")
        KtFlex1.set_TextMatrix(0, 8, "Flg")
        KtFlex1.set_TextMatrix(0, 9, "P.Centre")
        KtFlex1.set_TextMatrix(0, 10, "Name")
        KtFlex1.set_TextMatrix(0, 11, "untyp")
        KtFlex1.set_TextMatrix(0, 12, "rc")
        KtFlex1.set_TextMatrix(0, 13, "acid")
        KtFlex1.set_TextMatrix(0, 14, "prid")

        KtFlex1.set_ColAlignment(1, 1)
        KtFlex1.set_ColAlignment(2, 1)
        KtFlex1.set_ColAlignment(3, 1)
        KtFlex1.set_ColAlignment(4, 3)
        KtFlex1.set_ColAlignment(5, 3)
        KtFlex1.ValidChar = Valid_string

        ' The listed numbers are the Sn, Description and profit-centre Name columns, which the
        ' code fills rather than the user.
        KtFlex1.SkipCol = "00,02,10"

        KtFlex1.Refresh()
        ' Code, ref, remark and profit-centre columns are general text with the sizes given. The
        ' amount is numeric with m_IDecpos decimals, and the cheque date uses dd_mm_yyyy.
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
    ''' Sums column 5 over lines that have a code and shows the sum in LblTotal, while renumbering
    ''' column 0 on every row, blank ones included. Lines A at 100 and B at 50.5 plus a trailing
    ''' blank row give 150.50 at two decimals and numbers 1, 2 and 3.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim rt1 As Double
            Dim Gross As Double
            Gross = 0

            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) Then
                    rt1 = rnull(KtFlex1.get_TextMatrix(i, 5))
                    Gross = Gross + rt1
                End If
                KtFlex1.set_TextMatrix(i, 0, i)
            Next


            LblTotal.Text = TransformN(Gross, 12, m_IDecpos)
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new voucher: restores save rights, blanks the header text, takes the
    ''' next voucher number from the service, and empties SpDt and the grid. Branch and dates are
    ''' kept.
    ''' </summary>
    Sub ClearAll()

        Try
            CmdSave.Enabled = m_PrRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtCode.Text = ""
            Txtvou.Text = RctDataFn.Get_Vou(DbService1)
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
    ''' Every visit to the voucher number starts over: the form is cleared, and the next free number
    ''' becomes LastVou and the spinner value. A number waiting in m_Gvouno is used once instead; it
    ''' is put in the box, and Tab moves on so Txtvou_Validating loads it.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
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
    ''' Numbers above LastVou are refused, so any earlier voucher or the next new one can be opened,
    ''' but no number can be skipped. With a next number of 25, typing 26 keeps focus. A zero number
    ''' is treated as 1.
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
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            ' Loads the header into RctData and the lines into SpDt. A number with no voucher
            ' jumps to Get_br as a new entry, so scatter only redraws an empty grid.
            RctDataFn.GetPRVou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
                GoTo Get_br

            End If
            ' A user tied to a branch cannot open another branch's voucher.
            If Not Len(Trim(m_BranchCode)) = 0 Then
                If Not Trim(RctData.Brcod) = Trim(m_BranchCode) Then
                    MsgBox("This entry doesnot belongs to this branch")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            Editing = True
            ' Existing vouchers can only be viewed unless m_Editvoucher allows editing, and even
            ' then saving needs save rights.
            If m_Editvoucher = 0 Then
                CmdSave.Enabled = False
            Else
                CmdSave.Enabled = m_PrRight
            End If
Get_br:
            scatter()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The voucher date must be inside the accounting year and inside the entry window. When
    ''' m_Backdays is set, it must also be inside the back-days range that CmdSave_Click checks
    ''' again at save time.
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

            If Not m_Backdays = 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' F3 in the code column or the profit-centre column opens the matching search; LblError
    ''' carries the text in and the chosen code out. A chosen code is written to the cell and
    ''' validated as if typed. F2 pastes clipboard text, with carriage returns and line feeds
    ''' removed, into the current cell and validates it.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim r As Double = KtFlex1.Row
        If e.keyCode = Keys.F3 Then
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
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
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If

        ElseIf e.keyCode = Keys.F2 Then
            KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), Chr(13), ""))
            KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, Chr(10), ""))
            KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, KtFlex1.CtlText)
            KtFlex1_KtValidate(Me, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Runs when a grid cell is committed. Setting Valid to False keeps the cell in edit so the
    ''' entry can be corrected.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim Acdt As New DataTable

        ' An amount change updates the total at once.
        If KtFlex1.Col = 5 Then Calc_Total()
        ' An empty profit-centre cell is allowed. A known centre puts its name in column 10. For
        ' an unknown one the search opens, and if a code is picked it goes into the cell and Enter
        ' is sent so the new value is committed and checked again.
        If KtFlex1.Col = 9 Then
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) = 0 Then Exit Sub
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            If Profitdata.PrExists = False Then
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 9, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{Enter}")
                    End If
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

        ElseIf KtFlex1.Col = 1 Then
            ' A lone dot ends line entry and moves to the narration. The header account cannot
            ' also appear as a line.
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
            ElseIf Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                LblError.Text = "Duplicate Code"
                MsgBox(LblError.Text)
                LblError.Text = ""
                KtFlex1.Valid = False
            Else
                ' An unknown non-empty code opens the search the same way as for profit centres. A
                ' known account puts its name and Acpl in column 2, AcUntyp in column 11 and its
                ' id in column 13, which SaveData saves as le_acid.
                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                If Acdata.AcExists = False Then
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
                    If Chkchart.Checked = True Then
                        GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                KtFlex1.Tag = "10"
            End If
        Else


        End If

    End Sub


    ''' <summary>
    ''' Moves the cursor back to the code column while the current row has no code, so a line's
    ''' account is entered before any other cell.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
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
    ''' <summary>
    ''' Records the cursor's offset from the form's corner. For a form at left 100 and a press at
    ''' screen X 130, mousex is 30, and the move handler keeps the form's left at cursor X minus 30.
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


    Private Sub LblCabank_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCabank.TextChanged

    End Sub

    Private Sub CmdAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdjust.Click
        If m_Sysc.BPayment Then
            LblCol.Text = TransformN(Val(LblTotal.Text), 13, m_IDecpos)
            Get_Bills(1, Trim(TxtCode.Text), Trim(TxtBc.Text), Val(TxtCode.Tag), Val(TxtBc.Tag))
        Else

        End If
    End Sub
    ''' <summary>
    ''' Recreates RtcColDt with the bill columns in a fixed order. The ColGrid handlers rely on
    ''' those positions: Billamt, Adjamt and Disamt sit at indexes 2, 3 and 4, and the Sel column is
    ''' added later at 10.
    ''' </summary>
    Private Sub ClearColgrid()
        Try
            RtcColDt = New DataTable
            RtcColDt.Clear()
            RtcColDt.Columns.Add(New DataColumn("Billno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billdt", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Adjamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Disamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Avno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Avtyp", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Asn", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(String)))

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Opens the bill panel for one voucher line and keeps the line number, account code and
    ''' account id in labels for Fill_BillBack. Rows come from two sources: adjustments already
    ''' saved for this voucher and line, then the account's bills with an open amount.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal Brid As Double)
        Try
            Dim Bdt As New DataTable
            Dim Adjamt As Double
            Dim ColStr As DataColumn
            Dim dr As DataRow
            Dim Bc_Cell As DataGridViewRow
            Esc = False
            ColGrid.Tag = ""

            Lblslno.Text = Slno
            Lblslno.Tag = Code
            LblCabank.Tag = Acid

            RtcColDt.Clear()
            ClearColgrid()

            ' Saved rows show the bill amount as adjustment plus discount, and rows with bill
            ' number OAC are left out. A saved row with amount 80 and discount 20 reads bill 100,
            ' adjustment 80, discount 20.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "06", Pbilldt, DbService1)
            For Each dr In Pbilldt.Rows
                If Not Trim(RnullS(dr("hc_bno"))) = "OAC" Then
                    RtcColDt.Rows.Add(RnullS(dr("hc_bno")), _
                                      Format(dr("hc_bdt"), "dd/MM/yyyy"), _
                                      rnull(dr("hc_amt")) + rnull(dr("hc_dis")), _
                                      rnull(dr("hc_amt")), _
                                      rnull(dr("hc_dis")), _
                                      rnull(dr("hc_avn")), _
                                      RnullS(dr("hc_avtyp")), _
                                      rnull(dr("hc_asn")), _
                                    rnull(dr("hc_acid")), _
                                       rnull(dr("hc_brid")))
                End If
            Next
            ColGrid.DataSource = RtcColDt

            ' Open bills within 0.001 of zero are ignored, and TTYP 2 amounts are negated. A bill
            ' already in the grid with the same number and dd/MM/yyyy date only has its bill
            ' amount replaced by the open amount, keeping its saved adjustment, and the GoTo skips
            ' adding it again. Other bills are added with zero adjustment and discount.
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "06", Pbilldt, DbService1)
            For Each dr In Pbilldt.Rows
                If Math.Abs(rnull(dr("AMOUNT"))) > 0.001 Then
                    Adjamt = rnull(dr("AMOUNT"))
                    If rnull(dr("TTYP")) = 2 Then Adjamt = Adjamt * -1
                    If Math.Abs(Adjamt) > 0.001 Then
                        For Each Bc_Cell In ColGrid.Rows
                            If Trim(RnullS(Bc_Cell.Cells("Billno").Value)) = Trim(RnullS(dr("billno"))) And Trim(RnullS(Bc_Cell.Cells("Billdt").Value)) = Format(dr("bdate"), "dd/MM/yyyy") Then
                                Bc_Cell.Cells("Billamt").Value = Adjamt
                                GoTo NextBill
                            End If
                        Next
                        RtcColDt.Rows.Add(RnullS(dr("billno")), _
                                        Format(dr("bdate"), "dd/MM/yyyy"), _
                                        Adjamt, _
                                        0, _
                                        0, _
                                        RnullS(dr("le_vn")), _
                                        RnullS(dr("vtyp")), _
                                        rnull(dr("le_sn")), _
                                          Acid, _
                                       Brid)
                    End If
                End If
NextBill:
            Next
            ' The Boolean Sel column, default False, is added after loading so it sits last, at
            ' index 10. Calc_Coltotal then ticks the rows that have an adjustment.
            ColStr = New DataColumn("Sel")
            ColStr.DataType = Type.GetType("System.Boolean")
            ColStr.DefaultValue = False
            RtcColDt.Columns.Add(ColStr)
            ColGrid.DataSource = RtcColDt
            ColGrid.EnableHeadersVisualStyles = False
            ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            ColGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With ColGrid.Columns
                .Item("Billno").Width = 100
                .Item("Billno").HeaderText = "Bill No."
                .Item("Billno").DisplayIndex = 0
                .Item("Billno").ReadOnly = True

                .Item("Billdt").Width = 100
                .Item("Billdt").HeaderText = "Date"
                .Item("Billdt").DisplayIndex = 1
                .Item("Billdt").ReadOnly = True

                .Item("Billamt").Width = 100
                .Item("Billamt").HeaderText = "Amount"
                .Item("Billamt").DisplayIndex = 2
                .Item("Billamt").ReadOnly = True
                .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                .Item("Adjamt").Width = 100
                .Item("Adjamt").HeaderText = "Adj.Amount"
                .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                .Item("Disamt").Width = 100
                .Item("Disamt").HeaderText = "Discount"
                .Item("Disamt").DisplayIndex = 4
                .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                .Item("Avno").Visible = False
                .Item("Avtyp").Visible = False
                .Item("Asn").Visible = False
                .Item("sel").Width = 50
                .Item("Acid").Visible = False
                .Item("brid").Visible = False
            End With
            ' Showing the panel disables the main and save frames until it is closed.
            FraCol.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            Calc_Coltotal()
            ColGrid.Focus()
        Catch

        End Try
    End Sub


    ''' <summary>
    ''' Adds up Adj.Amount into LblAdj, ticks Sel exactly on rows with a non-zero adjustment, and
    ''' shows the balance as LblCol minus LblAdj. With 500 to distribute and adjustments of 300 and
    ''' 150, LblAdj is 450 and LblBal is 50.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim B As Integer = 0
            Dim Amount As Double
            Dim Tot As Double = 0
            Dim Rw As DataGridViewRow

            For Each Rw In ColGrid.Rows
                B = B + 1
                If rnull(Rw.Cells("adjamt").Value) <> 0 Then
                    Amount = rnull(Rw.Cells("adjamt").Value)
                    Tot = Tot + Amount
                End If

                If rnull(Rw.Cells("adjamt").Value) <> 0 Then
                    Rw.Cells("Sel").Value = True
                Else
                    Rw.Cells("Sel").Value = False
                End If
            Next Rw
            LblAdj.Text = TransformN(Tot, 13, m_IDecpos)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ColGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellClick

    End Sub

    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Column 10 is Sel. Clicking a ticked row clears its adjustment. Clicking an unticked row
    ''' while balance remains adjusts the smaller of the balance and the bill amount: a balance of
    ''' 50 against a bill of 120 gives 50, and a balance of 200 gives 120. The cursor then moves
    ''' down and the totals are refreshed.
    ''' </summary>
    Private Sub ColGrid_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        If (ColGrid.CurrentCell.ColumnIndex = 10) Then
            If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = False
            Else
                If Val(LblBal.Text) > 0 Then
                    ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = IIf(Val(LblBal.Text) > rnull(ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value), ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value, LblBal.Text)
                End If
                ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True
            End If
            SendKeys.Send("{down}")
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        Else
        End If
    End Sub


    ''' <summary>
    ''' ColGrid.Tag is Y while Fill_BillBack walks the rows, which turns off the grid's handlers. An
    ''' adjustment or discount is refused when their absolute sum exceeds the bill amount, unless
    ''' both are zero. For a bill of 100 with discount 10, an adjustment of 95 is rejected and 90 is
    ''' accepted.
    ''' </summary>
    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""

            If e.ColumnIndex = 3 Then  'adjust amount
                If Math.Abs(rnull(ColGrid.Item(2, e.RowIndex).Value)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 4 Then
                If Math.Abs(rnull(ColGrid.Item(2, e.RowIndex).Value)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Space on the Sel column toggles the row like a click, but Sel is not set directly here; it
    ''' follows the new adjustment through Calc_Coltotal. F12 in Adj.Amount fills in the full bill
    ''' amount.
    ''' </summary>
    Private Sub ColGrid_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If e.KeyCode = Keys.Space Then
                If (ColGrid.CurrentCell.ColumnIndex = 10) Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        If Val(LblBal.Text) > 0 Then
                            ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = IIf(Val(LblBal.Text) > rnull(ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value), ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value, LblBal.Text)
                        End If
                    End If
                    SendKeys.Send("{down}")
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If

            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = ColGrid.Item(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If

            ' Escape closes the panel and moves to the narration. Esc is set first, so the focus
            ' loss that follows writes the adjustments back through ColGrid_LostFocus.
            If e.KeyCode = Keys.Escape Then
                Esc = True
                If CheckColtotal() = True Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    TxtNar.Focus()
                Else
                    ColGrid.Focus()
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' When more has been adjusted than the amount to distribute, the current line's amount in the
    ''' main grid is raised to the adjusted total. For 500 to distribute and 600 adjusted, the line
    ''' becomes 600.00. Both branches return True.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 5, TransformN(Val(LblAdj.Text), 12, m_IDecpos))
                Return True
            Else
                Return True
            End If
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Writes the adjustments back and closes the panel when the grid loses focus through Escape or
    ''' to another control. The line number, code and account id come from the labels set by
    ''' Get_Bills.
    ''' </summary>
    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If Esc = True Or Not Me.ActiveControl?.Name = "ColGrid" Then
                If CheckColtotal() = True Then
                    Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(LblCabank.Tag))
                    FraCol.Visible = False
                    Framain.Enabled = True
                    Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub
    Private Sub ColGrid_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ColGrid.MouseClick

    End Sub

    ''' <summary>
    ''' Keeps the totals current as the cursor leaves a row.
    ''' </summary>
    Private Sub ColGrid_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Replaces the saved adjustments for this voucher line. All type 06 hash rows for the voucher
    ''' number and line are deleted. Then each row whose adjustment plus discount is non-zero is
    ''' added with the workstation name, bill details, account id and branch id. ColGrid.Tag stays Y
    ''' meanwhile so the grid's own handlers do not react.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double)
        Try
            Dim Bc_Cell As DataGridViewRow
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("06", Val(Txtvou.Text), slno, DbService1)
            For Each Bc_Cell In ColGrid.Rows
                If Not rnull(Bc_Cell.Cells("adjamt").Value) + rnull(Bc_Cell.Cells("disamt").Value) = 0 Then
                    Try
                        ' The bill date text is parsed with the same dd/MM/yyyy pattern it was
                        ' formatted with. Each add has its own Try so one failing bill does not
                        ' stop the rest.
                        RctDataFn.AddHashcol("06", Val(Txtvou.Text), ComputerName(), slno, RnullS(Bc_Cell.Cells("billno").Value), Date.ParseExact(RnullS(Bc_Cell.Cells("billdt").Value), "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture), rnull(Bc_Cell.Cells("adjamt").Value), rnull(Bc_Cell.Cells("disamt").Value), 0, 0, Code, RnullS(Bc_Cell.Cells("avtyp").Value), rnull(Bc_Cell.Cells("avno").Value), rnull(Bc_Cell.Cells("asn").Value), Acid, Val(TxtBc.Tag), DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next Bc_Cell
            ColGrid.Tag = ""
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' DtpBdt's date may not be later than the voucher date; equal dates pass.
    ''' </summary>
    Private Sub DtpBdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DtpBdt.Validating
        If Format(DtpBdt.Value, "yyyyMMdd") > Format(dtpdt.Value, "yyyyMMdd") Then
            MsgBox("out of ragne")
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub

    ''' <summary>
    ''' The spinner browses vouchers: values above LastVou snap back, and any other value is put in
    ''' the box and loaded through Txtvou_Validating.
    ''' </summary>
    Private Sub NumUpdown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpdown.ValueChanged
        If Convert.ToDouble(NumUpdown.Value) > LastVou Then
            NumUpdown.Value = LastVou
        Else
            Txtvou.Text = NumUpdown.Value
            Txtvou_Validating(Me, Nothing)
        End If
    End Sub
End Class
End Namespace
