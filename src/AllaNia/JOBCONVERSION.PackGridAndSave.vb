' Lets the user build and save a job's product lines in the KtFlex1 grid. Scatter fills the header
' controls from RctData when editing, rebuilds the grid through ClearFlex, and appends one row per
' record in Dt before recomputing totals. Packdisplay looks up the product master for the current
' row's code. When the product has no alternate pack quantities, it writes the values into that
' row. Otherwise it shows DgvPack with one row per pack size. SaveData recomputes totals and
' inserts the job only when Setdata succeeds.
Namespace allaNia
Partial Public Class JOBCONVERSION
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Main entry grid: column 1 holds the product code that Packdisplay reads, and Scatter writes
    ''' one job line per row.
    ''' </summary>
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

    Private Sub Packdisplay()
        ' Any failing statement is skipped and execution continues with the next one, so a failed
        ' lookup or grid write does not stop the routine.
        On Error Resume Next

        Dim Dt As DataTable = New DataTable
        Dt = New DataTable
        ' The code in column 1 of the selected row is trimmed and passed to GetProMas, which fills
        ' ProData.
        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST Then
            ' With both alternate quantities zero, the product has only its base pack, so no pack
            ' picker is shown.
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 37) = ProData.CPM_UN
                KtFlex1.TextMatrix(KtFlex1.Row, 5) = ProData.CPM_UNP
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = ProData.CPM_PRT
                ' Totals are recomputed because the row's values have just changed.
                Calc_Total()
            Else
                DgvPack.Visible = True
                Dt.Clear()
                Dt.Columns.Add(New DataColumn("p_qty", GetType(String)))
                Dt.Columns.Add(New DataColumn("p_pac", GetType(String)))
                Dt.Columns.Add(New DataColumn("P_prt", GetType(String)))
                Dt.Columns.Add(New DataColumn("p_mrp", GetType(String)))
                ' The first picker row is always the base pack: its unit quantity, its packing
                ' text, and both rates formatted to m_IDecpos decimals.
                Dt.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0, True), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_PRT), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True))
                If Not rnull(ProData.CPM_Q1) = 0 Then
                    ' Rates scale by the ratio of pack quantity to base unit. For example, a buy
                    ' rate of 10 with unit 1 and Q1 = 12 gives 120. A zero unit is replaced by 1
                    ' so the division cannot fail.
                    Dt.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0, True), RnullS(ProData.CPM_P1), TransformN(rnull(ProData.CPM_PRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True))
                End If
                ' The second alternate pack is added the same way, and only when its quantity is
                ' non-zero.
                If Not rnull(ProData.CPM_Q2) = 0 Then
                    Dt.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0, True), RnullS(ProData.CPM_P2), TransformN(rnull(ProData.CPM_PRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True))
                End If
                ' Binding creates the grid columns from the table's columns, which is why the With
                ' block below can address them by name.
                DgvPack.DataSource = Dt
                DgvPack.EnableHeadersVisualStyles = False
                DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

                With DgvPack.Columns
                    .Item("p_qty").Width = 50
                    .Item("p_qty").HeaderText = "Qty"
                    .Item("p_qty").DisplayIndex = 0
                    .Item("p_qty").ReadOnly = True
                    .Item("p_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_qty").DefaultCellStyle.Format = "N0"

                    .Item("p_pac").Width = 50
                    .Item("p_pac").HeaderText = "Packing"
                    .Item("p_pac").DisplayIndex = 1
                    .Item("p_pac").ReadOnly = True

                    .Item("p_prt").Width = 85
                    .Item("p_prt").HeaderText = "Buy.Rate"
                    .Item("p_prt").ReadOnly = True
                    .Item("p_prt").DisplayIndex = 2
                    .Item("p_prt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_prt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    ' The format string is built from the decimal setting: with m_IDecpos = 2, Str
                    ' gives " 2", LTrim removes the leading space, and the result is "N2".
                    .Item("p_prt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                    .Item("p_mrp").Width = 85
                    .Item("p_mrp").HeaderText = "M.R.P"
                    .Item("p_mrp").ReadOnly = True
                    .Item("p_mrp").DisplayIndex = 3
                    .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_mrp").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                End With
            End If
        End If
    End Sub
    Private Sub ClearFlex()

        Try

            KtFlex1.CellFontSize = 9
            KtFlex1.BackColorFixed = 11303486
            ' Fixed rows are dropped and the row count zeroed before Clear, so no previous rows
            ' survive the reset.
            KtFlex1.FixedRows = False
            KtFlex1.Rows = 0


            KtFlex1.Clear()
            ' This leaves header row 0 plus one blank entry row 1, and Scatter relies on that
            ' layout.
            KtFlex1.Rows = 2
            KtFlex1.FixedRows = 1
            KtFlex1.Cols = 11

            KtFlex1.ColWidth(0) = 500
            KtFlex1.ColWidth(1) = 1500
            KtFlex1.ColWidth(2) = 5300
            KtFlex1.ColWidth(3) = 1400
            KtFlex1.ColWidth(4) = 1200
            KtFlex1.ColWidth(5) = 1400
            ' Width 0 hides the PMID, OLD CODE and STID columns while keeping their values in the
            ' grid.
            KtFlex1.ColWidth(6) = 0
            KtFlex1.ColWidth(7) = 0
            KtFlex1.ColWidth(8) = 1000
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(10) = 1500

            KtFlex1.TextMatrix(0, 0) = "Sn"
            KtFlex1.TextMatrix(0, 1) = "Code"
            KtFlex1.TextMatrix(0, 2) = "Product"
            KtFlex1.TextMatrix(0, 3) = "Qty"
            KtFlex1.TextMatrix(0, 4) = "Rate"
            KtFlex1.TextMatrix(0, 5) = "Amount"
            KtFlex1.TextMatrix(0, 6) = "PMID"
            KtFlex1.TextMatrix(0, 7) = "OLD CODE"
            KtFlex1.TextMatrix(0, 8) = "Add.Qty"
            KtFlex1.TextMatrix(0, 9) = "STID"
            KtFlex1.TextMatrix(0, 10) = "PURITY"
            KtFlex1.ColAlignment(1) = 0
            KtFlex1.ColAlignment(6) = 0
            KtFlex1.ValidChar = Valid_string
            KtFlex1.SkipCol = "00,02,05"
            KtFlex1.Refresh()
            KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
            ' Quantity columns 3 and 8 use m_Iqtypos decimals, while rate column 4 uses m_IDecpos.
            KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            KtFlex1.ColFormat(4, Flexsg.sgFormat.Numeric, 7, m_IDecpos)
            KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            KtFlex1.Row = 1
        Catch er As Exception

        End Try
    End Sub
    Private Sub Scatter()
        Try
            ' Header controls are filled only when editing an existing record. A new record keeps
            ' its current header values.
            If Editing = True Then
                With RctData
                    DtpBdt.Value = .Trhbilldt
                    txtSupCode.Text = .Trhsucod
                    ' The supplier is looked up so that its account id can be kept in the code
                    ' box's Tag.
                    AcdataFn.GetAcmas(txtSupCode.Text, Acdata, DbService1)
                    txtSupCode.Tag = Acdata.Acid
                    txtBranch.Text = .Trhbc
                    LblBranch.Text = RctData.TrhBrnm
                    lblSuplier.Text = RctData.TrhSupnm
                    ' The branch lookup supplies its account code and id, which are stored in the
                    ' label and text box tags.
                    BrdataFn.GetBrmas(txtBranch.Text, Brdata, DbService1)
                    LblBranch.Tag = Brdata.BrAcCode
                    txtBranch.Tag = Brdata.Brid
                    TxtFromCode.Text = RctData.TrhOrdNo
                    TxtFromCode.Tag = RctData.TrhFri
                    LblFromcode.Text = RctData.Adjdet
                End With
            End If

            ' After the reset, Rows - 1 points at the single blank data row.
            ClearFlex()

            Dim DRow As DataRow
            For Each DRow In Dt.Rows
                ' Each record fills the last row and then adds a new one, so a blank entry row
                ' always trails. For example, 3 records take Rows from 2 to 5, filling rows 1 to 3
                ' and leaving row 4 empty.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(DRow("JPD_SNO"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(DRow("JPD_PMCOD"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(DRow("PM_NM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = TransformN(rnull(DRow("JPD_QTY")), 10, m_Iqtypos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Trim(TransformN(rnull(DRow("JPD_RATE")), 12, m_IDecpos, True))
                ' The amount is quantity times rate; for example, 2.5 at 40 gives 100.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(TransformN(rnull(DRow("JPD_QTY")) * rnull(DRow("JPD_RATE")), 12, m_IDecpos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = rnull(DRow("JPD_PMID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(DRow("JPD_AQTY")), 10, m_Iqtypos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = rnull(DRow("JPD_STID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = rnull(DRow("JPD_PURITY"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next

            Calc_Total()
            ' The grid's Tag is cleared after loading. SaveData sets it to "Y" before recomputing
            ' totals.
            KtFlex1.Tag = ""
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
        End Sub

    Private Sub ClearItems()
        On Error Resume Next

    End Sub
    Private Sub SaveData()
        Try
            KtFlex1.Tag = "Y"
            Calc_Total()
            ' Insertion happens only when Setdata returns True. The from-code Tag set in Scatter
            ' is converted with Val, which yields 0 for an empty or non-numeric value.
            If Setdata() Then
                RctdataFn.InsertJobpRODUCTION(RctData, Trim(TxtFromCode.Text), Val(TxtFromCode.Tag))
            End If
        Catch ex As Exception
            MsgBox("Savedata " + Err.Description)
        End Try
    End Sub


End Class
End Namespace
