' Lists the pending branch orders for the current branch, lets the user open one, shows its lines
' with stock converted to packs, and approves it through RctdataFn.aPPROVEORDER. Load sizes the
' form, fixes the branch, fills the report list and calls Get_Pending. Double-clicking a pending
' row loads the header into RctData and the lines into the shared Dt; Scatter then rebuilds SpDt
' from Dt and ClearFlex binds it to DgvItem. Saving serializes the item grid to XML in Setdata. Dt
' is reused: Get_Pending fills it with headers, so Scatter must run only after a line load has
' refilled it.
Imports Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Xml
Imports System.IO
Namespace allaNia
Public Class DownloadOrder
    Dim Stodata As New ClassStock
    Dim StodataFn As New ClassStockFn
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn
    ''' <summary>
    ''' Holds the XML of the whole pending grid, set in BtnOk_Click and later passed to
    ''' CreateOrderfrombranch; until BtnOk_Click runs it stays Nothing.
    ''' </summary>
    Dim ListString As String
    Dim Loose As Boolean
    Dim Lpdt As New DataTable
    Dim Lpdt2 As New DataTable
    Dim Stid As Double
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim RctData As New ClassReord
    Dim Supdata As New ClassAcmas
    Dim SupdataFn As New ClassAcmasFn
    Dim M_SpRDt As New DataTable
    Dim M_SpRAcpostDt As New DataTable
    Dim RctdataFn As New ClassReordFn
    ''' <summary>
    ''' Item table bound to DgvItem; Scatter builds a new one each time, and BtnConvert_Click and
    ''' Button1_Click reuse whatever table is bound.
    ''' </summary>
    Dim SpDt As New DataTable
    Dim AcDt As New DataTable
    Dim Brdata As New ClassBrmas
    Dim Proediting As Boolean
    Dim BrdataFn As New ClassBrmasFn
    Dim ProData As New ClassProduct
    Dim ProDataFn As New ClassProductFn
    Dim StockData As New ClassStock
    Dim StockDataFn As New ClassStockFn
    Dim Barcodedata As New ClassBarcode
    Dim BarcodedataFn As New ClassBarcodeFn
    Dim Lastcol As Integer
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn
    ''' <summary>
    ''' Shared result table: pending headers after Get_Pending, order lines after Getreord or
    ''' GetBrCusOrderDetSelected.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean

    ''' <summary>
    ''' Disables the header and item panels while the pending list is shown; DgvPend_CellDoubleClick
    ''' re-enables Panelmain once a row is chosen.
    ''' </summary>
    Private Sub Get_Pending()

        FraTop.Enabled = False
        Panelmain.Enabled = False
        FraPending.Visible = True
        Dim PendDt As New DataTable
        Dim Dr As DataRow
        PendDt = New DataTable
        PendDt.Clear()
        ' Every column is String, so dates and ids are stored as text; the date is preformatted as
        ' dd/MM/yyyy below.
        PendDt.Columns.Add(New DataColumn("Code", GetType(String)))
        PendDt.Columns.Add(New DataColumn("Branch", GetType(String)))
        PendDt.Columns.Add(New DataColumn("OrderNo", GetType(String)))
        PendDt.Columns.Add(New DataColumn("Date", GetType(String)))
        PendDt.Columns.Add(New DataColumn("Supplier", GetType(String)))
        PendDt.Columns.Add(New DataColumn("Id", GetType(String)))
        PendDt.Columns.Add(New DataColumn("vouno", GetType(String)))

        ' Overwrites Dt with the pending headers for m_BranchCode, discarding any order lines it
        ' held.
        RctdataFn.GetBrOrderPending(Me.Dt, m_BranchCode)

        For Each Dr In Dt.Rows

            ' Values go in column order: OH_BRCOD becomes Code, FROMBRANCH becomes Branch and
            ' TOBRANCH becomes Supplier. The numeric ids are converted to text by the String
            ' column type.
            PendDt.Rows.Add(RnullS(Dr.Item("OH_BRCOD")), RnullS(Dr.Item("FROMBRANCH")),
                        RnullS(Dr.Item("OH_ORDERNO")),
                         Format(Rnulld(Dr.Item("OH_ORDT")), "dd/MM/yyyy"), _
                       RnullS(Dr.Item("TOBRANCH")), rnull(Dr.Item("OH_ID")), rnull(Dr.Item("OH_ORNO")))

        Next
        Me.DgvPend.DataSource = PendDt
        DgvPend.EnableHeadersVisualStyles = False
        DgvPend.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPend.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With Me.DgvPend.Columns
            .Item("Branch").Width = 200
            .Item("Supplier").Width = 200
            ' The lookups name the columns as PendDt makes them (Mono's lookup is case-sensitive).
            .Item("Id").Visible = False
            ' The hidden vouno column is still read by DgvPend_CellDoubleClick to fetch the chosen
            ' order.
            .Item("vouno").Visible = False
        End With
        DgvPend.Focus()
    End Sub

    ''' <summary>
    ''' Expects RctData and Dt to be loaded already, and reads the Code column from DgvPend's
    ''' current row, so that row must still be the chosen order.
    ''' </summary>
    Private Sub Scatter()

        Dim Ds As New DataSet
        Dim Qty As Double
        Dim Stk As Double
        Dim Dr As DataRow


        With RctData

            ' The service URL is set before the two GetBrmas calls that use DbService1.
            DbService1.Url = m_URL

            DtpBdt.Value = RctData.Trhbilldt
            txtVouNo.Text = RctData.Trhvn
            ' When GetBrmas finds no match, lblSuplier keeps its previous text.
            txtSupCode.Text = Trim(RnullS(DgvPend.Rows.Item(DgvPend.CurrentRow.Index).Cells("Code").Value))
            BrdataFn.GetBrmas(txtSupCode.Text, Brdata, DbService1)
            If Brdata.BrExists Then
                lblSuplier.Text = Brdata.Brnm
            End If
            ' Replaces the branch code DgvPend_CellDoubleClick wrote with the header's Trhsucod;
            ' the stock lookup in the loop uses this value.
            txtBranch.Text = RctData.Trhsucod
            BrdataFn.GetBrmas(txtBranch.Text, Brdata, DbService1)
            If Brdata.BrExists Then
                LblBranch.Text = Brdata.Brnm
            End If


        End With
        Loose = False

        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("CO_SLNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CO_PMCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CO_UN", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CO_AQTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CO_AFQTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CO_STK", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CO_OQTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CO_IDD", GetType(String)))
        Dim colCou As Integer = 0
        For Each Dr In Dt.Rows
            colCou += 1
            ' Quantity is rounded to a whole number and anything at or below zero becomes 1. For
            ' example, 0.4 rounds to 0 and becomes 1, and 2.5 rounds to 2 because Math.Round
            ' rounds halves to even.
            Qty = Math.Round(rnull(Dr.Item("co_qty")), 0)
            If Qty <= 0 Then Qty = 1
            StodataFn.GetTotStoQtyoneproduct(RnullS(Dr.Item("co_pmcod")), Trim(txtBranch.Text), Stodata)
            ' Total stock is divided by the pack size, with a zero pack treated as 1 to avoid
            ' division by zero. For 25 units and pack 12 the ratio is about 2.08, which passes
            ' through TransformN with width 10 and 0 decimals and is read back with Val.
            Stk = Val(TransformN((Stodata.Cst_Tstqty / IIf(rnull(Dr.Item("co_un")) = 0, 1, rnull(Dr.Item("co_un")))), 10, 0, True))

            ' CO_AQTY and the hidden CO_OQTY both receive Qty, so the original quantity stays
            ' alongside the editable one.
            SpDt.Rows.Add(colCou, RnullS(Dr.Item("co_pmcod")), RnullS(Dr.Item("PM_NM")), rnull(Dr.Item("co_UN")), _
                          Qty, rnull(Dr.Item("CO_FQTY")), Stk, Qty, rnull(Dr.Item("CO_ID")))

        Next
        FraTop.Visible = True
        ClearFlex()


    End Sub
    ''' <summary>
    ''' Column names used here must match the SpDt columns, or Item throws. CO_AQTY is the only
    ''' visible column not set to read-only.
    ''' </summary>
    Private Sub ClearFlex()
        DgvItem.DataSource = SpDt
        DgvItem.EnableHeadersVisualStyles = False
        DgvItem.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With Me.DgvItem.Columns
            .Item("CO_SLNO").Width = 30
            .Item("CO_SLNO").HeaderText = "Sn"
            .Item("CO_SLNO").DisplayIndex = 0
            .Item("CO_SLNO").ReadOnly = True


            CType(DgvItem.Columns("CO_PMCOD"), DataGridViewTextBoxColumn).MaxInputLength = 15
            .Item("CO_PMCOD").Width = 110
            .Item("CO_PMCOD").HeaderText = "Code"

            .Item("CO_PMCOD").DisplayIndex = 1
            .Item("CO_PMCOD").ReadOnly = True
            .Item("PM_NM").Width = 310
            .Item("PM_NM").HeaderText = "Description"
            .Item("PM_NM").ReadOnly = True
            .Item("PM_NM").DisplayIndex = 2

            .Item("CO_UN").Width = 55
            .Item("CO_UN").HeaderText = "PACK"
            .Item("CO_UN").DisplayIndex = 3
            .Item("CO_UN").DefaultCellStyle.Format = "N0"

            .Item("CO_UN").ReadOnly = True
            .Item("CO_UN").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Item("CO_UN").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Item("CO_AQTY").Width = 58
            .Item("CO_AQTY").HeaderText = "Qty"
            .Item("CO_AQTY").DisplayIndex = 4
            .Item("CO_AQTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("CO_AQTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("CO_AQTY").DefaultCellStyle.Format = "N0"
            .Item("CO_STK").ReadOnly = True
            .Item("CO_STK").Width = 110
            .Item("CO_STK").HeaderText = "Stock"
            .Item("CO_STK").DisplayIndex = 5
            .Item("CO_AFQTY").Visible = False
            .Item("CO_OQTY").Visible = False
            .Item("CO_IDD").Visible = False

        End With
        ' Calc_Total also clears DgvItem.Tag, so the reset that follows repeats that state.
        Calc_Total()
        DgvItem.Tag = ""
    End Sub
    ''' <summary>
    ''' Tag "Y" is set before Calc_Total, which clears it again. Setdata returns True on every path,
    ''' so the approval call runs whenever no exception occurs.
    ''' </summary>
    Private Sub SaveData()
        DgvItem.Tag = "Y"

        Calc_Total()


        If Setdata() Then

            RctdataFn.aPPROVEORDER(RctData)

        End If

    End Sub
    ''' <summary>
    ''' M_SpRDt refers to the same table bound to DgvItem, so setting TableName renames SpDt too.
    ''' Each row is written as a Table element in the XML stored in Tdet.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim Xmls As New StringWriter

        M_SpRDt = CType(DgvItem.DataSource, DataTable)
        M_SpRDt.TableName = "Table"
        M_SpRDt.WriteXml(Xmls)

        With RctData
            .TrhTyp = 0
            .Trhbilldt = DtpBdt.Value

            .Trhbc = txtSupCode.Text
            .Trhsucod = txtBranch.Text
            .TrhBillno = txtBillNo.Text

            ' Text that is not numeric makes CType throw here. txtVouNo_Validating blocks only
            ' blank text.
            .Trhvn = CType(txtVouNo.Text, Double)

            .Tdet = Xmls.ToString
            ' Val reads only the leading numeric part of the label text that Calc_Total wrote.
            .TrhTot = Val(LblTot.Text)
            .TrhRTyp = 0

            .Flg = "A"
        End With


        Return True


    End Function
    ''' <summary>
    ''' Clear removes the rows but keeps SpDt's columns, so the grid binding stays valid. txtBranch
    ''' and the branch labels are left as they are.
    ''' </summary>
    Private Sub ClearAll()

        DtpBdt.Value = Now()
        txtSupCode.Text = ""
        txtBillNo.Text = ""
        lblSuplier.Text = ""
        LblTot.Text = ""
        txtVouNo.Text = ""
        SpDt.Clear()
        DgvItem.DataSource = SpDt

    End Sub
    Private Sub DgvItem_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvItem.CellBeginEdit
        ' For columns after the code column, a row with no product code sends the cursor back to
        ' column 1. The edit itself is not cancelled.
        If e.ColumnIndex > 1 Then
            If Len(Trim(RnullS(DgvItem.Rows.Item(e.RowIndex).Cells("CO_PMCOD").Value))) = 0 Then
                Application.DoEvents()
                DgvItem.CurrentCell = DgvItem.Rows(DgvItem.CurrentRow.Index).Cells(1)
                DgvItem.Focus()
            Else

            End If
        Else
        End If
    End Sub

    Private Sub DgvItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellDoubleClick
    End Sub

    ''' <summary>
    ''' Read-only cells are skipped by sending a Right arrow. This is bypassed when the user arrived
    ''' with Left (DgvItem_KeyDown sets txtBillNo.Tag to "Y") or the column index is 6, which is
    ''' CO_STK in SpDt's column order.
    ''' </summary>
    Private Sub DgvItem_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellEnter

        If DgvItem.CurrentCell.ReadOnly Then
            If txtBillNo.Tag <> "Y" And e.ColumnIndex <> 6 Then

                SendKeys.Send("{right}")
            End If
        End If
        ' The Left-arrow flag lasts for one cell entry only.
        txtBillNo.Tag = ""
        m_globalPmcod = Trim(RnullS(DgvItem.Rows.Item(e.RowIndex).Cells("CO_PMCOD").Value))
    End Sub
    Private Sub DgvItem_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellLeave
        ErrMsg.SetError(LblError, "")
        LblError.Text = ""

        m_globalPmcod = Trim(RnullS(DgvItem.Rows.Item(e.RowIndex).Cells("CO_PMCOD").Value))

    End Sub
    Private Sub DgvItem_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvItem.CellValidating

        On Error Resume Next

    End Sub
    Private Sub DgvItem_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvItem.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each time the voucher box gains focus the whole form is cleared, and a blank or zero voucher
    ''' becomes 1.
    ''' </summary>
    Private Sub txtVouNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVouNo.GotFocus
        ClearAll()
        If Val(txtVouNo.Text) = 0 Then txtVouNo.Text = 1
    End Sub
    Private Sub txtVouNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVouNo.Validating
        If Len(Trim(txtVouNo.Text)) = 0 Then
            e.Cancel = True
        Else

        End If

    End Sub
    Private Sub GRct_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Turning off AutoValidate keeps Validating handlers, such as the bill-number check, from
    ''' blocking the close.
    ''' </summary>
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AutoValidate = AutoValidate.Disable
        e.Cancel = False
    End Sub
    ''' <summary>
    ''' Returns matching file names with the folder prefix cut off. For "C:\App\Reports\CUSORD1.RPT"
    ''' the prefix "C:\App\Reports\" is 15 characters long, and Mid from 16 leaves "CUSORD1.RPT".
    ''' Directory.GetFiles throws if the Reports folder does not exist.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim fileEntries As String() = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Dim FileName As String
        Ctl.Items.Clear()
        For Each FileName In fileEntries
            If File.Exists(FileName) Then
                Dim intendex As Integer = Len(FileName)
                Dim lenEcen As Integer = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(FileName, lenEcen + 1, intendex - lenEcen))
            End If
        Next
    End Sub
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            ' MsgBox returns 6 for Yes, and No is the default button.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = 6 Then
                Me.Close()
            Else
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab everywhere except on buttons and grids, which keep their own Enter
            ' handling.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then

            Else
                SendKeys.Send("{tab}")
            End If
        End If

    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Semicolons are swallowed by replacing the typed character.
        If e.KeyChar = ";" Then
            e.KeyChar = Nothing
        End If

    End Sub
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        With Me
            .Size = Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        End With
        AltBot.Width = Me.Width - 25

        Panelmain.Width = Me.Width - 25
        Panelmain.Height = Me.Height - (AltBot.Height + 240)
        DgvItem.Width = Me.Width - 35
        AltBot.Top = Me.Height - (AltBot.Height + 110)
        DgvItem.Height = Me.Height - (AltBot.Height + 250)

        ' Without branch accounting the branch is fixed to m_BranchCode and its controls are
        ' hidden. With it, a user tied to a branch cannot change the field.
        If m_Sysc.BranchAccounting = False Then
            txtBranch.Text = m_BranchCode
            txtBranch.Visible = False
            LblBranch.Visible = False
            LblBranchCap.Visible = False
        Else
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
            End If
        End If
        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            BrdataFn.GetBrmas(txtBranch.Text, Brdata, DbService1)
            If Brdata.BrExists Then
                LblBranch.Text = Brdata.Brnm
                txtBranch.TabStop = False
                txtBranch.ReadOnly = True

            End If

        End If

        DbService1.Url = m_URL

        ClearAll()


        ' The report list fills before the pending list; cmdUpdate_Click loads whatever file
        ' CmbRpt names.
        Get_Rpt(Me.CmbRpt, "CUSORD*.RPT")
        Get_Pending()
    End Sub

    Private Sub DgvItem_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.RowEnter
        ' Column 0, the serial number, is rewritten each time a row is entered.
        DgvItem.Item(0, e.RowIndex).Value = e.RowIndex + 1
    End Sub

    Private Sub DgvItem_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvItem.RowValidating
        Call Calc_Total()
    End Sub
    Private Sub DtpBdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DtpBdt.Validating
        Dim BDate As Date
        BDate = m_Date
        Dim BV As String = Format(BDate, "yyyy-MM-dd").ToString
        Dim bd As Date = DtpBdt.Value
        Dim fr As String = Format(bd, "yyyy-MM-dd").ToString

    End Sub
    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(txtBranch, "")
        End If
    End Sub
    ''' <summary>
    ''' An unknown branch code keeps focus in the box. A known one shows the branch name.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        BrdataFn.GetBrmas(txtBranch.Text, Brdata, DbService1)
        If Not Brdata.BrExists Then
            e.Cancel = True
        Else
            LblBranch.Text = Brdata.Brnm
        End If
    End Sub
    Private Sub txtSupCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(txtSupCode, "")
        End If
    End Sub
    Private Sub txtSupCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupCode.KeyPress

    End Sub
    Private Sub txtBillNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBillNo.Validating
        ' The blank-number check is skipped when ActiveControl is txtVouNo.
        If ActiveControl Is txtVouNo Then

        Else
            If Len(Trim(txtBillNo.Text)) = 0 Then
                ErrMsg.SetError(txtBillNo, "Bill No. cannot be blank")
                e.Cancel = True
            Else
                ErrMsg.Clear()
            End If
        End If
    End Sub
    Private Sub DgvItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvItem.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Left Then
            txtBillNo.Tag = "Y"
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 on the code column runs the product search through LblError, which carries the
            ' current code in and the chosen code out. It then tabs on only when a code came back.
            If DgvItem.CurrentCell.ColumnIndex = 1 Then
                LblError.Text = RnullS(DgvItem.Item(1, DgvItem.CurrentRow.Index).Value)
                m_srchpromas(LblError, "")
                DgvItem.Item(1, DgvItem.CurrentRow.Index).Value = LblError.Text
                If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{TAB}")
                LblError.Text = ""
            End If

        ElseIf e.KeyCode = Keys.F4 Then
            ' F4 shows per-branch stock for the current row's product.
            AlpnlStock.Visible = True
            Call LoadDgvStock()
            dgvstock.Focus()
        Else

        End If
    End Sub
    Public Sub LoadDgvStock()
        Dim StockDt As New DataTable

        ' Uses column 1 (code) and column 2 (name) of the current item row. The returned table
        ' must contain st_brcod, st_qty and br_nm, or the column setup below throws.
        ProDataFn.GetStoMas(Trim(RnullS(DgvItem.Item(1, DgvItem.CurrentRow.Index).Value)), StockDt)
        LblPn.Text = Trim(RnullS(DgvItem.Item(2, DgvItem.CurrentRow.Index).Value))

        dgvstock.DataSource = StockDt

        dgvstock.ReadOnly = True
        dgvstock.EnableHeadersVisualStyles = False
        dgvstock.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkBlue
        dgvstock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        dgvstock.DefaultCellStyle.ForeColor = Color.Black

        With dgvstock.Columns
            .Item("st_brcod").Width = 100
            .Item("st_brcod").HeaderText = "Br.Code"

            .Item("st_qty").Width = 60
            .Item("st_qty").HeaderText = "Stock"
            .Item("st_qty").ReadOnly = True
            .Item("st_qty").DefaultCellStyle.Format = "N0"
            .Item("st_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("st_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

            .Item("br_nm").Width = 250
            .Item("br_nm").HeaderText = "Branch"


        End With


    End Sub
    ''' <summary>
    ''' Attached to the cell editor by DgvItem_EditingControlShowing. sSrchFlg works one shot at a
    ''' time and is cleared after any F3, whether or not a search ran.
    ''' </summary>
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "I" Then
                LblError.Text = sender.text
                m_srchpromas(LblError, "")
                DgvItem.Item(1, DgvItem.CurrentRow.Index).Value = LblError.Text
                sender.text = LblError.Text

                LblError.Text = ""
            End If
            sSrchFlg = ""
        End If


    End Sub
    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    Private Sub Calc_Total()

        Dim i As Integer
        Dim ItemTotal As Double
        Dim lineTotal As Double
        Dim Lft As Double = 0
        Dim Dis As Double = 0

        Dim EndLoop As Integer

        EndLoop = DgvItem.Rows.Count - 1

        ItemTotal = 0

        For i = 0 To EndLoop
        Next i

        ' LblTot is written with m_IDecpos decimals; Setdata reads this text back as TrhTot.
        LblTot.Text = TransformN(ItemTotal, 12, m_IDecpos)

        lineTotal = ItemTotal - Dis + Lft
        DgvItem.Tag = ""

    End Sub
    Private Sub DgvItem_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvItem.EditingControlShowing
        ' The editing TextBox is reused across cells, so each handler is removed before it is
        ' added. Otherwise it would be attached again on every edit and fire several times.
        If DgvItem.CurrentCell.ColumnIndex = 1 Or DgvItem.CurrentCell.ColumnIndex = 2 Then
            If TypeOf e.Control Is TextBox Then
                sSrchFlg = "I"
                RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                AddHandler CType(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                RemoveHandler CType(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
                AddHandler CType(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
            End If
        End If
    End Sub
    Private Sub SkipSlno(ByVal sender As Object, ByVal e As System.EventArgs)
        DgvItem.CurrentCell = DgvItem.Rows(DgvItem.CurrentRow.Index + 1).Cells(7)
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Branch is checked before supplier. After a confirmed approval the item panel is hidden,
        ' the form cleared and the pending list reloaded.
        If Len(Trim(txtBranch.Text)) = 0 Then
            MessageBox.Show("Branch code not entered")
            txtBranch.Focus()
        ElseIf Len(Trim(txtSupCode.Text)) = 0 Then
            MessageBox.Show("Supplier code not entered")
            txtSupCode.Focus()
        ElseIf MsgBox("Approve", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = 6 Then
            Call SaveData()
            Panelmain.Visible = False
            Call ClearAll()
            Call Get_Pending()

        End If

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click


        Dim TmpDt As New DataTable
        Dim Frm As Rpt_Viewer
        Frm = New Rpt_Viewer
        Dim Rpt As ReportDocument
        Rpt = New ReportDocument
        Dim Dt1 As New DataTable
        Dim Loc As String
        System.Windows.Forms.Application.DoEvents()
        ' Report data comes from TxtCucode, the file from CmbRpt, and the heading carries today's
        ' date.
        RctdataFn.GetRptCusorder(TxtCucode.Text, Dt1)
        Loc = Application.StartupPath
        Rpt.Load(Application.StartupPath & "\Reports\" & CmbRpt.Text)
        Rpt.SetDataSource(Dt1)
        Rpt.SetParameterValue("Firmnm", Trim(m_sFirm))
        Rpt.SetParameterValue("Firmadd", Trim(m_sFirmAdd))
        Rpt.SetParameterValue("Hdg", "Pending Request " & Format(Date.Now, "dd/MM/yyyy"))
        Frm.CrptV.ReportSource = Rpt
        Frm.Show()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    Private Sub DgvPend_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPend.CellContentClick

    End Sub

    Private Sub DgvPend_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPend.CellDoubleClick
        ' Rows with a blank order number are ignored.
        If Len(Trim(RnullS(DgvPend.Rows.Item(DgvPend.CurrentRow.Index).Cells("OrderNo").Value))) = 0 Then Exit Sub
        FraPending.Visible = False
        txtBillNo.Text = Trim(RnullS(DgvPend.Rows.Item(DgvPend.CurrentRow.Index).Cells("OrderNo").Value))
        txtBranch.Text = Trim(RnullS(DgvPend.Rows.Item(DgvPend.CurrentRow.Index).Cells("Code").Value))
        Panelmain.Enabled = True
        ' The item panel that an approval hid is shown again for this request.
        Panelmain.Visible = True
        ' Loads the header into RctData and the lines into Dt from the hidden vouno and the Code
        ' cell. Scatter then reads both.
        RctdataFn.Getreord(rnull(DgvPend.Rows.Item(DgvPend.CurrentRow.Index).Cells("vouno").Value), Trim(RnullS(DgvPend.Rows.Item(DgvPend.CurrentRow.Index).Cells("Code").Value)), RctData, Dt)
        Scatter()

    End Sub

    Private Sub DgvPend_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPend.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' After confirmation the order is deleted by branch code and order number, and the
            ' list is rebuilt. A blank order number does nothing.
            If MsgBox("Delete Row", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = 6 Then
                If Trim(RnullS(DgvPend.Rows.Item(DgvPend.CurrentRow.Index).Cells("OrderNo").Value)) <> "" Then

                    RctdataFn.DELETECusorder(RnullS(DgvPend.Rows.Item(DgvPend.CurrentRow.Index).Cells("Code").Value), RnullS(DgvPend.Rows.Item(DgvPend.CurrentRow.Index).Cells("OrderNo").Value))

                    Get_Pending()
                Else

                End If
            End If

        End If
    End Sub

    Private Sub DgvPend_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvPend.MouseClick

    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Serializes every row of the pending grid, not only the selected one, into ListString.
        ' The selected lines are then loaded into Dt before Scatter runs.
        Dim Xmls As New StringWriter
        Dim PendDt As New DataTable
        PendDt = DgvPend.DataSource
        PendDt.TableName = "Table"
        PendDt.WriteXml(Xmls)
        ListString = Xmls.ToString

        Try

            FraPending.Visible = False
            Panelmain.Enabled = True
            RctdataFn.GetBrCusOrderDetSelected(ListString, Dt)
            Call Scatter()

            Panelmain.Enabled = True
            DgvItem.Enabled = True
            DgvItem.Focus()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub BtnSclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSclose.Click
        AlpnlStock.Visible = False
        DgvItem.Focus()
    End Sub

    Private Sub dgvstock_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvstock.KeyDown
        If e.KeyCode = Keys.Enter Then

            DgvItem.Rows.Item(DgvItem.CurrentRow.Index).Cells("SU_COD").Value = dgvstock.Rows.Item(dgvstock.CurrentRow.Index).Cells("ST_SUP").Value

            AlpnlStock.Visible = False
            DgvItem.Focus()
        End If
    End Sub

    Private Sub BtnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConvert.Click
        Dim i As Integer
        ' Every row with a product code must have a non-blank cell at index 5; the first row
        ' without one stops the conversion.
        For i = 0 To DgvItem.Rows.Count - 1
            If Len(Trim(RnullS(DgvItem.Item(1, i).Value))) <> 0 Then
                If Len(Trim(RnullS(DgvItem.Item(5, i).Value))) = 0 Then
                    MsgBox("Supplier Code not entered for product " & Trim(RnullS(DgvItem.Item(2, i).Value)))
                    DgvItem.Focus()
                    Exit Sub
                End If
            End If
        Next
        Dim Xmls As New StringWriter
        SpDt = CType(DgvItem.DataSource, DataTable)
        SpDt.TableName = "Table"
        SpDt.WriteXml(Xmls)
        Dim XmlStr As String = Xmls.ToString

        Dim Rst As String
        ' The service returns "1" on success, which clears the items and reloads the pending list.
        ' Any other text is shown to the user.
        Rst = RctdataFn.CreateOrderfrombranch(XmlStr, ListString)
        If Rst = "1" Then
            SpDt.Clear()
            DgvItem.Refresh()
            FraPending.Visible = True
            Call Get_Pending()
        Else
            MsgBox(Rst)
            Exit Sub
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim xmlDoc As New XmlDocument()
        Try
            ' Rows are cleared before loading, so a failed load leaves an empty grid. Any missing
            ' file or child node throws and the handler exits silently.
            SpDt.Clear()

            ' Load the saved rows from file
            xmlDoc.Load(Application.StartupPath & "\reord.xml")
            ClearFlex()
            Dim nodeList As XmlNodeList
            Dim node As XmlNode
            nodeList = xmlDoc.DocumentElement.SelectNodes("/DocumentElement/Table")

            For Each node In nodeList

                ' The eight node texts fill SpDt's first eight columns by position; CO_IDD is left
                ' empty.
                SpDt.Rows.Add(Trim(RnullS(node.SelectSingleNode("CO_SNO").InnerText)), Trim(RnullS(node.SelectSingleNode("CO_PMCOD").InnerText)), _
                               Trim(RnullS(node.SelectSingleNode("PM_NM").InnerText)), Trim(RnullS(node.SelectSingleNode("CO_UN").InnerText)), _
                               Trim(RnullS(node.SelectSingleNode("CO_QTY").InnerText)), Trim(RnullS(node.SelectSingleNode("SU_COD").InnerText)), _
                               Trim(RnullS(node.SelectSingleNode("SU_NM").InnerText)), Trim(RnullS(node.SelectSingleNode("Company").InnerText)))
            Next

            Calc_Total()

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
End Class
End Namespace
