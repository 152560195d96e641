' Saves a post-dated cheque-in voucher and handles the bill allocations for each of its lines.
' SaveData takes every grid line that has an account code, turns it into a table serialized as
' XML, fills the RctData header fields from the form, and passes both to
' RctDataFn.AddPDCINVouZENNOMEX. Get_Bills builds RtcColDt for one line from two reads into the
' shared Pbilldt table: first the allocations already stored under type "65" for the voucher and
' line, then the outstanding bills, merged by bill number and date. Fill_BillBack writes the
' allocation grid back for that line. Txtvou is the voucher key in every call, and ColGrid.Tag
' marks when a write-back is running.
Imports System.IO

Namespace allaNia
Partial Public Class BRPDCINXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the result of AddPDCINVouZENNOMEX. A blank code or branch returns the default False
    ''' with no save, and any error is rethrown.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim i As Integer
            Dim ColDt As New DataTable
            Dim Fsw As New StringWriter
            Dim AcSw As New StringWriter
            ' SpDt is rebuilt on every save, so the XML always has these 19 string columns. The
            ' values in the Rows.Add below fill them by position, so the two lists must stay in
            ' the same order.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_bc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_dramt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cramt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_brid", GetType(String)))

            SpDt.Columns.Add(New DataColumn("le_chn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(String)))

            ' Grid rows whose AcCode is blank after trimming are skipped. le_sn is the grid
            ' position plus one, so skipped rows leave gaps: if only rows 0 and 2 are filled, they
            ' get serial numbers 1 and 3.
            For i = 0 To GridView2.DataRowCount - 1
                If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode")))) <> 0 Then


                    ' A DBNull ClDate falls back to the voucher date in dtpdt. Every line gets the
                    ' same cheque number and cheque date from the header controls. Dates are
                    ' written as yyyy-MM-dd text.
                    SpDt.Rows.Add((i + 1), UCase(RnullS(GridView2.GetRowCellValue(i, "AcCode"))), _
                                    RnullS(GridView2.GetRowCellValue(i, "Description")), _
                                    UCase(RnullS(GridView2.GetRowCellValue(i, "Branch"))), _
                                    RnullS(GridView2.GetRowCellValue(i, "RefNo")), _
                                    rnull(GridView2.GetRowCellValue(i, "DrAmount")), _
                                    rnull(GridView2.GetRowCellValue(i, "CrAmount")), _
                                    RnullS(GridView2.GetRowCellValue(i, "Remark")), _
                                    IIf(IsDBNull(GridView2.GetRowCellValue(i, "ClDate")), Format(dtpdt.Value, "yyyy-MM-dd"), Format(Rnulld(GridView2.GetRowCellValue(i, "ClDate")), "yyyy-MM-dd")), _
                                    RnullS(GridView2.GetRowCellValue(i, "Flg")), _
                                    RnullS(GridView2.GetRowCellValue(i, "PCentre")), _
                                    RnullS(GridView2.GetRowCellValue(i, "Name")), _
                                    RnullS(GridView2.GetRowCellValue(i, "Untyp")), _
                                    RnullS(GridView2.GetRowCellValue(i, "Rc")), _
                                    rnull(GridView2.GetRowCellValue(i, "Acid")), _
                                    rnull(GridView2.GetRowCellValue(i, "Prid")), _
                                    rnull(GridView2.GetRowCellValue(i, "Brid")), _
                                     Trim(TxtChn.Text), Format(DtpChdt.Value, "yyyy-MM-dd"))
                End If
            Next
            ' The TableName sets the element name of each row in the XML. WriteXml with no schema
            ' option writes the row data only.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Fsw)
            Dim Sw As New StringWriter
            ' These checks run after the XML has been built, so a blank code or branch throws that
            ' work away and returns without saving.
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Function
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Function
            ' Calc_Total runs before LblTotal is read on the next lines.
            Calc_Total()
            RctData.Accod = UCase(Trim(TxtCode.Text))
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' VouExists chooses edit mode (1) or new mode (0). In edit mode, the clearing date and
            ' flag already on RctData are kept. A new voucher gets the voucher date and an empty
            ' flag.
            If RctData.VouExists = True Then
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

            ' The reference number and the opposite account's code and id come from grid row 0,
            ' even when that row had a blank code and was left out of the XML.
            RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(0, "RefNo")))
            RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))
            RctData.Opcid = RnullS(GridView2.GetRowCellValue(0, "Acid"))

            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")

            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Fsw.ToString
            RctData.Rc = Trim(TxtRc.Text)
            ' LeAmt is set again here from TxtAmt, replacing the LblTotal value assigned above.
            ' This later value is the one passed on.
            RctData.LeAmt = Val(TxtAmt.Text)
            ' The detail XML goes to the call twice: inside RctData.Det and as its own argument.
            Return RctDataFn.AddPDCINVouZENNOMEX(RctData, RctData.Det, DbService1)

        Catch
            ' Any error is passed back; the caller shows it and keeps the voucher on screen.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Replaces the stored allocations for line slno in two steps. First it deletes every "65"
    ''' allocation for this voucher and line. Then it adds one allocation for each grid row that has
    ''' a non-zero amount.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ' Tag is "Y" while allocations are written. If an error reaches the outer Catch, it
            ' is cleared there and the error is shown.
            ColGrid.Tag = "Y"
            ' Deleting first means rows cleared to zero drop out, and rows saved again are not
            ' stored twice.
            RctDataFn.DelHashcol("65", Val(Txtvou.Text), slno, DbService1)
            For Each dr As DataGridViewRow In ColGrid.Rows
                ' A row is written only when adjusted plus discount is non-zero. For example, adj
                ' 500 with dis -500 sums to 0 and is skipped.
                If rnull(dr.Cells("adjamt").Value) + rnull(dr.Cells("disamt").Value) <> 0 Then
                    Try
                        ' billdt is parsed as dd/MM/yyyy, the format Get_Bills writes. A cell in
                        ' another format throws. The inner Catch shows the message and the loop
                        ' goes on with the next row. ComputerName() is stored with each
                        ' allocation.
                        RctDataFn.AddMHashcolZENNOMEX("65", Val(Txtvou.Text), ComputerName(), slno, _
                                                RnullS(dr.Cells("billno").Value), _
                                                DateTime.ParseExact(RnullS(dr.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(dr.Cells("adjamt").Value), rnull(dr.Cells("disamt").Value), _
                                                0, 0, Code, RnullS(dr.Cells("bc").Value), rnull(dr.Cells("acid").Value), _
                                                rnull(dr.Cells("brid").Value), RnullS(dr.Cells("avtyp").Value), rnull(dr.Cells("avno").Value), _
                                                CInt(rnull(dr.Cells("asn").Value)), DbService1)
                    Catch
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
    ''' Replaces RtcColDt with a new empty table of 11 columns. Their names are the cell names that
    ''' Fill_BillBack and Get_Bills read. Any error is swallowed.
    ''' </summary>
    Private Sub ClearColgrid()
        Try
            RtcColDt = New DataTable()
            RtcColDt.Clear()
            RtcColDt.Columns.Add(New DataColumn("Billno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billdt", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Adjamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Disamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("bc", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Avno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Avtyp", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Asn", GetType(Double)))
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the line's context in controls: the serial in Lblslno.Text, the code in Lblslno.Tag,
    ''' the account id in LblCabank.Tag and the branch id in TxtNar.Tag. Clearing ColGrid.Tag marks
    ''' that no write-back is running.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim tbl1 As New DataTable
            Dim billamt As Double
            Dim ColDC As DataColumn
            Dim dr As DataRow
            Dim drCol As DataRow
            Try
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = CStr(Slno)
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()
                ' Loads the saved allocations into Pbilldt. Rows with bill number "OAC" are left
                ' out. Billamt is rebuilt as amount plus discount, for example 900 + 100 = 1000.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "65", Pbilldt, DbService1)
                For Each drCol In Pbilldt.Rows
                    If Trim(RnullS(drCol("hc_bno"))) <> "OAC" Then
                        RtcColDt.Rows.Add( _
                                    RnullS(drCol("hc_bno")), _
                                     Format(drCol("hc_bdt"), "dd/MM/yyyy"), _
                                     rnull(drCol("hc_amt")) + rnull(drCol("hc_dis")), _
                                     rnull(drCol("hc_amt")), rnull(drCol("hc_dis")), _
                                      RnullS(drCol("hc_BC")), _
                                      rnull(drCol("hc_acid")), rnull(drCol("hc_brid")), _
                                      rnull(drCol("hc_avn")), RnullS(drCol("hc_avtyp")), _
                                      rnull(drCol("hc_asn")))

                    End If
                Next
                ' The table is bound at this point so the merge loop below can search ColGrid.Rows
                ' for bills that are already listed.
                ColGrid.DataSource = RtcColDt
                ' Pbilldt is reused, and now holds the outstanding bills for the code and branch.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "65", Pbilldt, DbService1)
                For Each dr In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are ignored. TTYP 2 flips the sign, so AMOUNT
                    ' 250 becomes -250.
                    If Math.Abs(rnull(dr("AMOUNT"))) > 0.001 Then

                        billamt = rnull(dr("AMOUNT"))
                        If rnull(dr("TTYP")) = 2 Then
                            billamt = billamt * (-1)
                        End If
                        If Math.Abs(billamt) > 0.001 Then
                            For Each drG As DataGridViewRow In ColGrid.Rows
                                ' A match needs the same trimmed bill number and the same
                                ' dd/MM/yyyy date. On a match only Billamt is refreshed, the saved
                                ' adjusted and discount amounts stay, and GoTo skips the add.
                                If Trim(RnullS(drG.Cells("Billno").Value)) = Trim(RnullS(dr("billno"))) And Trim(RnullS(drG.Cells("Billdt").Value)) = Format(dr("bdate"), "dd/MM/yyyy") Then
                                    drG.Cells("Billamt").Value = billamt
                                    GoTo BillNext
                                End If
                            Next
                            ' An unmatched bill is added with zero adjusted and discount amounts.
                            ' It takes its account and branch ids from the parameters, not from
                            ' the bill row.
                            RtcColDt.Rows.Add(RnullS(dr("billno")), Format(dr("bdate"), "dd/MM/yyyy"), billamt, 0, 0, RnullS(dr("le_bc")), Acid, brid, RnullS(dr("le_vn")), RnullS(dr("vtyp")), rnull(dr("le_sn")))
                        End If
                    End If
BillNext:
                Next
                ' The boolean Sel column, defaulting to False, is added after all rows are loaded.
                ' The grid is then rebound so it shows the new column.
                ColDC = New DataColumn("Sel")
                ColDC.DataType = Type.GetType("System.Boolean")
                ColDC.DefaultValue = False
                RtcColDt.Columns.Add(ColDC)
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
                    ' The format is "N" plus the decimal count, so m_IDecpos 2 gives "N2". Str
                    ' puts a leading space before positive numbers, which LTrim removes.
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
                    ' Disamt is hidden but still read and saved by Fill_BillBack.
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
                ' Shows the allocation panel and disables the main and save frames, so the user
                ' works only in ColGrid while it is open.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                ' Calc_Coltotal runs after the table is bound and laid out.
                Calc_Coltotal()
                ColGrid.Focus()
            Catch
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike ClearColgrid, this does not create a new table. It clears the rows of RtcOUtdt and
    ''' adds 13 columns, which are the allocation layout plus RefNo and Remark. Columns are not
    ''' removed, so it expects a table that has no columns yet. Errors are swallowed.
    ''' </summary>
    Private Sub ClearOutgrid()
        Try
            RtcOUtdt.Clear()
            RtcOUtdt.Columns.Add(New DataColumn("Billno", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Billdt", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Billamt", GetType(Double)))
            RtcOUtdt.Columns.Add(New DataColumn("Adjamt", GetType(Double)))
            RtcOUtdt.Columns.Add(New DataColumn("Disamt", GetType(Double)))
            RtcOUtdt.Columns.Add(New DataColumn("bc", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("brid", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Avno", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Avtyp", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Asn", GetType(Double)))
            RtcOUtdt.Columns.Add(New DataColumn("RefNo", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Remark", GetType(String)))



        Catch
        End Try
    End Sub
End Class
End Namespace
