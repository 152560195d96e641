' Loads and saves the bill-by-bill adjustment breakdown for one line of a voucher on this form.
' Get_Bills and Get_OutBills each rebuild a DataTable from the saved adjustment rows for the
' voucher number in Txtvou and type "65". They then merge in the rows returned by GetPbillshow,
' matched by bill number and date, bind the result to ColGrid or DgvOut, and open the matching
' panel while disabling Framain and Frasave. Fill_BillBack writes ColGrid back by deleting the
' saved rows for the line and re-adding one per bill with a nonzero adjustment plus discount. Both
' loaders reuse the form-level Pbilldt table for both of their queries.
Namespace allaNia
Partial Public Class BRPDCinZENNOMEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the saved rows for line slno of this voucher with the current ColGrid contents.
    ''' Because the old rows are deleted first, a bill whose adjustment and discount are cleared to
    ''' zero drops out instead of keeping its old amounts.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("65", Val(Txtvou.Text), slno, DbService1)

            For Each rw As DataGridViewRow In ColGrid.Rows
                ' Only the sum is tested. Adj 0 with dis 0 is skipped, and so is adj 100 with dis
                ' -100.
                If Module1.rnull(rw.Cells("adjamt").Value) + Module1.rnull(rw.Cells("disamt").Value) <> 0 Then
                    Try
                        ' Billdt must be text in exactly dd/MM/yyyy form, as the loaders write it.
                        ' Anything else makes ParseExact throw, and the inner catch reports the
                        ' error and moves on, so that bill alone is not saved. Account, branch and
                        ' voucher fields come from each grid row.
                        RctDataFn.AddMHashcolZENNOMEX("65", Val(Txtvou.Text), ComputerName, slno, Module1.RnullS(rw.Cells("billno").Value), DateTime.ParseExact(Module1.RnullS(rw.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), Module1.rnull(rw.Cells("adjamt").Value), Module1.rnull(rw.Cells("disamt").Value),
                                              0, 0, Code, Module1.RnullS(rw.Cells("bc").Value), Module1.rnull(rw.Cells("acid").Value), Module1.rnull(rw.Cells("brid").Value),
                                              Module1.RnullS(rw.Cells("avtyp").Value), Module1.rnull(rw.Cells("avno").Value), Module1.rnull(rw.Cells("asn").Value), DbService1)
                    Catch ex As Exception
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ' Tag returns to "" when the loop finishes, and in the outer catch.
            ColGrid.Tag = ""
        Catch ex As Exception
            ColGrid.Tag = ""
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Assigns a brand-new RtcColDt with the eleven-column layout shared by both bill grids.
    ''' Because the old table is replaced, any Sel column from an earlier load is gone, so Get_Bills
    ''' can add Sel again without a name clash. Any exception here is swallowed.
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
    ''' Builds the bill list for line Slno. Saved adjustments come first, then each row from
    ''' GetPbillshow either updates the matching saved bill's amount or is appended. After that the
    ''' Sel checkbox column is added and the panel opens.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim dtHCol As New DataTable
            Dim Bill As Double
            Dim Col As DataColumn
            Dim Drhlp As DataRow, Drcol As DataGridViewRow
            Try
                Esc = False
                ColGrid.Tag = ""
                ' The line number, code, account and branch are stored on these controls' Text and
                ' Tag.
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()
                ' Billamt for a saved row is rebuilt as amount plus discount. For example, hc_amt
                ' 400 and hc_dis 20 give Billamt 420, Adjamt 400 and Disamt 20. Rows whose trimmed
                ' bill number is "OAC" are left out.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "65", Pbilldt, DbService1)
                For Each Drhlp In Pbilldt.Rows
                    If Trim(Module1.RnullS(Drhlp("hc_bno"))) <> "OAC" Then
                        RtcColDt.Rows.Add(Module1.RnullS(Drhlp("hc_bno")), Format(Drhlp("hc_bdt"), "dd/MM/yyyy"), Module1.rnull(Drhlp("hc_amt")) + Module1.rnull(Drhlp("hc_dis")), Module1.rnull(Drhlp("hc_amt")), Module1.rnull(Drhlp("hc_dis")),
                                          Module1.RnullS(Drhlp("hc_BC")), Module1.rnull(Drhlp("hc_acid")), Module1.rnull(Drhlp("hc_brid")),
                                          Module1.rnull(Drhlp("hc_avn")), Module1.RnullS(Drhlp("hc_avtyp")), Module1.rnull(Drhlp("hc_asn")))
                    End If

                Next
                ' Bound now so the match loop below can search ColGrid.Rows for the saved bills.
                ColGrid.DataSource = RtcColDt
                ' Pbilldt is reused for this second query, so the saved rows read above must
                ' already have been copied into RtcColDt.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "65", Pbilldt, DbService1)


                For Each Drhlp In Pbilldt.Rows
                    ' Amounts within 0.001 of zero, of either sign, are skipped.
                    If Math.Abs(Module1.rnull(Drhlp("AMOUNT"))) > 0.001 Then

                        Bill = Module1.rnull(Drhlp("AMOUNT"))
                        ' TTYP 2 flips the sign, so AMOUNT 1000 becomes Billamt -1000.
                        If Module1.rnull(Drhlp("TTYP")) = 2 Then Bill = Bill * -1


                        If Math.Abs(Bill) > 0.001 Then
                            For Each Drcol In ColGrid.Rows
                                ' A bill matches when both the trimmed number and the dd/MM/yyyy
                                ' date agree. Only Billamt is then replaced, so a saved adjustment
                                ' of 400 now shows against the 1000 from this query.
                                If Trim(Module1.RnullS(Drcol.Cells("Billno").Value)) = Trim(Module1.RnullS(Drhlp("billno"))) And Trim(Module1.RnullS(Drcol.Cells("Billdt").Value)) = Format(Drhlp("bdate"), "dd/MM/yyyy") Then
                                    Drcol.Cells("Billamt").Value = Bill
                                    GoTo abp
                                End If
                            Next
                            ' Bills with no saved row are appended with zero adjustment and
                            ' discount. Their account and branch come from the parameters, not
                            ' from the query.
                            RtcColDt.Rows.Add(Module1.RnullS(Drhlp("billno")), Format(Drhlp("bdate"), "dd/MM/yyyy"), Bill, 0, 0, Module1.RnullS(Drhlp("le_bc")), Acid, brid,
                                        Module1.RnullS(Drhlp("le_vn")), Module1.RnullS(Drhlp("vtyp")), Module1.rnull(Drhlp("le_sn")))
abp:
                        End If

                    End If
                Next
                ' Added before rebinding, so the grid shows Sel as a checkbox column that starts
                ' unchecked.
                Col = New DataColumn("Sel")
                Col.DataType = Type.GetType("System.Boolean")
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
                    ' With m_IDecpos 2 this gives format N2. Str puts a leading space before a
                    ' positive number, and LTrim removes it.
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

                ' The bill panel is shown while the main and save frames are disabled, so input
                ' goes to the grid.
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
    ''' Unlike ClearColgrid, this keeps the same RtcOUtdt object. Clear drops its rows, but the
    ''' column adds succeed only on a table without these columns. On a reused table the first Add
    ''' throws a duplicate-name error, the empty catch swallows it, and the earlier schema stays,
    ''' including any Select column.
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


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Does the same merge as Get_Bills but feeds DgvOut and FraOut. It does not store Acid and
    ''' brid on LblCabank and TxtNar, and its checkbox column is named Select instead of Sel.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim Dtipd As New DataTable
        ClearOutgrid()
        Dim Bill As Double
        Dim Col As DataColumn
        Dim Drhlp As DataRow, Drcol As DataGridViewRow
        Try
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code

            ' As in Get_Bills, saved rows are loaded first, Billamt is amount plus discount, and
            ' "OAC" rows are left out.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "65", Pbilldt, DbService1)
            For Each Drhlp In Pbilldt.Rows
                If Trim(Module1.RnullS(Drhlp("hc_bno"))) <> "OAC" Then
                    RtcOUtdt.Rows.Add(Module1.RnullS(Drhlp("hc_bno")), Format(Drhlp("hc_bdt"), "dd/MM/yyyy"), Module1.rnull(Drhlp("hc_amt")) + Module1.rnull(Drhlp("hc_dis")), Module1.rnull(Drhlp("hc_amt")), Module1.rnull(Drhlp("hc_dis")),
                                      Module1.RnullS(Drhlp("hc_bc")), Module1.rnull(Drhlp("hc_acid")), Module1.rnull(Drhlp("hc_brid")),
                                      Module1.rnull(Drhlp("hc_avn")), Module1.RnullS(Drhlp("hc_avtyp")), Module1.rnull(Drhlp("hc_asn")))
                End If

            Next
            DgvOut.DataSource = RtcOUtdt
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "65", Pbilldt, DbService1)
            For Each Drhlp In Pbilldt.Rows

                ' Only positive AMOUNT values pass, and the test runs before the TTYP flip. AMOUNT
                ' -50 is dropped here although Get_Bills would list it, while AMOUNT 50 with TTYP
                ' 2 is listed as -50.
                If Module1.rnull(Drhlp("AMOUNT")) > 0.001 Then
                    Bill = Module1.rnull(Drhlp("AMOUNT"))
                    If Module1.rnull(Drhlp("TTYP")) = 2 Then Bill = Bill * -1
                    If Math.Abs(Bill) > 0.001 Then
                        For Each Drcol In DgvOut.Rows
                            If Trim(Module1.RnullS(Drcol.Cells("Billno").Value)) = Trim(Module1.RnullS(Drhlp("billno"))) And
                                Trim(Module1.RnullS(Drcol.Cells("Billdt").Value)) = Format(Drhlp("bdate"), "dd/MM/yyyy") Then
                                Drcol.Cells("Billamt").Value = Bill
                                GoTo abc
                            End If
                        Next
                        RtcOUtdt.Rows.Add(Module1.RnullS(Drhlp("billno")), Format(Drhlp("bdate"), "dd/MM/yyyy"), Bill, 0, 0, Module1.RnullS(Drhlp("le_bc")), Acid, brid,
                                        Module1.RnullS(Drhlp("le_vn")), Module1.RnullS(Drhlp("vtyp")), Module1.rnull(Drhlp("le_sn")))
                    End If
                End If
' The label sits just before Next, so a matched bill skips the append and goes straight to the
' next query row.
abc:
            Next
            Try
                ' RtcOUtdt survives between calls, so a Select column from the last load must be
                ' removed before it is added again. On a first load there is none, and the
                ' resulting error is ignored.
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception

            End Try
            DgvOut.DataSource = RtcOUtdt
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

            ' This column is added after binding. The bound grid generates a column for it, and
            ' the Select width setting below relies on that.
            Col = New DataColumn("Select")
            Col.DataType = Type.GetType("System.Boolean")
            Col.DefaultValue = False
            RtcOUtdt.Columns.Add(Col)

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
            ' Queues three Tab keystrokes for the active window, moving focus forward from DgvOut
            ' along the tab order.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
