' Turns the rows of a payment voucher grid into an XML detail document and saves it with the
' header fields through RctDataFn.AddMPayVou. It also drives a per-line bill adjustment panel.
' Get_Bills loads a voucher line's stored adjustments and then the bills for the line's account
' and branch into RtcColDt, binds them to ColGrid and locks the main frames. Fill_BillBack writes
' the grid's non-zero adjustments back for that line. The voucher number in Txtvou is the shared
' key, together with the "M3" type and the line number. Pbilldt is reused as the output table of
' both fetch calls.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Namespace allaNia
Partial Public Class BRPayvouXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns whatever AddMPayVou returns. A blank code or branch leaves through Exit Function, so
    ''' the result is the Boolean default, False. Any exception is passed up to the caller.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try

            Dim str As New IO.StringWriter
            Dim DtBill As New DataTable
            Dim dtl As New IO.StringWriter
            ' SpDt is rebuilt on every save, so its columns always match the row layout below.
            ' Every column is String, so amounts and ids are written to the XML as text.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_bc", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_amt", GetType(System.String)))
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
            ' R0 keeps the grid index of the first row that passes the AcCode test. A value of -1
            ' means no row has passed yet.
            Dim R0 As Integer = -1
            For S = 0 To GridView2.DataRowCount - 1
                ' Len is used as a Boolean here: any non-zero length is True. A row whose AcCode
                ' is blank or only spaces trims to length 0 and is left out of the detail.
                If Len(Trim(RnullS(GridView2.GetRowCellValue(S, "AcCode")))) Then
                    If R0 < 0 Then R0 = S
                    ' le_sn is the grid index plus one, so skipped rows leave gaps: if rows 0 and
                    ' 2 are kept, they get serials 1 and 3. A null ClDate falls back to the
                    ' voucher date. The cheque number and cheque date from the header are copied
                    ' onto every row.
                    SpDt.Rows.Add(S + 1, _
                     UCase(RnullS(GridView2.GetRowCellValue(S, "AcCode"))), _
                     RnullS(GridView2.GetRowCellValue(S, "Description")), _
                     UCase(RnullS(GridView2.GetRowCellValue(S, "Branch"))), _
                     RnullS(GridView2.GetRowCellValue(S, "RefNo")), _
                     rnull(GridView2.GetRowCellValue(S, "DrAmount")), _
                     RnullS(GridView2.GetRowCellValue(S, "Remark")), _
                    IIf(IsDBNull(GridView2.GetRowCellValue(S, "ClDate")), Format(dtpdt.Value, "yyyy-MM-dd"), Format(Rnulld(GridView2.GetRowCellValue(S, "ClDate")), "yyyy-MM-dd")), _
                     RnullS(GridView2.GetRowCellValue(S, "Flg")), _
                     RnullS(GridView2.GetRowCellValue(S, "PCentre")), _
                     RnullS(GridView2.GetRowCellValue(S, "Name")), _
                     RnullS(GridView2.GetRowCellValue(S, "Untyp")), _
                     RnullS(GridView2.GetRowCellValue(S, "Rc")), _
                    rnull(GridView2.GetRowCellValue(S, "Acid")), _
                  rnull(GridView2.GetRowCellValue(S, "Prid")), _
                     rnull(GridView2.GetRowCellValue(S, "Brid")), _
                      Trim(TxtChn.Text), Format(DtpChdt.Value, "yyyy-MM-dd"))

                End If
            Next
            ' The table name becomes the element name of each row in the XML. WriteXml on a
            ' TextWriter writes the data without a schema.
            SpDt.TableName = "Table"
            SpDt.WriteXml(str)
            Dim DTH As New IO.StringWriter
            ' The header checks run only after the XML has been built, so a rejected save still
            ' leaves SpDt filled.
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save") : Exit Function
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Function
            End If
            ' Calc_Total runs before LblTotal is read into LeAmt, so any change it makes to that
            ' label reaches the saved amount.
            Calc_Total()
            RctData.Accod = UCase(Trim(TxtCode.Text))
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' An existing voucher is flagged as an edit (1) and keeps the LeCldt and Leflg already
            ' held on RctData. A new voucher (0) gets the voucher date as LeCldt and an empty
            ' flag.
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
            ' Reference, opposite account and its id come from the first grid row that was kept
            ' above.
            If R0 < 0 Then R0 = 0
            ' If no row passed the AcCode test, R0 is 0 here, so these three values are read from
            ' the first grid row whatever it holds.
            RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(R0, "RefNo")))
            RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(R0, "AcCode")))
            RctData.Opcid = RnullS(GridView2.GetRowCellValue(R0, "Acid"))
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            ' Det holds the XML detail, and it is also passed to AddMPayVou as its own argument.
            RctData.Det = str.ToString
            RctData.Rc = Trim(TxtRc.Text)

            Return RctDataFn.AddMPayVou(RctData, RctData.Det, DbService1)

        Catch
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Replaces the stored "M3" adjustment rows for voucher line slno. It deletes them first and
    ''' then adds one row for each ColGrid row whose adjustment plus discount is non-zero. Each
    ''' added row takes its branch, acid and brid from the grid row, not from the parameters.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ' ColGrid.Tag reads "Y" while rows are being written and is reset to empty on both the
            ' normal and the error path.
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("M3", Val(Txtvou.Text), slno, DbService1)
            For Each RowI As DataGridViewRow In ColGrid.Rows()
                ' The test is on the sum, so an adjustment of 50 with a discount of -50 totals 0
                ' and that row is not stored.
                If rnull(RowI.Cells("adjamt").Value) + rnull(RowI.Cells("disamt").Value) <> 0 Then
                    Try
                        ' The bill date text is parsed as dd/MM/yyyy, the same format Get_Bills
                        ' writes. A parse or insert failure shows its message and moves on to the
                        ' next row.
                        RctDataFn.AddMHashcol("M3", Val(Txtvou.Text),
                            ComputerName(), slno, _
                            RnullS(RowI.Cells("billno").Value), _
                            Date.ParseExact(Trim(RnullS(RowI.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), _
                              rnull(RowI.Cells("adjamt").Value), _
                           rnull(RowI.Cells("disamt").Value), 0, 0, _
                            Code, RnullS(RowI.Cells("bc").Value), rnull(RowI.Cells("acid").Value), rnull(RowI.Cells("brid").Value), DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ColGrid.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
            ColGrid.Tag = ""
        End Try
    End Sub
    ''' <summary>
    ''' Creates a fresh RtcColDt with the column names that Get_Bills fills and formats. Billamt,
    ''' Adjamt and Disamt are Double, while acid and brid are stored as text.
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
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Opens the bill panel for one voucher line. It keeps the line's number, code, acid and brid
    ''' on controls, loads the stored adjustments, merges in the bills for the code and branch, then
    ''' formats ColGrid and hands focus to it.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim DtBill As New DataTable
            Try
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()

                ' The first fetch fills Pbilldt with this line's stored "M3" rows. Rows with bill
                ' number "OAC" are skipped. For the rest, Billamt is rebuilt as amount plus
                ' discount: hc_amt 900 and hc_dis 100 give Billamt 1000, Adjamt 900 and Disamt
                ' 100.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M3", Pbilldt, DbService1)
                For Each DRw As DataRow In Pbilldt.Rows
                    If Trim(RnullS(DRw.Item("hc_bno"))) <> "OAC" Then
                        RtcColDt.Rows.Add(RnullS(DRw.Item("hc_bno")), _
                                          Format(DRw.Item("hc_bdt"), "dd/MM/yyyy"),
                                          rnull(DRw.Item("hc_amt")) + rnull(DRw.Item("hc_dis")),
                                          rnull(DRw.Item("hc_amt")), rnull(DRw.Item("hc_dis")), RnullS(DRw.Item("hc_BC")), rnull(DRw.Item("hc_acid")), rnull(DRw.Item("hc_brid")))
                    End If
                Next

                ' Binding here, before the merge, lets the loop below find the stored rows through
                ' ColGrid.Rows.
                ColGrid.DataSource = RtcColDt
                ' The second fetch overwrites Pbilldt with the bill list for the code and branch.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M3", Pbilldt, DbService1)
                Dim LeAMT As Double
                For Each DRw As DataRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are ignored. A TTYP of 2 flips the sign, so an
                    ' AMOUNT of 250 becomes -250.
                    If Math.Abs(rnull(DRw("AMOUNT"))) > 0.001 Then
                        LeAMT = rnull(DRw("AMOUNT"))
                        If rnull(DRw("TTYP")) = 2 Then LeAMT = LeAMT * -1 'Cash Amount -Negatuve to Add +
                        If Math.Abs(LeAMT) > 0.001 Then
                            ' A bill that matches an already listed row on trimmed bill number and
                            ' dd/MM/yyyy date only updates that row's Billamt, and the GoTo skips
                            ' the add. Any other bill is appended with zero adjustment and
                            ' discount, its le_bc as branch, and the method's Acid and brid.
                            For Each RowI As DataGridViewRow In ColGrid.Rows()
                                If Trim(RnullS(RowI.Cells("Billno").Value)) = Trim(RnullS(DRw("billno"))) _
                     And Trim(RnullS(RowI.Cells("Billdt").Value)) = Format(DRw("bdate"), "dd/MM/yyyy") Then
                                    RowI.Cells("Billamt").Value = LeAMT
                                    GoTo wend3
                                End If
                            Next
                            RtcColDt.Rows.Add(RnullS(DRw("billno")), _
                                                Format(DRw("bdate"), "dd/MM/yyyy"), LeAMT, 0, 0, RnullS(DRw("le_bc")), Acid, brid)
                        End If
                    End If
' The label sits at the end of the loop body, so the jump moves straight on to the next bill row.
wend3:
                Next


                ' Sel is a Boolean column added after the data is in place, with a default of
                ' False. The table is bound again at 194 so the grid picks up the new column.
                Dim Colsel As DataColumn
                Colsel = New DataColumn("Sel")
                Colsel.DataType = System.Type.GetType("System.Boolean")
                Colsel.DefaultValue = False
                RtcColDt.Columns.Add(Colsel)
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
                    ' Str puts a leading space before a positive number, which LTrim removes: with
                    ' m_IDecpos of 2 the format is "N2".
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
                    ' Discount is hidden, and bill number, date, amount and branch are read-only.
                    ' That leaves Adjamt and Sel as the visible columns the user can edit.
                    .Item("Disamt").Visible = False
                    .Item("bc").Width = 100
                    .Item("bc").HeaderText = "Branch"
                    .Item("bc").DisplayIndex = 5
                    .Item("bc").ReadOnly = True
                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                End With

                ' Showing FraCol while disabling Framain and Frasave makes the bill panel the only
                ' part of the form the user can work in. The column total is worked out once the
                ' rows are bound.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()
            Catch
                ' The inner Catch reports the error, and the outer Catch discards anything that
                ' escapes it without a message.
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlike ClearColgrid, this reuses the existing RtcOUtdt: Clear removes only its rows. Any
    ''' error while adding the columns, such as a column that already exists or a table that is
    ''' Nothing, is swallowed by the empty Catch.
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
        Catch
        End Try
    End Sub
End Class
End Namespace
