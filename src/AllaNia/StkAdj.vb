' Drives a stock adjustment voucher form. A voucher number typed in txtVouNo loads the header into
' SpBilldata and the lines into M_SpDt, and Scatter copies those lines into SpDt, the table bound
' to DgvVehicle. New lines start in the entry boxes: a product code in TxtPc and its quantities,
' then BtnIadd lists that product's batches through Showstock. Choosing a batch with Enter hands
' its id and rate to AddtoGrid, which appends the row, or replaces the row whose Edit button was
' pressed. Calc_Total prices the add and less quantities for the two value labels. Save writes the
' grid as XML through Setdata and Insertdata; Update does the same, checks batch stock with
' Check_stock, posts through UpdateSpAdj and may open the printed voucher.
Imports System.Windows.Forms.DataGridView

Namespace allaNia
Public Class StkAdj

#Region "declaration"
    ''' <summary>
    ''' Header of the voucher being worked on. GetSpAdjDet fills it on load and Setdata fills it
    ''' before each save or update; UpdateSpAdj and the report read Sbhvn, Sbhbc and Billno from it.
    ''' </summary>
    Private SpBilldata As New ClassSpAdj
    Private SpBilldataFn As New ClassSpAdjFn
    Private sSrchFlg As String
    ''' <summary>
    ''' True once the typed voucher is found to exist, or after a save. Setdata turns it into
    ''' SbhExists, and Scatter takes the date from the header only when it is set.
    ''' </summary>
    Private Editing As Boolean
    ''' <summary>
    ''' Lines as returned by GetSpAdjDet, which Scatter copies from. Setdata later points it at the
    ''' grid's own table so that table can be written as XML.
    ''' </summary>
    Private M_SpDt As New DataTable
    ''' <summary>
    ''' The table bound to DgvVehicle. Scatter rebuilds it, AddtoGrid appends to it, and ClearAll
    ''' empties it, which also empties the grid.
    ''' </summary>
    Private SpDt As New DataTable
    Private SpMasData As New ClassProduct
    Private SpMasDataFn As New ClassProductFn
    Private Sysc As New Classsetmas
    Private SyscFn As New ClasssetmasFn
    Private BRdata As New ClassBrmas
    Private BRdataFn As New ClassBrmasFn
    Private Lastcol As Integer
    ''' <summary>
    ''' Batch id of the line being entered. It is set from the stock list or from an edited row,
    ''' written into ad_stid by AddtoGrid, and reset to 0 afterward or on Escape.
    ''' </summary>
    Private Stid As Double
    ''' <summary>
    ''' Set to "K" after a batch is picked from Liststock, which cmdSave_GotFocus uses to send focus
    ''' back to the grid. DgStock_KeyDown tests it for "Y" to choose its target row.
    ''' </summary>
    Private Dflg As String
    Private Currow As Integer
    ''' <summary>
    ''' True from a press of a row's Edit button until the next AddtoGrid, telling AddtoGrid to
    ''' remove that row before appending the edited line.
    ''' </summary>
    Private Proediting As Boolean

#End Region


    ''' <summary>
    ''' Rebuilds SpDt from M_SpDt with nine columns, all typed as strings, then rebinds and styles
    ''' the grid. Under On Error Resume Next, a failing step is passed over and the remaining steps
    ''' still run.
    ''' </summary>
    Private Sub Scatter()
        On Error Resume Next
        If Editing = True Then
            With SpBilldata
                MskDate.Value = .Sbdt

            End With
        End If
        Dim M_CopySpdt As DataRow
        ' Making a new table, rather than clearing the old one, lets the column set be defined
        ' afresh on every load.
        SpDt = Nothing
        DgvVehicle.DataSource = Nothing
        SpDt = New DataTable
        SpDt.Clear()
        Dim ColSlno As DataColumn = New DataColumn("ad_slno", GetType(System.String))
        SpDt.Columns.Add(ColSlno)
        Dim Colspcode As DataColumn = New DataColumn("ad_spcod", GetType(System.String))
        SpDt.Columns.Add(Colspcode)
        Dim ColspName As DataColumn = New DataColumn("sp_nm", GetType(System.String))
        SpDt.Columns.Add(ColspName)

        Dim Colrate As DataColumn = New DataColumn("ad_rate", GetType(System.String))
        SpDt.Columns.Add(Colrate)
        Dim Colqty As DataColumn = New DataColumn("ad_aqty", GetType(System.String))
        SpDt.Columns.Add(Colqty)
        Dim CollQty As DataColumn = New DataColumn("ad_alqty", GetType(System.String))
        SpDt.Columns.Add(CollQty)
        Dim ColMQty As DataColumn = New DataColumn("ad_mqty", GetType(System.String))
        SpDt.Columns.Add(ColMQty)
        Dim ColMLQty As DataColumn = New DataColumn("ad_mlqty", GetType(System.String))
        SpDt.Columns.Add(ColMLQty)
        Dim ColStid As DataColumn = New DataColumn("ad_stid", GetType(System.String))
        SpDt.Columns.Add(ColStid)

        For Each M_CopySpdt In M_SpDt.Rows
            ' Source columns ad_cod and PM_NM become ad_spcod and sp_nm here. Values are placed by
            ' position, so their order must match the column order defined above.
            SpDt.Rows.Add(rnull((M_CopySpdt("ad_slno"))), RnullS((M_CopySpdt("ad_cod"))), _
                                      RnullS(M_CopySpdt("PM_NM")), rnull((M_CopySpdt("ad_rate"))), _
                                       RnullS(M_CopySpdt("ad_aqty")), TransformN(rnull(M_CopySpdt("ad_alqty")), 6, 0, True, ""), TransformN(rnull(M_CopySpdt("ad_mqty")), 6, 0, True, ""), TransformN(rnull(M_CopySpdt("ad_mlqty")), 6, 0, True, ""), rnull(M_CopySpdt("ad_stid")))
        Next
        ' The button column is added after binding, so dropping any earlier one first keeps
        ' repeated loads from stacking Edit columns. Any error here is passed over by On Error
        ' Resume Next.
        DgvVehicle.Columns.Remove("ad_select")
        DgvVehicle.DataSource = SpDt
        DgvVehicle.EnableHeadersVisualStyles = False
        DgvVehicle.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.SteelBlue
        DgvVehicle.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.White
        DgvVehicle.ColumnHeadersVisible = False


        DgvVehicle.ReadOnly = True
        With DgvVehicle.Columns

            .Item("ad_slno").Width = 50
            .Item("ad_slno").HeaderText = "Sn"
            .Item("ad_slno").DisplayIndex = 0
            .Item("ad_slno").ReadOnly = True

            CType(DgvVehicle.Columns("ad_spcod"), DataGridViewTextBoxColumn).MaxInputLength = 15
            .Item("ad_spcod").Width = 130
            .Item("ad_spcod").HeaderText = "Code"
            .Item("ad_spcod").DisplayIndex = 1

            .Item("sp_NM").Width = 300
            .Item("sp_NM").HeaderText = "Description"
            .Item("sp_NM").ReadOnly = True
            .Item("sp_nm").DisplayIndex = 2

            .Item("ad_rate").Width = 70
            .Item("ad_rate").HeaderText = "Rate"
            .Item("ad_rate").DisplayIndex = 3

            .Item("ad_rate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ad_rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

            .Item("ad_rate").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            .Item("ad_rate").Visible = False

            .Item("ad_aqty").Width = 120
            .Item("ad_aqty").HeaderText = "Add(Std.Pack)"
            .Item("ad_aqty").DisplayIndex = 4

            .Item("ad_aqty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ad_aqty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ad_aqty").DefaultCellStyle.Format = "N3"

            .Item("ad_alqty").Width = 120
            .Item("ad_alqty").HeaderText = "Add(Loose)"
            .Item("ad_alqty").DisplayIndex = 5

            .Item("ad_alqty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ad_alqty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ad_alqty").Visible = False

            .Item("ad_mqty").Width = 120
            .Item("ad_mqty").HeaderText = "Less(Std.Pack)"
            .Item("ad_mqty").DisplayIndex = 6

            .Item("ad_mqty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ad_mqty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ad_mqty").DefaultCellStyle.Format = "N3"


            .Item("ad_mlqty").Width = 120
            .Item("ad_mlqty").HeaderText = "Less(Loose)"
            .Item("ad_mlqty").DisplayIndex = 7

            .Item("ad_mlqty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ad_mlqty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ad_mlqty").Visible = False
            Lastcol = 10
            .Item("ad_stid").Visible = False

            ' Added after the nine bound columns, the button sits at column index 9, which is the
            ' index DgvVehicle_CellClick tests for before starting an edit.
            Dim btn As DataGridViewButtonColumn = New DataGridViewButtonColumn()
            DgvVehicle.Columns.Add(btn)
            btn.Name = "ad_select"
            btn.HeaderText = "Edit"
            btn.ToolTipText = "Edit"
            btn.DefaultCellStyle.BackColor = Color.Yellow
            btn.Width = 50

        End With

        ' Next serial for the entry boxes: with 3 loaded lines it shows 4.
        Txtslno.Text = DgvVehicle.Rows.Count() + 1
        Calc_Total()
        DgvVehicle.Tag = ""
    End Sub
    ''' <summary>
    ''' Lists in Liststock every batch row that Get_Spstock returns for the product in TxtPc and the
    ''' current branch. It shows the summed stock in LblStock, keeping the raw number in the label's
    ''' Tag, and opens FraStock with focus on the list so Enter can pick a batch.
    ''' </summary>
    Private Sub Showstock()

        On Error Resume Next

        Dim m_rssp As New DataTable
        Dim m_rsspFifo As New DataTable

        Dim i As Integer
        Dim w_sTotal As Double
        Dim Lvi As ListViewItem


        DgStock.Refresh()

        m_rsspFifo = New DataTable

        w_sTotal = 0

        SpBilldataFn.Get_Spstock(Trim(TxtPc.Text), Trim(txtBranch.Text), m_rssp)


        Liststock.View = View.Details
        Liststock.GridLines = True
        Liststock.Items.Clear()
        Liststock.OwnerDraw = True


        For Each row As DataRow In m_rssp.Rows
            Lvi = Liststock.Items.Add(row(0))
            ' OwnerDraw is switched off as soon as one row is added, so the header painting in
            ' Liststock_DrawColumnHeader applies only while the list is empty.
            Liststock.OwnerDraw = False

            For i = 1 To m_rssp.Columns.Count - 1
                Lvi.SubItems.Add(RnullS(row(i)))
            Next
            ' Column 6 of the stock result (st_qty) is summed as the total shown in LblStock.
            w_sTotal = w_sTotal + rnull(row(6))

        Next

        LblStock.Text = TransformN((w_sTotal), 15, 3, True, "")
        LblStock.Tag = w_sTotal
        FraStock.Visible = True
        ' The Down key is queued before the list takes focus, so the list receives it and the
        ' highlight moves onto the first batch.
        SendKeys.Send("{DOWN}")
        Liststock.Focus()

    End Sub
    ''' <summary>
    ''' Binds DgvCopy to the vouchers Get_SPAdjcopy returns for the branch. Double-clicking a row
    ''' prints the voucher whose number sits in the grid's first column.
    ''' </summary>
    Private Sub ScatterCopy()
        Dim m_rs As New DataTable

        m_rs.Clear()

        m_rs = SpBilldataFn.Get_SPAdjcopy(Trim(txtBranch.Text))

        DgvCopy.DataSource = m_rs

        DgvCopy.EnableHeadersVisualStyles = False
        DgvCopy.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.SteelBlue
        DgvCopy.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.White

        With DgvCopy.Columns
            .Item("in_no").Width = 100
            .Item("in_no").HeaderText = "No."
            .Item("in_no").DisplayIndex = 0
            .Item("in_no").ReadOnly = True

            .Item("in_dt").Width = 100
            .Item("in_dt").HeaderText = "Date"
            .Item("in_dt").DisplayIndex = 1
            .Item("in_dt").ReadOnly = True

        End With
    End Sub
    ''' <summary>
    ''' Loads the spADJ.rpt layout from the Reports folder under the startup path. It fills the
    ''' layout with RPT_SPAdj rows for the bill and branch, sets the firm name parameter, and shows
    ''' it in a non-modal viewer with export hidden.
    ''' </summary>
    Private Sub View_Spbill(ByVal Billno As String, ByVal Brcod As String)



        Dim RPT_FORM As New Rpt_Viewer
        Dim CR_ADJ As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim M_Rptdt As New DataTable

        M_Rptdt = SpBilldataFn.RPT_SPAdj(Billno, Brcod)

        CR_ADJ.Load(Application.StartupPath + "\Reports\spADJ.rpt")

        RPT_FORM.CrptV.ShowExportButton = False
        CR_ADJ.SetDataSource(M_Rptdt)
        CR_ADJ.SetParameterValue("Firmnm", m_sFirm)
        RPT_FORM.CrptV.ReportSource = CR_ADJ
        RPT_FORM.Show()

    End Sub
    ''' <summary>
    ''' First drops grid rows that have no product code, then values each line in loose units. The
    ''' less value is (ad_mqty × CPM_UN + ad_mlqty) × CPM_SRT / CPM_UN; the add value uses ad_aqty
    ''' and ad_alqty the same way.
    ''' </summary>
    Private Sub Calc_Total()

        ' The outer Try swallows any error, leaving both labels with their previous values.
        Try
            Dim Vrow As DataGridViewRow
            Dim i As Integer
            Dim Mqty, Aqty, Avalue, Mvalue As Double
            Mvalue = 0 : Avalue = 0

            DgvVehicle.Refresh()

            For Each Vrow In DgvVehicle.Rows

                Try
                    If Len(Trim(RnullS(Vrow.Cells("ad_spcod").Value))) = 0 Then
                        DgvVehicle.Rows.Remove(Vrow)

                    End If
                Catch ex As Exception

                End Try

            Next

            For i = 0 To DgvVehicle.Rows.Count() - 1
                SpMasDataFn.GetProMas(Trim(RnullS(DgvVehicle.Rows(i).Cells("ad_spcod").Value)), SpMasData)
                ' Lines whose code is not in the product master add nothing to either total.
                If SpMasData.CPM_EXIST = True Then
                    ' With CPM_UN 12 and CPM_SRT 60, a line of 2 packs and 3 loose gives 27 units,
                    ' valued 27 × 60 / 12 = 135.
                    Mqty = rnull(DgvVehicle.Rows(i).Cells("ad_mqty").Value) * rnull(SpMasData.CPM_UN)
                    Mqty = Mqty + rnull(DgvVehicle.Rows(i).Cells("ad_mlqty").Value)
                    Aqty = rnull(DgvVehicle.Rows(i).Cells("ad_aqty").Value) * rnull(SpMasData.CPM_UN)
                    Aqty = Aqty + rnull(DgvVehicle.Rows(i).Cells("ad_alqty").Value)

                    Mvalue = Mvalue + (Mqty * SpMasData.CPM_SRT / SpMasData.CPM_UN)
                    Avalue = Avalue + (Aqty * SpMasData.CPM_SRT / SpMasData.CPM_UN)
                End If
            Next i
            LblAvalue.Text = TransformN(Avalue, 12, m_IDecpos, True, "")
            LblLvalue.Text = TransformN(Mvalue, 12, m_IDecpos, True, "")
            DgvVehicle.Tag = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns False and shows a message at the first line that has no batch, has an unknown
    ''' product, or asks for more than its batch holds. Only less quantities are compared with
    ''' stock; add quantities are not.
    ''' </summary>
    Private Function Check_stock() As Boolean

        Check_stock = True
        Try
            Dim Vrow As DataGridViewRow
            Dim wstock, qty As Double
            Dim BatchQty As New System.Collections.Generic.Dictionary(Of String, Double)
            qty = 0
            For Each Vrow In DgvVehicle.Rows
                If Len(Trim(RnullS(Vrow.Cells("ad_spcod").Value))) <> 0 Then
                    If rnull(Vrow.Cells("ad_stid").Value) = 0 Then
                        MsgBox("No Batch Selected for item " + RnullS(Vrow.Cells("sp_nm").Value))
                        Check_stock = False
                        Exit Function
                    End If

                    SpMasDataFn.GetProMas(Trim(RnullS(Vrow.Cells("ad_spcod").Value)), SpMasData)

                    If SpMasData.CPM_EXIST = False Then
                        Check_stock = False
                        MsgBox("Invalid product")
                        Exit Function
                    End If

                    ' The less quantity is converted to loose units, matching how Calc_Total
                    ' counts it.
                    qty = rnull(Vrow.Cells("ad_mqty").Value) * rnull(SpMasData.CPM_UN)
                    qty = qty + rnull(Vrow.Cells("ad_mlqty").Value)
                    ' Lines with the same product and batch are summed under one key and checked
                    ' together. Taking 10 and then 5 units from a batch holding 12 passes the
                    ' first line and fails the second at 15.
                    Dim BatchKey As String = SpMasData.CPM_COD & "|" & rnull(Vrow.Cells("ad_stid").Value)
                    If BatchQty.ContainsKey(BatchKey) Then qty = qty + BatchQty(BatchKey)
                    BatchQty(BatchKey) = qty
                    wstock = SpBilldataFn.Get_stockid(SpMasData.CPM_COD, Trim(txtBranch.Text), rnull(Vrow.Cells("ad_stid").Value))
                    If wstock < qty Then
                        MsgBox("Insufficient Stock for item " + RnullS(Vrow.Cells("sp_nm").Value))
                        Check_stock = False
                        Exit Function
                    End If
                End If
            Next
        Catch ex As Exception
            Check_stock = False
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Refreshes the totals, fills SpBilldata and passes it to Insertdata. Setting Editing
    ''' afterward makes later Setdata calls report the voucher as existing.
    ''' </summary>
    Private Sub SaveData()

        DgvVehicle.Tag = "Y"
        Calc_Total()
        If Setdata() = True Then
            SpBilldataFn.Insertdata(SpBilldata)
            Editing = True
        End If
        DgvVehicle.Tag = "Y"
    End Sub

    ''' <summary>
    ''' Serialises the grid's whole table as XML into Spdet, naming it "Table" so each line is
    ''' written as a Table element. It also copies the voucher number, date, branch and existence
    ''' flag into SpBilldata, and always returns True.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim str As New System.IO.StringWriter
        ' This is the same table object as SpDt, so the blank-code rows Calc_Total removed are
        ' already gone from it.
        M_SpDt = DgvVehicle.DataSource
        M_SpDt.TableName = "Table"
        M_SpDt.WriteXml(str)
        With SpBilldata
            .Sbhvn = Val(txtVouNo.Text)
            .Sbdt = MskDate.Value
            .Sbhbc = txtBranch.Text
            .Sbhvn = txtVouNo.Text
            .Spdet = str.ToString()
            If Editing = True Then
                .SbhExists = True
            Else
                .SbhExists = False
            End If
        End With

        Setdata = True
    End Function

    ''' <summary>
    ''' Resets the date, takes a new number from GetVouno and empties the bound table, which blanks
    ''' the grid.
    ''' </summary>
    Private Sub ClearAll()

        MskDate.Value = m_Date
        txtVouNo.Text = SpBilldataFn.GetVouno()
        SpDt.Clear()

    End Sub

    ''' <summary>
    ''' Each time the voucher box is entered, the form resets to a new voucher, so recalling an old
    ''' one means typing its number over the generated one. A number that reads as 0 becomes 1.
    ''' </summary>
    Private Sub txtVouNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVouNo.GotFocus

        ClearAll()
        If Val(txtVouNo.Text) = 0 Then
            txtVouNo.Text = 1
        End If

    End Sub

    ''' <summary>
    ''' An empty box keeps focus. When a login branch is set, an existing voucher of another branch
    ''' is refused before the grid is touched; otherwise Scatter shows whatever lines GetSpAdjDet
    ''' put into M_SpDt.
    ''' </summary>
    Private Sub txtVouNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVouNo.Validating
        If Len(Trim(txtVouNo.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Re-enables Save, which cmdSave_Click disables after a save.
        cmdSave.Enabled = True
        CmdUpdate.Enabled = True
        If Val(txtVouNo.Text) = 0 Then
            txtVouNo.Text = "1"
        End If

        SpBilldataFn.GetSpAdjDet(Val(txtVouNo.Text), SpBilldata, M_SpDt)


        If SpBilldata.SbhExists = False Then
            Editing = False
        Else
            Editing = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                If Trim(m_BranchCode) <> Trim(SpBilldata.Sbhbc) Then
                    MessageBox.Show("This voucher does not belongs to Default Branch")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        Scatter()

    End Sub
    Private Sub SPAdj_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub SPBill_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Turning validation off lets the form close even while a control such as TxtPc would
        ' cancel its Validating event.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable

        e.Cancel = False
    End Sub
    Private Sub SPBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape asks to close only when the batch panel is hidden and the grid is in EditOnEnter
        ' mode. Enter acts as Tab everywhere except on buttons and grids, which keep their own
        ' Enter handling.
        If e.KeyCode = Keys.Escape And FraStock.Visible = False Then
            If DgvVehicle.EditMode = DataGridViewEditMode.EditOnEnter Then
                If MsgBox("Do you want exit  ", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Close()
                Else

                End If
            Else

            End If

        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub SPBill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Semicolons that reach this handler are replaced with the null char, so they are never
        ' entered.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub SPBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Loads settings through the web service, then sets the branch. With branch accounting,
        ' the branch controls appear, a login branch code fixes and names the branch, and a user
        ' branch disables the box; without it, the default branch is used.
        DbService1.Url = m_URL
        SyscFn.GET_SETTINGS(Sysc, DbService1)
        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        If m_Sysc.BranchAccounting = True Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then

                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                txtBranch.TabStop = False

            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
            End If
        Else
            txtBranch.Text = m_DefaultBranch


        End If
        ClearAll()
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' A code still in TxtPc means an item was typed but never added to the grid. The first
        ' grid row's ad_spcod (column 1) must also be filled.
        If Len(Trim(TxtPc.Text)) <> 0 Then
            MsgBox("Incomplete Entry")
            TxtPc.Focus()
            Exit Sub
        End If
        If DgvVehicle.RowCount = 0 OrElse Len(Trim(RnullS(DgvVehicle.Item(1, 0).Value))) = 0 Then
            MessageBox.Show("No Record entered")
            Exit Sub
        End If
        ' Save stays disabled until txtVouNo_Validating runs again.
        cmdSave.Enabled = False
        SaveData()
        ClearAll()
        ' Focusing the voucher box fires txtVouNo_GotFocus, which resets the form once more.
        txtVouNo.Focus()

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        Me.Close()
    End Sub
    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    ''' <summary>
    ''' F3 and F4 do the same thing. When sSrchFlg is "I", the product search runs on LblError as a
    ''' carrier for the typed text, and the chosen code goes into column 1 (ad_spcod) of the current
    ''' row and back into the editing control. Either key clears the flag.
    ''' </summary>
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "I" Then
                LblError.Text = sender.text
                m_srchpromas(LblError, "")
                DgvVehicle.Item(1, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                sender.text = LblError.Text
                LblError.Text = ""
            End If
            sSrchFlg = ""
        End If

        If e.KeyCode = Keys.F4 Then
            If sSrchFlg = "I" Then
                LblError.Text = sender.text
                m_srchpromas(LblError, "")
                DgvVehicle.Item(1, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                sender.text = LblError.Text
                LblError.Text = ""
            End If
            sSrchFlg = ""
        End If

    End Sub

    ''' <summary>
    ''' Moves to the fourth column of the next row; on the last row the index error is swallowed.
    ''' </summary>
    Private Sub SkipSlno(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            DgvVehicle.CurrentCell = DgvVehicle.Rows(DgvVehicle.CurrentRow.Index + 1).Cells(3)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DgvVehicle_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.CellClick
        'edit


        Try
            Currow = e.RowIndex
            ' Column 9 is the Edit button added by Scatter. Clicking it copies the row into the
            ' entry boxes, restores its batch id, and sets Proediting so the next AddtoGrid
            ' replaces this row, which AddtoGrid finds by the Sn placed in Txtslno.
            If e.ColumnIndex = 9 Then
                Txtslno.Text = RnullS(DgvVehicle.CurrentRow.Cells("ad_slno").Value)
                TxtPc.Text = RnullS(DgvVehicle.CurrentRow.Cells("ad_spcod").Value)
                TxtAqty.Text = RnullS(DgvVehicle.CurrentRow.Cells("ad_aqty").Value)
                TxtAlqty.Text = RnullS(DgvVehicle.CurrentRow.Cells("ad_alqty").Value)
                TxtLqty.Text = RnullS(DgvVehicle.CurrentRow.Cells("ad_mqty").Value)
                TxtLlqty.Text = RnullS(DgvVehicle.CurrentRow.Cells("ad_mlqty").Value)
                Stid = rnull(DgvVehicle.CurrentRow.Cells("ad_stid").Value)

                SpMasDataFn.GetProMas(TxtPc.Text, SpMasData)
                If SpMasData.CPM_EXIST = True Then Lblpc.Text = SpMasData.CPM_NM

                Proediting = True

                TxtPc.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DgvVehicle_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.CellDoubleClick
        Exit Sub

    End Sub
    Private Sub DgvVehicle_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.CellEnter
        'edit
        Try


            ' Cells of a button column show their value as the caption, so the row being entered
            ' gets its "Edit" text here.
            DgvVehicle.Rows(DgvVehicle.CurrentRow.Index).Cells("ad_select").Value = "Edit"

            txtVouNo.Tag = ""
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DgvVehicle_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.RowEnter
        Try
            ' Keeps Sn equal to the row's position plus one, which AddtoGrid relies on when it
            ' removes row Slno − 1.
            DgvVehicle.Item(0, e.RowIndex).Value = e.RowIndex + 1

        Catch ex As Exception

        End Try
    End Sub
    Private Sub DgvVehicle_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvVehicle.RowValidating
        Try
            ' Totals are refreshed each time the user leaves a row.
            Calc_Total()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpdate.Click
        ' Same guards as cmdSave_Click.
        If Len(Trim(TxtPc.Text)) <> 0 Then
            MsgBox("Incomplete Entry")
            TxtPc.Focus()
            Exit Sub
        End If

        If DgvVehicle.RowCount = 0 OrElse Len(Trim(RnullS(DgvVehicle.Item(1, 0).Value))) = 0 Then
            MessageBox.Show("No Record entered")
            Exit Sub
        End If
        ' SaveData stores the voucher before Check_stock runs, so a failed stock check stops only
        ' the posting and the printing.
        SaveData()
        If Check_stock() = False Then Exit Sub
        CmdUpdate.Enabled = False
        SpBilldataFn.UpdateSpAdj(SpBilldata.Sbhvn, SpBilldata.Sbhbc, m_Constring, m_LogedinUser, SpBilldata, 0)


        ' If posting yields a bill number, the printed voucher is opened for it.
        If Len(Trim(SpBilldata.Billno)) <> 0 Then
            View_Spbill(Trim(SpBilldata.Billno), Trim(txtBranch.Text))
        End If

        ClearAll()
        txtVouNo.Focus()
        CmdUpdate.Enabled = True

    End Sub

    Private Sub DgvCopy_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvCopy.DoubleClick

        ' Prints the voucher whose number is in the first column of the selected copy row, for the
        ' current branch.
        View_Spbill(Trim(RnullS(DgvCopy(0, DgvCopy.CurrentRow.Index).Value)), Trim(txtBranch.Text))


    End Sub

    Private Sub DgStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgStock.KeyDown

        On Error Resume Next

        ' Enter puts the selected batch's ST_ID into ad_stid of the current grid row when Dflg is
        ' "Y", and otherwise into the row above it. Under On Error Resume Next, a missing row just
        ' skips the assignment. The panel then closes and focus returns to the grid's first cell.
        If e.KeyCode = Keys.Enter Then
            If Dflg = "Y" Then
                DgvVehicle.Rows(DgvVehicle.CurrentRow.Index).Cells("ad_stid").Value = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("ST_ID").Value)
            Else
                DgvVehicle.Rows(DgvVehicle.CurrentRow.Index - 1).Cells("ad_stid").Value = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("ST_ID").Value)


            End If

            Dflg = ""
            FraStock.Visible = False
            DgvVehicle.Focus()
            SendKeys.Send("{home}")
            Exit Sub

        End If

    End Sub
    Private Sub FraStock_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FraStock.Enter

    End Sub

    ''' <summary>
    ''' Paints each header as white bold text on steel blue, matching the grid headers. It is raised
    ''' only while OwnerDraw is True.
    ''' </summary>
    Private Sub Liststock_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles Liststock.DrawColumnHeader
        Using sf As New StringFormat
        e.DrawBackground()
        e.Graphics.FillRectangle(Brushes.SteelBlue, e.Bounds)
        Using fnt As New Font("Arial", 8, FontStyle.Bold)
        e.Graphics.DrawString(e.Header.Text, fnt, Brushes.White, e.Bounds, sf)
        End Using
        End Using

    End Sub

    Private Sub Liststock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Liststock.KeyDown

        ' Enter takes the focused batch's id from sub-item 9, sets Dflg to "K", and adds the line
        ' under the serial in Txtslno. Escape drops the batch and returns focus to the add button.
        If e.KeyCode = Keys.Enter Then
            If Liststock.Items.Count = 0 Then Exit Sub
            Stid = rnull(Liststock.Items(Liststock.FocusedItem.Index).SubItems(9).Text)
            ' The batch's net rate (sub-item 8, its cost, as Assembly takes a batch's) is the line's rate:
            ' AddtoGrid reads it from TxtAqty.Tag.
            TxtAqty.Tag = rnull(Liststock.Items(Liststock.FocusedItem.Index).SubItems(8).Text)
            Dflg = "K"
            FraStock.Visible = False

            AddtoGrid(Val(Txtslno.Text))


        ElseIf e.KeyCode = Keys.Escape Then
            Stid = 0
            FraStock.Visible = False
            BtnIadd.Focus()
        End If


    End Sub

    Private Sub Liststock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Liststock.SelectedIndexChanged

    End Sub

    Private Sub cmdSave_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.GotFocus
        ' Right after a batch pick, focus that lands on Save is sent back to the grid, one row
        ' down at its first cell, and the flag is cleared.
        If Dflg = "K" Then
            Dflg = ""
            DgvVehicle.Focus()
            SendKeys.Send("{down}")
            SendKeys.Send("{HOME}")
        End If
    End Sub


    Private Sub BtnIadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIadd.Click
        Showstock()

    End Sub
    ''' <summary>
    ''' Appends the entry boxes as a new line of the bound table, using Stid as the batch and
    ''' TxtAqty.Tag as the rate. An unknown product leaves the grid unchanged and cancels any
    ''' pending edit.
    ''' </summary>
    Private Sub AddtoGrid(ByVal Slno As Integer)

        Dim ss As New DataTable
        SpMasDataFn.GetProMas(Trim(TxtPc.Text), SpMasData)
        If SpMasData.CPM_EXIST = False Then
            Proediting = False

            Exit Sub
        End If


        If Len(Trim(TxtPc.Text)) <> 0 Then
            SpDt = DgvVehicle.DataSource

            ' An edit is done by removing the grid row at Slno − 1 and appending. Editing Sn 2 of
            ' 4 rows removes index 1 and adds the new line at the end as Sn 4.
            If Proediting = True Then 'delete row on edit
                Dim RowIdx As Integer = 0
                For Each try_row As DataGridViewRow In DgvVehicle.Rows
                    If RowIdx = Slno - 1 Then
                        DgvVehicle.Rows.Remove(try_row)

                    End If
                    RowIdx += 1
                Next
            End If

            ' The serial is recomputed from the row count, so the number passed in only chooses
            ' which row an edit removes.
            Slno = SpDt.Rows.Count + 1

            SpDt.Rows.Add(Slno, TxtPc.Text, (Lblpc.Text), _
                  TransformN(Val(TxtAqty.Tag), 10, m_IDecpos, True, ""), _
                  TxtAqty.Text, TxtAlqty.Text, TxtLqty.Text, TxtLlqty.Text, Stid)

            Proediting = False
            TxtPc.Text = ""
            Lblpc.Text = ""
            TxtAqty.Text = ""
            TxtAlqty.Text = ""
            TxtLqty.Text = ""
            TxtLlqty.Text = ""
            ' After adding, the entry boxes are cleared and Txtslno shows the next serial.
            Stid = 0
            Txtslno.Text = DgvVehicle.Rows.Count() + 1
            TxtPc.Focus()

        End If


    End Sub
    Private Sub TxtPc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPc.KeyDown
        ' F3 opens the product search for TxtPc.
        If e.KeyCode = Keys.F3 Then
            m_srchpromas(TxtPc, "")

        End If
    End Sub

    Private Sub TxtPc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPc.Validating
        ' Leaving toward Exit, Save, Update or the grid skips validation, so an empty or
        ' unfinished code does not trap focus. cmdSave_Click and CmdUpdate_Click reject a leftover
        ' code instead.
        If ActiveControl Is cmdExit Or ActiveControl Is cmdSave Or ActiveControl Is CmdUpdate Or ActiveControl Is DgvVehicle Then Exit Sub
        If Len(Trim(TxtPc.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        ' An unknown code keeps focus and opens the search; a known one shows its name in Lblpc.
        SpMasDataFn.GetProMas(Trim(TxtPc.Text), SpMasData)
        If SpMasData.CPM_EXIST = False Then
            e.Cancel = True
            m_srchpromas(TxtPc, "")
            Exit Sub

        Else
            Lblpc.Text = SpMasData.CPM_NM

        End If
    End Sub

    Private Sub txtVouNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVouNo.TextChanged

    End Sub
    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        Try
            ' F3 opens the branch search; any error is swallowed.
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBranch, "")

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        ' An empty or unknown branch keeps focus; a found one shows its name. Any exception is
        ' swallowed, which lets focus leave.
        Try
            If Len(Trim(txtBranch.Text)) = 0 Then

                e.Cancel = True
                Exit Sub
            End If

            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then

                e.Cancel = True
                Exit Sub
            Else
                LblBranch.Text = BRdata.Brnm


            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
