' Builds and saves a multi-line receipt voucher and manages the bill adjustments attached to each
' voucher line. SaveData turns the GridView2 lines into an XML detail table, fills the shared
' RctData header from the form controls and the first grid line, and passes both to
' RctDataFn.AddMRCTVou. Get_Bills opens the ColGrid panel for one line by merging that line's
' saved adjustments with the account's outstanding bills. Fill_BillBack writes the edited
' adjustments back under the same "M1" key, voucher number and line number. Both bill methods key
' on Txtvou, so the voucher number must be set before either runs.
Namespace allaNia
Partial Public Class BRRctvouXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the result of AddMRCTVou, or False when the code or branch is blank; any other
    ''' exception is rethrown to the caller.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim StrXMlLgrid As New IO.StringWriter
            Dim Dtdet As New DataTable
            Dim StrXmlH As New IO.StringWriter
            ' A fresh table is built on each call, so the columns are added only once; every
            ' column is String, so numbers and dates are stored as text.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_bc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_amt", GetType(String)))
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
            For rwcnt As Integer = 0 To GridView2.DataRowCount - 1
                If Len(Trim(RnullS(GridView2.GetRowCellValue(rwcnt, "AcCode")))) Then
                    ' A blank clearing date falls back to the voucher date; the cheque number and
                    ' cheque date come from the header controls and are repeated on every line.
                    SpDt.Rows.Add(rwcnt + 1, UCase(RnullS(GridView2.GetRowCellValue(rwcnt, "AcCode"))), RnullS(GridView2.GetRowCellValue(rwcnt, "Description")), UCase(RnullS(GridView2.GetRowCellValue(rwcnt, "Branch"))), RnullS(GridView2.GetRowCellValue(rwcnt, "RefNo")), _
                                  rnull(GridView2.GetRowCellValue(rwcnt, "CrAmount")), RnullS(GridView2.GetRowCellValue(rwcnt, "Remark")), IIf(IsDBNull(GridView2.GetRowCellValue(rwcnt, "ClDate")), Format(dtpdt.Value, "yyyy-MM-dd"), Format(Rnulld(GridView2.GetRowCellValue(rwcnt, "ClDate")), "yyyy-MM-dd")), RnullS(GridView2.GetRowCellValue(rwcnt, "Flg")), _
                                  RnullS(GridView2.GetRowCellValue(rwcnt, "PCentre")), RnullS(GridView2.GetRowCellValue(rwcnt, "Name")), RnullS(GridView2.GetRowCellValue(rwcnt, "Untyp")), RnullS(GridView2.GetRowCellValue(rwcnt, "Rc")), rnull(GridView2.GetRowCellValue(rwcnt, "Acid")), rnull(GridView2.GetRowCellValue(rwcnt, "Prid")), rnull(GridView2.GetRowCellValue(rwcnt, "Brid")), Trim(TxtChn.Text), Format(DtpChdt.Value, "yyyy-MM-dd"))

                End If
            Next


            ' The table name becomes the element name of each row in the XML in StrXMlLgrid, which
            ' is later passed as the detail.
            SpDt.TableName = "Table"
            SpDt.WriteXml(StrXMlLgrid)
            Dim StrXmlHbk As New IO.StringWriter


            ' Returns the default False without saving when either header field is blank.
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Function
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Function
            ' Calc_Total runs first so that LblTotal holds the current sum before it is read as
            ' the voucher amount.
            Calc_Total()
            RctData.Accod = UCase(Trim(TxtCode.Text))
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' Only a new voucher gets the clearing date and empty flag; an existing one keeps
            ' whatever RctData already holds for these.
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
            ' The reference number, opposite account code and its id come from grid row 0, even if
            ' that row was skipped above for a blank code.
            RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(0, "RefNo")))
            RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))
            RctData.Opcid = RnullS(GridView2.GetRowCellValue(0, "Acid"))
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = StrXMlLgrid.ToString
            RctData.Rc = Trim(TxtRc.Text)
            Return RctDataFn.AddMRCTVou(RctData, RctData.Det, DbService1)

        Catch
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Replaces the stored adjustments for line slno; the existing rows are deleted first, so
    ''' running it again does not double them.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ' Tag "Y" marks that a write-back is under way; it is reset to "" on both the normal
            ' path and the error path.
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("M1", Val(Txtvou.Text), slno, DbService1)
            For Each r As DataGridViewRow In ColGrid.Rows
                ' The sum is converted to Boolean, so a row is stored only when adjustment plus
                ' discount is nonzero: 100 and 0 is stored, but 50 and -50 is not.
                If rnull(r.Cells("adjamt").Value) + rnull(r.Cells("disamt").Value) Then
                    Try
                        ' Bill dates are parsed with the dd/MM/yyyy pattern that Get_Bills writes
                        ' into the Billdt column.
                        RctDataFn.AddMHashcol("M1", Val(Txtvou.Text), ComputerName(), slno, RnullS(r.Cells("billno").Value), Date.ParseExact(Trim(RnullS(r.Cells("billdt").Value)), "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture), rnull(r.Cells("adjamt").Value), rnull(r.Cells("disamt").Value), 0, 0, Code, RnullS(r.Cells("bc").Value), rnull(r.Cells("acid").Value), rnull(r.Cells("brid").Value), DbService1)
                    Catch
                        ' A failed row is reported and the loop continues with the next row.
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
    ''' A new table is created rather than the old one cleared because Get_Bills adds a Sel column
    ''' each time; adding that column twice to the same table would raise a duplicate-name error.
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
            RtcColDt.Columns.Add(New DataColumn("bc", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(String)))
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Slno, Code, Acid and brid are kept in control Tags, so later handlers on the panel can tell
    ''' which line it belongs to.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim dt As New DataTable
            Dim AdjAmt As Double
            Dim Col As DataColumn
            Dim Dr As DataRow
            Try
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()
                ' Pbilldt is filled twice: first with the saved adjustments, then again with the
                ' outstanding bills.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)

                For Each row1 As DataRow In Pbilldt.Rows
                    ' Rows with bill number OAC are left out of the grid.
                    If Trim(RnullS(row1("hc_bno"))) <> "OAC" Then
                        ' The bill amount is rebuilt as saved adjustment plus discount, so 300 and
                        ' 20 show 320 until the outstanding list below overwrites it.
                        RtcColDt.Rows.Add(RnullS(row1("hc_bno")), Format(row1("hc_bdt"), "dd/MM/yyyy"), rnull(row1("hc_amt")) + rnull((row1("hc_dis"))), rnull(row1("hc_amt")), rnull(row1("hc_dis")), RnullS(row1("hc_BC")), rnull(row1("hc_acid")), rnull(row1("hc_brid")))

                    End If
                Next
                ColGrid.DataSource = RtcColDt
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)
                For Each row As DataRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are treated as settled and ignored.
                    If Math.Abs(rnull(row("AMOUNT"))) > 0.001 Then
                        AdjAmt = rnull(row("AMOUNT"))
                        ' Type 2 entries are shown with the opposite sign, so an amount of 500
                        ' becomes -500.
                        If rnull(row("TTYP")) = 2 Then
                            AdjAmt = AdjAmt * -1
                        End If

                        If Math.Abs(AdjAmt) > 0.001 Then
                            For Each r As DataGridViewRow In ColGrid.Rows
                                ' A bill matches on both its number and its formatted date. A
                                ' matched saved row gets the outstanding amount and keeps its
                                ' adjustment, while an unmatched bill is appended with zero
                                ' adjustment and zero discount.
                                If Trim(RnullS(r.Cells("Billno").Value)) = Trim(RnullS(row("billno"))) And Trim(RnullS(r.Cells("Billdt").Value)) = Format(row("bdate"), "dd/MM/yyyy") Then
                                    r.Cells("Billamt").Value = AdjAmt
                                    GoTo exitloop45
                                End If
                            Next

                            RtcColDt.Rows.Add(RnullS(row("billno")), Format(row("bdate"), "dd/MM/yyyy"), AdjAmt, 0, 0, RnullS(row("le_bc")), Acid, brid)
exitloop45:
                        End If
                    End If
                Next row
                ' Sel is added after both fills, so every row, old or new, starts unticked through
                ' the default False.
                Col = New DataColumn("Sel")
                Col.DataType = System.Type.GetType("System.Boolean")
                Col.DefaultValue = False
                RtcColDt.Columns.Add(Col)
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
                    ' Str puts a leading space before a positive number, and LTrim removes it;
                    ' with m_IDecpos at 2 the format becomes N2.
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
                    .Item("Disamt").Visible = False
                    .Item("bc").Width = 100
                    .Item("bc").HeaderText = "Branch"
                    .Item("bc").DisplayIndex = 5
                    .Item("bc").ReadOnly = True
                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                End With

                ' The bill panel is shown while the main and save frames are disabled, so the
                ' voucher cannot be edited or saved until the panel is closed.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()

            Catch
                ' Any failure while loading is reported here, and the steps after the failing one,
                ' such as showing the panel, are skipped.
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlike ClearColgrid, this reuses the existing RtcOUtdt, so that table must already exist.
    ''' Clear removes rows but keeps columns, and any exception from Columns.Add is swallowed by the
    ''' empty Catch.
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
        Catch
        End Try
    End Sub
End Class
End Namespace
