' Receipt-voucher form logic that saves a voucher and edits the bills settled against each of its
' lines. SaveData turns the ledger grid (GridView2) into an XML detail table, fills the shared
' RctData from the header controls and passes both to RctDataFn.AddMRCTVouZENNOMEX. Get_Bills
' builds RtcColDt for one ledger line by merging stored adjustments of type "50" with outstanding
' bills from GetPbillshow, then shows FraCol and disables the main and save frames. Fill_BillBack
' writes the adjusted ColGrid rows back as hash entries for that voucher and line. ColGrid.Tag is
' "Y" only while that write-back runs.
Namespace allaNia
Partial Public Class BRRctvouAdvXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the result of AddMRCTVouZENNOMEX. A blank code or branch leaves through Exit
    ''' Function, so the result is False and nothing is saved.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim Det As New IO.StringWriter()
            Dim DetTable As New DataTable
            Dim DetTable1 As New IO.StringWriter()
            ' SpDt is rebuilt on every call, so no detail row is kept from an earlier save. All 19
            ' columns are strings, and their order must match the positional values in Rows.Add
            ' below.
            SpDt = New Data.DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_bc", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_dramt", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_cramt", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_brid", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_chn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(System.String)))

            ' Rows with a blank AcCode are skipped, but le_sn comes from the grid index. If rows 0
            ' and 2 have codes and row 1 is blank, the detail holds serials 1 and 3.
            For slno As Integer = 0 To GridView2.DataRowCount - 1
                If Len(Trim(RnullS(GridView2.GetRowCellValue(slno, "AcCode")))) <> 0 Then
                    With SpDt.Rows
                        ' A null ClDate falls back to the voucher date. All dates become
                        ' yyyy-MM-dd text. Cheque number and cheque date come from the header and
                        ' repeat on every detail row.
                        .Add(slno + 1, UCase(RnullS(GridView2.GetRowCellValue(slno, "AcCode"))),
                             RnullS(GridView2.GetRowCellValue(slno, "Description")),
                             UCase(RnullS(GridView2.GetRowCellValue(slno, "Branch"))), RnullS(GridView2.GetRowCellValue(slno, "RefNo")),
                             rnull(GridView2.GetRowCellValue(slno, "DrAmount")), rnull(GridView2.GetRowCellValue(slno, "CrAmount")),
                             RnullS(GridView2.GetRowCellValue(slno, "Remark")),
                             IIf(IsDBNull(GridView2.GetRowCellValue(slno, "ClDate")), Format(dtpdt.Value, "yyyy-MM-dd"), Format(Rnulld(GridView2.GetRowCellValue(slno, "ClDate")), "yyyy-MM-dd")),
                             RnullS(GridView2.GetRowCellValue(slno, "Flg")), RnullS(GridView2.GetRowCellValue(slno, "PCentre")),
                             RnullS(GridView2.GetRowCellValue(slno, "Name")), RnullS(GridView2.GetRowCellValue(slno, "Untyp")),
                             RnullS(GridView2.GetRowCellValue(slno, "Rc")),
                             rnull(GridView2.GetRowCellValue(slno, "Acid")), rnull(GridView2.GetRowCellValue(slno, "Prid")), rnull(GridView2.GetRowCellValue(slno, "Brid")),
                             Trim(TxtChn.Text),
                             Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End With
                End If
            Next

            ' DataTable.WriteXml needs a table name set, and that name becomes the element name of
            ' each detail row in the XML.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Det)

            Dim SQLCOMMON As New IO.StringWriter()
            ' These checks run after the detail XML is built, so a rejected save still leaves SpDt
            ' refilled.
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If
            ' Calc_Total runs first so that LblTotal holds a current figure when it is read below.
            Call Calc_Total()

            RctData.Accod = UCase(Trim(TxtCode.Text))
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' On an existing voucher, the cleared date and flag keep whatever RctData already
            ' holds. A new voucher gets the voucher date and an empty flag.
            If RctData.VouExists Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
            End If

            RctData.Brcod = UCase(Trim(TxtBc.Text))
            RctData.Brid = Val(TxtBc.Tag)

            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")

            ' Reference number, opposite code and its id come from grid row 0, whether or not that
            ' row made it into the detail table.
            RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(0, "RefNo")))
            RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))
            RctData.Opcid = RnullS(GridView2.GetRowCellValue(0, "Acid"))
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Det.ToString
            RctData.Rc = Trim(TxtRc.Text)
            ' This replaces the LblTotal value set above, so the amount passed to AddMRCTVouZENNOMEX is
            ' TxtAmt.
            RctData.LeAmt = Val(TxtAmt.Text)
            ' Det travels both inside RctData and as its own argument.
            Return RctDataFn.AddMRCTVouZENNOMEX(RctData, RctData.Det, DbService1)

        Catch ex As Exception
            ' Any failure here goes to the caller, which reports it. AddMRCTVouZENNOMEX reports its own.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Replaces the stored bill adjustments for one ledger line (slno) of the voucher in Txtvou.
    ''' Tag "Y" marks the write-back in progress and is reset to "" both on success and on an outer
    ''' failure.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ColGrid.Tag = "Y"

            ' Existing type "50" entries for this voucher and line are deleted first, so saving
            ' the same line twice replaces its entries instead of doubling them.
            RctDataFn.DelHashcol("50", Val(Txtvou.Text), slno, DbService1)
            For Each gri As DataGridViewRow In ColGrid.Rows
                ' Only bills whose adjustment plus discount is nonzero are stored. Adj 100 with
                ' Dis 0 is saved, while 0 with 0 is dropped, as is 100 with -100.
                If rnull(gri.Cells("adjamt").Value) + rnull(gri.Cells("disamt").Value) <> 0 Then
                    Try
                        ' billdt holds text formatted dd/MM/yyyy by Get_Bills. It is parsed
                        ' in that exact form.
                        RctDataFn.AddMHashcolZENNOMEX("50", Val(Txtvou.Text), ComputerName, slno,
                                                  RnullS(gri.Cells("billno").Value), Date.ParseExact(Trim(RnullS(gri.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture),
                                                 rnull(gri.Cells("adjamt").Value), rnull(gri.Cells("disamt").Value),
                                                 0, 0, Code, RnullS(gri.Cells("bc").Value),
                                                 rnull(gri.Cells("acid").Value), rnull(gri.Cells("brid").Value), RnullS(gri.Cells("avtyp").Value), rnull(gri.Cells("avno").Value),
                                                 rnull(gri.Cells("asn").Value), DbService1)

                    Catch ex As Exception
                        ' Each bill has its own Try, so one bad row, such as a date not in
                        ' dd/MM/yyyy form, shows a message and the loop goes on to the next bill.
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ColGrid.Tag = ""
        Catch ex As Exception
            ColGrid.Tag = ""
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces RtcColDt with a new, empty table of 11 columns. Get_Bills adds rows positionally in
    ''' this column order and appends the Sel column later.
    ''' </summary>
    Private Sub ClearColgrid()
        Try

            RtcColDt = New DataTable
            RtcColDt.Clear()
            RtcColDt.Columns.Add(New DataColumn("Billno", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("Billdt", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("Billamt", GetType(System.Double)))
            RtcColDt.Columns.Add(New DataColumn("Adjamt", GetType(System.Double)))
            RtcColDt.Columns.Add(New DataColumn("Disamt", GetType(System.Double)))

            RtcColDt.Columns.Add(New DataColumn("bc", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("Avno", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("Avtyp", GetType(System.String)))
            RtcColDt.Columns.Add(New DataColumn("Asn", GetType(System.Double)))

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the bill-adjustment panel for ledger line Slno. The line number, code, account id and
    ''' branch id are kept on Lblslno, LblCabank and TxtNar so that later handlers can read them.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim CBilldt As New DataTable

            Dim Clms As Double
            Dim MClms As DataColumn
            Dim BillRow As DataRow
            Dim DColrow As DataGridViewRow
            Try
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()
                ' Loads the adjustments already stored for this voucher and line into Pbilldt. The
                ' Billamt shown is amount plus discount: hc_amt 900 and hc_dis 100 give Billamt
                ' 1000, Adjamt 900 and Disamt 100.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "50", Pbilldt, DbService1)
                For Each BillRow In Pbilldt.Rows
                    ' Entries numbered OAC are kept out of the bill list.
                    If Trim(RnullS(BillRow("hc_bno"))) <> "OAC" Then
                        With RtcColDt.Rows
                            .Add(RnullS(BillRow("hc_bno")), Format(BillRow("hc_bdt"), "dd/MM/yyyy"),
                                rnull(BillRow("hc_amt")) + rnull(BillRow("hc_dis")),
                                 rnull(BillRow("hc_amt")), rnull(BillRow("hc_dis")), RnullS(BillRow("hc_BC")),
                                 rnull(BillRow("hc_acid")), rnull(BillRow("hc_brid")), rnull(BillRow("hc_avn")),
                                 RnullS(BillRow("hc_avtyp")), rnull(BillRow("hc_asn")))
                        End With
                    End If
                Next
                ' Binding here gives ColGrid the stored rows, so the loop below can match
                ' outstanding bills against them.
                ColGrid.DataSource = RtcColDt
                ' Pbilldt is reused for the outstanding bills of this code and branch. The stored
                ' rows are no longer needed once they are in RtcColDt.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "50", Pbilldt, DbService1)
                For Each BillRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are ignored. TTYP 2 flips the sign, so AMOUNT
                    ' 500 with TTYP 2 becomes -500.
                    If Math.Abs(rnull(BillRow("AMOUNT"))) > 0.001 Then
                        Clms = rnull(BillRow("AMOUNT"))
                        If rnull(BillRow("TTYP")) = 2 Then
                            Clms = Clms * -1
                        End If

                        If Math.Abs(Clms) > 0.001 Then
                            For Each DColrow In ColGrid.Rows
                                ' A bill matches on number and on its date as dd/MM/yyyy text, the
                                ' same format used for the stored rows above.
                                If Trim(RnullS(DColrow.Cells("Billno").Value)) = Trim(RnullS(BillRow("billno"))) And
                                        Trim(RnullS(DColrow.Cells("Billdt").Value)) = Format(BillRow("bdate"), "dd/MM/yyyy") Then
                                    ' For a matched bill, the outstanding figure replaces Billamt
                                    ' while the stored adjustment stays. The jump then skips
                                    ' adding a duplicate row.
                                    DColrow.Cells("Billamt").Value = Clms
                                    GoTo rowexists
                                End If
                            Next

                            With RtcColDt.Rows
                                ' A bill with no stored adjustment is added with zero adjustment
                                ' and discount. It takes its account and branch ids from this
                                ' method's parameters.
                                .Add(RnullS(BillRow("billno")), Format(BillRow("bdate"), "dd/MM/yyyy"), Clms, 0, 0, RnullS(BillRow("le_bc")),
                                     Acid, brid, RnullS(BillRow("le_vn")), RnullS(BillRow("vtyp")), rnull(BillRow("le_sn")))
                            End With

rowexists:
                        End If
                    End If
                Next
                ' Sel is added only after the rows because the positional Rows.Add calls above
                ' supply exactly 11 values.
                MClms = New DataColumn("Sel")
                MClms.DataType = System.Type.GetType("System.Boolean")
                MClms.DefaultValue = False

                RtcColDt.Columns.Add(MClms)
                ' Rebinding makes the new Sel column appear, and the column setup below refers to
                ' it by name.
                ColGrid.DataSource = RtcColDt
                ColGrid.EnableHeadersVisualStyles = False
                ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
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

                    .Item("Billamt").Width = 110
                    .Item("Billamt").HeaderText = "Amount"
                    .Item("Billamt").DisplayIndex = 2
                    .Item("Billamt").ReadOnly = True
                    .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    ' The display format is N followed by the decimal count. With m_IDecpos 2, Str
                    ' gives " 2", LTrim strips the space, and the format is "N2".
                    .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                    .Item("Adjamt").Width = 110
                    .Item("Adjamt").HeaderText = "Adj.Amount"
                    .Item("Adjamt").DisplayIndex = 3
                    .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                    .Item("Disamt").Width = 110
                    .Item("Disamt").HeaderText = "Discount"
                    .Item("Disamt").DisplayIndex = 4
                    .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    ' Discount is hidden, but Fill_BillBack still reads and stores it.
                    .Item("Disamt").Visible = False

                    .Item("bc").Width = 100
                    .Item("bc").HeaderText = "Branch"
                    .Item("bc").DisplayIndex = 5
                    .Item("bc").ReadOnly = True

                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                    .Item("Avno").Visible = False
                    .Item("Avtyp").Visible = False
                    .Item("Asn").Visible = False
                End With
                ' Showing FraCol while disabling Framain and Frasave keeps the user in the bill
                ' panel until other code turns them back on.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                ' Calc_Coltotal runs after binding, so it sees the merged rows.
                Call Calc_Coltotal()
                ColGrid.Focus()


            Catch ex As Exception
                ' The inner handler reports failures. The outer one handles anything else without
                ' a message.
                MessageBox.Show(Err.Description)
            End Try


        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Unlike ClearColgrid, this does not create a new table. It clears the rows of the existing
    ''' RtcOUtdt, which must not be null, and adds the bill columns plus RefNo and Remark, 13 in
    ''' all.
    ''' </summary>
    Private Sub ClearOutgrid()
        Try
            RtcOUtdt.Clear()
            RtcOUtdt.Columns.Add(New DataColumn("Billno", GetType(System.String)))
            RtcOUtdt.Columns.Add(New DataColumn("Billdt", GetType(System.String)))
            RtcOUtdt.Columns.Add(New DataColumn("Billamt", GetType(System.Double)))
            RtcOUtdt.Columns.Add(New DataColumn("Adjamt", GetType(System.Double)))
            RtcOUtdt.Columns.Add(New DataColumn("Disamt", GetType(System.Double)))

            RtcOUtdt.Columns.Add(New DataColumn("bc", GetType(System.String)))
            RtcOUtdt.Columns.Add(New DataColumn("acid", GetType(System.String)))
            RtcOUtdt.Columns.Add(New DataColumn("brid", GetType(System.String)))
            RtcOUtdt.Columns.Add(New DataColumn("Avno", GetType(System.String)))
            RtcOUtdt.Columns.Add(New DataColumn("Avtyp", GetType(System.String)))
            RtcOUtdt.Columns.Add(New DataColumn("Asn", GetType(System.Double)))
            RtcOUtdt.Columns.Add(New DataColumn("RefNo", GetType(System.String)))
            RtcOUtdt.Columns.Add(New DataColumn("Remark", GetType(System.String)))

        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
