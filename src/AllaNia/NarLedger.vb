' Builds a narration ledger: the user gives an account code, a narration, an optional branch and a
' date range, and Create_Ledger fetches matching entries from the web service through DbService1.
' Each row is split into a debit or credit column by its le_tc flag and the sign of le_amt, with
' running totals kept in Tpay and Trct. A total row flagged with "*" is appended, and DisplayOrder
' binds and styles the grid. Enter on a grid row opens the matching voucher form and stores the
' row in Zflg so that F5 can rebuild and return to it. The same ledger can be exported to Excel
' from the grid, or printed through a Crystal report that fetches the data again, and both read
' the date fields Dtf and Dtt set during the fetch.
Namespace allaNia
Public Class NarLedger
    ''' <summary>
    ''' Table bound to the grid. Create_Ledger replaces it with a new twelve-column table, and
    ''' BtnPrint_Click replaces it with the service's own table.
    ''' </summary>
    Private m_Dt As New DataTable
    Private ProdDt As New DataTable
    ''' <summary>
    ''' GetAcmas and GetBrmas fill these holders; the form reads them for the name labels and the
    ''' AcExists / BrExists checks.
    ''' </summary>
    Private Acdata As New ClassAcmas()
    Private AcdataFn As New ClassAcmasFn()
    Private Brdata As New ClassBrmas()
    Private BrdataFn As New ClassBrmasFn()


    Dim Dtf, Dtt As Date
    ''' <summary>
    ''' Tpay and Trct are running debit and credit totals for one ledger build, reset to zero before
    ''' each fetch; Pay and Rct hold only the current row's amount.
    ''' </summary>
    Dim Opb, Trct, Rct, Pay, Tpay As Double
    Dim Pdat As Date
    ''' <summary>
    ''' Zflg is a Double holding a grid row index; Load sets it to -1.
    ''' </summary>
    Dim Clb As Double, Zflg As Double

    Private m_Datatable As New DataTable
    Private m_ColSelected As Integer
    Dim rowToSelect As DataGridViewRow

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
        Get
            RtnControl = m_RtnControl
        End Get
        Set(ByVal Value As Object)
            m_RtnControl = Value
        End Set
    End Property
    Private Property RtnColumn() As Short
        Get
            RtnColumn = m_RtnCol
        End Get
        Set(ByVal Value As Short)
            m_RtnCol = Value
        End Set
    End Property
    ''' <summary>
    ''' Runs on every activation, so the form is maximised again each time it regains focus, for
    ''' example when a voucher form opened from the grid is closed.
    ''' </summary>
    Private Sub NarLedger_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Disabling auto-validation keeps the Validating handlers of TxtCode and txtBc, which can
    ''' cancel, from blocking the close when a code is invalid.
    ''' </summary>
    Private Sub SpRct_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Handles F5 (reload and return to a voucher row), Escape (clear or close) and Enter (move to
    ''' the next field).
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F5 Then
            ' Zflg holds the grid row of the voucher last opened, and minus one means there is nothing
            ' to return to. After the reload, the cursor goes back to that index on the VouNo
            ' cell, which assumes the service returns rows in the same order.
            If Zflg >= 0 Then
                Call CmdDown_Click(Me, e)
                RptView.CurrentCell = RptView.Rows.Item(CInt(Zflg)).Cells(1)
                Zflg = -1
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            If TxtCode.Text = "" Then
                Me.Close()
                Me.Dispose()
            Else
                ' Lets pending messages run before the grid is unbound, so a second account can be
                ' typed after the code box is emptied.
                Application.DoEvents()
                RptView.DataSource = Nothing
                RptView.Refresh()
                TxtCode.Text = ""
                TxtCode.Focus()
            End If
        Else
            Try
                ' Enter becomes Tab on ordinary fields; buttons and grids keep Enter so that
                ' RptView_KeyDown can open vouchers and buttons can be pressed.
                If e.KeyCode = Keys.Enter Then
                    If TypeOf (Me.ActiveControl) Is System.Windows.Forms.Button Or TypeOf (Me.ActiveControl) Is System.Windows.Forms.DataGridView Or TypeOf (Me.ActiveControl) Is System.Windows.Forms.DataGrid Then
                        Exit Sub
                    End If
                    SendKeys.Send("{tab}")
                End If
            Catch
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sums nothing: the total row is always added last, so this colours the first nine cells of
    ''' the last grid row, the display columns Date through Branch. It has to run after the table is
    ''' bound.
    ''' </summary>
    Private Sub Calc_Total()
        For i As Integer = 0 To 8
            RptView.Rows(RptView.Rows.Count - 1).Cells(i).Style.BackColor = Color.SteelBlue
            RptView.Rows(RptView.Rows.Count - 1).Cells(i).Style.ForeColor = Color.White
        Next
    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Replaces a typed semicolon at form level so that it is not entered into any field.
        If CStr(e.KeyChar) = ";" Then e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection with NonPublic and Instance flags is
    ''' used to set it on any control passed in.
    ''' </summary>
    Public Shared Sub SetDoubleBuffered(ByVal control As Control)
        GetType(Control).InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty, Nothing, control, New Object() {True})
    End Sub

    ''' <summary>
    ''' Sizes the form to the screen's working area and leaves 200 pixels above the grid for the
    ''' input fields.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        RptView.Height = Me.Height - 200
        RptView.Width = Me.Width - 15
        ' The service URL must be set before the branch lookup below and before any other
        ' DbService1 call.
        DbService1.Url = m_URL
        Zflg = -1
        ' Defaults are filled only when no account code is present, so values already placed in
        ' the fields before loading are kept.
        If Len(Trim(TxtCode.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtf.Text = m_Sysc.AcStartDate
            MskDtt.Text = Date.Today
        End If
        ' With branch accounting, a fixed m_BranchCode locks the branch box to that code, and a
        ' user branch disables the box entirely.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        End If
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    ''' <summary>
    ''' Binds m_Dt to the grid and sets widths. Names such as "date" and "Date" refer to the same
    ''' column because the grid looks up column names without regard to case.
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

            .Item("Particulars").Width = 200
            .Item("narration").Width = 400
            .Item("Remark").Width = 200

            .Item("debit").Width = 130
            .Item("Credit").Width = 130

            ' The hidden columns still hold the raw voucher type and number used by
            ' RptView_KeyDown, and the "*" flag used by the Excel export.
            .Item("S_flg").Visible = False
            .Item("s_vtyp").DisplayIndex = 8
            .Item("S_vtyp").Visible = False
            .Item("s_vou").DisplayIndex = 9
            .Item("s_vou").Visible = False

            .Item("Branch").Visible = True
            ' The branch column shows only when branch accounting is on and the branch box is
            ' empty, that is, when the ledger can span branches.
            If Len(Trim(txtBc.Text)) <> 0 Or m_Sysc.BranchAccounting = False Then .Item("Branch").Visible = False

        End With
        Call Calc_Total()
    End Sub

    ''' <summary>
    ''' Fetches and rebuilds the whole ledger; CmdDown_Click and the F5 handler both reach it.
    ''' </summary>
    Public Sub Create_Ledger()
        Dim acme As String
        Dim ssdt As String
        Dim ssty1, ssty2, ssvno As String
        Dim Tot As Double
        Dim Dt1 As New DataTable
        Dim DS1 As New DataSet
        Dim DS2 As New DataSet
        Dim Dt2 As New DataTable
        Dim SeqNo As Int64

        Call AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
        LblAcnm.Text = Acdata.Acnm + " " + Acdata.Acpl
        acme = ""
        ssty1 = "" : ssty2 = "" : ssvno = ""
        DbService1.Url = m_URL
        Dtf = MskDtf.Value
        ' The service receives both dates as yyyy-MM-dd strings.
        ssdt = Format(Dtf, "yyyy-MM-dd").ToString
        Dtt = MskDtt.Value
        Dim sdt1 = Format(Dtt, "yyyy-MM-dd").ToString
        Pdat = Dtf
        Tpay = 0 : Trct = 0
        m_Dt.Clear()
        Try
            ' A fresh table is built on each run, so the column order below is the cell index
            ' order that Calc_Total and Search rely on.
            m_Dt = New DataTable
            m_Dt.Columns.Add(New DataColumn("Date", GetType(String)))             ' 0
            m_Dt.Columns.Add(New DataColumn("VouNo", GetType(String)))            ' 1
            m_Dt.Columns.Add(New DataColumn("RefNo", GetType(String)))            ' 2
            m_Dt.Columns.Add(New DataColumn("Particulars", GetType(String)))      ' 3
            m_Dt.Columns.Add(New DataColumn("Debit", GetType(String)))            ' 4
            m_Dt.Columns.Add(New DataColumn("Credit", GetType(String)))           ' 5
            m_Dt.Columns.Add(New DataColumn("Remark", GetType(String)))           ' 6
            m_Dt.Columns.Add(New DataColumn("Narration", GetType(String)))        '  7
            m_Dt.Columns.Add(New DataColumn("Branch", GetType(String)))           '8
            m_Dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))           ' 9
            m_Dt.Columns.Add(New DataColumn("s_vou", GetType(String)))            ' 10
            m_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))

            ' Arguments in order: connection string, narration, from-date, to-date, account code
            ' and branch code, each trimmed.
            DS1 = DbService1.fvGetNARLEDGER(m_Constring, Trim(TxtNar.Text), ssdt, sdt1, Trim(TxtCode.Text), Trim(txtBc.Text), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
            Dt1 = DS1.Tables(0)

            ' Sign rule: when le_tc is "1", a negative amount is a credit and a positive one a
            ' debit; any other le_tc reverses this. Example: le_tc "1" with le_amt -500 gives Rct
            ' 500, Pay 0 and adds 500 to Trct; le_tc "2" with le_amt -500 gives Pay 500 and adds
            ' 500 to Tpay.
            For Each myrow As DataRow In Dt1.Rows
                If RnullS(myrow("le_tc")) = "1" Then
                    If rnull(myrow("LE_AMT")) < 0 Then
                        Trct = Trct + Math.Abs(rnull(myrow("le_amt")))
                        Rct = Math.Abs(rnull(myrow("le_amt")))
                        Pay = 0
                        ssty2 = "By "
                    Else
                        Tpay = Tpay + rnull(myrow("le_amt"))
                        Pay = rnull(myrow("le_amt"))
                        ssty2 = "To "
                        Rct = 0
                    End If
                Else
                    If rnull(myrow("LE_AMT")) < 0 Then
                        Tpay = Tpay + Math.Abs(rnull(myrow("le_amt")))
                        Pay = Math.Abs(rnull(myrow("le_amt")))
                        ssty2 = "To "
                        Rct = 0
                    Else
                        Trct = Trct + rnull(myrow("le_amt"))
                        Rct = rnull(myrow("le_amt"))
                        Pay = 0
                        ssty2 = "By "
                    End If
                End If
                ' Known type codes become short labels, so type "01" with le_vn 45 shows as "Rv
                ' 45"; unlisted codes such as "M1" are shown as they come, and the raw code is
                ' kept in s_vtyp.
                ssty1 = RnullS(myrow("le_vtyp"))
                Select Case RnullS(myrow("le_vtyp"))
                    Case "01", "50" : ssty1 = "Rv"
                    Case "02" : ssty1 = "Sv"
                    Case "03", "55" : ssty1 = "Pv"
                    Case "04" : ssty1 = "Pu"
                    Case "05" : ssty1 = "Jv"
                    Case "06" : ssty1 = "Pr"
                    Case "07" : ssty1 = "Sr"
                End Select
                acme = Trim(RnullS(myrow("ac_nm")))
                ' Eleven values fill columns Date through s_vou, with amounts passed through
                ' TransformN at width 13 and m_IDecpos decimals.
                m_Dt.Rows.Add(Format(myrow("le_dt"), "dd/MM/yyyy"), ssty1 + " " + RnullS(myrow("le_vn")), _
                RnullS(myrow("le_rn")), Proper(acme), TransformN(Pay, 13, m_IDecpos, True), TransformN(Rct, 13, m_IDecpos, True), _
                RnullS(myrow("le_rem")), RnullS(myrow("na_nar")), RnullS(myrow("br_nm")), RnullS(myrow("le_vtyp")), RnullS(myrow("le_vn")))
            Next myrow
            ' The total row passes twelve values, so s_flg holds "*" for it; the data rows pass
            ' eleven, so s_flg is left empty for them.
            m_Dt.Rows.Add("Total", "", "", "", TransformN(Tpay, 13, m_IDecpos, True), _
            TransformN(Trct, 13, m_IDecpos, True), "", "", "", "", "", "*")
            ' DisplayOrder is called after the total row is added so that Calc_Total colours that
            ' row.
            Call DisplayOrder()
            RptView.Focus()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Public so that the F5 handler can call it directly to rebuild the ledger.
    ''' </summary>
    Public Sub CmdDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdDown.Click
        Call Create_Ledger()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub CmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExcel.Click
        Dim MaxR As Short
        Dim MaxC As Short
        Dim I As Integer
        Dim J As Short
        Dim ColArr As Array

        Dim xlApp As New Microsoft.Office.Interop.Excel.Application
        Try
            Dim books As Microsoft.Office.Interop.Excel.Workbook = xlApp.Workbooks.Add()
            Dim sheet As Microsoft.Office.Interop.Excel.Worksheet = books.Worksheets(1)
            ' Excel is made visible at once, and the Finally block only drops the reference, so
            ' the workbook stays open for the user.
            xlApp.Visible = True
            MaxR = RptView.RowCount - 1
            MaxC = 10
            With sheet
                .Cells.Select()
                .Cells.Delete()
                .Cells(1, 4).value = m_sFirm
                .Cells(2, 4).value = m_sFirmAdd
                ' The title uses Dtf and Dtt as last set by Create_Ledger or BtnPrint_Click, not
                ' the values now in the date boxes.
                .Cells(3, 4).value = "Narration Ledger of " & Trim(TxtNar.Text) & " From " & Format(Dtf, "dd-MM-yyyy") & " To " & Format(Dtt, "dd-MM-yyyy")
                .Cells(4, 1).Value = "Date"
                .Cells(4, 2).Value = "Vou.No."
                .Cells(4, 3).Value = "Ref.No"
                .Cells(4, 4).Value = "Particulars"
                .Cells(4, 5).Value = "Debit"
                .Cells(4, 6).Value = "Credit"
                .Cells(4, 7).Value = "Remark"
                .Cells(4, 8).Value = "Narration"
                .Cells(4, 9).Value = "Branch"

                For I = 0 To MaxR
                    .Cells(I + 5, 1).value = RnullS(RptView.Rows(I).Cells("date").Value)
                    .Cells(I + 5, 2).value = RnullS(RptView.Rows(I).Cells("vouno").Value)
                    .Cells(I + 5, 3).value = RnullS(RptView.Rows(I).Cells("refno").Value)
                    .Cells(I + 5, 4).value = RnullS(RptView.Rows(I).Cells("Particulars").Value)
                    .Cells(I + 5, 5).value = Trim(RnullS(RptView.Rows(I).Cells("debit").Value))
                    .Cells(I + 5, 6).value = Trim(RnullS(RptView.Rows(I).Cells("credit").Value))
                    .Cells(I + 5, 7).value = RnullS(RptView.Rows(I).Cells("remark").Value)
                    .Cells(I + 5, 8).value = RnullS(RptView.Rows(I).Cells("narration").Value)
                    .Cells(I + 5, 9).value = RnullS(RptView.Rows(I).Cells("Branch").Value)
                    ' Only the total row carries "*" in s_flg, so only that sheet row is made
                    ' bold.
                    If RnullS(RptView.Rows(I).Cells("s_flg").Value) = "*" Then .Rows(I + 5).Font.FontStyle = "Bold"
                Next


                ' Excel reads "2:1" as rows 1 to 2, so these four pairs together bold rows 1-4 at
                ' size 10.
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
            xlApp = Nothing
        End Try

    End Sub

    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
    End Sub
    Private Sub TxtCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCode.KeyPress
    End Sub
    ''' <summary>
    ''' Blank codes pass. The check is skipped when focus is moving to a date or branch box. An
    ''' unknown account cancels validation so focus stays in the box, and any exception is ignored.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If Len(Trim(TxtCode.Text)) = 0 Then
                Exit Sub
            End If
            If ActiveControl Is MskDtf Or ActiveControl Is MskDtt Or ActiveControl Is txtBc Then
                Exit Sub
            End If
            AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblAcnm.Text = Acdata.Acnm + " " + Acdata.Acpl
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtCode_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged
    End Sub
    ''' <summary>
    ''' Enter on a row whose s_vou reads as nonzero puts that number in m_Gvouno and shows the
    ''' voucher form chosen by the raw s_vtyp code. Most branches also store the row in Zflg for F5,
    ''' but "MJ", "50" and "55" do not.
    ''' </summary>
    Private Sub RptView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RptView.KeyDown
        Dim Ty As String
        Try
            If e.KeyCode = Keys.Enter Then
                If rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value) <> 0 Then
                    Ty = RnullS(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vtyp").Value)
                    If Ty = "01" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        ReceiptVoucher.Show()
                    ElseIf Ty = "M1" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        BRRctvouXgrid.Show()
                    ElseIf Ty = "RD" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        ReceiptVoucher.Show()
                    ElseIf Ty = "02" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Salesvoucher.Show()
                    ElseIf Ty = "M3" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        BRPayvouXgrid.Show()
                    ElseIf Ty = "03" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Paymentvoucher.Show()
                    ElseIf Ty = "PD" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Paymentvoucher.Show()
                    ElseIf Ty = "04" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Purchasevoucher.Show()
                    ElseIf Ty = "05" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Journalvoucher.Show()
                    ElseIf Ty = "JD" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        Journalvoucher.Show()
                    ElseIf Ty = "06" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        PurchaseReturnvoucher.Show()
                    ElseIf Ty = "07" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        SalesReturnvoucher.Show()
                    ElseIf Ty = "SD" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        Zflg = RptView.CurrentRow.Index
                        SalesReturnvoucher.Show()
                    ElseIf Ty = "MJ" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        BrJVXgrid.Show()
                    ElseIf Ty = "50" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        BRRctvouAdvXgrid.Show()
                    ElseIf Ty = "55" Then
                        m_Gvouno = rnull(RptView.Rows(RptView.CurrentRow.Index).Cells("s_vou").Value)
                        BRPayvouAdvXgrid.Show()
                    End If
                End If
            Else
                ' F3 asks for a search string and searches from the first row. Txtsrch keeps that
                ' string, so F4 continues from the row after the current one.
                If e.KeyCode = Keys.F3 Then
                    Txtsrch.Text = ""
                    Txtsrch.Text = InputBox("Enter string", "", "")
                    If Len(Trim(Txtsrch.Text)) <> 0 Then
                        Call StringSearch(RptView, 0, Txtsrch)
                    End If
                ElseIf e.KeyCode = Keys.F4 Then
                    If Len(Trim(Txtsrch.Text)) <> 0 Then
                        Call StringSearch(RptView, RptView.CurrentRow.Index + 1, Txtsrch)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub RptView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RptView.CellContentClick

    End Sub

    ''' <summary>
    ''' F3 in the branch box opens the branch lookup for txtBc.
    ''' </summary>
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(txtBc, "")
        End If
    End Sub
    ''' <summary>
    ''' A blank branch passes; an unknown branch cancels validation, and a known one refreshes the
    ''' branch name label.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        If Brdata.BrExists = False Then
            e.Cancel = True
        Else
            LblBc.Text = Brdata.Brnm
        End If

    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Search(0)
    End Sub

    ''' <summary>
    ''' Scans rows from R onward and, within each row, cell indexes 0-6 (Date through Remark),
    ''' comparing without regard to case. The first visible match is selected and made current, and
    ''' the scan stops there. An empty search string matches the first visible cell.
    ''' </summary>
    Private Sub Search(ByVal R As Integer)
        '
        ' Search function is used to highlight the searched item in the datagrid
        '
        Dim N As Integer, M As Integer, FindFlg As Integer
        Try
            FindFlg = 0
            For M = R To RptView.Rows.Count - 1
                For N = 0 To 6
                    If RnullS(RptView.Item(N, M).Value).ToString.ToUpper.Contains(Txtsrch.Text.ToUpper) And RptView.Item(N, M).Visible = True Then
                        RptView.Rows.Item(M).Cells(N).Selected = True
                        Application.DoEvents()
                        RptView.CurrentCell = RptView.Rows.Item(M).Cells(N)
                        FindFlg = 1
                        Exit For
                    End If
                Next
                If FindFlg = 1 Then
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Continues the search from the row after the current one; it has no Handles clause, so it
    ''' runs only if wired up elsewhere.
    ''' </summary>
    Private Sub BtnNextSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Search(RptView.CurrentRow.Index + 1)
    End Sub

    ''' <summary>
    ''' Fetches the ledger again with the same arguments as Create_Ledger and hands the service's
    ''' raw table to narledger.rpt under the Reports folder beside the executable. The debit/credit
    ''' split and totals done for the grid are not applied here.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim Dt1 As New DataTable
        Dim ReportDisp As Rpt_Viewer
        Dim Rptdoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim DS1 As New DataSet
        Dim Dt2 As New DataTable
        LblAcnm.Text = Acdata.Acnm + " " + Acdata.Acpl
        DbService1.Url = m_URL
        Dtf = MskDtf.Value
        Dim sdt = Format(Dtf, "yyyy-MM-dd").ToString
        Dtt = MskDtt.Value
        Dim sdt1 = Format(Dtt, "yyyy-MM-dd").ToString
        Pdat = Dtf
        Tpay = 0 : Trct = 0
        m_Dt.Clear()
        DS1 = DbService1.fvGetNARLEDGER(m_Constring, Trim(TxtNar.Text), sdt, sdt1, Trim(TxtCode.Text), Trim(txtBc.Text), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        m_Dt = DS1.Tables(0)
        ReportDisp = New Rpt_Viewer
        Rptdoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Rptdoc.Load(Application.StartupPath & "\Reports\narledger.rpt")
        Rptdoc.SetDataSource(m_Dt)
        Rptdoc.SetParameterValue("firmname", m_sFirm)
        Rptdoc.SetParameterValue("Firmadd1", m_sFirmAdd)
        Rptdoc.SetParameterValue("Caption", "Narration Ledger of " & TxtNar.Text & " from " & Format(Dtf, "dd-MM-yyyy") & " to " & Format(Dtt, "dd-MM-yyy"))
        ReportDisp.CrptV.ReportSource = Rptdoc
        ReportDisp.Show()
    End Sub

    ''' <summary>
    ''' Len is used as a truth value, so the account lookup opens only when the code box has
    ''' non-blank text.
    ''' </summary>
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            If Len(Trim(TxtCode.Text)) Then
                m_SrchAcmas(TxtCode, "")
            End If
        Else
        End If

    End Sub

    ''' <summary>
    ''' F3 in the narration box opens the narration lookup for TxtNar.
    ''' </summary>
    Private Sub TxtNar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNar.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchNARMdes(TxtNar)
        End If

    End Sub
End Class
End Namespace
