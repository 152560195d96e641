' Saves an advance payment voucher and manages the bill-adjustment grid that goes with each
' voucher line. SaveData turns the non-blank rows of GridView2 into XML and sends them, with
' header values taken from the form's controls, to RctDataFn. Get_Bills opens the bill panel for
' one line. It loads the adjustments already saved for that voucher and line, then merges in the
' outstanding bills for the account. Fill_BillBack writes the non-zero adjustments back under the
' same "55" key, voucher number and line number. The bill tables are module-level fields that
' ClearColgrid and ClearOutgrid give a fixed column layout.
Imports DevExpress.XtraEditors
Imports System.IO
Imports DevExpress.XtraEditors.Repository
Namespace allaNia
Partial Public Class BRPayvouAdvXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This builds the voucher lines as XML from the grid, checks the code and branch, and passes
    ''' the header and lines to the data service. Any exception goes back to the caller, which shows it.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try

            Dim Xsm, Xsd As Integer

            Dim xmlString As String

            Dim xm As StringWriter = New StringWriter
            Dim xd As DataTable = New DataTable


            Dim sp As StringWriter = New StringWriter
            ' SpDt is rebuilt on every save so it has exactly these columns. All of them are
            ' strings, and their order must match the positional Rows.Add call below, or values
            ' land in the wrong columns.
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

            For Xsm = 0 To GridView2.DataRowCount - 1

                ' Rows with a blank AcCode are skipped, but le_sn still uses the grid position. If
                ' rows 0 and 2 are filled and row 1 is blank, the sequence numbers written are 1
                ' and 3.
                If Len(Trim(RnullS(GridView2.GetRowCellValue(Xsm, "AcCode")))) <> 0 Then

                    ' An empty ClDate falls back to the voucher date. The cheque number and cheque
                    ' date from the header are repeated on every line.
                    SpDt.Rows.Add(Xsm + 1, UCase(RnullS(GridView2.GetRowCellValue(Xsm, "AcCode"))), RnullS(GridView2.GetRowCellValue(Xsm, "Description")), UCase(RnullS(GridView2.GetRowCellValue(Xsm, "Branch"))), RnullS(GridView2.GetRowCellValue(Xsm, "RefNo")), rnull(GridView2.GetRowCellValue(Xsm, "DrAmount")), rnull(GridView2.GetRowCellValue(Xsm, "CrAmount")), RnullS(GridView2.GetRowCellValue(Xsm, "Remark")), IIf(IsDBNull(GridView2.GetRowCellValue(Xsm, "ClDate")), Format(dtpdt.Value, "yyyy-MM-dd"), Format(Rnulld(GridView2.GetRowCellValue(Xsm, "ClDate")), "yyyy-MM-dd")), RnullS(GridView2.GetRowCellValue(Xsm, "Flg")), RnullS(GridView2.GetRowCellValue(Xsm, "PCentre")), RnullS(GridView2.GetRowCellValue(Xsm, "Name")), RnullS(GridView2.GetRowCellValue(Xsm, "Untyp")), RnullS(GridView2.GetRowCellValue(Xsm, "Rc")), rnull(GridView2.GetRowCellValue(Xsm, "Acid")), rnull(GridView2.GetRowCellValue(Xsm, "Prid")), rnull(GridView2.GetRowCellValue(Xsm, "Brid")), Trim(TxtChn.Text), Format(DtpChdt.Value, "yyyy-MM-dd"))

                End If

            Next
            ' The table name becomes the element name of each row in the XML written to xm.
            SpDt.TableName = "Table"
            SpDt.WriteXml(xm)
            Dim xms As StringWriter = New StringWriter
            ' Exit Function leaves the default Boolean result, so a blank code or branch returns
            ' False and nothing reaches the data service.
            If Len(Trim(TxtCode.Text)) = 0 Then

                Dim result As DialogResult = MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If

            If Len(Trim(TxtBc.Text)) = 0 Then

                Dim result As DialogResult = MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If
            ' Calc_Total runs before LblTotal is read on the next lines.
            Calc_Total()

            RctData.Accod = UCase(Trim(TxtCode.Text))
            ' Ids are kept in the Tag of the code and branch boxes. Val turns an empty or
            ' non-numeric Tag into 0.
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)

            RctData.Remark = Trim(TxtRem.Text)
            ' An existing voucher is sent as an edit (editdata 1). Only a new voucher gets the
            ' voucher date as LeCldt and an empty Leflg; an edit keeps whatever RctData already
            ' holds.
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

            ' The header reference, opposite code and opposite id come from grid row 0, whether or
            ' not that row had a code and was written to the XML.
            RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(0, "RefNo")))
            RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))
            RctData.Opcid = RnullS(GridView2.GetRowCellValue(0, "Acid"))
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)


            ' Det carries the line XML built above. It is passed again as a separate argument in
            ' the save call.
            RctData.Det = xm.ToString()
            RctData.Rc = Trim(TxtRc.Text)
            RctData.LeAmt = Val(TxtAmt.Text)
            ' The result of the data-service call is the function's result. The Catch only
            ' rethrows, so failures reach the caller.
            Return RctDataFn.AddMPAYVouZENNOMEX(RctData, RctData.Det, DbService1)
        Catch
            Throw
        End Try
    End Function
    'Bills grid handle

    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim mrow As DataGridViewRow
            ' The tag is "Y" while bills are being written. An exception outside the inner Try
            ' is shown as a message and the tag is reset in the outer Catch.
            ColGrid.Tag = "Y"
            ' Entries for this voucher and line are deleted before the loop re-adds them, so
            ' saving the panel again replaces rather than duplicates the adjustments.
            RctDataFn.DelHashcol("55", Val(Me.Txtvou.Text), slno, DbService1)
            For Each mrow In ColGrid.Rows

                ' Only rows whose adjustment plus discount is non-zero are stored. For example,
                ' adjamt 50 with disamt -50 sums to 0 and the row is skipped.
                If rnull(mrow.Cells("adjamt").Value) + rnull(mrow.Cells("disamt").Value) <> 0 Then


                    Try

                        ' The bill date is parsed back from the "dd/MM/yyyy" text that Get_Bills
                        ' puts in the grid. A parse or save error on one row is shown, and the
                        ' loop goes on to the next row.
                        RctDataFn.AddMHashcolZENNOMEX("55", Val(Me.Txtvou.Text), ComputerName(), slno, RnullS(mrow.Cells("billno").Value), Date.ParseExact(Trim(RnullS(mrow.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(mrow.Cells("adjamt").Value), rnull(mrow.Cells("disamt").Value), 0, 0, Code, RnullS(mrow.Cells("bc").Value), rnull(mrow.Cells("acid").Value), rnull(mrow.Cells("brid").Value), RnullS(mrow.Cells("avtyp").Value), rnull(mrow.Cells("avno").Value), rnull(mrow.Cells("asn").Value), DbService1)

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

    Private Sub ClearColgrid()
        Try
            ' A new table is created on each call, so the columns are added to an empty schema and
            ' the old bill rows are dropped.
            RtcColDt = New DataTable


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
    ''' Fills the bill panel for one voucher line. Saved adjustments are loaded first, then
    ''' outstanding bills are merged in. The panel is shown and the rest of the form is locked.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim PBdt As New DataTable
            Try
                Esc = False
                ColGrid.Tag = ""
                ' The line number, code, account id and branch id are kept in these labels' Text
                ' and Tag, so the open panel's context stays on the form.
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()

                RtcColDt.Clear()


                'show BackBills
                RctDataFn.GetHashcolgrid(Val(Me.Txtvou.Text), Slno, "55", Pbilldt, Me.DbService1)
                Dim hrow As DataRow
                For Each hrow In Pbilldt.Rows
                    ' Saved rows with bill number "OAC" are left out. For the others, the amount
                    ' column is rebuilt as adjustment plus discount: hc_amt 80 with hc_dis 20
                    ' shows a bill amount of 100.
                    If Trim(RnullS(hrow.Item("hc_bno"))) <> "OAC" Then
                        RtcColDt.Rows.Add(RnullS(hrow.Item("hc_bno")), Format(hrow.Item("hc_bdt"), "dd/MM/yyyy"), rnull(hrow.Item("hc_amt")) + rnull(hrow.Item("hc_dis")), rnull(hrow.Item("hc_amt")), rnull(hrow.Item("hc_dis")), RnullS(hrow.Item("hc_BC")), rnull(hrow.Item("hc_acid")), rnull(hrow.Item("hc_brid")), rnull(hrow.Item("hc_avn")), RnullS(hrow.Item("hc_avtyp")), rnull(hrow.Item("hc_asn")))

                    End If
                Next

                ColGrid.DataSource = RtcColDt

                'Search New Bills
                RctDataFn.GetPbillshow(Val(Me.Txtvou.Text), Code, Bc, "55", Pbilldt, Me.DbService1)
                Dim lamt As Double
                Dim zrow As DataRow
                Dim mrow As DataGridViewRow


                For Each zrow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are treated as settled and ignored. The check
                    ' is repeated after the sign change below.
                    If Math.Abs(rnull(zrow.Item("AMOUNT"))) > (0.001) Then

                        lamt = rnull(zrow.Item("AMOUNT"))
                        ' A TTYP of 2 flips the sign, so an AMOUNT of 150 becomes -150.
                        If rnull(zrow.Item("TTYP")) = 2 Then
                            lamt = lamt * (-1)
                        End If
                        If Math.Abs(lamt) > (0.001) Then
                            For Each mrow In ColGrid.Rows
                                ' A bill that is already in the grid from saved adjustments is
                                ' matched on trimmed bill number and formatted date. Only its
                                ' amount is refreshed, and GoTo skips adding it again.
                                If Trim(RnullS(mrow.Cells("Billno").Value)) = Trim(RnullS(zrow.Item("billno"))) And Trim(RnullS(mrow.Cells("Billdt").Value)) = Format(zrow.Item("bdate"), "dd/MM/yyyy") Then
                                    mrow.Cells("Billamt").Value = lamt
                                    GoTo NextBill

                                End If

                            Next
                            ' New bills start with zero adjustment and discount. Account and
                            ' branch ids come from the parameters, not from the bill row.
                            RtcColDt.Rows.Add(RnullS(zrow.Item("billno")), Format(zrow.Item("bdate"), "dd/MM/yyyy"), lamt, 0, 0, RnullS(zrow.Item("le_bc")), Acid, brid, RnullS(zrow.Item("le_vn")), RnullS(zrow.Item("vtyp")), rnull(zrow.Item("le_sn")))


                        End If
                    End If
NextBill:
                Next
                ' Existing rows take the default False for the selection column added after the
                ' data is loaded.
                Dim mcoldsn As DataColumn = New DataColumn("Sel")
                mcoldsn.DataType = Type.GetType("System.Boolean")
                mcoldsn.DefaultValue = False
                RtcColDt.Columns.Add(mcoldsn)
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
                    ' Str returns a leading space for positive numbers, which LTrim removes. A
                    ' decimal position of 2 gives the format "N2".
                    .Item("Billamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                    .Item("Adjamt").Width = 110
                    .Item("Adjamt").HeaderText = "Adj.Amount"
                    .Item("Adjamt").DisplayIndex = 3
                    .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                    .Item("Disamt").Width = 110
                    .Item("Disamt").HeaderText = "Discount"
                    .Item("Disamt").DisplayIndex = 4
                    .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
                    ' The discount column is hidden, but Fill_BillBack still reads its value when
                    ' saving.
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
                FraCol.Visible = True


                ' While the bill panel is visible, the main and save frames are disabled, so the
                ' user can only work in the bill grid.
                Framain.Enabled = False
                Frasave.Enabled = False

                ' The column totals are computed once the grid is bound and laid out.
                Calc_Coltotal()
                ColGrid.Focus()
            Catch
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
            ' The inner Catch already shows errors from loading and layout. This outer one covers
            ' anything thrown outside it.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike ClearColgrid, this reuses the existing RtcOUtdt, clearing its rows before adding
    ''' columns, so the field must already hold a table. Its layout matches the bill table plus
    ''' RefNo and Remark.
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
