' Builds two bill pick-lists for one voucher line and writes chosen amounts back. Get_Bills fills
' RtcColDt for ColGrid, and Get_OutBills fills RtcOUtdt for DgvOut. Each first loads rows from
' RctDataFn.GetHashcolgrid, then merges rows from RctDataFn.GetPbillshow, matching them by trimmed
' bill number plus the "dd/MM/yyyy" date text. Both queries use the shared Pbilldt table and the
' same "70" code with the voucher number from Txtvou. Fill_BillBack sends ColGrid's non-zero rows
' back through RctDataFn, so it depends on the column names Get_Bills sets up.
Namespace allaNia
Partial Public Class BRPdcOutZENNOMEX
    Inherits Form

    ''' <summary>
    ''' Marks ColGrid.Tag "Y" for the length of the write-back. It calls DelHashcol for this voucher
    ''' and slno first, then calls AddMHashcolZENNOMEX once per grid row whose adjusted plus
    ''' discount amount is non-zero.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("70", Val(Txtvou.Text), slno, DbService1)
            For Each RowReg As DataGridViewRow In ColGrid.Rows
                ' Only the sum is tested. Adjamt 50 with Disamt 0 is written, but Adjamt 30 with
                ' Disamt -30 adds up to 0 and is skipped.
                If rnull(RowReg.Cells("adjamt").Value) + rnull(RowReg.Cells("disamt").Value) <> 0 Then
                    Try
                        ' ParseExact needs the Billdt cell in exactly the "dd/MM/yyyy" form that
                        ' Get_Bills writes. A bad date throws here, is caught for this row only,
                        ' and the loop goes on to the next row.
                        RctDataFn.AddMHashcolZENNOMEX("70", Val(Txtvou.Text), ComputerName, slno, RnullS(RowReg.Cells("billno").Value), DateTime.ParseExact(RnullS(RowReg.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(RowReg.Cells("adjamt").Value), rnull(RowReg.Cells("disamt").Value), 0, 0, Code, RnullS(RowReg.Cells("bc").Value), rnull(RowReg.Cells("acid").Value), rnull(RowReg.Cells("brid").Value), RnullS(RowReg.Cells("avtyp").Value), rnull(RowReg.Cells("avno").Value), rnull(RowReg.Cells("asn").Value), DbService1)
                    Catch ex As Exception
                        ' Err.Description holds the text of the exception just caught, so each
                        ' failing row gets its own message box.
                        MessageBox.Show(Err.Description)
                    End Try

                End If
            Next
            ' If anything outside the inner Try throws, the outer Catch clears Tag and shows it.
            ColGrid.Tag = ""
        Catch ex As Exception
            ' Resets the tag on failure so ColGrid is not left marked "Y".
            ColGrid.Tag = ""
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Builds a fresh DataTable on each call, so adding the columns again never meets existing
    ''' names. The column order must match the positional Rows.Add calls in Get_Bills: bill no,
    ''' date, amount, adjusted, discount, bc, acid, brid, Avno, Avtyp, Asn.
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
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores the line's context before loading: Slno goes into Lblslno.Text, Code into
    ''' Lblslno.Tag, Acid into LblCabank.Tag and brid into TxtNar.Tag. Any error inside shows a
    ''' message; the outer Catch discards anything else.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)

        Try
            Dim DtPlabilldt As DataTable = New DataTable
            Dim Pamt As Double

            Try
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()
                ' Rows already stored for this voucher, slno and code "70" come into Pbilldt. Rows
                ' whose bill number is "OAC" stay out of the grid.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "70", Pbilldt, DbService1)
                For Each Rowh As DataRow In Pbilldt.Rows
                    If Trim(RnullS(Rowh("hc_bno"))) = "OAC" Then
                    Else
                        ' Billamt is rebuilt as hc_amt + hc_dis. For example, hc_amt 800 and
                        ' hc_dis 200 give Billamt 1000, Adjamt 800 and Disamt 200.
                        RtcColDt.Rows.Add(RnullS(Rowh("hc_bno")), Format(Rowh("hc_bdt"), "dd/MM/yyyy"), rnull(Rowh("hc_amt")) + rnull(Rowh("hc_dis")), rnull(Rowh("hc_amt")), rnull(Rowh("hc_dis")), RnullS(Rowh("hc_BC")), rnull(Rowh("hc_acid")), rnull(Rowh("hc_brid")), rnull(Rowh("hc_avn")), RnullS(Rowh("hc_avtyp")), rnull(Rowh("hc_asn")))
                    End If
                Next
                ' Binds the table now so the merge loop below can search ColGrid.Rows for rows
                ' that match.
                ColGrid.DataSource = RtcColDt
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "70", Pbilldt, DbService1)
                For Each Rowb As DataRow In Pbilldt.Rows
                    ' Skips rows with |AMOUNT| of 0.001 or less. A TTYP of 2 flips the sign, so
                    ' AMOUNT 500 with TTYP 2 becomes Pamt -500.
                    If Math.Abs(rnull(Rowb("AMOUNT"))) > 0.001 Then
                        Pamt = rnull(Rowb("AMOUNT"))
                        If rnull(Rowb("TTYP")) = 2 Then Pamt *= -1
                        If Math.Abs(Pamt) > 0.001 Then
                            ' When the grid already has this bill number and date, only Billamt is
                            ' overwritten and the saved Adjamt and Disamt are kept. GoTo line1
                            ' then moves on to the next Rowb.
                            For Each RowReg As DataGridViewRow In ColGrid.Rows
                                If Trim(RnullS(RowReg.Cells("Billno").Value)) = Trim(RnullS(Rowb("billno"))) And Trim(RnullS(RowReg.Cells("Billdt").Value)) = Format(Rowb("bdate"), "dd/MM/yyyy") Then
                                    RowReg.Cells("Billamt").Value = Pamt
                                    GoTo line1
                                End If
                            Next
                            ' A bill not yet in the grid is added with zero adjusted and discount
                            ' amounts, and it takes Acid and brid from the parameters. Because the
                            ' grid is bound, a later Rowb with the same bill and date updates this
                            ' row instead of adding another.
                            RtcColDt.Rows.Add(RnullS(Rowb("billno")), Format(Rowb("bdate"), "dd/MM/yyyy"), (Pamt), 0, 0, RnullS(Rowb("le_bc")), Acid, brid, RnullS(Rowb("le_vn")), RnullS(Rowb("vtyp")), rnull(Rowb("le_sn")))
                        End If
                    End If
line1:
                Next
                ' The "Sel" column is added after the rows, with DefaultValue False, so every
                ' existing row starts unselected. The table is then bound again.
                Dim dr As DataColumn
                dr = New DataColumn("Sel")
                dr.DataType = System.Type.GetType("System.Boolean")
                dr.DefaultValue = False
                RtcColDt.Columns.Add(dr)
                ColGrid.DataSource = RtcColDt
                ColGrid.EnableHeadersVisualStyles = False
                ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                ColGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                ' Amount columns use the format "N" plus m_IDecpos. Str(2) gives " 2" and LTrim
                ' removes the space, so the format becomes "N2" and 1234.5 shows as 1,234.50.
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
                    ' This sizes the "Sel" column added above. Acid, brid, Avno, Avtyp and Asn
                    ' stay in the table for Fill_BillBack but are hidden from view.
                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                    .Item("Avno").Visible = False
                    .Item("Avtyp").Visible = False
                    .Item("Asn").Visible = False


                End With
                ' Shows the bill frame and disables Framain and Frasave, so only the grid can be
                ' used. Totals are worked out once the rows are in place.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reuses the existing RtcOUtdt; Clear removes its rows but not its columns. The columns follow
    ''' the same positional order that Get_OutBills' Rows.Add calls use, and any exception while
    ''' adding them is swallowed.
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
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same load-and-merge steps as Get_Bills, but for DgvOut and RtcOUtdt. It records
    ''' only Slno and Code on Lblslno, names its check column "Select", and has a single Catch.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim DtPlabilldt As New DataTable
        ClearOutgrid()
        Dim Pamt As Double
        Try
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "70", Pbilldt, DbService1)
            For Each Rowh As DataRow In Pbilldt.Rows
                If Trim(RnullS(Rowh("hc_bno"))) = "OAC" Then
                Else
                    RtcOUtdt.Rows.Add(RnullS(Rowh("hc_bno")), Format(Rowh("hc_bdt"), "dd/MM/yyyy"), rnull(Rowh("hc_amt")) + rnull(Rowh("hc_dis")), rnull(Rowh("hc_amt")), rnull(Rowh("hc_dis")), RnullS(Rowh("hc_bc")), rnull(Rowh("hc_acid")), rnull(Rowh("hc_brid")), rnull(Rowh("hc_avn")), RnullS(Rowh("hc_avtyp")), rnull(Rowh("hc_asn")))
                End If
            Next
            DgvOut.DataSource = RtcOUtdt
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "70", Pbilldt, DbService1)
            For Each Rowb As DataRow In Pbilldt.Rows
                ' This test uses AMOUNT's sign, not its absolute value, so AMOUNT -200 is left
                ' out. AMOUNT 200 with TTYP 2 is listed as -200.
                If rnull(Rowb("AMOUNT")) > 0.001 Then
                    Pamt = rnull(Rowb("AMOUNT"))
                    If rnull(Rowb("TTYP")) = 2 Then Pamt *= -1
                    If Math.Abs(Pamt) > 0.001 Then
                        For Each RowReg As DataGridViewRow In DgvOut.Rows
                            ' A match updates only Billamt, keeping the stored adjusted and
                            ' discount amounts, and then jumps to the next Rowb.
                            If Trim(RnullS(RowReg.Cells("Billno").Value)) = Trim(RnullS(Rowb("billno"))) And Trim(RnullS(RowReg.Cells("Billdt").Value)) = Format(Rowb("bdate"), "dd/MM/yyyy") Then
                                RowReg.Cells("Billamt").Value = Pamt
                                GoTo line1
                            End If
                        Next
                        ' An unmatched bill is added with zero adjusted and discount amounts, and
                        ' it takes Acid and brid from the parameters.
                        RtcOUtdt.Rows.Add(RnullS(Rowb("billno")), Format(Rowb("bdate"), "dd/MM/yyyy"), (Pamt), 0, 0, RnullS(Rowb("le_bc")), Acid, brid, RnullS(Rowb("le_vn")), RnullS(Rowb("vtyp")), rnull(Rowb("le_sn")))
                    End If
                End If
line1:
            Next
            ' Dropping "Select" first lets it be added again on a later call without a
            ' duplicate-name error. The empty Catch covers the case where the column is not there.
            Try
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception
            End Try
            DgvOut.DataSource = RtcOUtdt
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            Dim dr As DataColumn
            dr = New DataColumn("Select")
            dr.DataType = System.Type.GetType("System.Boolean")
            ' DefaultValue is set before the column is added, so rows already in the table start
            ' as False too.
            dr.DefaultValue = False
            RtcOUtdt.Columns.Add(dr)
            ' Uses the same layout as ColGrid, except that the Branch column is 60 wide and the
            ' check column is "Select".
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
            ' Shows the out-bill frame and disables Framain and Frasave while the list is open.
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()
            ' Queues three Tab keystrokes to the active window after DgvOut takes focus, so focus
            ' moves three Tab stops from where the grid first puts it.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
End Namespace
