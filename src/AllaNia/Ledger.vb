' Shows one account's ledger for a date range and an optional branch in a read-only grid, using a
' DataSet fetched from a web service. From the grid the user can export to Excel, print through a
' Crystal Reports viewer, search, or open the voucher behind a row. The code and branch boxes are
' checked against account and branch lookups; Create_Ledger then fetches the table into m_Dt and
' passes it to DisplayOrder for column layout. Pressing Enter on a row stores the voucher number
' in the shared m_Gvouno and the row index in Zflg, then shows a voucher form; a later F5 on this
' form rebuilds the ledger and returns to that row. The Excel export reads the grid, so it only
' has rows once a ledger has been built; printing fetches its own data.
Imports System.Data.SqlClient
Imports System.Data
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.DataVisualization.Charting
Imports Newtonsoft.Json
Namespace allaNia
Public Class Ledger

    ''' <summary>
    ''' Holds the table last fetched by Create_Ledger, and DisplayOrder binds the grid to it; each
    ''' fetch replaces it with the service's table rather than refilling it.
    ''' </summary>
    Dim m_Dt As New DataTable
    Dim ProdDt As New DataTable

    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn

    ''' <summary>
    ''' Dtf and Dtt keep the range used by the last build or print, so the Excel title can show it
    ''' later.
    ''' </summary>
    Dim Dtf As Date
    Dim Dtt As Date
    Dim Opb, Trct, Tpay As Double
    Dim Pdat As Date
    ''' <summary>
    ''' Zflg starts at -1 in Load and becomes a row index only when a voucher form is opened from
    ''' the grid.
    ''' </summary>
    Dim Clb, Zflg As Double
    Dim m_Datatable As New DataTable
    Dim m_ColSelected As Integer
    Dim rowToSelect As DataGridViewRow
    Dim m_SetHeading As Boolean
    Dim M_Query As String
    Dim m_filterFld As String
    Dim m_sortFld As String
    Dim m_ColDetails As Array
    Dim m_Heading As String
    Dim m_Qry As String
    Dim m_RtnControl As Object
    Dim m_RtnCol As Int16
    Public Property RtnControl() As Object
        Get
            Return m_RtnControl
        End Get
        Set(ByVal value As Object)
            m_RtnControl = value
        End Set
    End Property
    Private Property RtnColumn() As Int16
        Get
            Return m_RtnCol
        End Get
        Set(ByVal value As Int16)
            m_RtnCol = value
        End Set
    End Property
    ''' <summary>
    ''' Runs every time the form regains focus, so returning from a voucher form also brings the
    ''' ledger back to full size.
    ''' </summary>
    Private Sub Ledger_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Turning off AutoValidate lets the form close even when TxtCode or txtBc holds a value whose
    ''' Validating handler would cancel the focus change.
    ''' </summary>
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    ''' <summary>
    ''' Handles F5, Escape and Enter at form level, so the same keys work whichever child control
    ''' has focus.
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F5 Then
            ' Zflg holds the grid row a voucher was opened from, or -1 when there is nothing to
            ' restore. When a row is held, F5 rebuilds the ledger and puts the cursor back on that
            ' row.
            If Zflg >= 0 Then
                CmdDown_Click(Me, e)
                ' This relies on the rebuilt grid still having a row at index Zflg; the cursor
                ' lands on the second cell of that row.
                RptView.CurrentCell = RptView.Rows(Zflg).Cells(1)
                ' Clearing the marker means a second F5 without another drill-down does nothing.
                Zflg = -1
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            ' Escape works in two steps: with a code entered, it empties the grid and the code and
            ' returns focus to the code box; with the code box already empty, it closes the form.
            If TxtCode.Text = "" Then
                Me.Close()
                Me.Dispose()
            Else
                System.Windows.Forms.Application.DoEvents()
                ' Unbinding the grid empties it on screen; m_Dt still holds the last fetched rows.
                RptView.DataSource = Nothing
                RptView.Refresh()
                TxtCode.Text = ""
                TxtCode.Focus()
            End If
            Exit Sub
        End If
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter is left alone on buttons and grids, so button presses and the grid's own
                ' Enter drill-down still work; on every other control it acts as Tab and moves to
                ' the next field.
                If TypeOf (Me.ActiveControl) Is System.Windows.Forms.Button Or TypeOf (Me.ActiveControl) Is DataGridView Or TypeOf (Me.ActiveControl) Is DataGrid Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Despite the name this computes nothing: it paints the first seven cells of the grid's last
    ''' row white on SteelBlue to mark that row. It needs at least one row, because with an empty
    ''' grid the index Count - 1 is -1.
    ''' </summary>
    Private Sub Calc_Total()
        For i As Integer = 0 To 6
            RptView.Rows(RptView.Rows.Count - 1).Cells(i).Style.BackColor = Color.SteelBlue
            RptView.Rows(RptView.Rows.Count - 1).Cells(i).Style.ForeColor = Color.White
        Next
    End Sub

    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Replacing the character with NullChar stops a semicolon from being typed into any field
        ' whose key presses reach the form.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub
    ''' <summary>
    ''' DoubleBuffered is a protected Control property, so it is set through reflection on the
    ''' Control type with NonPublic binding.
    ''' </summary>
    Public Shared Sub SetDoubleBuffered(ByVal control As Control)
        Dim type As Type = GetType(Control)
        type.InvokeMember("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.SetProperty, Nothing, control, New Object() {True})
    End Sub
    ''' <summary>
    ''' The grid takes the working-area size minus 180 pixels of height for the entry controls above
    ''' it and 15 pixels of width for the border.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        RptView.Height = Me.Height - 180
        RptView.Width = Me.Width - 15

        ' The service URL must be set before the branch lookup below and before any account
        ' lookup.
        DbService1.Url = m_URL
        Zflg = -1
        ' Defaults are filled only while no account code is present: the default branch, the
        ' accounting start date, and today as the end date.
        If Len(Trim(TxtCode.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtf.Text = m_Sysc.AcStartDate
            MskDtt.Text = Date.Today
        End If
        ' Under branch accounting the branch controls are shown; a fixed m_BranchCode locks txtBc
        ' to that code, and a non-empty m_UserBranch disables the box entirely.
        If m_Sysc.BranchAccounting Then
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

        ' Looks up the name for whatever branch code ended up in txtBc, so LblBc matches the code
        ' after the defaults and locks above are applied.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
        TxtCode.AutoCompleteMode = AutoCompleteMode.Suggest
        TxtCode.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' Suggestions come from DataCollection; a chosen entry is cut down to its code part by
        ' TxtCode_Validating.
        TxtCode.AutoCompleteCustomSource = DataCollection
    End Sub
    ''' <summary>
    ''' Binds m_Dt and lays out columns by name, so the fetched table must contain every column
    ''' named here, or Item throws and Create_Ledger's handler reports the error.
    ''' </summary>
    Private Sub DisplayOrder()

        RptView.EnableHeadersVisualStyles = False
        RptView.DataSource = m_Dt
        RptView.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        RptView.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        RptView.ReadOnly = True
        With RptView.Columns
            .Item("date").Width = 100
            .Item("vouno").Width = 120
            .Item("refno").Width = 100
            .Item("Particulars").Width = 400
            .Item("debit").Width = 130
            .Item("Credit").Width = 130
            .Item("balance").Width = 140
            ' The s_ columns are moved after balance and hidden; they carry the row flag and
            ' voucher keys that the Excel export and the Enter drill-down read.
            .Item("s_flg").DisplayIndex = 7
            .Item("S_flg").Visible = False
            .Item("s_vtyp").DisplayIndex = 8
            .Item("S_vtyp").Visible = False
            .Item("s_vou").DisplayIndex = 9
            .Item("s_vou").Visible = False
            .Item("s_slno").DisplayIndex = 10
            .Item("s_slno").Visible = False
            .Item("branch").Visible = True
            ' The branch column is kept only when branch accounting is on and no branch is
            ' entered, which is the one case where rows from several branches can appear.
            If Len(Trim(txtBc.Text)) <> 0 Or m_Sysc.BranchAccounting = False Then .Item("branch").Visible = False
        End With

        Calc_Total()
    End Sub
    ''' <summary>
    ''' Builds the ledger: it confirms the account, reads both date pickers, formats each as a
    ''' four-digit year, month and day joined by hyphens for the service, fetches the ledger
    ''' DataSet, and shows its first table.
    ''' </summary>
    Sub Create_Ledger()

        Dim Narr, oW, refno As String

        Dim dtTdeb As New DataTable
        Dim ds As New DataSet
        Dim reportDs As New DataSet
        Dim dtOpbl As New DataTable


        AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
        ' An unknown account returns without a message and leaves any earlier grid contents in
        ' place.
        If Acdata.AcExists = False Then Exit Sub
        LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl

        oW = ""
        Narr = ""
        refno = ""
        Dim Dtft As String
        Dim Dttt As String
        DbService1.Url = m_URL
        Dtf = MskDtf.Value
        Dtft = Format(Dtf, "yyyy-MM-dd").ToString
        Dtt = MskDtt.Value
        Dttt = Format(Dtt, "yyyy-MM-dd").ToString
        Pdat = Dtf
        Tpay = 0
        Trct = 0
        ' Clearing the table the grid is bound to removes the old rows before fetching, so a
        ' failed fetch leaves an empty grid rather than another account's ledger.
        m_Dt.Clear()
        Try
            m_Dt = New DataTable
            ds = DbService1.fvGetLEDGERNEW(m_Constring, Dtft, Dttt, txtBc.Text, TxtCode.Text, TxtCode.Text, "C")
            ' Only the first table of the returned DataSet is used.
            m_Dt = ds.Tables(0)

            DisplayOrder()

            RptView.Focus()

        Catch ex As Exception
            ' Any failure in the fetch or in DisplayOrder's column layout ends up here as a
            ' message box.
            MsgBox(Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' F5 also calls this directly, passing the form as the sender.
    ''' </summary>
    Sub CmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDown.Click
        Create_Ledger()
    End Sub
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Opens a new, visible Excel instance and writes the firm name, address and a title in column
    ''' 4 of rows 1 to 3, headers in row 4, and each grid row irow in sheet row irow + 5; for
    ''' example, grid row 0 goes to sheet row 5. Rows whose hidden s_flg is "*" are set in bold.
    ''' </summary>
    Private Sub CmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExcel.Click
        Dim dt As Double
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim irow As Integer, c, rc As Int16
        Dim j, K As Int16
        Dim MyApp As New Microsoft.Office.Interop.Excel.ApplicationClass
        Try
            With MyApp
                Dim oBook As Excel.Workbook = MyApp.Workbooks.Add(misValue)
                Dim oSheet As Excel.Worksheet = oBook.Worksheets.Item(1)
                MyApp.Visible = True
                ' rc is the last grid index, so the loop covers every grid row, including the
                ' styled last row.
                rc = RptView.RowCount - 1
                c = 8
                With oSheet
                    ' The new sheet is selected and cleared before anything is written, so the
                    ' output starts from empty cells.
                    .Cells.Select()
                    .Cells.Delete()
                    .Cells(1, 4).value = m_sFirm
                    .Cells(2, 4).value = m_sFirmAdd
                    .Cells(3, 4).value = "Ledger of " & Trim(LblAcnm.Text) & " From " & Format(Dtf, "dd-MM-yyyy") & " To " & Format(Dtt, "dd-MM-yyyy")
                    .Cells(4, 1).Value = "Date"
                    .Cells(4, 2).Value = "Vou.No."
                    .Cells(4, 3).Value = "Ref.No"
                    .Cells(4, 4).Value = "Particulars"
                    .Cells(4, 5).Value = "Debit"
                    .Cells(4, 6).Value = "Credit"
                    .Cells(4, 7).Value = "Balance"
                    For irow = 0 To rc
                        .Cells(irow + 5, 1).value = RnullS(RptView.Rows(irow).Cells("date").Value)
                        .Cells(irow + 5, 2).value = RnullS(RptView.Rows(irow).Cells("vouno").Value)
                        .Cells(irow + 5, 3).value = RnullS(RptView.Rows(irow).Cells("refno").Value)
                        .Cells(irow + 5, 4).value = RnullS(RptView.Rows(irow).Cells("Particulars").Value)
                        .Cells(irow + 5, 5).value = RnullS(RptView.Rows(irow).Cells("debit").Value)
                        .Cells(irow + 5, 6).value = RnullS(RptView.Rows(irow).Cells("credit").Value)
                        .Cells(irow + 5, 7).value = RnullS(RptView.Rows(irow).Cells("balance").Value)
                        If RnullS(RptView.Rows(irow).Cells("s_flg").Value) = "*" Then
                            .Rows(irow + 5).Font.FontStyle = "Bold"
                        End If
                    Next
                End With
                With oSheet
                    .Rows("1:1").Font.FontStyle = "Bold"
                    .Rows("1:1").Font.Size = 10
                    .Rows("2:1").Font.FontStyle = "Bold"
                    .Rows("2:1").Font.Size = 10
                    .Rows("3:1").Font.FontStyle = "Bold"
                    .Rows("3:1").Font.Size = 10
                    .Rows("4:1").Font.FontStyle = "Bold"
                    .Rows("4:1").Font.Size = 10
                    ' Columns are auto-fitted after the data is written, so widths match the
                    ' longest values, and the selection is left on the top-left cell.
                    .Cells.Columns.AutoFit()
                    .Cells.Select()
                    .Cells.EntireColumn.AutoFit()
                    .Cells(1, 1).Select()
                End With
            End With
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub
    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus

    End Sub
    Private Sub TxtCode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCode.KeyPress

    End Sub

    ''' <summary>
    ''' Checks the account code when focus leaves the box, except when it moves to the date or
    ''' branch boxes, so those can be edited without a valid code.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Dim ld
        Try
            If ActiveControl Is MskDtf Or ActiveControl Is MskDtt Or ActiveControl Is txtBc Then Exit Sub
            ' Suggestions are expected to carry the account code after the first "|". Blank text
            ' passes; without a "|", the text stays as typed and is looked up as it stands.
            If Len(Trim(TxtCode.Text)) = 0 Then Exit Sub
            ld = Split(TxtCode.Text, "|", , vbBinaryCompare)
            If UBound(ld) >= 1 Then TxtCode.Text = ld(1)
            AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
            ' Cancelling keeps focus in the code box until a known account is entered; any
            ' exception in the lookup is swallowed, which lets focus leave.
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtCode_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged
    End Sub

    ''' <summary>
    ''' Enter opens the voucher behind the current row, F3 asks for search text and searches from
    ''' the top, and F4 repeats the last search from the row after the current one. Exceptions, such
    ''' as having no current row, are swallowed.
    ''' </summary>
    Private Sub RptView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles RptView.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim Vty As String
                ' Only rows with a nonzero s_vou open anything. The s_vtyp code then picks the
                ' form, and several codes share one form, such as "01" and "RD"; a row with an
                ' unlisted code does nothing.
                If rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value) <> 0 Then
                    Vty = RnullS(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vtyp").Value)
                    If Vty = "01" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        ReceiptVoucher.Show()
                        Exit Sub
                    ElseIf Vty = "M1" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        BRRctvouXgrid.Show()
                        Exit Sub
                    ElseIf Vty = "RD" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        ReceiptVoucher.Show()
                        Exit Sub

                    ElseIf Vty = "02" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Salesvoucher.Show()
                        Exit Sub
                    ElseIf Vty = "M3" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        BRPayvouXgrid.Show()
                        Exit Sub
                    ElseIf Vty = "03" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Paymentvoucher.Show()
                        Exit Sub
                    ElseIf Vty = "PD" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Paymentvoucher.Show()
                        Exit Sub
                    ElseIf Vty = "04" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Purchasevoucher.Show()
                        Exit Sub
                    ElseIf Vty = "05" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Journalvoucher.Show()
                        Exit Sub
                    ElseIf Vty = "JD" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Journalvoucher.Show()
                        Exit Sub
                    ElseIf Vty = "06" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        PurchaseReturnvoucher.Show()
                        Exit Sub
                    ElseIf Vty = "07" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        SalesReturnvoucher.Show()
                        Exit Sub
                    ElseIf Vty = "SD" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        SalesReturnvoucher.Show()
                        Exit Sub

                    End If
                End If
                Exit Sub
            ElseIf e.KeyCode = Keys.F3 Then
                Txtsrch.Text = ""
                ' A cancelled InputBox returns an empty string, so the check below ends the
                ' search.
                Txtsrch.Text = InputBox("Enter string", "")
                If Len(Trim(Txtsrch.Text)) = 0 Then Exit Sub
                StringSearch(RptView, 0, Txtsrch)
                Exit Sub
            ElseIf e.KeyCode = Keys.F4 Then
                If Len(Trim(Txtsrch.Text)) = 0 Then Exit Sub
                ' Reuses the text left in Txtsrch by the last F3 and starts one row below the
                ' current row, so repeated F4 presses step through the matches.
                StringSearch(RptView, RptView.CurrentRow.Index + 1, Txtsrch)

            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub RptView_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles RptView.CellContentClick

    End Sub


    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        ' F3 opens the branch search for txtBc.
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
    End Sub

    ''' <summary>
    ''' A blank branch is accepted and leaves the branch column visible in DisplayOrder; an unknown
    ''' code cancels the focus change, and a known one updates the branch name label.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        If Brdata.BrExists = False Then
            e.Cancel = True
            Exit Sub
        End If
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs)
        Search(0)

    End Sub
    ''' <summary>
    ''' Scans rows from R downward and, within each row, the first seven cells, stopping at the
    ''' first visible cell whose text contains Txtsrch, ignoring case. That cell is selected and
    ''' made current; if nothing matches, the grid is left as it was.
    ''' </summary>
    Private Sub Search(ByVal R As Integer)
        Try
            Dim f As Int16 = 0
            For j = R To RptView.Rows.Count - 1
                For i As Integer = 0 To 6
                    If RnullS(RptView(i, j).Value).ToString.ToUpper.Contains(Txtsrch.Text.ToUpper) And RptView(i, j).Visible = True Then
                        RptView.Rows(j).Cells(i).Selected = True
                        Windows.Forms.Application.DoEvents()
                        RptView.CurrentCell = RptView.Rows(j).Cells(i)
                        f = 1
                        Exit For
                    End If
                Next
                If f = 1 Then Exit For
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnNextSrch_Click(sender As Object, e As EventArgs)
        Search(RptView.CurrentRow.Index + 1)
    End Sub

    ''' <summary>
    ''' Prints the ledger: it confirms the account and date range like Create_Ledger, then calls the
    ''' ledger service. The report's rows come from fvGetLEDGERCRY's first table, not from the grid.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Dim dtTdeb As New DataTable
        Dim reportDs As New DataSet
        Dim dtOpbl As New DataTable

        Dim Vw As Rpt_Viewer
        Dim myReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument
        AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
        If Acdata.AcExists = False Then Exit Sub
        LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl

        Dim Dtft, Dttt As String
        DbService1.Url = m_URL
        Dtf = MskDtf.Value
        Dtft = Format(Dtf, "yyyy-MM-dd").ToString
        Dtt = MskDtt.Value
        Dttt = Format(Dtt, "yyyy-MM-dd").ToString
        Pdat = Dtf
        Tpay = 0
        Trct = 0
        dtTdeb.Clear()
        reportDs = DbService1.fvGetLEDGERNEW(m_Constring, Dtft, Dttt, txtBc.Text, TxtCode.Text, TxtCode.Text, "C")
        reportDs = Nothing
        reportDs = DbService1.fvGetLEDGERCRY(m_Constring, "Kts_Kluster", "Stk_321")
        dtTdeb = reportDs.Tables(0)


        Vw = New Rpt_Viewer

        myReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The report layout is loaded from the Reports folder under the application's startup
        ' path.
        myReportDocument.Load(Application.StartupPath & "\Reports\ledger.rpt")
        myReportDocument.SetDataSource(dtTdeb)
        '------------------------------------------------------------------------
        'Set values for parameters
        '------------------------------------------------------------------------
        myReportDocument.SetParameterValue("firmname", m_sFirm)
        myReportDocument.SetParameterValue("Firmadd1", m_sFirmAdd)
        ' Firm name, address and caption are passed as report parameters; the report uses the same
        ' caption text as the Excel title.
        myReportDocument.SetParameterValue("Caption", "Ledger of " & LblAcnm.Text & " from " & Format(Dtf, "dd-MM-yyyy") & " to " & Format(Dtt, "dd-MM-yyy"))
        Vw.CrptV.ReportSource = myReportDocument
        Vw.Show()

    End Sub


    ''' <summary>
    ''' F3 opens the account search only when some text has been typed, and the search works on
    ''' TxtCode itself.
    ''' </summary>
    Private Sub TxtCode_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            If Len(Trim(TxtCode.Text)) = 0 Then Exit Sub
            m_SrchAcmas(TxtCode, "")
            Exit Sub
        End If
    End Sub

    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub
End Class
End Namespace
