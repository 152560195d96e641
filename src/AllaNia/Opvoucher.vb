' Maintains vouchers dated before the accounting start date: a voucher number, branch, date,
' narration and a grid (KtFlex1) of account lines, each with a debit or a credit amount.
' Validating a number in Txtvou loads the voucher through RctDataFn.GetOpVou into RctData and
' SpDt, and scatter copies those rows into the grid. Saving reverses the path: SaveData rebuilds
' SpDt from the grid and passes its XML to AddOpVou. A credit on an "SD" account or a debit on an
' "SC" account, with the matching system flag on, opens a bill panel (FraCol/ColGrid). There the
' amount is split across bills, and Fill_BillBack stores the split through DelHashcol/AddHashcol.
' Txtvou_GotFocus sets LastVou, which caps every number typed or spun afterwards.
Imports System.IO

Namespace allaNia
Public Class Opvoucher

    ''' <summary>
    ''' Together with mousex and mousey, this lets PnlHeader drag the form; the two offsets hold the
    ''' cursor's distance from the form's corner at the moment of the press.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Private LastCol As Integer
    ''' <summary>
    ''' Holds the KtFlex1 row whose amount opened the bill panel.
    ''' </summary>
    Private Billrow As Integer
    Dim Crow, Ccol As Integer
    ''' <summary>
    ''' Cleared when the bill panel opens and set by Escape in ColGrid, so ColGrid_LostFocus commits
    ''' the split even if focus has not moved to another control.
    ''' </summary>
    Dim Esc As Boolean
    Dim sSrchFlg As String
    ''' <summary>
    ''' True once Txtvou_Validating finds an existing voucher. scatter then copies the header
    ''' fields, and CmdSave_Click lets an existing voucher be saved even with an empty grid.
    ''' </summary>
    Dim Editing As Boolean
    Dim Acdata As ClassAcmas = New ClassAcmas
    Dim Brdata As ClassBrmas = New ClassBrmas
    Dim BrdataFn As ClassBrmasFn = New ClassBrmasFn
    Dim AcdataFn As ClassAcmasFn = New ClassAcmasFn
    ''' <summary>
    ''' Header of the current voucher as filled by GetOpVou; its VouExists decides whether SaveData
    ''' sends editdata 1 (update) or 0 (new).
    ''' </summary>
    Dim RctData As ClassOpVou = New ClassOpVou
    Dim RctDataFn As ClassOpVouFn = New ClassOpVouFn
    Dim Profitdata As ClassPrmas = New ClassPrmas
    Dim ProfitDataFn As ClassPrmasFn = New ClassPrmasFn
    ''' <summary>
    ''' Detail rows of the voucher. GetOpVou fills it, scatter reads it, and SaveData replaces it
    ''' with a freshly built table of string columns.
    ''' </summary>
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    ''' <summary>
    ''' Reused inside Get_Bills, first for the saved adjustments and then for the outstanding bills,
    ''' so its content changes between the two loops.
    ''' </summary>
    Dim Pbilldt As New DataTable
    ''' <summary>
    ''' Bound to ColGrid; ClearColgrid recreates it for every bill panel.
    ''' </summary>
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    ''' <summary>
    ''' Highest voucher number the user may pick. Txtvou_GotFocus sets it, and Txtvou_Validating and
    ''' NumUpdown_ValueChanged reject anything larger.
    ''' </summary>
    Private LastVou As Double
    Private M_VehRDt As DataTable = New DataTable
    Private m_EditingRow As Integer
    Private m_EditCol As Integer
    ''' <summary>
    ''' The loops in SaveData and Calc_Total declare their own i, so they never change this shared
    ''' field.
    ''' </summary>
    Public Shared i As Integer
    Dim ChequeDt As Date

    ''' <summary>
    ''' Every activation restores normal size, so a window minimised or maximised through the header
    ''' buttons comes back at normal size.
    ''' </summary>
    Private Sub Opvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' AutoValidate is turned off so the Validating handlers, which cancel on a blank branch,
    ''' number or date, cannot keep the form from closing.
    ''' </summary>
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Acdata As ClassAcmas = New ClassAcmas
        Dim AcdataFn As ClassAcmasFn
        Dim Brdata As ClassBrmas = New ClassBrmas
        Dim BrdataFn As ClassBrmasFn = New ClassBrmasFn
        AcdataFn = New ClassAcmasFn
        Dim Jvdata As ClassJV = New ClassJV
        Dim JvdataFn As ClassJVFn = New ClassJVFn
        Try
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Enter becomes Tab for ordinary inputs; buttons and both grid types are excluded so Enter
    ''' keeps its own meaning there.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try


            If e.KeyCode = Windows.Forms.Keys.Enter Then
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A typed semicolon is swallowed anywhere on the form by replacing it with the null character.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    ''' <summary>
    ''' The service URL is set before any lookup, because GetBrmas and the other Fn calls all go
    ''' through DbService1.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmdSave.Enabled = True

            DbService1.Url = m_URL

            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""

            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' Len(...) is used as a Boolean, so any non-blank m_BranchCode pins the branch box
                ' to that code; a non-blank m_UserBranch also disables the box.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) Then
                    TxtBc.Enabled = False
                End If
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Called by hand so that LblBc and TxtBc.Tag (the branch id used by SaveData and the
            ' bill calls) are filled for the default branch. A blank or unknown branch leaves both
            ' as they were.
            TxtBc_Validating(Me, Nothing)

            ' Defaults to one day before AcStartDate, the latest date that dtpdt_Validating and
            ' CmdSave_Click accept.
            dtpdt.Value = DateAdd("d", -1, m_Sysc.AcStartDate)
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Fills a combo box with the report files in the Reports folder under the startup path that
    ''' match the pattern Fl, dropping the folder prefix. Example: for a 40-character path whose
    ''' prefix, including the trailing backslash, is 28 characters, Mid(n, 29, 12) keeps only the
    ''' 12-character file name.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)

        Dim results As String() = IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Dim n As String
        Dim l, p As Integer

        Ctl.Items.Clear()
        For Each n In results
            If IO.File.Exists(n) Then
                l = Len(n)

                p = Len(Application.StartupPath & "\Reports" & "\")

                Ctl.Items.Add(Mid(n, p + 1, l - p))
            End If
        Next
    End Sub

    ''' <summary>
    ''' F3 in the branch box hands TxtBc to m_SrchBranch.
    ''' </summary>
    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try


            If e.KeyCode = Windows.Forms.Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Leaving through the exit or close buttons is allowed without checks. A blank or unknown
    ''' branch cancels, which keeps focus in the box. A valid branch stores its name in LblBc and
    ''' its id in TxtBc.Tag, which later calls read through Val(TxtBc.Tag).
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

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Calc_Totals runs first so the check below reads up-to-date totals.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try


            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                If TxtBc.Visible Then TxtBc.Focus()
                Exit Sub
            End If
            ' Refuses to save a new voucher whose credit total is zero and whose first grid row
            ' has no account code, and sends focus back to the voucher number.
            If Editing = False And Val(LblCrTotal.Text) = 0 And Len(RnullS(KtFlex1.get_TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            ' The voucher date must fall before AcStartDate, the same rule that dtpdt_Validating
            ' applies.
            If dtpdt.Value >= m_Sysc.AcStartDate Then
                dtpdt.Focus()
                Exit Sub
            End If
            ' ClearAll only runs after a successful save; it fetches the next free number and
            ' empties the grid.
            If Not SaveData() Then Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Turns the grid into an XML detail table and stores it with the header through AddOpVou. Only
    ''' rows with an account code in column 1 are kept. le_sn is the grid row index, so a blank row
    ''' in the middle leaves a gap in the numbering. A blank clearing date in column 7 takes the
    ''' voucher date. Returns False when the branch is blank.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim xmlSW As New StringWriter()
            Dim ds As New DataTable
            Dim xmlSW1 As New StringWriter()

            Dim s As String
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_DRamt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_CRamt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))
            For i As Integer = 1 To KtFlex1.Rows - 1
                ' Len(...) is used as a Boolean, so a row counts only when its trimmed code is
                ' non-empty.
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) Then
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 7)))) Then
                        s = Format(CDate(KtFlex1.get_TextMatrix(i, 7)), "yyyy-MM-dd")
                    Else
                        s = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If
                    ' The values go in column order: amounts and ids (grid columns 4, 5, 13, 14)
                    ' pass through rnull, the rest through RnullS, and s is the yyyy-MM-dd
                    ' clearing date.
                    SpDt.Rows.Add(i, RnullS(KtFlex1.get_TextMatrix(i, 1)), RnullS(KtFlex1.get_TextMatrix(i, 2)), RnullS(KtFlex1.get_TextMatrix(i, 3)), rnull(KtFlex1.get_TextMatrix(i, 4)), rnull(KtFlex1.get_TextMatrix(i, 5)), RnullS(KtFlex1.get_TextMatrix(i, 6)), s, RnullS(KtFlex1.get_TextMatrix(i, 8)), RnullS(KtFlex1.get_TextMatrix(i, 9)), RnullS(KtFlex1.get_TextMatrix(i, 10)), RnullS(KtFlex1.get_TextMatrix(i, 11)), RnullS(KtFlex1.get_TextMatrix(i, 12)), rnull(KtFlex1.get_TextMatrix(i, 13)), rnull(KtFlex1.get_TextMatrix(i, 14)))
                End If
            Next i
            ' DataTable.WriteXml needs a table name; each row is written as a "Table" element.
            SpDt.TableName = "Table"
            SpDt.WriteXml(xmlSW)
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If
            Calc_Total()

            ' RctData still holds what the last Txtvou validation loaded, so the voucher number
            ' must have been validated before saving.
            If RctData.VouExists Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
            End If
            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = xmlSW.ToString

            Return RctDataFn.AddOpVou(RctData, RctData.Det, DbService1)

        Catch
            ' Shows the error and rethrows it. CmdSave_Click's catch then swallows it, so the form
            ' keeps its data and ClearAll does not run.
            MsgBox(Err.Description)
            Throw
        End Try


    End Function

    ''' <summary>
    ''' Header fields are copied only for an existing voucher, but the grid is always rebuilt from
    ''' SpDt. Each detail row goes into the current last grid row, and the row count is then raised
    ''' by one, leaving a blank entry row at the bottom. Example: ClearFlex leaves 2 rows (header
    ''' plus one blank). Two SpDt rows fill rows 1 and 2, and the grid ends with 4 rows, row 3
    ''' empty.
    ''' </summary>
    Sub scatter()
        Try
            If Editing Then

                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                ' Re-validates the loaded branch so TxtBc.Tag holds that branch's id for the next
                ' save.
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt

            End If
            ClearFlex()
            For Each datarow As DataRow In SpDt.Rows
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, rnull(datarow("le_sn")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(datarow("le_cod")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(datarow("ac_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, RnullS(datarow("le_rn")))
                ' Amounts are shown with TransformN at width 12 and m_IDecpos decimals, the same
                ' format that Calc_Total writes.
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 4, TransformN(rnull(datarow("le_DRamt")), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, TransformN(rnull(datarow("le_CRamt")), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, RnullS(datarow("le_rem")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, Rnulld(datarow("le_cdt")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, RnullS(datarow("le_flg")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, RnullS(datarow("le_pc")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, RnullS(datarow("pr_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, RnullS(datarow("ac_untyp")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, RnullS(datarow("le_rc")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, rnull(datarow("le_acid")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, rnull(datarow("le_prid")))

                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Calc_Total()

            KtFlex1.Tag = ""


        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Setting Rows to 0 and calling Clear wipes all content. Rows = 2 with one fixed row then
    ''' leaves header row 0 and a single blank entry row 1.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &HAC7A3E

        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 15
        KtFlex1.ColWidth(0) = 500

        KtFlex1.ColWidth(1) = 2000
        KtFlex1.ColWidth(2) = 5500
        KtFlex1.ColWidth(3) = 2500
        KtFlex1.ColWidth(4) = 1500
        KtFlex1.ColWidth(5) = 1500
        ' Columns 6 to 14 get zero width. They are hidden but still carry the remark, clearing
        ' date, flag, profit centre, name, account type, rc, account id and profit id that
        ' SaveData saves and KtFlex1_KtValidate reads.
        KtFlex1.ColWidth(6) = 0
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        KtFlex1.ColWidth(9) = 0
        KtFlex1.ColWidth(10) = 0
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0

        KtFlex1.set_TextMatrix(0, 0, "Sn")
        KtFlex1.set_TextMatrix(0, 1, "A/C Code")
        KtFlex1.set_TextMatrix(0, 2, "Description                 ")
        KtFlex1.set_TextMatrix(0, 3, "Ref.No.")
        KtFlex1.set_TextMatrix(0, 4, "Dr.Amount")
        KtFlex1.set_TextMatrix(0, 5, "Cr.Amount")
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
        KtFlex1.set_ColAlignment(5, 0)
        KtFlex1.set_ColAlignment(6, 0)

        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)


        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25, 0)

        ' Both amount columns use m_IDecpos decimals to match the TransformN formatting elsewhere.
        KtFlex1.ColFormat(4, Flexsg.sgFormat.Numeric, 12, m_IDecpos)

        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)

        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 25, 0)

        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)

        ' Resets both total labels for the now-empty grid.
        Calc_Total()

        KtFlex1.Row = 1

        KtFlex1.Tag = ""

    End Sub

    ''' <summary>
    ''' Sums column 4 into the debit total and column 5 into the credit total, counting only rows
    ''' with an account code; qty and tqty hold those two sums. Example: rows Dr 100, Cr 60 and Cr
    ''' 40 give both totals 100. Column 0 is renumbered for every row, blank ones included.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim a As Double

            Dim tqty As Double = 0
            Dim qty As Double = 0


            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) Then
                    a = rnull(KtFlex1.get_TextMatrix(i, 4))
                    qty = qty + a
                    tqty = tqty + rnull(KtFlex1.get_TextMatrix(i, 5))
                End If
                KtFlex1.set_TextMatrix(i, 0, i)
            Next i

            LblCrTotal.Text = TransformN(tqty, 12, m_IDecpos, True, "")
            LblDrtotal.Text = TransformN(qty, 12, m_IDecpos, True, "")

            KtFlex1.Tag = ""

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Resets the form to a new voucher: the next number comes from Get_Vou, and SpDt is emptied so
    ''' a later scatter shows no stale rows.
    ''' </summary>
    Sub ClearAll()

        Try
            TxtNar.Text = ""

            Txtvou.Text = RctDataFn.Get_Vou(DbService1)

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
    ''' Each time the number box gains focus, the whole form is cleared and the next free number
    ''' becomes LastVou, the cap for later choices. Setting NumUpdown.Value fires
    ''' NumUpdown_ValueChanged when the value changes, and that handler loads the number. A pending
    ''' m_Gvouno is used once, reset to 0, and Tab then moves on so Txtvou_Validating loads that
    ''' voucher.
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
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A blank number, or one above LastVou, cancels. Zero is turned into 1. GetOpVou then fills
    ''' RctData and SpDt.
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
            RctDataFn.GetOpVou(Val(Txtvou.Text), RctData, SpDt, DbService1)

            If Not RctData.VouExists Then
                Editing = False
            Else

                ' With a user branch set, a voucher that belongs to another branch is refused, and
                ' focus stays on the number.
                If Len(Trim(m_BranchCode)) Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                Editing = True

            End If
            ' Runs for both new and existing vouchers; for a new one only the grid is rebuilt from
            ' SpDt.
            scatter()

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Keeps focus on the date until it falls before AcStartDate, unless the user is leaving
    ''' through the exit or close buttons.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub

            If dtpdt.Value >= m_Sysc.AcStartDate Then
                e.Cancel = True
                Exit Sub
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' keyCode 114 is the Windows key code for F3. In the code column (1) or the profit-centre
    ''' column (9), the typed text goes through LblError to m_SrchAcmas or m_SrchPROFIT. The result
    ''' is written back to both the edit text and the cell. If a value came back, KtFlex1_KtValidate
    ''' runs at once, as if the user had entered it.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent

        Dim a As Double = KtFlex1.Row
        If e.keyCode = 114 Then
            If KtFlex1.Col = 1 Then

                LblError.Text = KtFlex1.CtlText
                m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) Then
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
                If Len(Trim(LblError.Text)) Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        Else


        End If

    End Sub
    ''' <summary>
    ''' Runs when a grid cell is accepted, and acts on the current column.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim Acdt As New DataTable
        Dim s As String

        ' A non-zero credit clears the debit, so a line keeps only one side. With Boutstanding on
        ' and the account type in column 11 equal to "SD", the bill panel opens with the credit
        ' amount in LblCol and type code "1".
        If KtFlex1.Col = 5 Then
            If Not rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)) = 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 4, "")
                If m_Sysc.Boutstanding Then
                    If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 11))) = "SD" Then


                        Billrow = KtFlex1.Row
                        LblCol.Text = TransformN(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)), 13, m_IDecpos, True, "")
                        Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Trim(TxtBc.Text), "1", rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 13)), Val(TxtBc.Tag))

                        Calc_Total()
                        Exit Sub
                    End If
                End If
            End If
            Calc_Total()
        End If
        ' The reverse case: a non-zero debit clears the credit. With BPayment on and account type
        ' "SC", the bill panel opens with the debit amount and type code "2".
        If KtFlex1.Col = 4 Then
            If Not rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 4)) = 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 5, "")
                If m_Sysc.BPayment Then
                    If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 11))) = "SC" Then

                        Billrow = KtFlex1.Row
                        LblCol.Text = TransformN(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 4)), 13, m_IDecpos, True, "")
                        Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Trim(TxtBc.Text), "2", rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 13)), Val(TxtBc.Tag))

                        Exit Sub
                    End If
                End If
            End If
            Calc_Total()
        End If

        ' A blank profit centre is accepted. An unknown one opens the search with the typed text,
        ' writes back the choice, sends Enter so it is validated again, and sets Valid to False. A
        ' known one puts its name in column 10.
        If KtFlex1.Col = 9 Then
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) = 0 Then
                Exit Sub
            End If
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            If Not Profitdata.PrExists Then
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 9, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) Then SendKeys.Send("{Enter}")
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

            ' Typing "." as the account code jumps to the narration box instead of looking up an
            ' account.
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
            Else

                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                ' For an unknown non-blank code, the search runs with the typed text, the choice
                ' is written back, and Enter re-validates it. A known code fills the name, account
                ' type and account id into columns 2, 11 and 13.
                If Not Acdata.AcExists Then

                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) Then
                        LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))

                        m_SrchAcmas(LblError, "")

                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.set_TextMatrix(KtFlex1.Row, 1, LblError.Text)
                        KtFlex1.Refresh()
                        If Len(Trim(LblError.Text)) Then
                            SendKeys.Send("{enter}")
                        End If
                        LblError.Text = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                Else

                    KtFlex1.Refresh()
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 2, Acdata.Acnm)
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 11, Acdata.AcUntyp)
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 13, Acdata.Acid)
                End If
                KtFlex1.Tag = "10"
            End If

        Else

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds RtcColDt with the bill columns in fixed order. ColGrid_CellValidating and
    ''' ColGrid_KeyDown use the indexes 2, 3 and 4 (Billamt, Adjamt, Disamt), and 11 for Sel, which
    ''' Get_Bills adds last. Reordering or inserting columns breaks those checks.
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

            RtcColDt.Columns.Add(New DataColumn("cotc", GetType(String)))

            RtcColDt.Columns.Add(New DataColumn("Avno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Avtyp", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Asn", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(String)))

            RtcColDt.Columns.Add(New DataColumn("brid", GetType(String)))

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Opens the bill panel for grid row Slno. Lblslno.Text, Lblslno.Tag and TxtNar.Tag keep the
    ''' row, account code and account id for Fill_BillBack. Saved adjustments for this voucher and
    ''' row load first, excluding bill "OAC", with Billamt set to the amount plus discount.
    ''' Outstanding bills come next from GetPbillshow (Tc "1") or GetPpayshow.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Tc As String, ByVal Acid As Double, ByVal brid As Double)

        Dim dt As New DataTable
        Dim Amt As Double

        Try

            Dim dtrow As DataRow
            Esc = False

            ColGrid.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            TxtNar.Tag = Acid
            RtcColDt.Clear()

            ClearColgrid()

            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "Op", Pbilldt, DbService1)
            For Each dtrow In Pbilldt.Rows
                If Not Trim(RnullS(dtrow("hc_bno"))) = "OAC" Then
                    ' Example: a saved bill with hc_amt 80 and hc_dis 20 shows Billamt 100, Adjamt
                    ' 80 and Disamt 20.
                    RtcColDt.Rows.Add(RnullS(dtrow("hc_bno")), Format(dtrow("hc_bdt"), "dd/MM/yyyy"), rnull(dtrow("hc_amt")) + rnull(dtrow("hc_dis")), rnull(dtrow("hc_amt")), rnull(dtrow("hc_dis")), Tc, rnull(dtrow("hc_avn")), RnullS(dtrow("hc_avtyp")), rnull(dtrow("hc_asn")), rnull(dtrow("hc_acid")), rnull(dtrow("hc_brid")))
                End If
            Next

            ColGrid.DataSource = RtcColDt

            If Tc = "1" Then

                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "Op", Pbilldt, DbService1)
            Else

                RctDataFn.GetPpayshow(Val(Txtvou.Text), Code, Bc, "Op", Pbilldt, DbService1)
            End If

            For Each dtrow In Pbilldt.Rows
                ' Bills whose outstanding amount is within 0.001 of zero are skipped, and TTYP 2
                ' amounts are negated before use.
                If Math.Abs(rnull(dtrow("AMOUNT"))) > 0.001 Then

                    Amt = rnull(dtrow("AMOUNT"))


                    If rnull(dtrow("TTYP")) = 2 Then Amt = Amt * -1
                    If Math.Abs(Amt) > 0.001 Then
                        ' A bill already listed, matched on number and dd/MM/yyyy date text, only
                        ' gets its Billamt replaced by the outstanding amount, and GoTo Skp avoids
                        ' adding it twice. Example: saved Adjamt 80 with an outstanding 250 gives
                        ' Billamt 250 and Adjamt still 80. Unmatched bills are added with zero
                        ' adjustment.
                        For Each row1 As DataGridViewRow In ColGrid.Rows
                            If Trim(RnullS(row1.Cells.Item("Billno").Value)) = Trim(RnullS(dtrow("billno"))) And _
                            Trim(RnullS(row1.Cells.Item("Billdt").Value)) = Format(dtrow("bdate"), "dd/MM/yyyy") Then
                                row1.Cells("Billamt").Value = Amt
                                GoTo Skp
                            End If
                        Next row1

                        RtcColDt.Rows.Add(RnullS(dtrow("billno")), Format(dtrow("bdate"), "dd/MM/yyyy"), Amt, 0, 0, Tc, RnullS(dtrow("le_vn")), RnullS(dtrow("vtyp")), rnull(dtrow("le_sn")), Acid, brid)

                    End If
                End If
Skp:
            Next

            ' Sel is added after the rows so it takes its False default, and becomes column index
            ' 11.
            Dim bc2 As New DataColumn("Sel")

            bc2.DataType = System.Type.GetType("System.Boolean")

            bc2.DefaultValue = False


            RtcColDt.Columns.Add(bc2)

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

                .Item("disamt").Width = 100
                .Item("disamt").HeaderText = "Discount"
                .Item("disamt").DisplayIndex = 4
                .Item("disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("cotc").Visible = False
                .Item("cotc").DisplayIndex = 5

                .Item("Avno").Visible = False
                .Item("Avtyp").Visible = False

                .Item("Asn").Visible = False
                .Item("sel").Width = 50
                .Item("Acid").Visible = False
                .Item("brid").Visible = False
                .Item("disamt").Visible = False
            End With

            ' The main and save frames are disabled while the panel is open, so the voucher cannot
            ' change until the panel closes. Calc_Coltotal then ticks Sel for bills that already
            ' carry an adjustment.
            FraCol.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            Calc_Coltotal()

            ColGrid.Focus()

        Catch
        End Try


    End Sub
    ''' <summary>
    ''' Adds up Adjamt over all bill rows into LblAdj and ticks Sel exactly where Adjamt is
    ''' non-zero. LblBal is the line amount in LblCol minus that sum. Example: LblCol 500 with
    ''' adjustments 300 and 150 gives LblAdj 450 and LblBal 50.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim a As Double
            Dim i As Integer = 0
            Dim qty As Double = 0

            For Each row1 As DataGridViewRow In ColGrid.Rows
                i = i + 1
                If Not rnull(row1.Cells.Item("adjamt").Value) = 0 Then
                    a = rnull(row1.Cells.Item("adjamt").Value)
                    qty = qty + a
                End If
                If Not rnull(row1.Cells.Item("adjamt").Value) = 0 Then
                    row1.Cells.Item("Sel").Value = True
                Else
                    row1.Cells.Item("Sel").Value = False
                End If

            Next
            LblAdj.Text = TransformN(qty, 13, m_IDecpos, True, "")

            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")

        Catch
        End Try

    End Sub


    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub


    ''' <summary>
    ''' A click in the Sel column (index 11) toggles the row. Ticked means clear the adjustment;
    ''' unticked means settle the full Billamt.
    ''' </summary>
    Private Sub ColGrid_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick

        If e.ColumnIndex = 11 And e.RowIndex >= 0 Then


            If ColGrid.Rows.Item(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0

                ColGrid.Rows(e.RowIndex).Cells("Sel").Value = False

            Else
                ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If

            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub

    ''' <summary>
    ''' Skipped while Fill_BillBack is writing (Tag "Y"). Rejects an adjustment or discount when
    ''' their absolute sum exceeds the bill amount, unless both are zero. Example: Billamt 100 with
    ''' Disamt 10 rejects Adjamt 95 (105 &gt; 100) and accepts 90.
    ''' </summary>
    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""

            If e.ColumnIndex = 3 Then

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
    Private Sub ColGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub

            ' Space on the Sel column only sets Adjamt, either to zero or to the full bill amount;
            ' Calc_Coltotal then sets Sel from that.
            If e.KeyCode = Windows.Forms.Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 11 Then

                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            ' F12 in the adjustment column copies the bill amount, settling that bill in full.
            If e.KeyCode = Windows.Forms.Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then


                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If


            ' Escape marks Esc and closes the panel when CheckColtotal allows it. Moving focus to
            ' KtFlex1 then lets ColGrid_LostFocus, seeing Esc, store the split.
            If e.KeyCode = Windows.Forms.Keys.Escape Then
                Esc = True
                If CheckColtotal() Then

                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    KtFlex1.Focus()
                Else
                    ColGrid.Focus()

                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' When the adjustments exceed the line amount (LblBal negative), the adjusted total replaces
    ''' the line's amount: the credit column if it holds a value, otherwise the debit column.
    ''' Example: LblCol 500 and LblAdj 600 give LblBal -100, so the line becomes 600. It works on
    ''' KtFlex1.Row, so the grid's current row must still be the one that opened the panel.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try

            If Val(LblBal.Text) < 0 Then
                If Not rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)) = 0 Then

                    KtFlex1.set_TextMatrix(KtFlex1.Row, 5, TransformN(Val(LblAdj.Text), 12, m_IDecpos, True, ""))
                Else

                    KtFlex1.set_TextMatrix(KtFlex1.Row, 4, TransformN(Val(LblAdj.Text), 12, m_IDecpos, True, ""))
                End If


                Return True
            Else

                Return True

            End If
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Commits when Esc is set, or when focus has gone to a control not named ColGrid. If
    ''' ActiveControl is Nothing, the ?. comparison yields Nothing, which If treats as false, so
    ''' only Esc can trigger the commit then.
    ''' </summary>
    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub

            If Esc Or Not Me.ActiveControl?.Name = "ColGrid" Then

                If CheckColtotal() Then

                    Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(TxtNar.Tag))
                    FraCol.Visible = False

                    Framain.Enabled = True
                    Frasave.Enabled = True

                Else
                    ColGrid.Focus()

                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Stores the panel's split for grid row slno. s is "2" when the row holds a debit and "1"
    ''' otherwise, matching Get_Bills' type codes. Tag "Y" mutes the ColGrid handlers during the
    ''' write. All stored entries for this voucher and row are deleted first, then one is added per
    ''' bill whose adjustment plus discount is non-zero. A failed row is reported and the loop
    ''' carries on. The dd/MM/yyyy date text is parsed back into a date.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double)
        Dim s As String

        If Not rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 4)) = 0 Then
            s = "2"
        Else
            s = "1"
        End If
        Try

            ColGrid.Tag = "Y"

            RctDataFn.DelHashcol("Op", Val(Txtvou.Text), slno, DbService1)

            For Each row As DataGridViewRow In ColGrid.Rows


                If Not rnull(row.Cells.Item("adjamt").Value) + rnull(row.Cells.Item("disamt").Value) = 0 Then

                    Try


                        RctDataFn.AddHashcol("Op", Val(Txtvou.Text), ComputerName(), slno, RnullS(row.Cells.Item("billno").Value), Date.ParseExact(RnullS(row.Cells.Item("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(row.Cells.Item("adjamt").Value), rnull(row.Cells.Item("disamt").Value), 0, 0, Code, s, RnullS(row.Cells.Item("avtyp").Value), rnull(row.Cells.Item("avno").Value), rnull(row.Cells.Item("asn").Value), Acid, Val(TxtBc.Tag), DbService1)


                    Catch
                        MessageBox.Show(Err.Description)

                    End Try

                End If

            Next


            ColGrid.Tag = ""
        Catch
            ' Tag is reset on failure too; otherwise ColGrid's validation and key handling would
            ' stay muted.
            ColGrid.Tag = ""
            MessageBox.Show(Err.Description)
        End Try


    End Sub

    ''' <summary>
    ''' Recomputes totals after a bill row is left, except while Fill_BillBack is writing.
    ''' </summary>
    Private Sub ColGrid_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating

        If ColGrid.Tag = "Y" Then

            Exit Sub
        End If
        Calc_Coltotal()


    End Sub


    ''' <summary>
    ''' Moves the cursor back to the code column while the current row has no account code, so
    ''' amounts cannot be entered before an account.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange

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
    ''' Example: with the form at Left 100 and the cursor at X 130, mousex is 30, so moving the
    ''' cursor to 200 puts Left at 170.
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


    ''' <summary>
    ''' A value above LastVou is snapped back to it. That change fires this handler again with a
    ''' value no longer above the cap, so voucher LastVou loads. Example: LastVou 12, spin to 13,
    ''' set to 12, voucher 12 loads. Any other value is copied to Txtvou and loaded through
    ''' Txtvou_Validating.
    ''' </summary>
    Private Sub NumUpdown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumUpdown.ValueChanged

        If Convert.ToDouble(NumUpdown.Value) > LastVou Then
            NumUpdown.Value = LastVou
        Else
            Txtvou.Text = NumUpdown.Value
            Txtvou_Validating(Me, Nothing)
        End If
    End Sub
End Class
End Namespace
