' Lets the user pick which bills a line of a type-"55" voucher settles, and saves those picks to a
' scratch bill table keyed by voucher number, line number and computer name. Get_Bills and
' Get_OutBills each show a grid built from two sources: bill rows already saved for the line, then
' outstanding bills from RctDataFn.GetPbillshow, merged on bill number plus date. Fill_BillBack
' writes the edited ColGrid back by deleting the line's saved rows and inserting one row per bill
' with a nonzero amount. While a bill panel is open, the main and save frames are disabled.
Namespace allaNia
Partial Public Class BRPaymentvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the saved bill rows for line slno with the current ColGrid contents. Bill dates
    ''' must be "dd/MM/yyyy" text, which is the format Get_Bills writes.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try

            ' Tag "Y" marks that a write-back is in progress, and it is reset to "" on both the
            ' success path and the error path. Other grid handlers can test it to tell this pass
            ' apart from user edits.
            ColGrid.Tag = "Y"
            ' Deleting first makes the save a full replace. Bills the user has cleared to zero
            ' therefore disappear rather than keeping their old amounts.
            RctDataFn.DelHashcol("55", Val(Txtvou.Text), slno, DbService1)
            For Each row As DataGridViewRow In ColGrid.Rows
                ' Only rows where adjustment plus discount is nonzero are stored. For example, adj
                ' 300 with dis -300 sums to 0 and is skipped.
                If Not (rnull(row.Cells("adjamt").Value) + rnull(row.Cells("disamt").Value) = 0) Then
                    Try
                        ' The account, branch and voucher reference columns are taken from each
                        ' grid row rather than from the method parameters.
                        RctDataFn.AddMHashcolZENNOMEX("55", Val(Txtvou.Text), ComputerName(), slno, RnullS(row.Cells("billno").Value), Date.ParseExact(Trim(RnullS(row.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(row.Cells("adjamt").Value), rnull(row.Cells("disamt").Value), 0, 0, Code, RnullS(row.Cells("bc").Value), rnull(row.Cells("acid").Value), rnull(row.Cells("brid").Value), RnullS(row.Cells("avtyp").Value), rnull(row.Cells("avno").Value), rnull(row.Cells("asn").Value), DbService1)
                    Catch
                        ' A failure on one row (such as an unparsable date) is reported, and the
                        ' loop goes on with the remaining rows.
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
    ''' Recreates RtcColDt with the eleven bill columns that Get_Bills fills in positional order.
    ''' The order of the columns here must match the argument order of every Rows.Add call there.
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
    ''' Builds and shows the bill-selection grid for voucher line Slno. The line's identity is
    ''' parked in control tags (Lblslno, LblCabank, TxtNar) so later handlers can recover it.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim Rtbilldt As New DataTable
            Try
                ' Esc is cleared and ColGrid.Tag is reset before the grid is rebuilt, so state
                ' left over from a previous panel is dropped.
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()
                ' Pbilldt is reused for two different result sets. Here it holds the saved hash
                ' rows, and after GetPbillshow it holds the outstanding bills.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "55", Pbilldt, DbService1)
                For Each row As DataRow In Pbilldt.Rows
                    ' Rows whose bill number is "OAC" are not listed as bills in the grid.
                    If Trim(RnullS(row("hc_bno"))) <> "OAC" Then

                        ' Billamt is rebuilt as saved amount plus discount. For example, hc_amt
                        ' 900 and hc_dis 100 show as Amount 1000, Adj 900, Discount 100.
                        RtcColDt.Rows.Add(RnullS(row("hc_bno")), Format(row("hc_bdt"), "dd/MM/yyyy"), rnull(row("hc_amt")) + rnull(row("hc_dis")), rnull(row("hc_amt")), rnull(row("hc_dis")), RnullS(row("hc_BC")), rnull(row("hc_acid")), rnull(row("hc_brid")), rnull(row("hc_avn")), RnullS(row("hc_avtyp")), rnull(row("hc_asn")))
                    End If
                Next
                ColGrid.DataSource = RtcColDt
                Dim b As Double
                ' The outstanding bills are merged into the grid. A bill already present only has
                ' its Amount refreshed, so the saved adjustment survives.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "55", Pbilldt, DbService1)
                For Each row As DataRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero in either direction are treated as settled.
                    ' TTYP 2 flips the sign, so AMOUNT 500 with TTYP 2 gives b = -500.
                    If Math.Abs(rnull(row("AMOUNT"))) > 0.001 Then
                        b = rnull(row("AMOUNT"))
                        If rnull(row("TTYP")) = 2 Then
                            b = b * -1
                        End If
                        If Math.Abs(b) > 0.001 Then
                            For Each row1 As DataGridViewRow In ColGrid.Rows
                                ' A match needs both the trimmed bill number and the formatted
                                ' date to be equal. The same number on a different date becomes a
                                ' separate row.
                                If (Trim(RnullS(row1.Cells("Billno").Value)) = Trim(RnullS(row("billno"))) And Trim(RnullS(row1.Cells("Billdt").Value)) = Format(row("bdate"), "dd/MM/yyyy")) Then
                                    ' The GoTo leaves the inner grid loop and continues with the
                                    ' next outstanding bill, skipping the append below.
                                    row1.Cells("Billamt").Value = b : GoTo NextBill
                                End If

                            Next

                            ' New bills start with zero adjustment and discount. They take acid
                            ' and brid from the parameters, not from the query row.
                            RtcColDt.Rows.Add(RnullS(row("billno")), Format(row("bdate"), "dd/MM/yyyy"), b, 0, 0, RnullS(row("le_bc")), Acid, brid, RnullS(row("le_vn")), RnullS(row("vtyp")), rnull(row("le_sn")))
                        End If
                    End If
NextBill:
                Next
                ' The boolean selection column is added after the data is loaded and defaults to
                ' False, so every row starts unticked.
                Dim sel As New DataColumn("Sel")
                sel.DataType = System.Type.GetType("System.Boolean")
                sel.DefaultValue = False
                RtcColDt.Columns.Add(sel)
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
                    ' The number format follows m_IDecpos. A value of 2 gives "N2", for example
                    ' 1,234.50.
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
                    ' Discount is still stored and written back by Fill_BillBack but is hidden, so
                    ' only the adjustment is editable here.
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
                ' Showing FraCol while disabling Framain and Frasave makes the bill panel
                ' effectively modal until something re-enables those frames.
                FraCol.Visible = True
                Framain.Enabled = False : Frasave.Enabled = False
                ' Totals are recalculated once the grid is fully loaded, so they reflect the saved
                ' adjustments.
                Calc_Coltotal()
                ColGrid.Focus()
            Catch
                MessageBox.Show(Err.Description)
            End Try

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Clears the rows of RtcOUtdt and adds the eleven bill columns in the positional order that
    ''' Get_OutBills uses for Rows.Add.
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
    ''' Same merge as Get_Bills but into RtcOUtdt/DgvOut under FraOut. It does not store the account
    ''' and branch in tags, and brid defaults to 0 for new rows.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, Optional ByVal brid As Double = 0)
        Dim Rtbilldt As New DataTable
        ClearOutgrid()
        Try
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "55", Pbilldt, DbService1)
            For Each row As DataRow In Pbilldt.Rows
                If Trim(RnullS(row("hc_bno"))) <> "OAC" Then
                    RtcOUtdt.Rows.Add(RnullS(row("hc_bno")), Format(row("hc_bdt"), "dd/MM/yyyy"), rnull(row("hc_amt")) + rnull(row("hc_dis")), rnull(row("hc_amt")), rnull(row("hc_dis")), RnullS(row("hc_bc")), rnull(row("hc_acid")), rnull(row("hc_brid")), rnull(row("hc_avn")), RnullS(row("hc_avtyp")), rnull(row("hc_asn")))
                End If
            Next
            DgvOut.DataSource = RtcOUtdt
            Dim b As Double
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "55", Pbilldt, DbService1)
            For Each row As DataRow In Pbilldt.Rows
                ' Unlike Get_Bills, this test is not absolute. Only positive AMOUNT rows pass, and
                ' TTYP 2 then turns them negative.
                If rnull(row("AMOUNT")) > 0.001 Then
                    b = rnull(row("AMOUNT"))
                    If rnull(row("TTYP")) = 2 Then
                        b = b * -1
                    End If

                    If Math.Abs(b) > 0.001 Then
                        For Each row1 As DataGridViewRow In DgvOut.Rows
                            If (Trim(RnullS(row1.Cells("Billno").Value)) = Trim(RnullS(row("billno"))) And Trim(RnullS(row1.Cells("Billdt").Value)) = Format(row("bdate"), "dd/MM/yyyy")) Then
                                ' Jumps past the append to the next outstanding bill once an
                                ' existing grid row has been refreshed.
                                row1.Cells("Billamt").Value = b : GoTo NextOutBill
                            End If
                        Next

                        RtcOUtdt.Rows.Add(RnullS(row("billno")), Format(row("bdate"), "dd/MM/yyyy"), b, 0, 0, RnullS(row("le_bc")), Acid, brid, RnullS(row("le_vn")), RnullS(row("vtyp")), rnull(row("le_sn")))
                    End If
                End If
NextOutBill:
            Next

            ' The "Select" column is dropped if an earlier call added it, so it can be re-added
            ' below without a duplicate-name error. When it is absent, the exception is ignored.
            Try
                RtcOUtdt.Columns.Remove("Select")

            Catch ex As Exception

            End Try

            DgvOut.DataSource = RtcOUtdt
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

            ' The column is added after DataSource is set. The bound DgvOut picks it up, which the
            ' later Item("Select") lookup relies on.
            Dim Sel As New DataColumn("Select")
            Sel.DataType = System.Type.GetType("System.Boolean")
            Sel.DefaultValue = False
            RtcOUtdt.Columns.Add(Sel)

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
            ' Showing FraOut and disabling the main and save frames keeps the user in the
            ' outstanding-bill panel.
            FraOut.Visible = True
            Framain.Enabled = False : Frasave.Enabled = False
            DgvOut.Focus()
            ' The three Tab keystrokes are queued after focusing DgvOut to move the input focus
            ' forward once the panel is shown. Any exception in this method is swallowed silently.
            SendKeys.Send("{Tab}") : SendKeys.Send("{Tab}") : SendKeys.Send("{Tab}")
        Catch

        End Try
    End Sub


End Class
End Namespace
