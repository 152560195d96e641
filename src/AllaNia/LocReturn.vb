' Windows form for a location return, which the print heading calls "Van Return". The user picks a
' branch, a salesman and a location. When the location passes validation, Getlocreturn fills Dt,
' and Scatter totals those rows per product into M_Dt, which is shown in DgvRpt. The update button
' copies the form into LocissData through Setdata and sends it to Updatevanbillall. Print reloads
' the rows into a Crystal report. TxtCrCode.Tag carries the accepted location id to Setdata and to
' printing, so the location must validate before either can use the right id.
Imports System
Namespace allaNia
Public Class LocReturn
    Dim AddLessDt As New DataTable
    ''' <summary>
    ''' drag, mousex and mousey hold the header-drag state: whether the mouse is down, and the
    ''' cursor's offset from the form's top-left corner when the drag began.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim Tstock As Double
    Dim TUstock As Double
    Dim Cunm As String
    Dim BRdata As New ClassBrmas
    Dim BRdataFn As New ClassBrmasFn
    Dim RepData As New ClassSalesMan
    Dim M_SpRDt As New DataTable
    Dim M_SpRAcpostDt As New DataTable
    Dim SpDt As New DataTable
    Dim AcDt As New DataTable
    ''' <summary>
    ''' Table bound to DgvRpt. Scatter rebuilds it with one text row per product.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim ProData As New ClassProduct
    Dim ProDataFn As New ClassProductFn
    Dim StockData As New ClassStock
    Dim StockDataFn As New ClassStockFn

    ''' <summary>
    ''' Shared record. Getlocreturn fills it, Setdata overwrites its header fields, and
    ''' Updatevanbillall sends it.
    ''' </summary>
    Dim LocissData As New ClassLocIssue
    Dim LocissDataFn As New ClassLocissueFn
    Dim Cusdata As New ClassLocation
    Dim CusdataFn As New ClassLocationFn
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn
    Dim Repdatafn As New ClassSalesManFn
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn
    ''' <summary>
    ''' Raw return rows from Getlocreturn. Scatter reads them and expects each product's rows to be
    ''' next to each other.
    ''' </summary>
    Dim Dt As New DataTable

    ''' <summary>
    ''' Empties the rows of the table currently bound to the grid and leaves its columns in place,
    ''' so the grid shows no data until Scatter runs again.
    ''' </summary>
    Private Sub ClearFlex()
        M_Dt.Clear()
        DgvRpt.Refresh()
    End Sub

    Private Sub ClearItems()
        TxtPc.Text = ""
    End Sub
    ''' <summary>
    ''' Copies date, salesman, location code, branch and location id into LocissData. It returns
    ''' True on every path, so the caller's check never stops the update.
    ''' </summary>
    Private Function Setdata() As Boolean
        LocissData.Bdt = DtpOrdt.Value
        LocissData.Rc = Trim(TxtRc.Text)
        LocissData.Locno = Trim(TxtCrCode.Text)
        LocissData.Brcod = Trim(txtBranch.Text)
        ' Tag is filled only by a successful TxtCrCode validation and emptied by ClearAll, so
        ' Locid reflects the last location accepted since the form was cleared.
        LocissData.Locid = Val(TxtCrCode.Tag)
        Return True
    End Function
    ''' <summary>
    ''' Resets the header fields. Clearing TxtCrCode.Tag keeps a previous location id from reaching
    ''' the next Setdata or print.
    ''' </summary>
    Private Sub ClearAll()
        BtnUpdate.Enabled = True
        DtpOrdt.Value = Date.Today()
        LblNet.Text = ""
        TxtCrCode.Text = ""
        TxtCrCode.Tag = ""
        LblCrcode.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        LblNet.Text = ""
        DbService1.Url = m_URL
    End Sub
    Private Sub Billing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' AutoValidate is turned off before closing so a Validating handler that cancels cannot
        ' keep the form open once the user has confirmed.
        If MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = MsgBoxResult.Yes Then
            AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
            Mainform.ToolStripStatusLabel1.Text = ""
        Else e.Cancel = True
        End If
    End Sub

    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab in input fields but keeps its normal job on buttons and in the
            ' grid.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Semicolon keystrokes are rewritten at form level so that character does not reach the
        ' inputs. Every other key passes through unchanged.
        If e.KeyChar = ";" Then
            e.KeyChar = ""
        Else
        End If
    End Sub
    ''' <summary>
    ''' Loads settings, resets the form and sets the branch. With branch accounting on, a fixed
    ''' m_BranchCode locks txtBranch and loads its name and stock-check flag. Otherwise the default
    ''' branch is loaded and the branch controls stay as the designer left them.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DbService1.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, DbService1)
        Mainform.ToolStripStatusLabel1.Text = ""
        ClearAll()
        ClearFlex()
        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        LblBranch.Visible = False
        If m_Sysc.BranchAccounting = True Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
            End If
        Else
            txtBranch.Text = m_DefaultBranch
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        End If

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        ' Each runtime error moves on to the next statement. If the service call throws, Res stays
        ' unset, is not "OK", and the form is left unchanged.
        On Error Resume Next
        Dim Dst As New DataTable

        ' Confirmation comes before the field checks, so answering No skips the empty-field
        ' messages.
        If MsgBox("Confirm Y/N", vbQuestion + vbYesNo + vbDefaultButton2) = MsgBoxResult.No Then Exit Sub
        If Len(Trim(TxtRc.Text)) = 0 Then MessageBox.Show("Salesman not entered") : TxtRc.Focus() : Exit Sub
        If Len(Trim(TxtCrCode.Text)) = 0 Then MessageBox.Show("Location not entered") : TxtCrCode.Focus() : Exit Sub
        If Not Setdata() Then Exit Sub
        Dim Res As String = LocissDataFn.Updatevanbillall(LocissData)
        ' Only the literal "OK" clears the form. Any other result keeps the entries so the user
        ' can try again.
        If Res = "OK" Then
            MsgBox("over")
            ClearAll() : ClearFlex() : TxtCrCode.Focus()
        Else
        End If
    End Sub
 
    Private Sub TxtCrCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCrCode.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchLocation(TxtCrCode)
    End Sub

    Private Sub TxtCrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrCode.Validating
        ' Skipped when focus is on the exit button so the user can leave a bad entry. An empty
        ' code passes here and is rejected later by the update button.
        If ActiveControl Is btnexit Then Exit Sub
        If Len(Trim(TxtCrCode.Text)) = 0 Then Exit Sub
        CusdataFn.GetLOCATION(TxtCrCode.Text, Cusdata)
        If Cusdata.Locexist = True Then
            LblCrcode.Text = Cusdata.Locnm
            TxtCrCode.Tag = Cusdata.LocId
        Else
            ' An unknown location cancels validation, so focus stays in the box and Tag keeps its
            ' previous value.
            e.Cancel = True
            Exit Sub
        End If
        Try
            ' Fills both LocissData and Dt for this location and branch. Scatter then rebuilds the
            ' grid from Dt.
            LocissDataFn.Getlocreturn(Val(TxtCrCode.Tag), Trim(txtBranch.Text), LocissData, Dt)
            Scatter()
            DgvRpt.Focus()
        Catch exp As Exception
            MsgBox("btnsave " & Err.Description)
        End Try
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Builds a product lookup and passes the SQL, the pipe-separated fixed-width headings and the
    ''' six field names in A to Search_FrmNew. That form returns the choice to Pctrl and is shown
    ''' modally.
    ''' </summary>
    Public Sub m_srchpromasBILL(ByVal Pctrl As Control)
        Dim A(6) As String
        Dim sql, colhead As String
        sql = "SELECT max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) "
        colhead = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "
        A(0) = "pm_nm"
        A(1) = "cm_nm"
        A(2) = "pm_srt"
        A(3) = "pm_mrp"
        A(4) = "pm_mbcod"
        A(5) = "pm_cod"
        Dim SF As New Search_FrmNew
        SF.RtnControl = Pctrl
        SF.SearchData(sql, "pm_nm", "pm_nm", Pctrl.Text, 5, colhead, A, "D", "pm_cod", 0)
        SF.ShowDialog()
    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)
    End Sub

    ''' <summary>
    ''' An unknown salesman cancels validation. When text was typed, the search opens and a Tab is
    ''' queued so validation runs again on the picked code. An empty entry stays cancelled, holding
    ''' focus until the exit button is used.
    ''' </summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If ActiveControl Is btnexit Then Exit Sub
        Repdatafn.GetRepMas(Me.TxtRc.Text, RepData)
        If Not RepData.CRM_EXIST Then
            e.Cancel = True
            If Len(Trim(TxtRc.Text)) <> 0 Then
                m_srchRepMas(TxtRc)
                SendKeys.Send("{tab}")
            Else
            End If
        Else
            LblRc.Text = RepData.CRM_NM
        End If
    End Sub

    Private Sub txtBranch_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback

    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBranch, "")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' An empty or unknown branch holds focus. A valid branch updates its label and the shared
    ''' m_Stockcheck. Exceptions are caught, so focus is released without any change.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try
            If Len(Trim(txtBranch.Text)) = 0 Then e.Cancel = True : Exit Sub
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then e.Cancel = True : Exit Sub
            LblBranch.Text = BRdata.Brnm
            m_Stockcheck = BRdata.StockCheck
        Catch ex As Exception
        End Try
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
    ''' Stores the cursor's offset from the form corner. For example, with the cursor at X 500 and
    ''' Left 300, mousex is 200, and moving the cursor to 520 sets Left to 320.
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

    ''' <summary>
    ''' Control-break grouping over Dt by pm_cod. Quantities build up while the code stays the same
    ''' and are written when it changes. For rows A 2, A 3, B 1, the result is A 5 then B 1. If the
    ''' rows are not ordered by code, a product appears more than once.
    ''' </summary>
    Private Sub Scatter()
        Dim PCode As String = ""
        Dim Pname As String = ""
        Dim sn As Integer
        Dim rctqty, saleqty, stkqty As Double
        sn = 0
        M_Dt.Clear()
        ' A new table is created on each call, so the columns are defined again rather than added
        ' twice to the old table.
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Sn", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Product", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Rct_Qty", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Sale_Qty", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Stock_Qty", GetType(String)))
        Try
            For Each dtrw As DataRow In Dt.Rows
                If Len(Trim(RnullS(dtrw!RM_COD))) <> 0 Then
                    ' The salesman comes from any row with RM_COD, and the last non-empty one
                    ' wins. DtpOrdt likewise ends at the last row's DT.
                    TxtRc.Text = RnullS(dtrw!RM_COD)
                    LblRc.Text = RnullS(dtrw!RM_NM)
                End If
                DtpOrdt.Value = dtrw!DT
                ' The PCode <> "" test keeps the first row from writing an empty group before
                ' anything has been added up.
                If PCode <> Trim(RnullS(dtrw!pm_cod)) And PCode <> "" Then
                    sn = sn + 1
                    ' Totals are formatted to text by TransformN with m_Iqtypos decimals, so the
                    ' grid columns hold strings, not numbers.
                    M_Dt.Rows.Add(sn, PCode, Pname, TransformN(rctqty, 12, m_Iqtypos, True, ""), TransformN(saleqty, 12, m_Iqtypos, True, ""), TransformN(stkqty, 12, m_Iqtypos, True, ""))
                    rctqty = 0
                    saleqty = 0
                    stkqty = 0
                End If
                rctqty = rctqty + rnull(dtrw!rctqty)
                saleqty = saleqty + rnull(dtrw!saleqty)
                stkqty = stkqty + rnull(dtrw!stkqty)
                PCode = Trim(RnullS(dtrw!pm_cod))
                Pname = Trim(RnullS(dtrw!pm_nm))
            Next
            ' The last product is never followed by a code change, so it is written here when
            ' Dt has rows.
            If Dt.Rows.Count > 0 Then
                sn = sn + 1
                M_Dt.Rows.Add(sn, PCode, Pname, TransformN(rctqty, 12, m_Iqtypos, True, ""), TransformN(saleqty, 12, m_Iqtypos, True, ""), TransformN(stkqty, 12, m_Iqtypos, True, ""))
            End If
            ' The grid is bound only after the table is filled. Widths and alignments are then set
            ' by column name, which needs the bound columns to exist.
            DgvRpt.DataSource = M_Dt
            DgvRpt.EnableHeadersVisualStyles = False
            DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            DgvRpt.ColumnHeadersDefaultCellStyle.Font = New Font(DgvRpt.Font, FontStyle.Bold)
            DgvRpt.ReadOnly = True
            DgvRpt.Columns("Product").Width = 250
            DgvRpt.Columns("Rct_Qty").Width = 100
            DgvRpt.Columns("Sale_Qty").Width = 100
            DgvRpt.Columns("Stock_Qty").Width = 100

            DgvRpt.Columns("Rct_Qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DgvRpt.Columns("Rct_Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DgvRpt.Columns("Rct_Qty").HeaderText = "Rct.Qty"
            DgvRpt.Columns("Sale_Qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DgvRpt.Columns("Sale_Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DgvRpt.Columns("Sale_Qty").HeaderText = "Sale Qty"
            DgvRpt.Columns("Stock_Qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DgvRpt.Columns("Stock_Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DgvRpt.Columns("Stock_Qty").HeaderText = "Stock Qty"
            DgvRpt.Focus()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the return rows again into a separate table instead of reusing Dt, so the report
    ''' shows what the service returns now. The location id comes from TxtCrCode.Tag, so it needs a
    ''' validated location.
    ''' </summary>
    Private Sub BtnPrint_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim AOF_FORM As New Rpt_Viewer
        Dim acrpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dtTrans As New DataTable
        Dim DtRc As New DataTable
        LocissDataFn.Getlocreturn(Val(TxtCrCode.Tag), Trim(txtBranch.Text), LocissData, DtRc)
        Dim result As String
        result = Application.StartupPath
        ' The report file is read from the Reports folder under the application's startup path.
        acrpt.Load(Application.StartupPath & "\Reports\locreturn.rpt")
        acrpt.SetDataSource(DtRc)
        acrpt.SetParameterValue("Firmnm", Trim(m_sFirm))
        acrpt.SetParameterValue("Firmadd", Trim(m_sFirmAdd))
        ' The heading is built from the location and salesman labels and the date in dd/MM/yyyy
        ' form, so it shows whatever those controls hold when Print is clicked.
        acrpt.SetParameterValue("Hdg", "Van Return: " & LblCrcode.Text & "   Sales Man: " & LblRc.Text & "  Date: " & Format(DtpOrdt.Value, "dd/MM/yyyy"))
        AOF_FORM.CrptV.ReportSource = acrpt
        AOF_FORM.Show()

    End Sub

End Class
End Namespace
