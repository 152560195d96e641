' Loads, edits and saves bill-by-bill adjustments for one line of a receipt voucher. Get_Bills and
' Get_OutBills each build a DataTable in two steps: first the adjustments already saved under type
' "50" for the voucher number in Txtvou and the line number, then the outstanding bills from
' GetPbillshow. A bill already in the table only has its amount updated; any other bill gets a new
' row. Each loader binds its table to a grid, adds a boolean selection column and opens its panel
' with Framain and Frasave disabled. Fill_BillBack writes the ColGrid rows back for the line, and
' both loaders overwrite the shared Pbilldt, Lblslno and Esc.
Imports System.Data.SqlClient
Namespace allaNia
Partial Public Class BRReceiptvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the saved adjustments of line slno with the current ColGrid contents. It first
    ''' deletes the saved rows, then inserts the rows that remain, so the grid becomes the only
    ''' source for that line. A row is written only when Adjamt plus Disamt is not zero: Adjamt 100
    ''' with Disamt 0 is saved, while 0 and 0 is skipped. The Acid and brid arguments are not used;
    ''' each row sends its own hidden acid and brid cells.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ' ColGrid.Tag stays "Y" while the rows are written and goes back to "" on both the
            ' normal and the error path.
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("50", Val(Txtvou.Text), slno, DbService1)
            Dim dr As DataGridViewRow
            For Each dr In ColGrid.Rows
                If rnull(dr.Cells("adjamt").Value) + rnull(dr.Cells("disamt").Value) <> 0 Then
                    ' Each row has its own Try, so a row that fails (for example a Billdt that
                    ' cannot be read as a date) shows a message and the other rows are still saved.
                    Try
                        ' Billdt is text in dd/MM/yyyy form, as written by the loaders, so it is
                        ' parsed back into a date with that exact pattern. The two zeros sit
                        ' between the discount and Code.
                        RctDataFn.AddMHashcolZENNOMEX("50", Val(Txtvou.Text), ComputerName(), slno, RnullS(dr.Cells("billno").Value), Date.ParseExact(RnullS(dr.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(dr.Cells("adjamt").Value), rnull(dr.Cells("disamt").Value), 0, 0, Code, RnullS(dr.Cells("bc").Value), rnull(dr.Cells("acid").Value), rnull(dr.Cells("brid").Value), RnullS(dr.Cells("avtyp").Value), rnull(dr.Cells("avno").Value), rnull(dr.Cells("asn").Value), DbService1)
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
    ''' Builds RtcColDt as a new table, so no "Sel" column is left from an earlier call and
    ''' Get_Bills can add it again without a duplicate-name error. Clear on the new table has
    ''' nothing to remove.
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
            RtcColDt.Columns.Add(New DataColumn("Avno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Avtyp", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Asn", GetType(Double)))
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Stores Slno, Code, Acid and brid on Lblslno, LblCabank and TxtNar so the values stay with
    ''' the form after this call. Rows come in two passes. Saved adjustments come first, and bill
    ''' number "OAC" is left out. Outstanding bills are then matched against those rows by trimmed
    ''' bill number and formatted date. A match only refreshes Billamt and keeps the saved
    ''' adjustment. A bill with no match is added with zero adjustment and discount and with the
    ''' Acid and brid passed in.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try

            Dim dt As New DataTable
            Try
                Dim drp As DataRow, rgr As DataGridViewRow
                Dim Bamount As Double
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                Call ClearColgrid()
                RtcColDt.Clear()
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "50", Pbilldt, DbService1)
                For Each drp In Pbilldt.Rows
                    If Trim(RnullS(drp("hc_bno"))) <> "OAC" Then
                        ' Billamt is first set to the saved amount plus the saved discount, for
                        ' example 90 + 10 = 100. The second pass overwrites it when the bill is
                        ' still outstanding.
                        RtcColDt.Rows.Add(RnullS(drp("hc_bno")), Format(drp("hc_bdt"), "dd/MM/yyyy"), rnull(drp("hc_amt")) + rnull(drp("hc_dis")), rnull(drp("hc_amt")), rnull(drp("hc_dis")), RnullS(drp("hc_BC")), rnull(drp("hc_acid")), rnull(drp("hc_brid")), rnull(drp("hc_avn")), RnullS(drp("hc_avtyp")), rnull(drp("hc_asn")))
                    End If
                Next
                ' The table is bound before the second pass because the matching loop walks
                ' ColGrid.Rows. Rows added to RtcColDt also appear there, so a later outstanding
                ' row with the same bill and date updates that row instead of adding another.
                ColGrid.DataSource = RtcColDt
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "50", Pbilldt, DbService1)
                For Each drp In Pbilldt.Rows
                    ' Rows whose AMOUNT is within 0.001 of zero are skipped. With TTYP 2 the sign
                    ' is flipped, so AMOUNT 250 becomes a Billamt of -250.
                    If Math.Abs(rnull(drp("AMOUNT"))) > 0.001 Then
                        Bamount = rnull(drp("AMOUNT"))
                        If rnull(drp("TTYP")) = 2 Then
                            Bamount = Bamount * -1
                        End If
                        If (Math.Abs(Bamount) > 0.001) Then

                            For Each rgr In ColGrid.Rows
                                If Trim(RnullS(rgr.Cells("Billno").Value)) = Trim(RnullS(drp("billno"))) And Trim(RnullS(rgr.Cells("Billdt").Value)) = Format(drp("bdate"), "dd/MM/yyyy") Then
                                    rgr.Cells("Billamt").Value = Bamount
                                    ' Jumps to the label at the end of the loop body, which moves
                                    ' on to the next outstanding bill without adding a row.
                                    GoTo 1
                                End If
                            Next
                            RtcColDt.Rows.Add(RnullS(drp("billno")), Format(drp("bdate"), "dd/MM/yyyy"), Bamount, 0, 0, RnullS(drp("le_bc")), Acid, brid, RnullS(drp("le_vn")), RnullS(drp("vtyp")), rnull(drp("le_sn")))
                        End If
                    End If
1:
                Next
                ' The selection column is added after the rows are loaded and defaults to False.
                ' The grid is then bound again so the new column and the layout settings below
                ' apply to it.
                Dim dtf As DataColumn = New DataColumn("Sel")
                dtf.DataType = System.Type.GetType("System.Boolean")
                dtf.DefaultValue = False
                RtcColDt.Columns.Add(dtf)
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
                    ' Str puts a leading space before a positive number and LTrim removes it, so
                    ' m_IDecpos 2 gives the format "N2".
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
                    .Item("Avno").Visible = False
                    .Item("Avtyp").Visible = False
                    .Item("Asn").Visible = False
                End With
                ' Only the ColGrid panel is left enabled, and the column totals are worked out
                ' from the rows just loaded.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Call Calc_Coltotal()
                ColGrid.Focus()
            Catch
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlike ClearColgrid, this does not create a new table, so RtcOUtdt must already exist. Clear
    ''' removes its rows. On a later call the first Columns.Add throws because the column exists,
    ''' and the empty Catch keeps the earlier columns, including any "Select" column.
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

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fills DgvOut in the same two passes as Get_Bills, but it does not store Acid or brid on the
    ''' form. It also keeps only outstanding rows whose AMOUNT is above 0.001, before the TTYP sign
    ''' flip. So AMOUNT -40 is skipped, while AMOUNT 40 with TTYP 2 becomes -40.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim dt As New DataTable
        Call ClearOutgrid()
        Try
            Dim drp As DataRow, rgr As DataGridViewRow
            Dim Bamount As Double
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "50", Pbilldt, DbService1)
            For Each drp In Pbilldt.Rows
                If Trim(RnullS(drp("hc_bno"))) <> "OAC" Then
                    RtcOUtdt.Rows.Add(RnullS(drp("hc_bno")), Format(drp("hc_bdt"), "dd/MM/yyyy"), rnull(drp("hc_amt")) + rnull(drp("hc_dis")), rnull(drp("hc_amt")), rnull(drp("hc_dis")), RnullS(drp("hc_bc")), rnull(drp("hc_acid")), rnull(drp("hc_brid")), rnull(drp("hc_avn")), RnullS(drp("hc_avtyp")), rnull(drp("hc_asn")))
                End If
            Next
            DgvOut.DataSource = RtcOUtdt
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "50", Pbilldt, DbService1)
            For Each drp In Pbilldt.Rows
                If rnull(drp("AMOUNT")) > 0.001 Then
                    Bamount = rnull(drp("AMOUNT"))
                    If rnull(drp("TTYP")) = 2 Then
                        Bamount = Bamount * -1
                    End If
                    If (Math.Abs(Bamount) > 0.001) Then
                        For Each rgr In DgvOut.Rows
                            If Trim(RnullS(rgr.Cells("Billno").Value)) = Trim(RnullS(drp("billno"))) And Trim(RnullS(rgr.Cells("Billdt").Value)) = Format(drp("bdate"), "dd/MM/yyyy") Then
                                rgr.Cells("Billamt").Value = Bamount
                                GoTo 1
                            End If
                        Next
                        RtcOUtdt.Rows.Add(RnullS(drp("billno")), Format(drp("bdate"), "dd/MM/yyyy"), Bamount, 0, 0, RnullS(drp("le_bc")), Acid, brid, RnullS(drp("le_vn")), RnullS(drp("vtyp")), rnull(drp("le_sn")))
                    End If
                End If
1:
            Next
            ' RtcOUtdt keeps its columns between calls, so the "Select" column from a previous
            ' load is removed here before it is added again. On a first load it does not exist,
            ' and the error is ignored.
            Try
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception
            End Try
            DgvOut.DataSource = RtcOUtdt
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            Dim Selfld As DataColumn = New DataColumn("Select")
            Selfld.DataType = System.Type.GetType("System.Boolean")
            Selfld.DefaultValue = False
            ' This column is added while DgvOut is already bound. The grid picks it up through the
            ' binding, and the .Item("Select") setting below depends on that.
            RtcOUtdt.Columns.Add(Selfld)
            With DgvOut.Columns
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
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Adjamt").Width = 110
                .Item("Adjamt").HeaderText = "Adj.Amount"
                .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Disamt").Width = 110
                .Item("Disamt").Visible = False
                .Item("Disamt").HeaderText = "Discount"
                .Item("Disamt").DisplayIndex = 4
                .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("bc").Width = 60
                .Item("bc").HeaderText = "Branch"
                .Item("bc").DisplayIndex = 5
                .Item("bc").ReadOnly = True
                .Item("Avno").Visible = False
                .Item("Avtyp").Visible = False
                .Item("Asn").Visible = False
                .Item("Acid").Visible = False
                .Item("brid").Visible = False
                .Item("Select").Width = 60
            End With
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()
            ' The grid is focused and three Tabs are queued, which move the current cell three
            ' visible columns to the right. If the grid starts on Bill No., this lands on
            ' Adj.Amount.
            System.Windows.Forms.SendKeys.Send("{Tab}")
            System.Windows.Forms.SendKeys.Send("{Tab}")
            System.Windows.Forms.SendKeys.Send("{Tab}")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
