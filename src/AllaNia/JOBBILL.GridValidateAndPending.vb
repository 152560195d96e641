Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraExport.Xls
Namespace allaNia
Partial Public Class JOBBILL
    Inherits System.Windows.Forms.Form

    '#### GLOABAL VARIABLES ########

    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        ' Any exception in the steps below is swallowed by the empty Catch, so the handler just
        ' ends without setting Valid or showing a message.
        Try
            Dim clm As New DataTable
            If KtFlex1.Col = 1 Then
                ' The text typed in column 1 is resolved through GetBarcode for the current
                ' branch; Stid, passed here, is later written to column 11 of the row.
                TxtPc.Text = ProDataFn.GetBarcode(Trim(Module1.RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")
                ' The product master is read for this customer code and the bill date in
                ' yyyy-MM-dd form, filling ProData, including the Conprice checked below.
                ProDataFn.GetProMasCONPRICE(Trim(Me.TxtCrCode.Text), Me.TxtPc.Text, Format(m_Date, "yyyy-MM-dd"), ProData)
                KtFlex1.CtlText = TxtPc.Text
                '#### SOLVED BUG CONTROL FROM EXITING EVEN IF ERROR EXIST S############
                If ProData.CPM_EXIST = False Then
                    LblError.Text = Trim(Module1.RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    m_srchpromasBILL(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                    KtFlex1.Refresh()


                    ' When a product was picked, Enter is sent so the grid validates the cell
                    ' again, now with the chosen code.
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{enter}")
                    End If
                    LblError.Text = ""
                    ' Valid = False keeps the cursor in the code cell; LblError is emptied first
                    ' so the next lookup starts blank.
                    KtFlex1.Valid = False
                    Exit Sub

                End If
                '#############EFFTO FLEX AUTOTYPE COMBO,WHICH WILL CHANGE AS SELECTED TEXT
                If ProData.CPm_Inv = 3 Then
                    KtFlex1.Valid = False
                    Exit Sub
                End If
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
                KtFlex1.Refresh()
                ' Column 23 gets the product id, which the F5 handler tests before calling
                ' Get_RateDetails.
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                KtFlex1.TextMatrix(KtFlex1.Row, 23) = ProData.CPM_ID
                ' Column 18 holds the code last loaded on this row. Rates, pack and tax are loaded only
                ' when the code changes, so validating the same code again keeps edited values.
                If Trim(Module1.RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(Module1.RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 18))) Then
                    '#### FOR CONSIDERING SPECIAL PRICE FIRST########
                    If ProData.Conprice <> 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(ProData.Conprice, 10, Module1.m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(ProData.Conprice, 10, Module1.m_IDecpos, True, "")
                    Else
                        If CmbRtyp.SelectedIndex = 0 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(Module1.rnull(ProData.CPM_SRT), 10, Module1.m_IDecpos, True, ""))
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(Module1.rnull(ProData.CPM_SRT), 10, Module1.m_IDecpos, True, "")

                        ElseIf CmbRtyp.SelectedIndex = 1 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(Module1.rnull(ProData.Cpm_Wrt), 10, Module1.m_IDecpos, True, "")
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(Module1.rnull(ProData.Cpm_Wrt), 10, Module1.m_IDecpos, True, "")
                        ElseIf CmbRtyp.SelectedIndex = 2 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(Module1.rnull(ProData.Cpm_Crt), 10, Module1.m_IDecpos, True, "")
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(Module1.rnull(ProData.Cpm_Crt), 10, Module1.m_IDecpos, True, "")
                        Else
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(Module1.rnull(ProData.CPM_NRT), 10, Module1.m_IDecpos, True, "")
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(Module1.rnull(ProData.CPM_NRT), 10, Module1.m_IDecpos, True, "")
                        End If
                        ' Bill type 1 replaces whichever rate the rate type gave with CPM_NRT.
                        ' This happens only when there is no Conprice.
                        If CmbBtyp.SelectedIndex = 1 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(Module1.rnull(ProData.CPM_NRT), 10, Module1.m_IDecpos, True, "")
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(Module1.rnull(ProData.CPM_NRT), 10, Module1.m_IDecpos, True, "")
                        End If
                    End If
                    ' Column 4 (pack) and column 24 both start with the product's CPM_UN, so the
                    ' cost check on rate edits compares like for like until the pack is changed.
                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = Module1.rnull(ProData.CPM_UN)
                    KtFlex1.TextMatrix(KtFlex1.Row, 16) = Module1.rnull(ProData.CPM_NRT)
                    ' Column 21 ends up holding CPM_SRT in every case, replacing the value written
                    ' by the branches above.
                    KtFlex1.TextMatrix(KtFlex1.Row, 21) = Module1.rnull(ProData.CPM_SRT)
                    KtFlex1.TextMatrix(KtFlex1.Row, 7) = TransformN(Module1.rnull(ProData.CPM_MRP), 12, Module1.m_IDecpos, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = TransformN(Module1.rnull(ProData.Cpm_Tps), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 19) = TransformN(Module1.rnull(ProData.Cess), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 20) = TransformN(Module1.rnull(ProData.Cess2), 10, 2, True, "")
                    ' Column 11 is zeroed here but set to Stid again just below, for both new and
                    ' unchanged codes.
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = 0
                    KtFlex1.TextMatrix(KtFlex1.Row, 24) = Module1.rnull(ProData.CPM_UN)
                    KtFlex1.TextMatrix(KtFlex1.Row, 26) = Module1.RnullS(ProData.CPM_UNP)
                    KtFlex1.Refresh()
                End If
                ' Column 18 records the code now loaded, so the same code validated later skips
                ' the reload above.
                KtFlex1.TextMatrix(KtFlex1.Row, 18) = Trim(Module1.RnullS(TxtPc.Text))

                KtFlex1.TextMatrix(KtFlex1.Row, 11) = Stid
                KtFlex1.TextMatrix(KtFlex1.Row, 12) = ProData.CPm_Inv
                ' Stock is shown against quantity plus free. If the sum is zero or more, Showstock
                ' gets 1, and a negative sum gives 0.
                Qty = Module1.rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) + Module1.rnull(KtFlex1.TextMatrix(KtFlex1.Row, 5))
                Showstock(IIf(Qty >= 0, 1, 0), 0)
            ElseIf KtFlex1.Col = 6 Then
                ' The rate is converted from the row's pack to the product's own unit before
                ' comparing with the NRT in column 16. For example, rate 10, pack 6 and unit 12
                ' give 10 / 6 * 12 = 20, so an NRT of 22 raises the warning. It only warns, and
                ' Valid is left as it is.
                If Module1.rnull(KtFlex1.TextMatrix(KtFlex1.Row, 6)) / (Module1.rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))) _
                     * Module1.rnull(KtFlex1.TextMatrix(KtFlex1.Row, 24)) < Module1.rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)) Then
                    MsgBox("Selling Rate less than Cost")
                    KtFlex1.Focus()
                End If
            End If
            ' Only edits in column 5 and beyond recalculate totals here. Code, quantity and pack
            ' edits do not.
            If KtFlex1.Col > 4 Then
                Calc_Total()
            End If
            ' A quantity edit refreshes the pack display for the row's product code.
            If KtFlex1.Col = 3 Then
                TxtPc.Text = Module1.RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Packdisplay()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets the item grid to a header row plus one blank entry row with 30 columns. The held-bill
    ''' loader fills that blank last row, and the numbered columns set here are read by position
    ''' throughout the form.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 9
        ' FixedRows is zeroed before the row count drops to 0, and is set back to 1 once the grid
        ' has two rows again.
        KtFlex1.FixedRows = 0 : KtFlex1.BackColorFixed = &H404000
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2 : KtFlex1.FixedRows = 1
        KtFlex1.Cols = 30
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 6000
        KtFlex1.ColWidth(3) = 1200
        KtFlex1.ColWidth(4) = 1200 'pack
        KtFlex1.ColWidth(5) = 1200
        ' A width of 0 hides a column while keeping its data. Free, discount and remark columns
        ' appear only when the matching system switch allows them.
        If Sysc.FreeinBilling = False Then
            KtFlex1.ColWidth(5) = 0
        End If
        KtFlex1.ColWidth(6) = 1200
        KtFlex1.ColWidth(7) = 1200
        KtFlex1.ColWidth(8) = 800

        If Sysc.Discountinbilling = False Then
            KtFlex1.ColWidth(8) = 0
        End If
        KtFlex1.ColWidth(9) = 1200
        ' Bill type 1 hides discount and tax, matching KtValidate, which forces the NRT rate for
        ' that type.
        If CmbBtyp.SelectedIndex = 1 Then
            KtFlex1.ColWidth(8) = 0
            KtFlex1.ColWidth(9) = 0
        End If
        KtFlex1.ColWidth(10) = 1200
        ' Columns 11, 12 and 14 to 29 carry working values such as stock id, inventory type,
        ' department, the loaded code and product id, and stay hidden.
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 1200
        If Sysc.Discountinbilling = False Then
            KtFlex1.ColWidth(13) = 0
        End If
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0
        If Sysc.RemarkinBilling = True Then
            KtFlex1.ColWidth(17) = 2500
        End If
        KtFlex1.ColWidth(18) = 0
        KtFlex1.ColWidth(19) = 0
        KtFlex1.ColWidth(20) = 0
        KtFlex1.ColWidth(21) = 0
        KtFlex1.ColWidth(22) = 0
        KtFlex1.ColWidth(23) = 0
        KtFlex1.ColWidth(24) = 0
        KtFlex1.ColWidth(25) = 0
        KtFlex1.ColWidth(26) = 0
        KtFlex1.ColWidth(27) = 0
        KtFlex1.ColWidth(28) = 0
        KtFlex1.ColWidth(29) = 0
        ' These header texts name the fixed column positions, e.g. 18 (Ocod) is the last loaded
        ' code and 25 (STOCK) is the pack text shown in LblPack1.
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "Code"
        KtFlex1.TextMatrix(0, 2) = "Product                 "
        KtFlex1.TextMatrix(0, 3) = "Qty"
        KtFlex1.TextMatrix(0, 4) = "PACK"
        KtFlex1.TextMatrix(0, 5) = "Free"
        KtFlex1.TextMatrix(0, 6) = "Rate"
        KtFlex1.TextMatrix(0, 7) = "M.R.P"
        KtFlex1.TextMatrix(0, 8) = "Disc%"
        KtFlex1.TextMatrix(0, 9) = "Tax%"
        KtFlex1.TextMatrix(0, 10) = "Amount"
        KtFlex1.TextMatrix(0, 11) = "STID"
        KtFlex1.TextMatrix(0, 12) = "INV"
        KtFlex1.TextMatrix(0, 13) = "Dis.Amount"
        KtFlex1.TextMatrix(0, 14) = "Tax Amount"
        KtFlex1.TextMatrix(0, 15) = "Dept"
        KtFlex1.TextMatrix(0, 16) = "NRT"
        KtFlex1.TextMatrix(0, 17) = "Remark"
        KtFlex1.TextMatrix(0, 18) = "Ocod"
        KtFlex1.TextMatrix(0, 19) = "Cess"
        KtFlex1.TextMatrix(0, 20) = "Cess2"
        KtFlex1.TextMatrix(0, 21) = "Art"
        KtFlex1.TextMatrix(0, 22) = "Cessamt"
        KtFlex1.TextMatrix(0, 23) = "PMID"
        KtFlex1.TextMatrix(0, 24) = "PMUN"
        KtFlex1.TextMatrix(0, 25) = "STOCK"
        KtFlex1.TextMatrix(0, 26) = "SPACK"
        KtFlex1.TextMatrix(0, 27) = "SDSHID"
        KtFlex1.TextMatrix(0, 28) = "SDID"
        KtFlex1.TextMatrix(0, 29) = "JOBID"
        ' With Sysc.Tax at 0, MRP, tax percent and tax amount are hidden too, after the switches
        ' above.
        If Sysc.Tax = 0 Then
            KtFlex1.ColWidth(7) = 0
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(14) = 0
        End If
        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1

        KtFlex1.ValidChar = Module1.Valid_string
        ' SkipCol lists column numbers as two-digit, comma-separated text. Bill type 1 appends
        ' column 6 in the same form, so its rate cannot be keyed.
        KtFlex1.SkipCol = "00,01,02,03,04,05,07,09,10"
        If CmbBtyp.SelectedIndex = 1 Then
            KtFlex1.SkipCol = KtFlex1.SkipCol & ",06"
        End If
        KtFlex1.Refresh()
        ' Quantity and free use m_Iqtypos decimals, rate uses m_IDecpos, and discount percent
        ' allows 6 digits with 2 decimals.
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, Module1.m_Iqtypos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, Module1.m_Iqtypos)

        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, Module1.m_IDecpos)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 6, 2)
        KtFlex1.ColFormat(17, Flexsg.sgFormat.General, 100, 0)
        ' Totals are recomputed on the now-empty grid before the cursor goes to the entry row.
        Calc_Total()
        KtFlex1.Row = 1
        ' SaveData sets Tag to Y just before its own Calc_Total, and clearing it here puts the
        ' grid back to the unsaved state.
        KtFlex1.Tag = ""
    End Sub

    ''' <summary>
    ''' Rebinds the payment grid to a fresh, empty table whose columns all hold strings.
    ''' </summary>
    Private Sub ClearPayFlex()
        Paydt = New DataTable
        Paydt.Clear()

        Paydt.Columns.Add(New System.Data.DataColumn("PAY_COD", GetType(System.String)))
        Paydt.Columns.Add(New System.Data.DataColumn("PAY_NM", GetType(System.String)))
        Paydt.Columns.Add(New System.Data.DataColumn("PAY_RATE", GetType(System.String)))
        Paydt.Columns.Add(New System.Data.DataColumn("PAY_QTY", GetType(System.String)))
        Paydt.Columns.Add(New System.Data.DataColumn("PAY_AMT", GetType(System.String)))
        Paydt.Columns.Add(New System.Data.DataColumn("PAY_CARDNO", GetType(System.String)))

        DgvPay.DataSource = Paydt
        DgvPay.EnableHeadersVisualStyles = False
        DgvPay.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPay.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvPay.Columns
            .Item("PAY_COD").Width = 70
            .Item("PAY_COD").HeaderText = "Code"
            .Item("PAY_COD").DisplayIndex = 0
            ' Code, description and amount are read-only, so only rate and count can be typed; the
            ' card number travels with the row but is not shown.
            .Item("PAY_COD").ReadOnly = True

            .Item("PAY_NM").Width = 150
            .Item("PAY_NM").HeaderText = "Description"
            .Item("PAY_NM").DisplayIndex = 1
            .Item("PAY_NM").ReadOnly = True

            .Item("PAY_RATE").Width = 75
            .Item("PAY_RATE").HeaderText = "Rate"
            .Item("PAY_RATE").DisplayIndex = 2
            .Item("PAY_RATE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The format is built from the decimal setting, e.g. m_IDecpos 3 gives N3.
            .Item("PAY_RATE").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

            .Item("PAY_QTY").Width = 45
            .Item("PAY_QTY").HeaderText = "Nos"
            .Item("PAY_QTY").DisplayIndex = 3
            .Item("PAY_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("PAY_QTY").DefaultCellStyle.Format = "N0"

            .Item("PAY_AMT").Width = 90
            .Item("PAY_AMT").HeaderText = "Amount"
            .Item("PAY_AMT").DisplayIndex = 4
            .Item("PAY_AMT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("PAY_AMT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            .Item("PAY_AMT").ReadOnly = True


            .Item("PAY_CARDNO").Visible = False

        End With
    End Sub

    Private Sub ClearItems()
        TxtPc.Text = ""
        LblStock.Text = ""
    End Sub

    ''' <summary>
    ''' Totals are recomputed with Tag set to Y immediately before Setdata runs. The result of
    ''' Setdata is not acted on.
    ''' </summary>
    Private Sub SaveData()
        KtFlex1.Tag = "Y" : Calc_Total()
        If Setdata() Then
        End If
    End Sub

    ''' <summary>
    ''' Fills DgvDcDet with the items of one pending delivery, read into the shared Dt, which
    ''' Get_Pending also reassigns.
    ''' </summary>
    Private Sub Get_PendingdcDetail(ByVal Id As Double) 'By Dc_Id
        Dim dg As New DataTable
        Dim row As DataRow
        dg = New DataTable
        dg.Clear()
        dg.Columns.Add(New System.Data.DataColumn("Code", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("BarCode", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("Product", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("Qty", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("Pack", GetType(System.String)))
        Call RctDataFn.GetDcPendingDetailforbilling(Dt, Id)
        For Each row In Dt.Rows
            ' Quantity is shown in packs, i.e. SD_QTY divided by SD_BUN, e.g. 24 units at a bundle
            ' of 6 shows 4.
            dg.Rows.Add(Module1.RnullS(row("SD_PC")), Module1.RnullS(row("PM_BARCODE")), Module1.RnullS(row("PM_NM")) _
                        , TransformN((Module1.rnull(row("SD_QTY")) / Module1.rnull(row("SD_BUN"))), 12, m_Iqtypos, True, ""), Module1.rnull(row("SD_BUN")))
        Next
        DgvDcDet.DataSource = dg
        DgvDcDet.EnableHeadersVisualStyles = False
        DgvDcDet.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSlateGray
        DgvDcDet.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvDcDet.Columns
            .Item("Product").Width = 300
        End With

    End Sub

    ''' <summary>
    ''' Lists open jobs for the customer and branch in the pending panel. The hidden columns keep
    ''' the ids and rates each selected row needs later.
    ''' </summary>
    Private Sub Get_Pending()
        FraPending.Visible = True
        Dim dg As New DataTable
        Dim row As DataRow
        Dim ds As New DataSet
        Dim qry As String = ""
        Dim c As DataColumn
        dg = New DataTable : dg.Clear()
        ' Both grids are unbound first, so the detail of a previously chosen delivery does not
        ' stay on screen.
        DgvPend.DataSource = Nothing : DgvDcDet.DataSource = Nothing
        DgvPend.Refresh() : DgvDcDet.Refresh()
        dg.Columns.Add(New System.Data.DataColumn("JobNo", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("Date", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("Id", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("Description", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("QTY", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("LpoNo", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("LpoDate", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("RC", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("PMCOD", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("PMID", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("SHID", GetType(System.String)))
        dg.Columns.Add(New System.Data.DataColumn("RATE", GetType(System.String)))
        ' Only jobs with a matching delivery head (SH_JOBID = JM_ID) and an empty JM_FLG are
        ' listed, oldest date first and then by id. Single quotes in the customer and branch codes
        ' are doubled so each value stays inside its SQL literal.
        qry = "SELECT JM_NO,JM_ID,JM_DT,JM_DES,JM_QTY,JM_LPO,JM_LPODT,JM_RMCOD ,JM_PMCOD,JM_PMID,SH_ID,JM_RATE FROM JOBMAS WITH (NOLOCK),DCSALHEAD WITH (NOLOCK) WHERE SH_JOBID=JM_ID AND JM_ACCOD='" & Replace(Trim(Me.TxtCrCode.Text), "'", "''") & "' AND ISNULL(JM_FLG,'')='' AND JM_BRCOD='" & Replace(Trim(Me.txtBranch.Text), "'", "''") & "' ORDER BY JM_DT,JM_ID"
        ' The service address is set from m_URL before each query call.
        Srv.Url = Module1.m_URL
        ds = Srv.fvGetAQUERY(Module1.m_Constring, qry, "SERVICE_USER", "SERVICE_PASSWORD")
        Dt = ds.Tables(0)
        For Each row In Dt.Rows
            ' The job date is shown as dd/MM/yyyy, while the LPO date is kept as yyyy-MM-dd.
            dg.Rows.Add(Module1.RnullS(row("jm_no")), Format(row("jm_DT"), "dd/MM/yyyy"), Module1.rnull(row("jm_ID")), Module1.RnullS(row("jm_des")), Module1.rnull(row("jm_qty")) _
                        , Module1.RnullS(row("jm_LPO")), Format(row("jm_lpodt"), "yyyy-MM-dd"), Module1.RnullS(row("jm_rmcod")), Module1.RnullS(row("jm_pmcod")), Module1.rnull(row("jm_pmid")), Module1.rnull(row("SH_ID")), Module1.rnull(row("JM_RATE")))
        Next
        ' The Boolean Sel column is added after the rows exist, and its default of False is given
        ' to each existing row. DgvPend_MouseClick toggles it.
        c = New DataColumn("Sel")
        c.DataType = System.Type.GetType("System.Boolean")
        c.DefaultValue = False
        dg.Columns.Add(c)
        DgvPend.DataSource = dg
        DgvPend.EnableHeadersVisualStyles = False
        DgvPend.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSlateGray
        DgvPend.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' These hidden columns stay in the bound table, so code that reads DgvPend rows can still
        ' reach them.
        With DgvPend.Columns
            .Item("Id").Visible = False
            .Item("PMCOD").Visible = False
            .Item("PMID").Visible = False
            .Item("RC").Visible = False
            .Item("SHID").Visible = False
            .Item("LpoNo").Visible = False
            .Item("LpoDate").Visible = False
            .Item("RATE").Visible = False
        End With
        DgvPend.Focus()
    End Sub



End Class
End Namespace
