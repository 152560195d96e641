' Builds an ageing report of outstanding bills as of the date in MskDtt and offers it as a grid,
' an Excel sheet, a Crystal report or a mailed PDF. Create_Ledger fetches bill rows from the web
' service, groups consecutive rows by account code into m_Dt, and calls Code_Total for each
' account and DisplayOrder to bind and colour the grid. The running totals, Pcod, Prcod and Prname
' are form fields that Create_Ledger and Code_Total share, so Code_Total must run before the
' totals are reset for the next account. BtnPrint and MailOut skip the grouping: they load the raw
' service table into m_Dt and let a report selection formula do the filtering. CmdSend calls
' MailOut once for each account and mails the PDF that each call leaves on disk.
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Namespace allaNia
Public Class OUT
    ''' <summary>
    ''' Table bound to the grid; Create_Ledger swaps in a freshly built instance, while BtnPrint and
    ''' MailOut swap in the service's raw table.
    ''' </summary>
    Dim m_Dt As New DataTable
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Repdata As New ClassSalesMan
    Dim RepdataFn As New ClassSalesManFn
    ''' <summary>
    ''' Code and name of the account group now being summed, kept so that Code_Total can label a
    ''' summary-mode row after Create_Ledger has moved on.
    ''' </summary>
    Dim Prname As String
    Dim Prcod As String
    Dim Dtf As Date
    Dim Dtt As Date
    ''' <summary>
    ''' Account code of the previous row processed, compared against each new row to detect where
    ''' one account's group ends.
    ''' </summary>
    Dim Pcod As String
    ''' <summary>
    ''' Tamt and Tout sum le_amt and amount for the current account; Gamt and Gout sum them over
    ''' every account that qualifies.
    ''' </summary>
    Dim Opb, Tout, Tamt, Gout, Gamt As Double
    Dim Pdat As Date
    Dim Clb As Double
    ''' <summary>
    ''' A nonzero value makes the form KeyDown handler rebuild the report, put the current cell on
    ''' that row index and reset the value to zero.
    ''' </summary>
    Dim Zflg As Double
    ''' <summary>
    ''' Set by MailOut when the PDF export fails, so that CmdSend does not mail a stale or missing
    ''' file.
    ''' </summary>
    Dim m_MailErr As Boolean
    Private m_Datatable As New DataTable
    Private m_ColSelected As Integer
    Private rowToSelect As DataGridViewRow
    Private m_SetHeading As Boolean
    Private M_Query As String
    Private m_filterFld As String
    Private m_sortFld As String
    Private m_ColDetails As Array
    Private m_Heading As String
    Private m_Qry As String
    Private m_RtnControl As Object
    Private m_RtnCol As Short
    Public Property RtnControl() As Object
        Set(value As Object)
            m_RtnControl = value
        End Set
        Get
            Return m_RtnControl
        End Get
    End Property
    Private Property RtnColumn() As Short
        Get
            Return m_RtnCol
        End Get
        Set(value As Short)
            m_RtnCol = value
        End Set
    End Property

    Private Sub OUT_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Turning off AutoValidate lets the form close even when a text box holds a code its
    ''' Validating handler would reject.
    ''' </summary>
    Private Sub SpRct_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    ''' <summary>
    ''' Escape clears the grid and returns focus to the account code box so a new query can be
    ''' started.
    ''' </summary>
    Private Sub SpRct_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If Zflg <> 0 Then

            CmdDown_Click(Me, e)
            RptView.CurrentCell = RptView.Rows(CInt(Zflg)).Cells(1)
            Zflg = 0
        End If
        If e.KeyCode = Keys.Escape Then
            Application.DoEvents()
            RptView.DataSource = Nothing
            RptView.Refresh()
            TxtCode.Text = ""
            TxtCode.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Computes nothing: it paints the first nine cells of every row whose s_flg is "*" steel blue
    ''' with white text. Those are the per-account and grand total rows. It reads cell values, so it
    ''' must run after the grid is bound.
    ''' </summary>
    Private Sub Calc_Total()
        Dim i As Integer
        Dim j As Integer

        For i = 0 To RptView.Rows.Count - 1
            If RnullS(RptView.Rows(i).Cells("s_flg").Value) = "*" Then
                For j = 0 To 8
                    RptView.Rows(i).Cells(j).Style.BackColor = Color.SteelBlue
                    RptView.Rows(i).Cells(j).Style.ForeColor = Color.White
                Next

            End If
        Next

    End Sub

    ''' <summary>
    ''' Blanks out a semicolon keystroke when it reaches the form's KeyPress handler.
    ''' </summary>
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Reflection is needed because DoubleBuffered is protected on Control; turning it on cuts
    ''' flicker when a large grid repaints.
    ''' </summary>
    Public Shared Sub SetDoubleBuffered(control As Control)
        ' set instance non-public property with name "DoubleBuffered" to true
        GetType(Control).InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.SetProperty Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic, Nothing, control, New Object() {True})
    End Sub
    ''' <summary>
    ''' Sizes the form to the screen's working area and leaves 210 pixels above the grid for the
    ''' input controls. Branch controls are shown only under branch accounting, and a fixed branch
    ''' code locks the box.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        RptView.Height = Me.Height - 210
        RptView.Width = Me.Width - 15
        DbService1.Url = m_URL
        LblBc.Text = ""
        Zflg = 0
        txtBc.Text = m_DefaultBranch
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
        ' Looks up whichever branch code ended up in the box so the label shows its name before
        ' the user validates anything.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
        MskDtt.Text = Today
    End Sub
    ''' <summary>
    ''' Binds m_Dt and sets each column's width, caption, order and alignment. In summary mode it
    ''' hides Billno, Date, Amount and Days, so a summary row shows only code, party and outstanding
    ''' balance.
    ''' </summary>
    Private Sub DisplayOrder()
        RptView.EnableHeadersVisualStyles = False
        RptView.DataSource = m_Dt
        RptView.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        RptView.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        RptView.ReadOnly = True
        With RptView.Columns
            ' Column lookup by name ignores case, so "code", "Code" and "CODE" all reach the same
            ' column.
            .Item("code").Width = 100
            .Item("Code").HeaderText = "Code"
            .Item("Code").DisplayIndex = 0
            .Item("Party").Width = 400

            .Item("Party").HeaderText = "Party"
            .Item("Party").DisplayIndex = 1
            .Item("Billno").Width = 100

            .Item("Billno").HeaderText = "Billno"
            .Item("Billno").DisplayIndex = 2
            If ChkSum.Checked = True Then
                .Item("Billno").Visible = False
            Else
                .Item("Billno").Visible = True
            End If
            .Item("Date").Width = 100
            .Item("Date").HeaderText = "Date"
            .Item("Date").DisplayIndex = 3
            .Item("Date").ReadOnly = True
            If ChkSum.Checked = True Then
                .Item("DATE").Visible = False
            Else
                .Item("DATE").Visible = True
            End If

            .Item("Amount").Width = 130
            .Item("Amount").HeaderText = "Amount"
            .Item("Amount").DisplayIndex = 4
            .Item("Amount").ReadOnly = True
            .Item("Amount").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Builds a .NET numeric format from the decimal setting; Str(2) gives " 2", LTrim
            ' removes the sign space, and the result is "N2".
            .Item("Amount").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
            If ChkSum.Checked = True Then
                .Item("AMOUNT").Visible = False
            Else
                .Item("AMOUNT").Visible = True
            End If
            If ChkSum.Checked = True Then
                .Item("DAYS").Visible = False
            Else
                .Item("DAYS").Visible = True
            End If

            .Item("Balance").Width = 130
            .Item("Balance").HeaderText = "Balance"
            .Item("Balance").DisplayIndex = 5
            .Item("Balance").ReadOnly = True
            .Item("Balance").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("Balance").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

            ' The flag and voucher columns stay in the table for row marking but are never shown.
            .Item("s_flg").DisplayIndex = 6
            .Item("S_flg").Visible = False
            .Item("s_vtyp").DisplayIndex = 7
            .Item("S_vtyp").Visible = False
            .Item("s_vou").DisplayIndex = 8
            .Item("s_vou").Visible = False
        End With
        Call Calc_Total()

    End Sub
    ''' <summary>
    ''' Rebuilds m_Dt from the service each time it runs and then shows it. Rows are grouped by a
    ''' change in ac_cod, so the service must return each account's bills next to each other, or an
    ''' account will appear as more than one group.
    ''' </summary>
    Public Sub Create_Ledger()
        Dim Desc As String
        Dim OBCode As String
        Dim DcumDt As New DataTable
        Dim LDs As New DataSet
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim diffdt As Double
        OBCode = ""
        Pcod = ""
        Desc = ""
        DbService1.Url = m_URL
        Dtt = MskDtt.Value
        ' The service receives the report date as a yyyy-MM-dd string, independent of the user's
        ' culture.
        Dim PTDate As String = Format(Dtt, "yyyy-MM-dd").ToString

        Pdat = Dtf

        Gamt = 0
        Gout = 0
        Tout = 0
        Tamt = 0
        m_Dt.Clear()
        '------------------------------------------------
        Try
            ' Every column is a string because amounts are already formatted by TransformN.
            ' Rows.Add fills the columns by position, so this order must match every Rows.Add
            ' call.
            m_Dt = New DataTable
            m_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
            m_Dt.Columns.Add(New DataColumn("Party", GetType(String)))
            m_Dt.Columns.Add(New DataColumn("Billno", GetType(String)))
            m_Dt.Columns.Add(New DataColumn("Date", GetType(String)))
            m_Dt.Columns.Add(New DataColumn("Amount", GetType(String)))
            m_Dt.Columns.Add(New DataColumn("Balance", GetType(String)))
            m_Dt.Columns.Add(New DataColumn("Days", GetType(String)))
            m_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
            m_Dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
            m_Dt.Columns.Add(New DataColumn("s_vou", GetType(String)))
            '-----------FETCHING FROM WEBSERVICE------------------
            If Len(Trim(TxtRep.Text)) = 0 Then
                LDs = DbService1.GetOUT(m_Constring, PTDate, Trim(txtBc.Text), TxtCode.Text, IIf(OptBill.Checked, "O", "L"), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
            Else
                LDs = DbService1.GetOUTREP(m_Constring, PTDate, Trim(txtBc.Text), TxtCode.Text, IIf(OptBill.Checked, "O", "L"), Trim(TxtRep.Text), 0, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")

            End If
            dt = LDs.Tables(0)
            For Each dataRow As DataRow In dt.Rows

                ' With ChkUnadj unchecked, rows whose tc is "2" jump straight to Gstep, so they
                ' add neither a grid row nor anything to any total.
                If ChkUnadj.Checked = False Then
                    If Trim(RnullS(dataRow("tc"))) = "2" Then
                        GoTo Gstep
                    End If
                End If
                ' Age in days from bill date to report date. With Txtnod at 30, a bill 20 days old
                ' gives 20 < 30 and is dropped. An empty Txtnod gives Val 0, which drops only
                ' bills dated after the report date.
                diffdt = DateDiff(DateInterval.Day, dataRow("bdate"), MskDtt.Value)
                If diffdt < Val(Txtnod.Text) Then
                    Continue For
                End If

                ' On a new account the previous group is flushed, but only when its outstanding is
                ' nonzero, so an account netting to zero gets no total row. The first row always
                ' differs from the empty Pcod while Tout is still 0, so nothing is flushed there.
                If Pcod <> Trim(RnullS(dataRow("ac_cod"))) Then
                    If Tout <> 0 Then
                        Call Code_Total()
                    End If
                    Tout = 0
                    Tamt = 0
                    Desc = Trim(RnullS(dataRow("ac_nm"))) + " " +
                        Trim(RnullS(dataRow("ac_pl")))
                    OBCode = Trim(RnullS(dataRow("ac_cod")))
                    Prname = Desc
                    Prcod = OBCode
                Else
                    Desc = ""
                    OBCode = ""
                End If
                ' Detail mode adds one grid row per bill; summary mode only accumulates, and
                ' Code_Total writes the single row for each account.
                If ChkSum.Checked = False Then
                    m_Dt.Rows.Add(OBCode, Desc, RnullS(dataRow("billno")),
                           Format(CDate(dataRow("bdate")), "dd/MM/yyyy"), TransformN(Rnull(dataRow("le_amt")), 13, m_IDecpos), TransformN(Rnull(dataRow("amount")), 13, m_IDecpos), diffdt, "", "", "")
                End If

                ' Updated only after the comparison and row add above, so the next row is compared
                ' with this one.
                Pcod = Trim(RnullS(dataRow("ac_cod")))

                Tamt = Tamt + Rnull(dataRow("le_amt"))
                Tout = Tout + Rnull(dataRow("amount"))


                Gamt = Gamt + Rnull(dataRow("le_amt"))
                Gout = Gout + Rnull(dataRow("amount"))

Gstep:


            Next
            ' Flushes the last group. With no qualifying rows at all it still adds a total row of
            ' zeros.
            Call Code_Total()
            ' Skipped when the last account's outstanding equals the grand total, e.g. a single
            ' account of 100 gives Tout = Gout = 100. With accounts of 100 and 50, Tout is 50 and
            ' Gout is 150, so the row is added. The "*" lands in s_flg, the eighth value.
            If Tout <> Gout Then
                m_Dt.Rows.Add("G.Total", "", "", "",
                   TransformN(Gamt, 13, m_IDecpos), TransformN(Gout, 13, m_IDecpos), "", "*")
            End If
            Call DisplayOrder()
            RptView.Focus()


        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' In detail mode writes a "Total" row flagged "*" for highlighting; in summary mode writes one
    ''' unflagged row carrying the account's code and name.
    ''' </summary>
    Private Sub Code_Total()
        If ChkSum.Checked = False Then
            m_Dt.Rows.Add("Total", "", "", "", TransformN(Tamt, 13, m_IDecpos), TransformN(Tout, 13, m_IDecpos), "", "*")

        Else
            m_Dt.Rows.Add(Prcod, Prname, "", "", TransformN(Tamt, 13, m_IDecpos), TransformN(Tout, 13, m_IDecpos), "", "")

        End If
    End Sub
    ''' <summary>
    ''' Public and called directly by the form KeyDown handler to rebuild the report.
    ''' </summary>
    Public Sub CmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDown.Click
        Call Create_Ledger()


    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the grid into a new visible Excel workbook below three title lines and a header row.
    ''' Cells are read by column index, not display order.
    ''' </summary>
    Private Sub CmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExcel.Click

        '================Create Object for Excel=========================
        Dim XlObj As New Excel.Application
        Dim XlWorkBook As Excel.Workbook
        Dim XlWorkSheet As Excel.Worksheet
        Dim k As Short
        Dim ColPos As Short
        Dim i, j As Integer


        Try
            XlWorkBook = XlObj.Workbooks.Add
            XlWorkSheet = XlWorkBook.Worksheets(1)
            XlObj.Visible = True
            ' Despite the name this is the index of the last grid row.
            ColPos = RptView.RowCount - 1
            k = 7
            With XlWorkSheet
                .Cells.Select()
                .Cells.Delete()
                .Cells(1, 1).value = m_sFirm
                .Cells(2, 1).value = m_sFirmAdd
                .Cells(3, 1).value = "Accounts Payable as on " + Format(Dtt, "dd-MM-yyyy")
                For i = 0 To k

                    ' Index 7 is s_flg and is never exported. In summary mode the hidden Billno,
                    ' Date, Amount and Days columns are left out as well, leaving gaps in the
                    ' sheet.
                    If i <> 7 Then
                        If ChkSum.Checked = True Then
                            If i <> 2 And i <> 3 And i <> 4 And i <> 6 Then
                                .Cells(4, i + 1).Value = RptView.Columns(i).HeaderText
                            End If
                        Else
                            .Cells(4, i + 1).Value = RptView.Columns(i).HeaderText


                        End If
                    End If
                Next


                For j = 0 To ColPos


                    For i = 0 To k
                        If i <> 7 Then
                            If ChkSum.Checked = True Then
                                If i <> 2 And i <> 3 And i <> 4 And i <> 6 Then
                                    .Cells(j + 5, i + 1).value = Trim(RnullS(
                                    RptView.Rows(j).Cells(i).Value))
                                End If
                            Else
                                .Cells(j + 5, i + 1).value = Trim(RnullS(
                                RptView.Rows(j).Cells(i).Value))
                            End If
                        End If
                    Next
                    ' Total rows, marked by "*" in s_flg, are set bold in the sheet as they are
                    ' highlighted in the grid.
                    If RnullS(RptView.Rows(j).Cells(7).Value) = "*" Then
                        .Rows(j + 5).Font.FontStyle = "Bold"

                    End If
                Next

                ' A range such as "4:1" spans rows 1 through 4, so together these lines bold the
                ' four heading rows.
                .Rows("1:1").Font.FontStyle = "Bold"
                .Rows("1:1").Font.Size = 10
                .Rows("2:1").Font.FontStyle = "Bold"
                .Rows("2:1").Font.Size = 10
                .Rows("3:1").Font.FontStyle = "Bold"
                .Rows("3:1").Font.Size = 10
                .Rows("4:1").Font.FontStyle = "Bold"
                .Rows("4:1").Font.Size = 10
                .Cells.Columns.AutoFit()
                .Cells.Select()
                .Cells.EntireColumn.AutoFit()
                .Cells(1, 1).Select()
            End With

        Catch ex As Exception
            MsgBox(Err.Description)
        Finally
            ' Release object references.
            XlObj = Nothing
        End Try
    End Sub

    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus

    End Sub

    ''' <summary>
    ''' Escape closes the form. Backspace, Enter, apostrophe, '[' and '#' pass through untouched.
    ''' Any other character opens the account search instead of being typed.
    ''' </summary>
    Private Sub TxtCode_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtCode.KeyPress

        Try
            Select Case Asc(e.KeyChar.ToString)

                Case Keys.Escape
                    Me.Close()
                    Exit Sub

                Case Keys.Back

                Case 13, 39, 91, 35
                Case Else
                    ' LblError carries the typed character into m_SrchAcmas, and its text
                    ' afterwards is taken as the chosen code.
                    LblError.Text = e.KeyChar.ToString
                    e.Handled = True

                    Call m_SrchAcmas(LblError, "")
                    Me.TxtCode.Text = LblError.Text
                    sender.text = LblError.Text
                    Application.DoEvents()
                    Me.Refresh()
                    ' Moves focus to the next control and presses Enter there, which also triggers
                    ' validation of the code just filled in.
                    SendKeys.Send("{Tab}")
                    SendKeys.Send("{ENTER}")
                    LblError.Text = ""
            End Select


        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub TxtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Validation is skipped when focus moves to the date or branch fields, so those can be changed
    ''' first. An empty code is allowed, but an unknown code keeps focus in the box.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If Me.ActiveControl?.Name = "MskDtf" Or Me.ActiveControl?.Name = "MskDtt" Or Me.ActiveControl?.Name = "txtBc" Then
            Exit Sub
        End If
        If Len(Trim(TxtCode.Text)) = 0 Then
            Exit Sub
        End If
        AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            e.Cancel = True
        Else
            LblAcnm.Text = Acdata.Acnm + " " + Acdata.Acpl
        End If
    End Sub

    Private Sub TxtCode_TextChanged_1(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCode.TextChanged

    End Sub

    ''' <summary>
    ''' F3 prompts for text and searches from the first row. F4 repeats the last search from the row
    ''' after the current one, or from row 0 when no row is current. Txtsrch keeps the text between
    ''' searches.
    ''' </summary>
    Private Sub RptView_KeyDown(sender As Object, e As KeyEventArgs) Handles RptView.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        If e.KeyCode = Keys.F3 Then
            Txtsrch.Text = ""
            Txtsrch.Text = InputBox("Enter string", "")
            If Len(Trim(Txtsrch.Text)) = 0 Then

                Exit Sub
            End If

            Call StringSearch(RptView, 0, Txtsrch)
            Exit Sub
        End If
        If e.KeyCode = Keys.F4 Then
            If Len(Trim(Txtsrch.Text)) = 0 Then

                Exit Sub
            End If

            Call StringSearch(RptView, If(RptView.CurrentRow Is Nothing, 0, RptView.CurrentRow.Index + 1), Txtsrch)
            Exit Sub
        End If
    End Sub

    Private Sub txtBc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(txtBc, "")
        End If
    End Sub

    ''' <summary>
    ''' An empty branch is accepted; an unknown branch keeps focus; a valid one shows its name.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        If Len(Trim(txtBc.Text)) = 0 Then
            Exit Sub
        End If


        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)

        If Not Brdata.BrExists Then
            e.Cancel = True
        Else
            LblBc.Text = Brdata.Brnm

        End If

    End Sub

    ''' <summary>
    ''' Prints from the raw service rows rather than the grid. Neither the rep, day-count or tc
    ''' filtering nor the grouping done by Create_Ledger applies here. ChkSum picks only the report
    ''' layout.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Dim ds As New DataTable
        Dim rds As New DataSet
        Dim dt As New DataTable

        Dim Vwr As Rpt_Viewer
        Dim Sfor As String
        Dim doc As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim PTdate As String

        PTDate = Format(MskDtt.Value, "yyyy-MM-dd").ToString
        ' Clearing m_Dt also empties the grid, which is still bound to that table, before m_Dt is
        ' replaced.
        m_Dt.Clear()
        rds = DbService1.GetOUT(m_Constring, PTDate, Trim(txtBc.Text), TxtCode.Text, IIf(OptBill.Checked, "O", "L"), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        m_Dt = rds.Tables(0)
        Vwr = New Rpt_Viewer

        doc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        If ChkSum.Checked = True Then
            doc.Load(Application.StartupPath & "\Reports\ovdueSUM.rpt")
        Else
            doc.Load(Application.StartupPath & "\Reports\ovdue.rpt")
        End If


        doc.SetDataSource(m_Dt)
        doc.SetParameterValue("firmname", m_sFirm)
        doc.SetParameterValue("Firmadd1", m_sFirmAdd)
        doc.SetParameterValue("Caption",
            "Oustanding Statement as on " + Format(MskDtt.Value, "dd-MM-yyyy"))
        ' Keeps rows with nonzero Amount. When ChkUnadj is unchecked, only positive amounts are
        ' kept, which mirrors the tc filter in Create_Ledger.
        Sfor = "{ACPAY.Amount}<>0"

        If ChkUnadj.Checked = False Then
            Sfor = Sfor + " AND {ACPAY.AMOUNT}>0"
        End If
        doc.RecordSelectionFormula = Sfor
        Vwr.CrptV.ReportSource = doc


        Vwr.Show()

    End Sub

    Private Sub LblAcnm_Click(sender As Object, e As EventArgs) Handles LblAcnm.Click

    End Sub

    Private Sub TxtRep_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRep.KeyDown

        If e.KeyCode = Keys.F3 Then
            Call m_srchRepMas(TxtRep)
        End If

    End Sub


    Private Sub TxtRep_TextChanged(sender As Object, e As EventArgs) Handles TxtRep.TextChanged

    End Sub

    ''' <summary>
    ''' An empty rep code is accepted; an unknown one keeps focus; a known one shows the rep's name.
    ''' </summary>
    Private Sub TxtRep_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRep.Validating
        If Len(Trim(TxtRep.Text)) = 0 Then

            Exit Sub
        End If
        RepdataFn.GetRepMas(Trim(TxtRep.Text), Repdata)
        If Repdata.CRM_EXIST = True Then
            LblRep.Text = Repdata.CRM_NM
        Else
            e.Cancel = True
        End If


    End Sub

    ''' <summary>
    ''' fvGetUNTYP lists the accounts to mail. For each one, MailOut writes a PDF and MailSend
    ''' attaches it. The PDF is overwritten on every call, so each mail must go out before the next
    ''' export. The final message appears even when some accounts were skipped.
    ''' </summary>
    Private Sub CmdSend_Click(sender As Object, e As EventArgs) Handles CmdSend.Click
        Dim dt As New DataTable
        Dim ds As New DataSet
        ds = DbService1.fvGetUNTYP(m_Constring, "SD", Trim(TxtCode.Text))
        dt = ds.Tables(0)

        For Each dataRow As DataRow In dt.Rows
            Call MailOut(Trim(RnullS(dataRow("AC_COD"))))
            Dim EmailId As String
            EmailId = Trim(RnullS(dataRow("AD_MAIL")))
            ' Accounts with no mail address, or whose export failed, are skipped.
            If Len(Trim(EmailId)) <> 0 AndAlso Not m_MailErr Then
                Dim AttachType As String = ""
                ' This attachment path differs from the export path only in letter case, which
                ' Windows file names ignore, so both name the same file.
                MailSend(m_sFirm, EmailId, "", "OUTSTANDING ", "Please find the attached Outstanding Bills", Application.StartupPath & "\MAIL\outstanding.pdf", "")
                CmdSend.Tag = ""
            End If
        Next
        MsgBox("Mail Sent")
    End Sub
    ''' <summary>
    ''' Fetches one account's rows and exports the MAILovdue layout to a fixed PDF path, using the
    ''' same selection formula as BtnPrint. m_MailErr is reset before each export, and the document
    ''' is closed whether or not the export succeeds.
    ''' </summary>
    Private Sub MailOut(ByVal Code As String)
        Dim ds As New DataTable
        Dim rds As New DataSet
        Dim dt As New DataTable
        Dim Vwr As Rpt_Viewer
        Dim Sfor As String
        Dim doc As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim PTdate As String

        doc = New CrystalDecisions.CrystalReports.Engine.ReportDocument

        PTDate = Format(MskDtt.Value, "yyyy-MM-dd").ToString
        m_Dt.Clear()
        rds = DbService1.GetOUT(m_Constring, PTDate, Trim(txtBc.Text), Code, IIf(OptBill.Checked, "O", "L"), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        m_Dt = rds.Tables(0)


        Vwr = New Rpt_Viewer

        doc.Load(Application.StartupPath & "\Reports\MAILovdue.rpt")

        doc.SetDataSource(m_Dt)
        doc.SetParameterValue("firmname", m_sFirm)
        doc.SetParameterValue("Firmadd1", m_sFirmAdd)
        doc.SetParameterValue("Caption", "Oustanding Statement as on " +
                              Format(MskDtt.Value, "dd-MM-yyyy"))
        Sfor = "{ACPAY.Amount}<>0"

        If ChkUnadj.Checked = False Then
            Sfor = Sfor + " AND {ACPAY.AMOUNT}>0"
        End If

        doc.RecordSelectionFormula = Sfor


        m_MailErr = False
        Try
            Dim destinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
            Dim exportOptions As CrystalDecisions.Shared.ExportOptions
            Dim wordFormatOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions()
            ' The same file name is used for every account, so each export replaces the previous
            ' one.
            destinationOptions.DiskFileName = Application.StartupPath & "\mail\OUTSTANDING.PDF"
            exportOptions = doc.ExportOptions

            With exportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .DestinationOptions = destinationOptions
                .FormatOptions = wordFormatOptions
            End With

            doc.Export()

        Catch ex As Exception
            m_MailErr = True
            MsgBox(Err.Description)
        Finally
            doc.Close()
        End Try

    End Sub

End Class
End Namespace
