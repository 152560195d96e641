' Enters and edits a note voucher: a header with number, date, branch, one account of type "1",
' narration and remarks, and a grid of ledger lines, each with a code, an amount, a remark and an
' optional profit centre. Control runs from TxtVou's Validating, which loads a voucher through
' RctDataFn.GetODRVou into RctData and SpDt, to scatter, which copies the header into the fields
' and rebuilds the grid table Acdt. Grid events then check codes against the account and
' profit-centre masters and keep LblTotal current through Calc_Total. Save and Print both go
' through SaveData, which writes the grid table as XML and passes it with the header to the
' service. When BPayment is on and the header account's AcUntyp is "SC", CmdAdjust opens a bill
' grid whose adjustments Fill_BillBack writes back once that panel loses focus.
Imports System
Imports System.ComponentModel
Imports System.Drawing.Color
Imports System.Data.SqlClient
Imports System.Windows.Forms.TextBox
Imports System.IO
Imports System.Math
Imports System.Windows.Forms
Imports System.IO.File
Imports System.Security.Cryptography
Imports Microsoft.Win32

Namespace allaNia
''' <summary>
''' The fields below are the form's shared state: the master lookups are reused by every validation,
''' and the voucher, grid tables and counters carry values from one event to the next.
''' </summary>
Public Class DRNote
    ''' <summary>
    ''' Grid column index where a ledger line ends, set by scatter to 4 (Remark) when profit centres
    ''' are off and to 7 (PC) when they are on; the Enter handling goes Home at this column to start
    ''' the next line.
    ''' </summary>
    Dim LastCol As Integer
    ''' <summary>
    ''' Billrow is the ledger row that CheckColtotal writes the adjusted amount into.
    ''' </summary>
    Dim Billrow, Crow, Ccol As Integer
    ''' <summary>
    ''' Set True by Escape in the bill grid and reset by Get_Bills; ColGrid_LostFocus writes
    ''' adjustments back when it is True or when focus has left ColGrid.
    ''' </summary>
    Dim Esc As Boolean
    ''' <summary>
    ''' "A" while the code column's editor is showing and "P" for the profit-centre column, set in
    ''' EditingControlShowing; CellKeyDown uses it to pick the search on F3 and then clears it.
    ''' </summary>
    Dim sSrchFlg As String
    ''' <summary>
    ''' True when the voucher number typed into TxtVou already exists; scatter copies the header
    ''' fields only in that case, and BtnPrint tests it to spot an empty new voucher.
    ''' </summary>
    Dim Editing As Boolean
    ''' <summary>
    ''' One account record shared by the header and the grid: every GetAcmas call overwrites it, so
    ''' Acnm and AcUntyp are read straight after the call that filled them.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas

    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn

    ''' <summary>
    ''' Header of the current voucher. GetODRVou fills it, and SaveData sets it again field by
    ''' field; VouExists from the last load decides whether the save is an edit.
    ''' </summary>
    Dim RctData As New ClassPRVou
    Dim RctDataFn As New ClassPRVouFn
    Dim Profitdata As New ClassPrmas

    Dim ProfitDataFn As New ClassPrmasFn


    ''' <summary>
    ''' Ledger rows returned with the voucher. scatter copies them into Acdt, and ClearAll empties
    ''' this table and binds the grid to it.
    ''' </summary>
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    ''' <summary>
    ''' Reused by Get_Bills for two queries in a row; the second query replaces what the first put
    ''' here, so the first result is copied into RtcColDt before the second call.
    ''' </summary>
    Dim Pbilldt As New DataTable
    ''' <summary>
    ''' Table behind the bill grid ColGrid. ClearColgrid replaces it with a new table, and Get_Bills
    ''' adds the Sel column.
    ''' </summary>
    Dim RtcColDt As New DataTable


    ''' <summary>
    ''' Table behind the ledger grid after scatter. Every column is text, and it is kept with a
    ''' blank row at the end.
    ''' </summary>
    Dim Acdt As New DataTable
    ''' <summary>
    ''' Highest voucher number the user may type: TxtVou_GotFocus sets it, and TxtVou_Validating
    ''' refuses any number above it.
    ''' </summary>
    Dim LastVou As Double
    ''' <summary>
    ''' The table bound to the grid at save time, which is written out as XML.
    ''' </summary>
    Dim M_VehRDt As New DataTable
    ''' <summary>
    ''' Row and column of the cell whose editor was last shown, recorded by EditingControlShowing.
    ''' </summary>
    Dim m_EditingRow As Integer
    Dim m_EditCol As Integer
    ''' <summary>
    ''' Calc_Total declares its own local i, so this shared field is not changed there.
    ''' </summary>
    Public Shared i As Integer = Nothing

    ''' <summary>
    ''' F3 opens the account search filtered to ac_typ='1', the same type that txtcode_Validating
    ''' requires.
    ''' </summary>
    Private Sub txtcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ModuleSrch.m_SrchAcmas(txtcode, "ac_typ='1'")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' AutoValidate is turned off first so that Validating handlers which cancel on blank or
    ''' unknown input (code, voucher number, branch) cannot hold the form open while it closes.
    ''' </summary>
    Private Sub RctVou_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Enter acts as Tab on ordinary fields. Buttons and grids are left alone because Enter has its
    ''' own meaning there, and the grid's Enter is handled in DgvVehicle_KeyDown and CellEndEdit.
    ''' </summary>
    Private Sub RctVou_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then
                    Exit Sub
                End If
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub
    Private Sub RctVou_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Checks the header account. A blank code holds the focus, an autocomplete entry "name|code"
    ''' is cut down to its code, and the code must exist with type "1". The name goes to LblCabank
    ''' and AcUntyp to LblCabank.Tag; CmdAdjust compares that tag with "SC", and Fill_BillBack
    ''' receives it through Val.
    ''' </summary>
    Private Sub txtcode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtcode.Validating

        Try
            Dim sarr As Object
            If Len(Trim(txtcode.Text)) = 0 Then e.Cancel = True : Exit Sub
            ' Moving to the date picker skips the lookup, but only after the blank check above, so
            ' a blank code still holds the focus even then.
            If ActiveControl Is Dtpdt Then Exit Sub
            ' Only the second part is kept: "Cash|C001" becomes "C001", and "a|b|c" would give
            ' "b".
            If InStr(txtcode.Text, "|") > 0 Then
                sarr = Split(txtcode.Text, "|")
                txtcode.Text = sarr(1)
            End If
            AcdataFn.GetAcmas(Trim(txtcode.Text), Acdata, Me.DbService1)
            If Acdata.AcExists = False Then e.Cancel = True : Exit Sub
            If Acdata.Actyp <> "1" Then e.Cancel = True : Exit Sub
            LblCabank.Text = Acdata.Acnm
            LblCabank.Tag = Acdata.AcUntyp
        Catch
            e.Cancel = True
        End Try
    End Sub


    ''' <summary>
    ''' Despite its name, this handles txtBc: F3 opens the branch search with no filter.
    ''' </summary>
    Private Sub txtgroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then ModuleSrch.m_SrchBranch(txtBc, "")
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' A blank or unknown branch holds the focus and a known one shows its name. Unlike txtcode, an
    ''' exception here lets the focus move on.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, Me.DbService1)
            If Brdata.BrExists = False Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Builds the voucher from the form and passes it to AddODRVou, returning that call's result. A
    ''' blank code shows a message and returns False, the Boolean default for a function left
    ''' without a value. Any exception is thrown on to the Save or Print handler, which shows it.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim DtStr As New StringWriter
        Dim writer As New StringWriter
        Try
            ' Whatever table is bound at the time is written: Acdt after scatter, or SpDt straight
            ' after ClearAll.
            M_VehRDt = DgvVehicle.DataSource
            ' With this table name, WriteXml writes each grid row as a "Table" element.
            M_VehRDt.TableName = "Table"
            M_VehRDt.WriteXml(DtStr)


            If Len(Trim(txtcode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Function

            ' Recomputes the total so LeAmt matches the grid as it stands now: lines of 100.00 and
            ' 250.50 with codes give 350.50, and lines without a code add nothing.
            Calc_Total()
            RctData.Accod = Trim(txtcode.Text)
            RctData.LeAmt = Val(LblTotal.Text)


            ' For an existing voucher, LeCldt, Leflg and Rc keep the values loaded with it; only a
            ' new voucher gets the date and blanks set below.
            If RctData.VouExists = True Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(Dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
                RctData.Rc = ""
            End If

            RctData.Brcod = Trim(txtBc.Text)
            RctData.Nar = Trim(TxtNar.Text)
            ' Dates go to the service as yyyy-MM-dd text.
            RctData.Ledt = Format(Dtpdt.Value, "yyyy-MM-dd")
            RctData.Remark = Trim(txtRem.Text)
            RctData.LeChn = Trim(TxtChn.Text)
            RctData.Lern = Trim(TxtDrNo.Text)


            ' Leopc takes the code of the first ledger row. An empty grid makes this throw, and
            ' the caller shows the error.
            RctData.Leopc = Trim(RnullS(DgvVehicle.Item(1, 0).Value))
            RctData.Vouno = Val(TxtVou.Text)
            ' The same XML is stored in Det and also passed as a separate argument.
            RctData.Det = DtStr.ToString
            Return RctDataFn.AddODRVou(RctData, RctData.Det, Me.DbService1)

        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Checks the code, the branch and the back-days window before saving. With m_Backdays 3 the
    ''' earliest date allowed is m_Date minus 2 days, so the last three days up to m_Date pass and a
    ''' day earlier or any later day is refused; m_Backdays 0 turns the window off. The dates are
    ''' compared as fixed-width yyyyMMdd strings, which order the same way the dates do.
    ''' </summary>
    Private Sub CmdSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            If Len(Trim(txtcode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(txtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            If m_Backdays <> 0 Then
                If Format(Dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(Dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range") : Exit Sub

                End If
            End If
            ' SaveData passes its errors up and answers False when the service did not save, so
            ' ClearAll and the refocus run only after a successful save.
            If Not SaveData() Then Exit Sub
            ClearAll()
            TxtVou.Focus()
        Catch
            ' Shows errors thrown up from SaveData, and also from the service it calls.
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the form after a voucher number is accepted. Header fields are copied only for an
    ''' existing voucher, while the grid is always rebuilt from whatever SpDt holds; amounts are
    ''' turned into TransformN text with m_IDecpos decimals.
    ''' </summary>
    Sub scatter()
        Try
            If Editing = True Then
                txtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtDrNo.Text = Trim(RnullS(RctData.Lern))
                txtRem.Text = RnullS(RctData.Remark)
                txtcode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = RnullS(RctData.LeChn)
                ' The account is looked up again only to get AcUntyp for LblCabank.Tag; the name
                ' shown comes from the voucher itself.
                AcdataFn.GetAcmas(txtcode.Text, Acdata, Me.DbService1)

                LblCabank.Tag = Acdata.AcUntyp
                If m_Sysc.BranchAccounting = True Then LblBc.Visible = True : txtBc.Visible = True

                ' The date is set after the other fields.
                Dtpdt.Value = RctData.Ledt
            End If
            ' A new table each time, so the columns added below are never added twice.
            Acdt = New DataTable
            Acdt.Clear()
            ' Column order fixes the indexes the grid code uses: 0 le_sn, 1 le_cod, 2 ac_nm, 3
            ' le_amt, 4 le_rem, 5 le_cdt, 6 le_flg, 7 le_pc, 8 pr_nm, 9 ac_untyp, 10 le_rc.
            ' CellValidating, CellEndEdit and KeyDown refer to them by number, so the order must
            ' not change.
            Acdt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            Acdt.Columns.Add(New DataColumn("ac_nm", GetType(String)))


            Acdt.Columns.Add(New DataColumn("le_amt", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_cdt", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            Acdt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            Acdt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_rc", GetType(String)))

            For Each dr1 As DataRow In SpDt.Rows
                Dim mRowS As DataRowCollection = Acdt.Rows
                ' Values are given in the column order above; le_cdt is copied as it is, without
                ' RnullS.
                mRowS.Add(rnull(dr1("le_sn")), RnullS(dr1("le_cod")), RnullS(dr1("ac_nm")), TransformN(rnull(dr1("le_amt")), 12, m_IDecpos, True), RnullS(dr1("le_rem")), dr1("le_cdt"), RnullS(dr1("le_flg")), RnullS(dr1("le_pc")), RnullS(dr1("pr_nm")), RnullS(dr1("ac_untyp")), RnullS(dr1("le_rc")))
            Next
            ' Under Mono the grid's own new row loses the first line typed into it (entering it adds a blank
            ' row and moves the cursor down), so the table keeps a blank last row instead.
            Acdt.Rows.Add() : Acdt.DefaultView.AllowNew = False
            ' The grid creates its columns from Acdt's column names, and the With block below
            ' finds them by those names.
            DgvVehicle.DataSource = Acdt
            DgvVehicle.EnableHeadersVisualStyles = False
            DgvVehicle.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvVehicle.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

            With DgvVehicle.Columns
                .Item("le_sn").Width = 30
                .Item("le_sn").HeaderText = "Sn"
                .Item("le_sn").DisplayIndex = 0
                .Item("le_sn").ReadOnly = True
                .Item("le_sn").SortMode = DataGridViewColumnSortMode.NotSortable

                ' Typed codes are limited to 15 characters.
                DirectCast(DgvVehicle.Columns("le_cod"), DataGridViewTextBoxColumn).MaxInputLength = 15

                .Item("le_cod").Width = 100
                .Item("le_cod").HeaderText = "Code"
                .Item("le_cod").DisplayIndex = 1

                .Item("le_cod").SortMode = DataGridViewColumnSortMode.NotSortable


                .Item("ac_nm").Width = 200
                .Item("ac_nm").HeaderText = "Description"
                .Item("ac_nm").ReadOnly = True
                .Item("ac_nm").DisplayIndex = 2
                .Item("ac_nm").SortMode = DataGridViewColumnSortMode.NotSortable

                .Item("le_amt").Width = 100
                .Item("le_amt").HeaderText = "Cr.Amount"
                .Item("le_amt").DisplayIndex = 3
                .Item("le_amt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("le_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' With m_IDecpos 2, Str gives " 2" with a leading space, LTrim removes it, and the
                ' format becomes "N2".
                .Item("le_amt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("le_amt").SortMode = DataGridViewColumnSortMode.NotSortable

                DirectCast(DgvVehicle.Columns("le_rem"), DataGridViewTextBoxColumn).MaxInputLength = 100
                .Item("le_rem").Width = 250
                .Item("le_rem").HeaderText = "Remark"
                .Item("le_rem").DisplayIndex = 4
                .Item("le_rem").SortMode = DataGridViewColumnSortMode.NotSortable

                .Item("le_cdt").Width = 70
                .Item("le_cdt").HeaderText = "Cl.Date"
                .Item("le_cdt").DisplayIndex = 5
                .Item("le_cdt").Visible = False

                .Item("le_flg").Width = 10
                .Item("le_flg").HeaderText = "Flg"
                .Item("le_flg").DisplayIndex = 6
                .Item("le_flg").Visible = False

                .Item("le_pc").Width = 40
                .Item("le_pc").HeaderText = "PC"
                .Item("le_pc").DisplayIndex = 7
                DirectCast(DgvVehicle.Columns("le_pc"), DataGridViewTextBoxColumn).MaxInputLength = 3

                ' Without profit centres, PC is hidden, Description is widened and lines end at
                ' Remark (column 4). With them, lines end at PC (column 7) and the total labels
                ' are moved.
                If m_Sysc.Profitcentre = False Then
                    .Item("le_pc").Visible = False
                    .Item("ac_nm").Width = 350
                    LastCol = 4
                Else
                    LblTotal.Left = 345
                    lblseqno.Left = 280
                    LastCol = 7


                End If

                .Item("le_pc").SortMode = DataGridViewColumnSortMode.NotSortable

                .Item("pr_nm").Width = 125
                .Item("pr_nm").HeaderText = "Profit Centre"
                .Item("pr_nm").DisplayIndex = 8
                .Item("pr_nm").ReadOnly = True
                If m_Sysc.Profitcentre = False Then .Item("pr_nm").Visible = False
                .Item("pr_nm").SortMode = DataGridViewColumnSortMode.NotSortable

                .Item("ac_untyp").Width = 40
                .Item("ac_untyp").HeaderText = "Untyp"
                .Item("ac_untyp").DisplayIndex = 9
                .Item("ac_untyp").Visible = False

                .Item("le_rc").DisplayIndex = 10
                .Item("le_rc").Visible = False


            End With
            ' Numbers the rebuilt rows and shows their total.
            Calc_Total()
            DgvVehicle.Tag = ""

        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Numbers every grid row from 1 in display order, including the blank last row, and adds up
    ''' le_amt only on rows that have a code. For example, rows (C1, 100), (blank, 50) and (C2, 25)
    ''' get numbers 1, 2, 3 and a total of 125. Any error leaves the previous total shown.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim mrate As Double
            Dim i As Integer = 0
            Dim mnetsum As Double = 0
            For Each objrow As DataGridViewRow In DgvVehicle.Rows
                i = i + 1
                If Len(Trim(RnullS(objrow.Cells("le_cod").Value))) <> 0 Then
                    mrate = rnull(objrow.Cells("le_amt").Value)
                    mnetsum = mnetsum + (mrate)
                End If

                objrow.Cells("le_sn").Value = i

            Next
            LblTotal.Text = TransformN(mnetsum, 12, m_IDecpos, True)
            DgvVehicle.Tag = ""
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Gets ready for the next voucher. The text fields are emptied and the next number comes from
    ''' Get_ODRVou, but the account, branch and date stay for the next entry. The grid is bound to
    ''' the emptied SpDt until scatter runs again.
    ''' </summary>
    Public Sub ClearAll()
        Try
            TxtNar.Text = ""
            txtRem.Text = ""
            TxtChn.Text = ""
            TxtDrNo.Text = ""
            TxtVou.Text = RctDataFn.Get_ODRVou(Me.DbService1)
            SpDt.Clear()
            DgvVehicle.DataSource = SpDt

        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Creates the bill table with its eight columns; Get_Bills adds the Sel check column after the
    ''' rows are in.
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
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Builds the bill list for ledger line Slno of account Code at branch Bc. The adjustments
    ''' already stored for this voucher and line come first, with both bill amount and adjustment
    ''' set to the stored amount; then the account's outstanding bills are merged in, matched by
    ''' bill number and date. For example, a stored 40 on bill B1 gives a row of Amount 40 and Adj
    ''' 40; if the outstanding list shows B1 with 60, its Amount becomes 100 and Adj stays 40.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String)
        Dim BillDt As New DataTable, mamt As Double
        Try
            Esc = False
            ColGrid.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            ' ClearColgrid below replaces the table anyway, so the grid starts with no rows.
            RtcColDt.Clear()
            ClearColgrid()

            RctDataFn.GetHashcolgrid(Val(TxtVou.Text), Slno, "OD", Pbilldt, Me.DbService1)
            For Each drc As DataRow In Pbilldt.Rows

                ' Rows with bill number "OAC" are left out of the list.
                If Trim(RnullS(drc("hc_bno"))) <> "OAC" Then
                    Dim mRowS As DataRowCollection = RtcColDt.Rows
                    mRowS.Add(RnullS(drc("hc_bno")), Format(drc("hc_bdt"), "dd/MM/yyyy"), rnull(drc("hc_amt")), rnull(drc("hc_amt")), rnull(drc("hc_dis")), rnull(drc("hc_avn")), RnullS(drc("hc_avtyp")), rnull(drc("hc_asn")))
                End If
            Next

            ' Bound before the merge because the loop below searches ColGrid.Rows, which show the
            ' table's rows only once it is bound; rows added to RtcColDt later appear in the grid
            ' as well.
            ColGrid.DataSource = RtcColDt

            RctDataFn.GetPbillshow(Val(TxtVou.Text), Code, Bc, "OD", Pbilldt, Me.DbService1)
            For Each drd As DataRow In Pbilldt.Rows
                ' Amounts within 0.001 of zero are skipped, which absorbs rounding leftovers.
                If Abs(rnull(drd("AMOUNT"))) > 0.001 Then
                    mamt = rnull(drd("AMOUNT"))
                    ' A TTYP of 2 reverses the sign, so 60 becomes -60.
                    If rnull(drd("TTYP")) = 2 Then mamt = mamt * -1
                    If Abs(mamt) > 0.001 Then
                        For Each rowS1 As DataGridViewRow In ColGrid.Rows
                            ' Dates are compared as dd/MM/yyyy text, the same format the stored
                            ' rows were written in above.
                            If Trim(RnullS(rowS1.Cells("Billno").Value)) = Trim(RnullS(drd("billno"))) And Trim(RnullS(rowS1.Cells("Billdt").Value)) = Format(drd("bdate"), "dd/MM/yyyy") Then
                                rowS1.Cells("Billamt").Value = rnull(rowS1.Cells("Billamt").Value) + mamt
                                ' A matching bill has been increased, so no new row is added for
                                ' it.
                                GoTo NxRec
                            End If

                        Next
                        Dim mRowS As DataRowCollection = RtcColDt.Rows
                        mRowS.Add(RnullS(drd("billno")), Format(drd("bdate"), "dd/MM/yyyy"), mamt, 0, 0, RnullS(drd("le_vn")), RnullS(drd("vtyp")), rnull(drd("le_sn")))
                    End If
                End If
' Target of the GoTo above; control goes on with the next outstanding bill.
NxRec:

            Next
            ' Added after the rows exist, so it becomes column index 8, the index that
            ' ColGrid_CellMouseClick and ColGrid_KeyDown test. Calc_Coltotal then sets each row's
            ' value from its adjustment.
            Dim dcSel As New DataColumn("Sel")
            dcSel.DataType = Type.GetType("System.Boolean")
            dcSel.DefaultValue = False
            RtcColDt.Columns.Add(dcSel)
            ' Bound again so the grid shows the new column.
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
                .Item("Disamt").Visible = False

                .Item("Avno").Visible = False
                .Item("Avtyp").Visible = False
                .Item("Asn").Visible = False

                .Item("sel").Width = 50


            End With
            ' The main and save frames stay disabled while the bill panel is open, until Escape or
            ' a loss of focus closes it.
            FraCol.Visible = True
            Framain.Enabled = False
            FraSave.Enabled = False

            Calc_Coltotal()
            ColGrid.Focus()

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Adds up the Adjamt column into LblAdj and ticks Sel on exactly the rows with a non-zero
    ''' adjustment. LblBal is the ledger total in LblCol minus that sum: with LblCol 500 and
    ''' adjustments of 300 and 150, LblAdj is 450 and LblBal is 50.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim mrate As Double, mnetsum As Double = 0
            Dim mCno As Integer = 0


            For Each objrow As DataGridViewRow In ColGrid.Rows
                mCno = mCno + 1

                If rnull(objrow.Cells("adjamt").Value) <> 0 Then
                    mrate = rnull(objrow.Cells("adjamt").Value)
                    mnetsum = mnetsum + (mrate)
                End If
                If rnull(objrow.Cells("adjamt").Value) <> 0 Then
                    objrow.Cells("Sel").Value = True
                Else
                    objrow.Cells("Sel").Value = False
                End If

            Next
            LblAdj.Text = TransformN(mnetsum, 13, m_IDecpos, True)
            ' Both labels are read back with Val, so the balance is worked from the formatted
            ' text.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True)
        Catch
        End Try
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' CmdSave follows m_OdrRight. The service URL is set before any lookup, including the branch
    ''' lookup below. With branch accounting, a fixed m_BranchCode fills txtBc, locks it and shows
    ''' its name, and a set m_UserBranch disables the box; without it, txtBc takes m_DefaultBranch.
    ''' </summary>
    Private Sub RctVou_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            CmdSave.Enabled = m_OdrRight

            DbService1.Url = m_URL
            LblBc.Text = ""
            txtcode.Text = ""
            LblCabank.Text = ""
            FraCol.BringToFront()
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                txtBc.Visible = True
                lblbr.Visible = True

                If Len(Trim(m_BranchCode)) <> 0 Then
                    txtBc.ReadOnly = True
                    txtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(txtBc.Text, Brdata, Me.DbService1)

                    LblBc.Text = Brdata.Brnm
                    txtBc.TabStop = False
                End If





                If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
            Else
                txtBc.Text = m_DefaultBranch
            End If
            ' Suggestions come from Module1.DataCollection, whose entries txtcode_Validating cuts
            ' at "|".
            txtcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
            txtcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
            txtcode.AutoCompleteCustomSource = Module1.DataCollection

            ' Gives RtcColDt its columns before the first Get_Bills.
            ClearColgrid()


        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Every time the number box gets focus, ClearAll brings up the next free number and LastVou
    ''' takes it, so returning to this box discards what is on screen. A positive m_Gvouno takes
    ''' over once: it becomes the number, is reset to 0 so it is used only one time, and Tab moves
    ''' on so that Validating loads that voucher.
    ''' </summary>
    Private Sub TxtVou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVou.GotFocus
        Try
            ClearAll()
            If Val(TxtVou.Text) = 0 Then TxtVou.Text = 1
            LastVou = Val(TxtVou.Text)

            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                TxtVou.Text = LastVou
                SendKeys.Send("{TAB}")

            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Loads the typed voucher, refusing blanks and any number above LastVou: if the next free
    ''' number is 57, then 12 loads but 58 is refused. Zero is read as 1. With a fixed branch, an
    ''' existing voucher from another branch is refused. scatter runs for both new and existing
    ''' vouchers, and any exception holds the focus.
    ''' </summary>
    Private Sub TxtVou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtVou.Validating
        Try
            ' Leaving for the Exit button skips the load.
            If Me.ActiveControl?.Name = "cmdExit" Then Exit Sub

            If Len(Trim(TxtVou.Text)) = 0 Then e.Cancel = True : Exit Sub
            If Val(TxtVou.Text) > LastVou Then e.Cancel = True : Exit Sub
            If Val(TxtVou.Text) = 0 Then TxtVou.Text = "1"
            RctDataFn.GetODRVou(Val(TxtVou.Text), RctData, SpDt, Me.DbService1)


            If RctData.VouExists = False Then
                Editing = False
            Else
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch") : e.Cancel = True : Exit Sub
                    End If
                End If

                Editing = True
            End If
            scatter()
        Catch
            e.Cancel = True
        End Try
    End Sub
    ''' <summary>
    ''' The date must lie within the accounting year, which is checked without a message, and within
    ''' the same back-days window that Save and Print check again.
    ''' </summary>
    Private Sub Dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Dtpdt.Validating
        Try

            If Dtpdt.Value < m_Sysc.AcStartDate Or Dtpdt.Value > m_Sysc.AcEndDate Then e.Cancel = True : Exit Sub

            If m_Backdays <> 0 Then
                If Format(Dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(Dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range") : e.Cancel = True : Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Finishes a ledger cell and moves on. On Error Resume Next lets each step run even if an
    ''' earlier one fails.
    ''' </summary>
    Private Sub DgvVehicle_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.CellEndEdit
        On Error Resume Next
        ' The commit writes the typed text back: a code picked with its name ("name|code") keeps
        ' only the code, as CellValidating checked it.
        If e.ColumnIndex = 1 AndAlso InStr(RnullS(DgvVehicle.Item(1, e.RowIndex).Value), "|") > 0 Then DgvVehicle.Item(1, e.RowIndex).Value = Split(RnullS(DgvVehicle.Item(1, e.RowIndex).Value), "|")(1)
        ' Typed amounts are stored back as TransformN text with m_IDecpos decimals, matching the
        ' rows loaded by scatter.
        If DgvVehicle.CurrentCell.ColumnIndex = 3 Then
            DgvVehicle.Item(3, e.RowIndex).Value = TransformN(rnull(DgvVehicle.Item(3, e.RowIndex).Value), 12, m_IDecpos, True)
        End If
        ' The total follows each line as it is entered: Mono's grid raises no RowValidating.
        Calc_Total()
        ' Ending an edit with Enter has already moved the grid down a row. Up brings the cursor
        ' back so entry goes across the line; the last column goes Home instead to start the next
        ' line. After a code the line's amount is next: the Enter that commits a code picked from
        ' the search does not move down, so the amount cell is made current once the Enter is done.
        If e.ColumnIndex >= 2 And e.ColumnIndex < LastCol Then
            SendKeys.Send("{TAB}")
            SendKeys.Send("{UP}")

        ElseIf e.ColumnIndex = LastCol Then
            SendKeys.Send("{home}")
        ElseIf e.ColumnIndex = 1 Then
            ' A lone "." goes to the narration instead (TxtNar.Focus() in CellValidating does not take under Mono).
            BeginInvoke(New MethodInvoker(Sub()
                                              If ActiveControl IsNot DgvVehicle OrElse e.RowIndex >= DgvVehicle.RowCount Then Exit Sub
                                              If Trim(RnullS(DgvVehicle.Item(1, e.RowIndex).Value)) = "." Then TxtNar.Focus() Else DgvVehicle.CurrentCell = DgvVehicle.Item(3, e.RowIndex)
                                          End Sub))
        End If
    End Sub
    ''' <summary>Typing into the blank last row gives the grid the next blank row, which Enter moves down to.</summary>
    Private Sub DgvVehicle_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvVehicle.CellBeginEdit
        If e.RowIndex = Acdt.Rows.Count - 1 Then Acdt.Rows.Add()
    End Sub
    ''' <summary>
    ''' Read-only cells (Sn, Description, Profit Centre name) are skipped with Tab, except straight
    ''' after Left, when TxtVou.Tag is "Y". Clearing the tag on every cell entry makes that
    ''' exception apply to one move only.
    ''' </summary>
    Private Sub DgvVehicle_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.CellEnter
        Try
            If DgvVehicle.CurrentCell.ReadOnly = True Then
                If TxtVou.Tag <> "Y" Then SendKeys.Send("{Tab}")

            End If
            TxtVou.Tag = ""
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Leaving a cell clears any error shown for it.
    ''' </summary>
    Private Sub DgvVehicle_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.CellLeave
        Try
            ErrMsg.SetError(LblError, "")
            LblError.Text = ""
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Checks codes before the cell commits.
    ''' </summary>
    Private Sub DgvVehicle_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvVehicle.CellValidating
        Try
            ' The grid takes the focus from its editor before the editor is removed: Mono would hand it
            ' to the voucher number on the way back, whose Validating reloads the note under the edit.
            If ActiveControl Is DgvVehicle.EditingControl AndAlso ActiveControl IsNot Nothing Then DgvVehicle.Focus()
            LblError.Text = ""
            ' Profit centre, column 7. A blank is allowed. An unknown code opens the search,
            ' seeded with the typed text through LblError, writes the choice into the cell and
            ' shows it in the editor; if something was chosen, Enter commits it, which runs this
            ' check again with the chosen code. The cell is held either way. A known code puts its
            ' name in column 8.
            If e.ColumnIndex = 7 Then
                If Len(Trim(e.FormattedValue)) = 0 Then
                    Exit Sub
                End If
                ProfitDataFn.Get_Profit(Trim(RnullS(e.FormattedValue)), Profitdata, Me.DbService1)
                If Not Profitdata.PrExists Then
                    If Len(Trim(e.FormattedValue)) <> 0 Then
                        LblError.Text = e.FormattedValue
                        ModuleSrch.m_SrchPROFIT(LblError)
                        DgvVehicle.Item(7, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                        DgvVehicle.RefreshEdit()

                        If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                        LblError.Text = ""
                    End If
                    e.Cancel = True
                    Exit Sub
                Else
                    ErrMsg.Clear()
                    DgvVehicle.Item(8, e.RowIndex).Value = Profitdata.Prnm
                End If
            ElseIf e.ColumnIndex = 1 Then
                ' Puts back the normal width after EditingControlShowing widened the column to 500
                ' for suggestions.
                DgvVehicle.Columns("le_cod").Width = 100
                If ActiveControl Is Dtpdt Then Exit Sub
                Dim sarr As Object
                Dim enteredValue As String
                enteredValue = RnullS(e.FormattedValue)
                If InStr(enteredValue, "|") > 0 Then
                    sarr = Split(enteredValue, "|")
                    enteredValue = sarr(1)
                End If

                If Trim(enteredValue) = "." Then TxtNar.Focus() : Exit Sub
                ' A blank code is allowed, which leaves the row empty; Calc_Total ignores rows
                ' without a code.
                If Len(Trim(enteredValue)) = 0 Then
                    Exit Sub
                End If
                ' The header account cannot also be a line account.
                If Trim(enteredValue) = Trim(txtcode.Text) Then LblError.Text = "Duplicate Code" : e.Cancel = True : Exit Sub
                AcdataFn.GetAcmas(RnullS(enteredValue), Acdata, Me.DbService1)
                ' An unknown code opens the account search the same way as the profit centre
                ' above; a known one writes the bare code, the name and AcUntyp into columns 1, 2
                ' and 9.
                If Not Acdata.AcExists Then
                    If Len(Trim(enteredValue)) <> 0 Then
                        LblError.Text = enteredValue

                        ModuleSrch.m_SrchAcmas(LblError, "")
                        DgvVehicle.Item(1, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                        DgvVehicle.RefreshEdit()

                        If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                        LblError.Text = ""
                    End If
                    e.Cancel = True
                    Exit Sub
                Else
                    ErrMsg.Clear()
                    DgvVehicle.Item(1, e.RowIndex).Value = enteredValue
                    DgvVehicle.Item(2, e.RowIndex).Value = Acdata.Acnm
                    DgvVehicle.Item(9, e.RowIndex).Value = Acdata.AcUntyp
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Any value the grid cannot take keeps the cell in edit and shows "Invalid Data Entered".
    ''' </summary>
    Private Sub DgvVehicle_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvVehicle.DataError
        Try
            ErrMsg.SetError(LblError, "")
            LblError.Text = ""
            ErrMsg.SetError(LblError, "Invalid Data Entered")
            LblError.Text = "Invalid Data Entered"

            e.Cancel = True
            Exit Sub
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DgvVehicle_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvVehicle.RowValidating
        Calc_Total()

    End Sub
    ''' <summary>
    ''' Handles keys while the grid itself has focus; keys in an open cell editor go to CellKeyDown.
    ''' F3 searches on the code or PC column. Enter there goes Up (only if this is not the last row,
    ''' since Enter has already moved down) and then Right. On columns from the amount up to LastCol
    ''' it goes Tab then Up, and on LastCol it goes Home.
    ''' </summary>
    Private Sub DgvVehicle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvVehicle.KeyDown
        If e.KeyCode = Keys.Escape Then
            Exit Sub
        End If
        Try
            If DgvVehicle.CurrentCell.ColumnIndex = 1 Then
                If e.KeyCode = Keys.Escape Then Exit Sub
            End If
            If e.KeyCode = Keys.Left Then
                ' Lets the next CellEnter land on a read-only cell instead of tabbing past it.
                TxtVou.Tag = "Y"
            End If

            If e.KeyCode = Keys.F3 Then
                If DgvVehicle.CurrentCell.ColumnIndex = 1 Then
                    LblError.Text = RnullS(DgvVehicle.Item(1, DgvVehicle.CurrentRow.Index).Value)
                    ModuleSrch.m_SrchAcmas(LblError, "")
                    DgvVehicle.Item(1, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                ElseIf DgvVehicle.CurrentCell.ColumnIndex = 7 Then
                    LblError.Text = RnullS(DgvVehicle.Item(7, DgvVehicle.CurrentRow.Index).Value)
                    ModuleSrch.m_SrchPROFIT(LblError)
                    DgvVehicle.Item(7, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                End If
            ElseIf e.KeyCode = Keys.Enter Then
                If DgvVehicle.CurrentCell.ColumnIndex = 1 Or DgvVehicle.CurrentCell.ColumnIndex = 7 Then
                    If DgvVehicle.CurrentRow.Index + 1 < DgvVehicle.Rows.Count Then
                        SendKeys.Send("{UP}")
                    End If
                    SendKeys.Send("{RIGHT}")

                ElseIf DgvVehicle.CurrentCell.ColumnIndex > 2 And DgvVehicle.CurrentCell.ColumnIndex < LastCol Then
                    SendKeys.Send("{TAB}")
                    If DgvVehicle.CurrentRow.Index + 1 < DgvVehicle.Rows.Count Then SendKeys.Send("{UP}")
                ElseIf DgvVehicle.CurrentCell.ColumnIndex = LastCol Then
                    SendKeys.Send("{HOME}")
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Attached to the cell's editor TextBox by EditingControlShowing. F3 seeds the search with the
    ''' editor's text (sender is read late-bound), writes the choice into both the cell and the
    ''' editor, and tabs on. sSrchFlg is cleared afterwards, so a second F3 does nothing until the
    ''' editor is shown again.
    ''' </summary>
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Exit Sub
        End If
        Try
            If e.KeyCode = Keys.F3 Then
                If sSrchFlg = "A" Then
                    LblError.Text = sender.text
                    ModuleSrch.m_SrchAcmas(LblError, "")
                    DgvVehicle.Item(1, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                    sender.text = LblError.Text
                    Call SendKeys.Send("{Tab}")
                    LblError.Text = ""

                ElseIf sSrchFlg = "P" Then
                    LblError.Text = sender.text
                    ModuleSrch.m_SrchPROFIT(LblError)
                    DgvVehicle.Item(7, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                    sender.text = LblError.Text
                    Call SendKeys.Send("{Tab}")
                    LblError.Text = ""
                End If
                sSrchFlg = ""
            End If
        Catch
        End Try
    End Sub
    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' The grid reuses one editor TextBox across cells, so suggestions switched on for the code
    ''' column are switched off again everywhere else. Each handler is removed before it is added,
    ''' so showing the same editor many times still leaves one subscription.
    ''' </summary>
    Private Sub DgvVehicle_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvVehicle.EditingControlShowing
        Try
            If DgvVehicle.CurrentCell.ColumnIndex = 1 Then
                DgvVehicle.Columns("le_cod").Width = 500
                Dim txtBox As TextBox = TryCast(e.Control, TextBox)
                If txtBox IsNot Nothing Then
                    txtBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
                    txtBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
                    txtBox.AutoCompleteCustomSource = Module1.DataCollection
                End If
            Else
                Dim txtBox As TextBox = TryCast(e.Control, TextBox)
                If txtBox IsNot Nothing Then
                    txtBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
                    txtBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
                    txtBox.AutoCompleteCustomSource = Nothing
                End If
            End If


            ' Recorded for every cell, not only for the code and PC columns.
            m_EditingRow = DgvVehicle.CurrentRow.Index
            m_EditCol = DgvVehicle.CurrentCell.ColumnIndex
            sSrchFlg = ""

            If DgvVehicle.CurrentCell.ColumnIndex = 1 AndAlso TypeOf e.Control Is TextBox Then

                sSrchFlg = "A"
                RemoveHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                AddHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                RemoveHandler DirectCast(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
                AddHandler DirectCast(e.Control, TextBox).KeyDown, AddressOf CellKeyDown


            End If
            If DgvVehicle.CurrentCell.ColumnIndex = 0 AndAlso TypeOf e.Control Is TextBox Then

                RemoveHandler DirectCast(e.Control, TextBox).GotFocus, AddressOf SkipSlno
                AddHandler DirectCast(e.Control, TextBox).GotFocus, AddressOf SkipSlno
            End If

            If DgvVehicle.CurrentCell.ColumnIndex = 7 AndAlso TypeOf e.Control Is TextBox Then

                sSrchFlg = "P"
                RemoveHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                AddHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                RemoveHandler DirectCast(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
                AddHandler DirectCast(e.Control, TextBox).KeyDown, AddressOf CellKeyDown

            End If

        Catch
        End Try
    End Sub
    Private Sub SkipSlno(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub DgvVehicle_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DgvVehicle.RowsAdded
        Try


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the position of each row as it is entered (row 0 shows 1); Calc_Total renumbers all
    ''' rows later.
    ''' </summary>
    Private Sub DgvVehicle_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.RowEnter
        Try

            DgvVehicle.Item(0, e.RowIndex).Value = e.RowIndex + 1

        Catch
        End Try
    End Sub

    Private Sub CmdAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdjust.Click
        If m_Sysc.BPayment And LblCabank.Tag = "SC" Then
            LblCol.Text = TransformN(Val(LblTotal.Text), 13, m_IDecpos, True)

            Get_Bills(1, Trim(txtcode.Text), Trim(txtBc.Text))
        Else
        End If
    End Sub

    ''' <summary>
    ''' Recomputes after each typed adjustment or discount.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' A click on Sel (column 8) switches the row: a ticked row gets Adjamt 0, and an unticked row
    ''' takes its whole bill amount.
    ''' </summary>
    Private Sub ColGrid_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        If e.ColumnIndex = 8 AndAlso e.RowIndex >= 0 Then
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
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
    ''' Skipped while Fill_BillBack reads the grid. Adjustment and discount together may not exceed
    ''' the bill amount, compared as absolute values, unless both are zero: with Amount 100 and
    ''' Discount 10, an adjustment of 90 passes and 95 holds the cell.
    ''' </summary>
    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""

            If e.ColumnIndex = 3 Then
                If Abs(rnull(ColGrid.Item(2, e.RowIndex).Value)) < (Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid.Item(4, e.RowIndex).Value))) And Not (Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid.Item(4, e.RowIndex).Value))) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            ElseIf e.ColumnIndex = 4 Then
                If Abs(rnull(ColGrid.Item(2, e.RowIndex).Value)) < (Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid.Item(3, e.RowIndex).Value))) And Not (Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid.Item(3, e.RowIndex).Value))) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Space on Sel changes only Adjamt, and Calc_Coltotal then sets Sel to match it. F12 on Adjamt
    ''' fills in the full bill amount. Escape sets Esc and closes the panel; moving the focus to
    ''' TxtNar then runs ColGrid_LostFocus, which, with Esc set, writes the adjustments back.
    ''' </summary>
    Private Sub ColGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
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

            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = ColGrid.Item(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If

            If e.KeyCode = Keys.Escape Then
                Esc = True
                If CheckColtotal() Then

                    Framain.Enabled = True
                    FraSave.Enabled = True
                    FraCol.Visible = False
                    TxtNar.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' When the adjustments exceed the ledger total (LblBal below zero), the Billrow line's amount
    ''' is raised to the adjusted sum: LblCol 400 with adjustments of 450 gives -50, and the line
    ''' becomes 450. Both branches return True, while an exception leaves the default False and
    ''' keeps the focus in ColGrid.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try

            If Val(LblBal.Text) < 0 Then
                DgvVehicle.Rows(Billrow).Cells("le_amt").Value = TransformN(Val(LblAdj.Text), 12, m_IDecpos, True)
                CheckColtotal = True
            Else
                CheckColtotal = True
            End If
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Writes back when Escape was pressed or when focus has moved to another control. It passes
    ''' the line number and code kept in Lblslno and Val(LblCabank.Tag) as Acid, then closes the
    ''' panel.
    ''' </summary>
    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub

            If Esc Or ActiveControl?.Name <> "ColGrid" Then

                If CheckColtotal() Then
                    Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(LblCabank.Tag))
                    FraCol.Visible = False
                    Framain.Enabled = True
                    FraSave.Enabled = True
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Skipped while Fill_BillBack reads the grid.
    ''' </summary>
    Private Sub ColGrid_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub
    ''' <summary>
    ''' Replaces the stored adjustments for this voucher and line: it deletes them all first and
    ''' then adds one row for each bill whose adjustment plus discount is not zero, so writing back
    ''' twice does not double them. ColGrid.Tag "Y" silences the bill grid's handlers meanwhile and
    ''' is cleared on both paths.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double)

        Try
            ColGrid.Tag = "Y"

            RctDataFn.DelHashcol("OD", Val(TxtVou.Text), slno, Me.DbService1)

            For Each objrow As DataGridViewRow In ColGrid.Rows


                If rnull(objrow.Cells("adjamt").Value) + rnull(objrow.Cells("disamt").Value) <> 0 Then
                    Try
                        ' The bill date is read back as dd/MM/yyyy, the exact format Get_Bills
                        ' wrote it in. A failure on one row is shown, and the loop goes on with
                        ' the rest.
                        RctDataFn.AddHashcol("OD", Val(TxtVou.Text), ComputerName(), slno, RnullS(objrow.Cells("billno").Value), Date.ParseExact(Trim(RnullS(objrow.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture), rnull(objrow.Cells("adjamt").Value), rnull(objrow.Cells("disamt").Value), 0, 0, Code, RnullS(objrow.Cells("avtyp").Value), rnull(objrow.Cells("avno").Value), rnull(objrow.Cells("asn").Value), Acid, Val(txtBc.Tag), Me.DbService1)
                    Catch ex As Exception
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ColGrid.Tag = ""
        Catch
            ColGrid.Tag = ""
            MessageBox.Show(Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' A new voucher with a zero total and a blank first line sends the focus back to the number
    ''' without saving. Otherwise the same checks as Save run before the voucher is saved and
    ''' reported.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Try


            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(DgvVehicle.Item(1, 0).Value))) = 0 Then
                TxtVou.Focus() : Exit Sub
            End If
            If Len(Trim(txtcode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(txtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            If m_Backdays <> 0 Then
                If Format(Dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(Dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range") : Exit Sub

                End If
            End If

            ' Printing saves first, and the report reads the stored voucher from the service. A
            ' refused save stops here; after a save the form is cleared like after Save.
            If Not SaveData() Then Exit Sub
            Dim Rpt_Viewer As New Rpt_Viewer
            Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim vouDt As New DataTable
            Dim vouadjDt As New DataTable
            Dim ReportinvDt As New DataTable
            ' Runs before ClearAll, so TxtVou still holds the number just saved.
            vouDt = RctDataFn.GetRPTodrVou(Val(TxtVou.Text), Me.DbService1)
            vouadjDt = RctDataFn.GetRPTODRVouAdj(Val(TxtVou.Text), Me.DbService1)


            ' The report file is loaded from Reports under the program's start folder, and the
            ' viewer opens without blocking, so the form is cleared straight away.
            cryRpt.Load(Application.StartupPath + "\Reports\ODR.rpt")
            cryRpt.SetDataSource(vouDt)


            Rpt_Viewer.CrptV.ReportSource = cryRpt
            Rpt_Viewer.Show()

            ClearAll()
            TxtVou.Focus()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    Private Sub txtcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcode.TextChanged

    End Sub

    Private Sub TxtVou_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVou.TextChanged

    End Sub
End Class
End Namespace
