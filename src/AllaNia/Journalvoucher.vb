' Lets a user enter, reload, save and print a journal voucher: a branch, a date, a narration and a
' grid of account lines whose debit and credit totals must match. Validating the voucher number
' loads a stored voucher into RctData and the shared SpDt table, and scatter copies it into the
' KtFlex1 grid. SaveData reads the grid back into SpDt, writes it as XML and passes it with the
' header fields to AddJv. When an amount goes on an account line of unit type SD or SC, Get_Bills
' opens a second grid where that amount is spread over bills, and leaving that grid stores the
' adjustments through Fill_BillBack. Grid columns 0 to 14 have fixed meanings shared by ClearFlex,
' scatter, SaveData and the validation handlers, so any change to the column layout must be made
' in all of them.
#Region "Import_Namespace"
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO

#End Region

Namespace allaNia
''' <summary>
''' State is carried between events rather than passed along: Txtvou_Validating sets Editing,
''' RctData and SpDt, and CmdSave_Click, SaveData and scatter later read them, so the voucher number
''' must be validated before the rest of the form is meaningful.
''' </summary>
Public Class Journalvoucher

#Region "variable Declare"
    '------------------------------------------------Variable declare------------------------------------------------------
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    'variable declare
    Dim LastCol, Billrow, Crow, Ccol As Integer
    ''' <summary>
    ''' Set when Escape closes the bill grid, so that ColGrid_LostFocus writes the adjustments back;
    ''' each Get_Bills call resets it to False.
    ''' </summary>
    Dim Esc As Boolean
    Dim sSrchFlg As String
    ''' <summary>
    ''' True when the number in Txtvou matched a stored voucher. scatter reloads header fields only
    ''' in that case, and Save and Print skip their empty-voucher check.
    ''' </summary>
    Dim Editing As Boolean
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    ''' <summary>
    ''' Header of the voucher last fetched by GetJv; its VouExists decides whether SaveData sends an
    ''' edit (editdata 1) or a new voucher (0).
    ''' </summary>
    Dim RctData As New ClassJV
    Dim RctDataFn As New ClassJVFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    ''' <summary>
    ''' Voucher lines, filled by GetJv when a number is validated and rebuilt by SaveData on save;
    ''' its columns follow grid columns 0 to 14 in order.
    ''' </summary>
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    ''' <summary>
    ''' Receives, in turn, the stored adjustments and then the outstanding bill list inside
    ''' Get_Bills.
    ''' </summary>
    Dim Pbilldt As New DataTable
    ''' <summary>
    ''' Data source of the bill grid, rebuilt by ClearColgrid on every Get_Bills call.
    ''' </summary>
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    ''' <summary>
    ''' Highest voucher number the user may open: the number Get_Vou returned for a new voucher, or
    ''' the preset m_Gvouno. Txtvou_Validating and NumUpdown_ValueChanged refuse anything above it.
    ''' </summary>
    Dim LastVou As Double
    Dim M_VehRDt As New DataTable
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    Public Shared i As Integer
    Dim ChequeDt As Date

#End Region

#Region "Form Activated"
    Private Sub Journalvoucher_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub
#End Region

#Region "ReceiptVoucher_FormClosing"
    ''' <summary>
    ''' Turning off AutoValidate before closing keeps the Validating handlers, several of which
    ''' cancel on a blank or unknown value, from holding focus and blocking the close.
    ''' </summary>
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Acdata As New ClassAcmas
        Dim AcdataFn As ClassAcmasFn
        Dim Brdata As New ClassBrmas
        Dim BrdataFn As New ClassBrmasFn
        AcdataFn = New ClassAcmasFn
        Dim RctData As New ClassJV
        Dim RctDataFn As New ClassJVFn
        Try
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub
#End Region

#Region "ReceiptVoucher_KeyDown"

    ''' <summary>
    ''' Escape asks before closing only while the bill frame FraCol is hidden; while it is shown,
    ''' ColGrid_KeyDown uses Escape to close the frame instead. Enter is turned into Tab so entry
    ''' moves from field to field, except on buttons and grids, where Enter keeps its own meaning.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                If FraCol.Visible = False Then
                    If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        Me.Close()
                    Else
                        Exit Sub
                    End If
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
#End Region

#Region "ReceiptVoucher_KeyPress"
    ''' <summary>
    ''' A semicolon reaching the form's key press handler is swallowed by replacing it with the null
    ''' character.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub
#End Region

#Region "ReceiptVoucher_Load"
    ''' <summary>
    ''' Save permission comes from m_JvRight. With branch accounting on and a fixed m_BranchCode,
    ''' the branch box is filled and locked and its Tag gets the branch id, which SaveData later
    ''' sends as Brid. The closing TxtBc_Validating call fills the branch name and Tag in every
    ''' case.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmdSave.Enabled = m_JvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' Len used as a condition: any nonzero length counts as True, so this reads as
                ' "branch code not blank". The same idiom appears throughout the form.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    TxtBc.Tag = Brdata.Brid
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                ' A nonblank m_UserBranch disables the branch box altogether, even when no fixed
                ' branch code was applied above.
                If Len(Trim(m_UserBranch)) Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            TxtBc_Validating(Me, Nothing)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fills a combo with the names of files matching Fl in the Reports folder under the startup
    ''' path, without the folder prefix. With startup path C:\App, the file C:\App\Reports\JV.rpt
    ''' becomes "JV.rpt": Pc is the prefix length, and Mid starts one past it and takes the
    ''' remaining rl - Pc characters.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim files() As String = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Dim File As String
        Dim Pc, rl As Integer
        Ctl.Items.Clear()
        For Each File In files
            If IO.File.Exists(File) Then
                rl = Len(File)
                Pc = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(File, Pc + 1, rl - Pc))
            End If
        Next

    End Sub
#End Region

#Region "getchart"
    ''' <summary>
    ''' Plots the rows returned by fvGetCHART for account id between dates Dtf and Dtt. Each row
    ''' becomes one point in the "Balance" series, with x equal to its position 1, 2, 3 and so on in
    ''' row order, and y equal to its amt. A further series named counter-mth/yr is also added for
    ''' each row and holds no points.
    ''' </summary>
    Private Sub GETCHART(ByVal id As Double, ByVal Dtf As String, ByVal Dtt As String)
        Dim Dt As New DataTable
        Dim year As Integer = 1
        DbService1.Url = m_URL
        Dt = (DbService1.fvGetCHART(m_Constring, id, Dtf, Dtt, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD").Tables(0))
        Dim sla As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
        Chart.Series.Clear()
        Chart.Series.Add("Balance")
        For Each rw As DataRow In Dt.Rows
            sla = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
            sla.SetValueXY(year, rnull(rw("amt")))
            Chart.Series.Add(year & "-" & RnullS(rw("mth")) & "/" & RnullS(rw("yr")))
            Chart.Series("Balance").Points.Add(sla)
            year = year + 1
        Next
    End Sub
#End Region

#Region "GotFocus"
    ''' <summary>
    ''' F3 opens the branch search on TxtBc.
    ''' </summary>
    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then m_SrchBranch(TxtBc, "")
        Catch
        End Try
    End Sub

#End Region

#Region "TxtBc_Validating"
    ''' <summary>
    ''' Cancelling keeps focus in TxtBc until GetBrmas finds the entered code. The check is skipped
    ''' when focus is heading for CmdExit or the close button, so the form can still be left. On
    ''' success the Tag gets the branch id that SaveData sends.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit() Or ActiveControl Is BtnHeaderClose() Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True : Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True : Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
        End Try
    End Sub
#End Region

#Region "CmdSave_Click"
    ''' <summary>
    ''' Calc_Total runs first so the two total labels are current before they are compared. A new
    ''' voucher with a zero credit total and a blank first account code sends focus back to the
    ''' voucher number instead of saving.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                If TxtBc.Visible = True Then TxtBc.Focus()
                Exit Sub
            End If
            If Editing = False And Val(LblCrTotal.Text) = 0 And Len(RnullS(KtFlex1.get_TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            ' Allows dates from m_Backdays - 1 days before m_Date up to m_Date. With m_Backdays 3
            ' and m_Date on the 10th, the 8th to the 10th pass. yyyyMMdd strings compare in date
            ' order, so the string comparison works. A value of zero turns the check off.
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range") : dtpdt.Focus() : Exit Sub
                End If
            End If
            ' The formatted labels are compared through Val, so any difference in the displayed
            ' amounts blocks the save.
            If Val(LblCrTotal.Text) <> Val(LblDrtotal.Text) Then
                MessageBox.Show("Debit/Credit Not tallied ! Cannot Save")
                KtFlex1.Focus()
                Exit Sub
            End If
            ' Save is disabled before saving so a second click cannot send the voucher twice.
            ' After a save, ClearAll enables it again according to m_JvRight.
            CmdSave.Enabled = False
            ' A failed SaveData re-enables Save for another try. A success clears the form and
            ' focuses the voucher number, whose GotFocus handler fetches the next number.
            If Not SaveData() Then CmdSave.Enabled = True : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch
            ' An exception rethrown by SaveData lands here, so Save is re-enabled after a failure
            ' too.
            CmdSave.Enabled = True
        End Try
    End Sub
#End Region

#Region "savedata"
    ''' <summary>
    ''' Returns the result of AddJv, or False when the branch is blank. Exceptions are shown to the
    ''' user and then rethrown to the caller.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim Dt As Date
        Try
            Dim Writer As New StringWriter
            Dim Cdt As New DataTable
            Dim LcWriter As New StringWriter
            ' SpDt is recreated with columns in grid order 0 to 14, under the names that scatter
            ' reads back.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_DRamt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_CRamt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(DateTime)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))

            ' Row 0 is the header. Rows with a blank account code, including the trailing empty
            ' row, are skipped. A blank clearing date in column 7 takes the voucher date. The grid
            ' row index is stored as le_sn, so a skipped row leaves a gap in the numbering.
            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) Then
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 7)))) Then
                        Dt = KtFlex1.get_TextMatrix(i, 7)
                    Else
                        Dt = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If
                    SpDt.Rows.Add(i,
                                  UCase(RnullS(KtFlex1.get_TextMatrix(i, 1))),
                                  RnullS(KtFlex1.get_TextMatrix(i, 2)),
                                  RnullS(KtFlex1.get_TextMatrix(i, 3)),
                                  rnull(KtFlex1.get_TextMatrix(i, 4)),
                                  rnull(KtFlex1.get_TextMatrix(i, 5)),
                                  RnullS(KtFlex1.get_TextMatrix(i, 6)),
                                  Dt,
                                  RnullS(KtFlex1.get_TextMatrix(i, 8)),
                                  RnullS(KtFlex1.get_TextMatrix(i, 9)),
                                  RnullS(KtFlex1.get_TextMatrix(i, 10)),
                                  RnullS(KtFlex1.get_TextMatrix(i, 11)),
                                  RnullS(KtFlex1.get_TextMatrix(i, 12)),
                                  rnull(KtFlex1.get_TextMatrix(i, 13)),
                                  rnull(KtFlex1.get_TextMatrix(i, 14)))
                End If
            Next
            ' DataTable.WriteXml needs a table name, so the table is named before it is written.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Writer)
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If
            Calc_Total()
            ' VouExists reflects the last GetJv call made in Txtvou_Validating, so a voucher
            ' opened there is updated, while an unused number is added.
            If (RctData.VouExists = True) Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
            End If

            RctData.Brcod = Trim(TxtBc.Text)
            ' Tag holds the branch id set by TxtBc_Validating or the load handler.
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Writer.ToString
            Return RctDataFn.AddJv(RctData, RctData.Det, DbService1)
        Catch
            MsgBox(Err.Description)
            Throw
        End Try
    End Function
#End Region

#Region "scatter"
    ''' <summary>
    ''' Copies the voucher fetched by GetJv into the form. Header fields are set only when Editing.
    ''' The grid is always rebuilt from SpDt, which ClearAll empties, so an unknown number shows an
    ''' empty grid. A voucher dated outside the entry period in m_Sysc is shown with Save disabled.
    ''' </summary>
    Sub scatter()
        Try
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False
            End If
            ClearFlex()
            ' Each line is written into the current last row, and the grid then grows by one.
            ' After n lines the grid holds the header, the n lines and one empty row ready for
            ' entry.
            For Each r As DataRow In SpDt.Rows
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, rnull(r("le_sn")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(r("le_cod")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(r("ac_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, RnullS(r("le_rn")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 4, TransformN(rnull(r("le_DRamt")), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, TransformN(rnull(r("le_CRamt")), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, RnullS(r("le_rem")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, Rnulld(r("le_cdt")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, RnullS(r("le_flg")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, RnullS(r("le_pc")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, RnullS(r("pr_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, RnullS(r("ac_untyp")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, RnullS(r("le_rc")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, rnull(r("le_acid")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, rnull(r("le_prid")))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
#End Region

    '------------------------------------------------------Clear flex-----------------------------------------------------
#Region "Clear flex"
    ''' <summary>
    ''' Resets the grid to a header and one empty row, with 15 columns. Width 0 hides columns 7, 8
    ''' and 11 to 14, which still carry the clearing date, flag, unit type, rc and the account and
    ''' profit-centre ids that SaveData sends. Columns 9 and 10 appear only when profit centres are
    ''' on.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = RGB(62, 122, 172)
        KtFlex1.Rows = 0 : KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 15
        KtFlex1.set_ColWidth(0, 500)
        KtFlex1.set_ColWidth(1, 2000)
        KtFlex1.set_ColWidth(2, 5500)
        KtFlex1.set_ColWidth(3, 2500)
        KtFlex1.set_ColWidth(4, 1500)
        KtFlex1.set_ColWidth(5, 1500)
        KtFlex1.set_ColWidth(6, 2500)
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
        ' Columns 0, 2 and 10 are listed in SkipCol; these are the cells the code fills itself
        ' (row number, account name and profit-centre name).
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub
#End Region

    '----------------------------------------------------Calc_total-------------------------------------------------
#Region "Calc_total"
    ''' <summary>
    ''' Sums column 4 into the debit total and column 5 into the credit total for rows that have an
    ''' account code, and renumbers column 0 on every row. For example, lines of Dr 100, Cr 60 and
    ''' Cr 40 give both labels 100, so CmdSave_Click may proceed.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim da As Double
            Dim ct As Double = 0 : Dim CR As Double = 0
            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) Then
                    da = rnull(KtFlex1.get_TextMatrix(i, 4))
                    CR = CR + da
                    ct = ct + rnull(KtFlex1.get_TextMatrix(i, 5))
                End If
                KtFlex1.set_TextMatrix(i, 0, i)
            Next
            LblCrTotal.Text = TransformN(ct, 12, m_IDecpos, True, "")
            LblDrtotal.Text = TransformN(CR, 12, m_IDecpos, True, "")
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub
#End Region

    '--------------------------------------------Clear all------------------------------------------------------------
#Region "Clearall"
    ''' <summary>
    ''' Prepares a new voucher: fetches the next number from Get_Vou, empties SpDt and the grid, and
    ''' resets Save to the user's right.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = m_JvRight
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

#End Region

    '--------------------------------------------Cmd_Exit_Click---------------------------------------------------
#Region "cmd_Exit_Click"
    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

#End Region

#Region "Txtvou_GotFocus"
    ''' <summary>
    ''' Every focus on the voucher number starts over through ClearAll, so whatever voucher was on
    ''' screen is discarded. The fetched number, or 1 if it was zero, becomes the upper limit
    ''' LastVou and the spinner value. A pending m_Gvouno replaces it once and is then reset, and
    ''' the Tab moves focus on so that Txtvou_Validating loads that voucher.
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
    ''' Blank numbers and numbers above LastVou are refused. GetJv fills RctData and SpDt. An
    ''' unknown number is treated as a new voucher. A known one from another branch is refused when
    ''' a fixed branch code applies. Known vouchers stay read-only unless m_Editvoucher is nonzero.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit() Or ActiveControl Is BtnHeaderClose() Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True : Exit Sub
            End If
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True : Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            RctDataFn.GetJv(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If Not RctData.VouExists Then
                Editing = False
                CmdSave.Enabled = m_JvRight
            Else
                If Len(Trim(m_BranchCode)) Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True : Exit Sub
                    End If
                End If
                Editing = True
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_JvRight
                End If
            End If
            scatter()
        Catch
        End Try
    End Sub

#End Region

#Region "dtpdt_validating"
    ''' <summary>
    ''' Three ranges are checked in turn: the accounting year, the entry period, and the m_Backdays
    ''' window ending at m_Date. Only the last one shows a message. yyyy-MM-dd strings sort in date
    ''' order.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit() Or ActiveControl Is BtnHeaderClose() Then Exit Sub
            If Format(dtpdt.Value, "yyyy-MM-dd") < Format(m_Sysc.AcStartDate, "yyyy-MM-dd") Or Format(dtpdt.Value, "yyyy-MM-dd") > Format(m_Sysc.AcEndDate, "yyyy-MM-dd") Then
                e.Cancel = True : Exit Sub
            End If

            If Format(dtpdt.Value, "yyyy-MM-dd") < Format(m_Sysc.AcEntryStartDate, "yyyy-MM-dd") Or Format(dtpdt.Value, "yyyy-MM-dd") > Format(m_Sysc.AcEntryEndDate, "yyyy-MM-dd") Then
                e.Cancel = True : Exit Sub
            End If
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True : Exit Sub
                End If
            End If
        Catch
        End Try

    End Sub
#End Region

#Region "Flex Key down event"
    ''' <summary>
    ''' F3 opens the search that fits the current column: account code (1), profit centre (9) or
    ''' narration (6). LblError carries the text into and out of the search routines. A chosen
    ''' account or profit centre is validated at once through KtFlex1_KtValidate.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim PrvRw As Double = KtFlex1.Row
        If e.keyCode = Keys.F3 Then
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
                    Exit Sub
                Else
                    LblError.Text = ""
                End If
            End If
            If KtFlex1.Col = 6 Then
                LblError.Text = ""
                m_SrchNARMdes(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                LblError.Text = ""
            Else
            End If
        ElseIf e.keyCode = Keys.F2 Then
            KtFlex1.CtlText = KtFlex1.get_TextMatrix(KtFlex1.Row, KtFlex1.Col)
            ' F2 puts the cell into edit mode. An empty cell takes the clipboard text with CR and
            ' LF removed, and that text is validated at once. Otherwise the existing text is
            ' retyped through SendKeys one character at a time, with % replaced by " PERCENT",
            ' since % is the Alt modifier in SendKeys.
            Dim sKey As String = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            If Trim(sKey) = "" Then
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), Chr(13), ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, Chr(10), ""))
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, KtFlex1.CtlText)
                KtFlex1_KtValidate(Me, Nothing)
            Else
                sKey = Replace(sKey, "%", " PERCENT")
                For i As Integer = 1 To Len(sKey)
                    Try
                        SendKeys.Send(SendKeysChar(Mid(sKey, i, 1)))
                    Catch ex As Exception
                        ' SendKeys throws on characters it cannot send alone, and a dash is typed in
                        ' their place.
                        SendKeys.Send("-")
                    End Try
                Next
            End If
            KtFlex1.Focus()
        Else
        End If
    End Sub
#End Region

#Region "KtFlex1_KtValidate"

    ''' <summary>
    ''' Runs when a grid cell is committed. Entering a credit clears the debit on the same line, and
    ''' entering a debit clears the credit, so a line carries only one amount. Account and
    ''' profit-centre codes are looked up and their names filled in.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim dt As New DataTable
        Dim Accode As String
        Dim bal As Double = 0
        ' A nonzero credit on an account of unit type "SD" opens bill adjustment with Tc "1" when
        ' m_Sysc.Boutstanding is set. LblCol gets the amount to spread, and Billrow remembers the
        ' row.
        If KtFlex1.Col = 5 Then
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)) <> 0 Then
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
        ' A nonzero debit on an account of unit type "SC" opens bill adjustment with Tc "2" when
        ' m_Sysc.BPayment is set. This branch leaves without calling Calc_Total, unlike the credit
        ' branch.
        If KtFlex1.Col = 4 Then
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 4)) <> 0 Then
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
        ' A blank profit centre is accepted. An unknown code opens the search seeded with the
        ' typed text, and a chosen code is committed again with Enter while Valid False holds the
        ' cell. A known code puts its name in column 10.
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
            ' A "." in the code column jumps to the narration. An unknown code opens the account
            ' search as for profit centres. A found account fills its name, unit type and id into
            ' columns 2, 11 and 13, which the credit and debit branches above rely on.
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
            Else
                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                If Not Acdata.AcExists Then
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) Then
                        LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))
                        m_SrchAcmas(LblError, "")
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.set_TextMatrix(KtFlex1.Row, 1, LblError.Text)
                        KtFlex1.Refresh()
                        If Len(Trim(LblError.Text)) Then SendKeys.Send("{enter}")
                        LblError.Text = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                Else
                    KtFlex1.Refresh()
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 2, Acdata.Acnm)
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 11, Acdata.AcUntyp)
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 13, Acdata.Acid)
                    If Chkchart.Checked = True Then
                        ' The chart covers the period from the start of the accounting year to the
                        ' voucher date.
                        GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
                    End If
                    '----------------------------------------------balance
                    If ChkBalanc.Checked = True Then
                        bal = DbService1.fDGetbalance(m_Constring, Trim(Acdata.Accod), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                        ' The balance is shown without its sign and with a side marker: -1500
                        ' shows as 1500 followed by " Cr", and +1500 as 1500 followed by " Dr".
                        Lblgridbal.Text = (Acdata.Acnm + " " & Trim(TransformN(Math.Abs(bal), 13, m_IDecpos, True, "")) & IIf(bal < 0, " Cr", " Dr"))
                    End If
                End If
                KtFlex1.Tag = "10"
            End If

        Else
        End If
    End Sub

#End Region

#Region "Get_Bill"

    ''' <summary>
    ''' Recreates RtcColDt with the bill grid's columns; Get_Bills adds Sel after the rows. This
    ''' order fixes the column indexes the ColGrid handlers use: 2 Billamt, 3 Adjamt, 4 Disamt, 11
    ''' Sel.
    ''' </summary>
    Private Sub ClearColgrid()
        Try
            RtcColDt = New DataTable : RtcColDt.Clear()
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
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Builds and shows the bill grid for grid line Slno of account Code. It starts with what was
    ''' already stored for this voucher line, merges in the bills that GetPbillshow or GetPpayshow
    ''' return, then disables the main frames until the user leaves the grid. Lblslno and TxtNar.Tag
    ''' keep the line, code and account id for Fill_BillBack.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Tc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim DtBal As New DataTable
        Dim dtc As Double
        Try
            Esc = False
            ColGrid.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            TxtNar.Tag = Acid
            RtcColDt.Clear()
            ClearColgrid()
            ' Stored adjustments for this voucher and line under type "05" come first, with bill
            ' "OAC" left out. Billamt starts as adjustment plus discount: a bill stored with 300
            ' adjusted and 20 discount shows 320 until outstanding data replaces it.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "05", Pbilldt, DbService1)
            For Each r As DataRow In Pbilldt.Rows
                If Trim(RnullS(r("hc_bno"))) <> "OAC" Then
                    RtcColDt.Rows.Add(RnullS(r("hc_bno")),
                                      Format(r("hc_bdt"), "dd/MM/yyyy"),
                                      rnull(r("hc_amt")) + rnull(r("hc_dis")),
                                      rnull(r("hc_amt")),
                                      rnull(r("hc_dis")),
                                      Tc,
                                      rnull(r("hc_avn")),
                                      RnullS(r("hc_avtyp")),
                                      rnull(r("hc_asn")),
                                      rnull(r("hc_acid")),
                                      rnull(r("hc_brid")))
                End If
            Next
            ColGrid.DataSource = RtcColDt
            ' Tc "1" (credit on an SD account) lists bills through GetPbillshow; any other Tc uses
            ' GetPpayshow.
            If Tc = "1" Then
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "05", Pbilldt, DbService1)
            Else
                RctDataFn.GetPpayshow(Val(Txtvou.Text), Code, Bc, "05", Pbilldt, DbService1)
            End If

            ' Amounts within 0.001 of zero are ignored, and TTYP 2 flips the sign. A bill already
            ' in the grid, matched on number and dd/MM/yyyy date, gets only its amount replaced
            ' and keeps its stored adjustment. Other bills are added with zero adjustment and
            ' discount. GoTo NextBill leaves the inner search and continues with the next bill.
            For Each r As DataRow In Pbilldt.Rows
                If Math.Abs(rnull(r("AMOUNT"))) > 0.001 Then
                    dtc = rnull(r("AMOUNT"))
                    If rnull(r("TTYP")) = 2 Then dtc = dtc * -1
                    If Math.Abs(dtc) > 0.001 Then
                        For Each gr As DataGridViewRow In ColGrid.Rows
                            If Trim(RnullS(gr.Cells("Billno").Value)) = Trim(RnullS(r("billno"))) And Trim(RnullS(gr.Cells("Billdt").Value)) = Format(r("bdate"), "dd/MM/yyyy") Then
                                gr.Cells("Billamt").Value = dtc
                                GoTo NextBill
                            End If
                        Next
                        RtcColDt.Rows.Add(RnullS(r("billno")),
                                          Format(r("bdate"), "dd/MM/yyyy"),
                                          dtc,
                                          0,
                                          0,
                                          Tc,
                                          RnullS(r("le_vn")),
                                          RnullS(r("vtyp")),
                                          rnull(r("le_sn")),
                                          Acid,
                                          brid)
                    End If
                End If
NextBill:   Next
            ' Sel is added after the rows are in, so its default False fills every row. It becomes
            ' column index 11, which the click and Space handlers test, and the table is bound
            ' again so the grid shows it.
            Dim Sel As New DataColumn("Sel")
            Sel.DataType = System.Type.GetType("System.Boolean")
            Sel.DefaultValue = False
            RtcColDt.Columns.Add(Sel)
            ColGrid.DataSource = RtcColDt
            With ColGrid
                .EnableHeadersVisualStyles = False
                .ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.DodgerBlue
                .ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.White
                With .Columns
                    .Item("Billno").Width = 100 : .Item("Billno").HeaderText = "Bill No." : .Item("Billno").DisplayIndex = 0 : .Item("Billno").ReadOnly = True
                    .Item("Billdt").Width = 100 : .Item("Billdt").HeaderText = "Date" : .Item("Billdt").DisplayIndex = 1 : .Item("Billdt").ReadOnly = True
                    .Item("Billamt").Width = 100 : .Item("Billamt").HeaderText = "Amount" : .Item("Billamt").DisplayIndex = 2 : .Item("Billamt").ReadOnly = True
                    .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Billamt").DefaultCellStyle.Format = ("N" & LTrim(Str(m_IDecpos)))
                    .Item("Adjamt").Width = 100 : .Item("Adjamt").HeaderText = "Adj.Amount" : .Item("Adjamt").DisplayIndex = 3
                    .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Format = ("N" & LTrim(Str(m_IDecpos)))
                    .Item("disamt").Width = 100 : .Item("disamt").HeaderText = "Discount" : .Item("disamt").DisplayIndex = 4
                    .Item("disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("disamt").DefaultCellStyle.Format = ("N" & LTrim(Str(m_IDecpos)))

                    .Item("cotc").Visible = False : .Item("cotc").DisplayIndex = 5
                    .Item("Avno").Visible = False : .Item("Avtyp").Visible = False : .Item("Asn").Visible = False
                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                End With
                ' Showing FraCol while disabling Framain and Frasave keeps the user in the bill
                ' grid until ColGrid_KeyDown or ColGrid_LostFocus reverses it.
                FraCol.Visible = True : Framain.Enabled = False : Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()
            End With
        Catch
        End Try
    End Sub
#End Region

#Region "Calculate Coltotal"
    ''' <summary>
    ''' LblCol 1000 with adjustments of 300 and 200 gives LblAdj 500 and LblBal 500. Sel is
    ''' recomputed from adjamt on every call, so the ticks always follow the amounts.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim Amt As Double
            Dim Sel As Integer = 0 : Dim ct As Double = 0
            For Each r As DataGridViewRow In ColGrid.Rows
                Sel = Sel + 1
                If rnull(r.Cells("adjamt").Value) <> 0 Then
                    Amt = rnull(r.Cells("adjamt").Value)
                    ct = ct + Amt
                End If
                If rnull(r.Cells("adjamt").Value) <> 0 Then r.Cells("Sel").Value = True Else r.Cells("Sel").Value = False
            Next
            LblAdj.Text = TransformN(ct, 13, m_IDecpos, True, "")
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub
#End Region

#Region "ColGrid_CellClick"
    Private Sub ColGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellClick

    End Sub
#End Region

#Region "ColGrid_CellEndEdit"
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub
#End Region

#Region "ColGrid_CellMouseClick"
    ''' <summary>
    ''' Column 11 is Sel. Clicking a ticked row clears its adjustment. Clicking an unticked row
    ''' while the balance is positive fills in the smaller of balance and bill amount: balance 500
    ''' with bill 320 gives 320, and with bill 800 gives 500. Calc_Coltotal then sets the tick from
    ''' the new amount.
    ''' </summary>
    Private Sub ColGrid_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        If ColGrid.CurrentCell.ColumnIndex = 11 Then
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
        Else
        End If
    End Sub
#End Region

#Region "ColGrid_CelltValidating"
    ''' <summary>
    ''' Tag "Y" skips the checks while Fill_BillBack runs. Adjustment (3) plus discount (4), in
    ''' absolute values, may not exceed the bill amount (2) unless both are zero. For example, bill
    ''' 320 with discount 20 and adjustment 310 gives 330, and the edit is refused.
    ''' </summary>
    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                If Math.Abs(rnull(ColGrid.Item(2, e.RowIndex).Value)) < (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value))) And Not (Math.Abs((rnull(e.FormattedValue))) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value))) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If Math.Abs(rnull(ColGrid.Item(2, e.RowIndex).Value)) < (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value))) And Not (Math.Abs((rnull(e.FormattedValue))) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value))) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub
#End Region

#Region "ColGrid_ColumnToolTipTextChanged"
    Private Sub ColGrid_ColumnToolTipTextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles ColGrid.ColumnToolTipTextChanged

    End Sub
#End Region

#Region "ColGrid_KeyDown"
    Private Sub ColGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Space on column 11 works like a mouse click on Sel. F12 in the adjustment column
            ' copies the full bill amount. Escape sets Esc before focus moves to KtFlex1, so the
            ' LostFocus that follows writes the adjustments back.
            If e.KeyCode = Keys.Space Then  ' space
                If ColGrid.CurrentCell.ColumnIndex = 11 Then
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
                End If
            ElseIf e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = (ColGrid.Item(2, ColGrid.CurrentRow.Index).Value)
                    Calc_Coltotal()
                End If
            ElseIf e.KeyCode = Keys.Escape Then
                Esc = True
                If CheckColtotal() = True Then
                    Framain.Enabled = True : Frasave.Enabled = True
                    FraCol.Visible = False : KtFlex1.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub

    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)) <> 0 Then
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

#End Region

#Region "ColGrid_LostFocus"
    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Writes back when Escape was pressed or focus has left the bill grid for another
            ' control, then restores the main frames.
            If Esc = True Or Not (Me.ActiveControl?.Name = "ColGrid") Then
                If CheckColtotal() = True Then
                    Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(TxtNar.Tag))
                    FraCol.Visible = False : Framain.Enabled = True : Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Hc is "2" when the current grid line has a debit and "1" otherwise, matching the Tc that
    ''' opened the grid. The line is read from KtFlex1.Row, so the grid must still be on the line
    ''' that opened the bills.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double)
        Dim Hc As String
        If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 4)) <> 0 Then Hc = "2" Else Hc = "1"
        Try
            ColGrid.Tag = "Y"  '--- value change using next block  must not be validated#
            ' The stored rows for this voucher and line are deleted first, then each bill with a
            ' nonzero adjustment plus discount is added again, so adjustments cleared in the grid
            ' disappear. The date is parsed back from its dd/MM/yyyy text. A failed add is shown,
            ' and the loop goes on.
            RctDataFn.DelHashcol("05", Val(Txtvou.Text), slno, DbService1)
            For Each r As DataGridViewRow In ColGrid.Rows
                If Not rnull(r.Cells("adjamt").Value) + rnull(r.Cells("disamt").Value) = 0 Then
                    Try
                        RctDataFn.AddHashcol("05", Val(Txtvou.Text), ComputerName(), slno, RnullS(r.Cells("billno").Value), Date.ParseExact(RnullS(r.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(r.Cells("adjamt").Value), rnull(r.Cells("disamt").Value), 0, 0, Code, Hc, RnullS(r.Cells("avtyp").Value), rnull(r.Cells("avno").Value), rnull(r.Cells("asn").Value), Acid, Val(TxtBc.Tag), DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ColGrid.Tag = ""
        Catch
        End Try
    End Sub
#End Region

#Region "ColGridRowValidating"

    ''' <summary>
    ''' Totals are recomputed when leaving a row, except while Fill_BillBack writes.
    ''' </summary>
    Private Sub ColGrid_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub
#End Region

#Region "KtFlex1_RowColValchange"
    ''' <summary>
    ''' While the current row has no account code, the cursor is pulled back to column 1, so amounts
    ''' cannot be typed before an account.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
    End Sub
#End Region

#Region "BtnHeaderMin_Click"
    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
#End Region

#Region "BtnHeaderMax_Click"
    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "BtnHeaderClose_Click"
    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub
#End Region

#Region "PanlAcMas_MouseDown"
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True 'Sets dragging to true when user presses the mouse on the header.
        ' Stores the cursor offset from the form's corner, and MouseMove keeps that offset: cursor
        ' X 500 with form Left 300 gives 200, so moving the cursor to 650 puts Left at 450.
        mousex = (System.Windows.Forms.Cursor.Position.X - Me.Left)
        mousey = (System.Windows.Forms.Cursor.Position.Y - Me.Top)
    End Sub

#End Region

#Region "PanlAcMas_MouseMove"
    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseMove
        'Checks if dragging is set to true.
        If drag Then
            'Moves the form with a variable moving at the cursor.
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
#End Region

#Region "PnlAcMasMouseUp"
    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseUp
        'Turns dragging to false.
        drag = False
    End Sub
#End Region

#Region "LblCabank_TextChanged"
    Private Sub LblCabank_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#Region "Print Jv"
    ''' <summary>
    ''' Runs the same checks as Save, then saves first only when Save is enabled, so a read-only
    ''' voucher prints as stored. JVVOU.rpt from the Reports folder is filled from GetRPTJVVou and
    ''' shown in Rpt_Viewer, and the form is then cleared for the next voucher.
    ''' </summary>
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Try
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                If TxtBc.Visible = True Then TxtBc.Focus()
                Exit Sub
            End If
            If Editing = False And Val(LblCrTotal.Text) = 0 And Len(RnullS(KtFlex1.get_TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range") : dtpdt.Focus() : Exit Sub
                End If
            End If
            If Val(LblCrTotal.Text) <> Val(LblDrtotal.Text) Then
                MessageBox.Show("Debit/Credit Not tallied ! Cannot Save")
                KtFlex1.Focus()
                Exit Sub
            End If
            If CmdSave.Enabled = True Then
                If Not SaveData() Then Exit Sub
            End If
            Dim dta As New Rpt_Viewer
            Dim reportDocument1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt = RctDataFn.GetRPTJVVou(Val(Txtvou.Text), DbService1)
            reportDocument1.Load(Application.StartupPath & "\Reports\JVVOU.rpt")
            reportDocument1.SetDataSource(dt)
            dta.CrptV.ReportSource = reportDocument1
            dta.Show()
            ClearAll()
            Txtvou.Focus()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

#End Region

#Region "TxtNar_KeyDown"

    ''' <summary>
    ''' F3 on the narration opens the narration search.
    ''' </summary>
    Private Sub TxtNar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNar.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchNARMdes(TxtNar)
        End If
    End Sub

#End Region

#Region "ChkBalanc_CheckedChanged "
    Private Sub ChkBalanc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' The balance label's visibility follows the checkbox; KtFlex1_KtValidate fills the label
        ' only while it is checked.
        If ChkBalanc.Checked = True Then
            Lblgridbal.Visible = True
        Else
            Lblgridbal.Visible = False
        End If
    End Sub
#End Region

#Region "NumUpdates"
    Private Sub NumUpdown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumUpdown.ValueChanged
        ' The spinner cannot go above LastVou: it is set back to LastVou, which raises
        ' ValueChanged again, and this time the else branch loads that number. Any lower value is
        ' copied to Txtvou and validated, which loads that voucher.
        If CDbl(NumUpdown.Value) > LastVou Then
            NumUpdown.Value = LastVou
        Else
            Txtvou.Text = NumUpdown.Value
            Txtvou_Validating(Me, Nothing)
        End If
    End Sub
#End Region


End Class
End Namespace
