' Runs a bill-adjustment panel for a journal voucher grid. Get_OutPAYBills fills DgvOut with bills
' already adjusted for a voucher line, plus the outstanding bills of an account and branch, then
' shows FraOut and disables the main and save frames. The user ticks rows or types amounts; the
' click and checkbox handlers copy the bill amount into adjamt, and Calc_Coltotal2 keeps the total
' and checkboxes in step. CmdOok_Click writes the first adjusted bill into the focused GridView2
' row and appends the rest to SpDt, refreshing the stored "MJ" hash rows for each serial. Escape
' closes the panel without writing back. The steps share the form-level tables RtcOUtdt, Pbilldt
' and SpDt and the voucher number in Txtvou.
Imports CrystalDecisions.Data
Imports CrystalDecisions.Shared
Imports allaNia.Module1
Imports allaNia.Displaypdf
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel

Namespace allaNia
Partial Public Class BrJVXgrid
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Rows with a zero adjamt are ignored, and the sign of adjamt picks the side: -250 becomes
    ''' DrAmount 250 and CrAmount 0, while 400 becomes CrAmount 400 and DrAmount 0.
    ''' </summary>
    Private Sub CmdOok_Click(sender As Object, e As EventArgs) Handles CmdOok.Click
        Dim tcol As Double, jcode As String, jname As String
        Dim slno As Integer, bbno As Integer, bndx As Integer, lndx As Integer


        ' A focused row of type "SC" is handed to setScreditors instead, and nothing below runs.
        If RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"))) = "SC" Then setScreditors() : Exit Sub
        jname = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description")))
        jcode = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))

        ' The account lookup fills Acdata, and its Acid is stamped on every grid row, SpDt row and
        ' hash entry written below.
        AcdataFn.GetAcmas(jcode, Acdata, DbService1)
        tcol = Acdata.Acid


        slno = 0
        ' lndx advances once per adjusted bill, so focus ends that many rows below the start.
        ' Starting on handle 2 with three adjusted bills, focus lands on handle 5.
        bndx = GridView2.FocusedRowHandle
        lndx = bndx
        For Each Dr As DataGridViewRow In DgvOut.Rows

            If rnull(Dr.Cells("adjamt").Value) = 0 Then Continue For

            slno = slno + 1
            lndx = lndx + 1

            ' Fills Brdata for this bill's branch code; its Brid goes to the grid or SpDt row and
            ' to the hash entry.
            BrdataFn.GetBrmas(Trim(RnullS(Dr.Cells("bc").Value)), Brdata, DbService1)


            If slno = 1 Then
                ' bbno is the serial that keys this bill's hash rows; for the focused row it is
                ' the handle plus one, its 1-based position.
                bbno = GridView2.FocusedRowHandle + 1
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(Dr.Cells("bc").Value))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(Dr.Cells("Billno").Value))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), IIf(rnull(Dr.Cells("adjamt").Value) < 0, Math.Abs(rnull(Dr.Cells("adjamt").Value)), 0))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), IIf(rnull(Dr.Cells("adjamt").Value) > 0, rnull(Dr.Cells("adjamt").Value), 0))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), "SD")
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), tcol)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), "Adjusted Bill No." & RnullS(Dr.Cells("Billno").Value))

            Else

                ' Each later bill becomes a new SpDt row numbered after the last one, carrying the
                ' focused row's account code, name and Acid and the voucher date as yyyy-MM-dd.
                SpDt.Rows.Add(
                                    {SpDt.Rows.Count + 1,
                                     jcode,
                                     jname,
                                     RnullS(Dr.Cells("bc").Value),
                                     Trim(RnullS(Dr.Cells("Billno").Value)),
                                     IIf(rnull(Dr.Cells("adjamt").Value) < 0, Math.Abs(rnull(Dr.Cells("adjamt").Value)), 0),
                                     IIf(rnull(Dr.Cells("adjamt").Value) > 0, rnull(Dr.Cells("adjamt").Value), 0),
                                          "Adjusted Bill No." & RnullS(Dr.Cells("Billno").Value),
                                          Format(dtpdt.Value, "yyyy-MM-dd"), "", "", "", "SD", "", tcol, 0, Brdata.Brid
                                    }
                             )
                ' After the add, the row count equals the new row's serial, so the hash entry is
                ' keyed to it.
                bbno = SpDt.Rows.Count
            End If

            ' Existing MJ hash rows for this voucher and serial are deleted first, so pressing OK
            ' again replaces entries instead of duplicating them.
            RctDataFn.DelHashcol("MJ", Val(Txtvou.Text), bbno, DbService1)

            ' A hash row is stored only when the adjusted amount plus the discount is nonzero.
            If rnull(Dr.Cells("adjamt").Value) + rnull(Dr.Cells("disamt").Value) <> 0 Then
                Try
                    ' The bill date is parsed as dd/MM/yyyy, the format Get_OutPAYBills writes
                    ' into Billdt. A failure is reported, and the loop goes on to the next bill.
                    RctDataFn.AddMHashcol("MJ", Val(Txtvou.Text), ComputerName, bbno, RnullS(Dr.Cells("billno").Value), Date.ParseExact(CStr(Dr.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(Dr.Cells("adjamt").Value), rnull(Dr.Cells("disamt").Value), 0, 0, jcode, RnullS(Dr.Cells("bc").Value), tcol, Brdata.Brid, RnullS(Dr.Cells("avtyp").Value), rnull(Dr.Cells("avno").Value), rnull(Dr.Cells("asn").Value), "1", DbService1)
                Catch ex As Exception
                    MessageBox.Show(Err.Description)
                End Try
            End If

        Next


        ' Closing the panel re-enables the main and save frames and recomputes the voucher totals.
        FraOut.Visible = False
        Framain.Enabled = True
        Frasave.Enabled = True
        Calc_Total()

        GridView2.FocusedRowHandle = lndx
        GridView2.RefreshRow(lndx)
        GridView2.Focus()
    End Sub


    Private Sub DgvOut_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
            ' Only column 12 reacts. Each RtcOUtdt row carries twelve values, so the Select column
            ' appended after them sits at that index.
            If e.ColumnIndex = 12 Then
                If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then
                    ' Checking a bill proposes its full bill amount as the adjustment, formatted
                    ' by TransformN with m_IDecpos decimals.
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                Else
                    ' Unchecking clears both the adjusted amount and the discount.
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                End If
            End If
        Catch eq As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Handling this event keeps DataGridView from showing its default error dialog for cell values
    ''' it cannot convert; the error is simply dropped.
    ''' </summary>
    Private Sub DgvOut_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try

        Catch eq As Exception

        End Try
    End Sub
    Private Sub DgvOut_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvOut.KeyDown
        ' Escape closes the panel without touching GridView2 or the hash rows; Esc records that
        ' the panel was cancelled.
        If e.KeyCode = Keys.Escape Then
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            GridView2.Focus()
        End If
    End Sub

    Private Sub DgvOut_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick
        Try
            If DgvOut.CurrentCell.ColumnIndex = 12 Then
                ' -1 is VB's numeric form of True, so a checked row is unchecked and cleared, and
                ' an unchecked row is checked and given its bill amount.
                If rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = -1 Then
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                Else
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                End If
                ' The total and checkboxes are re-synced after every toggle.
                Calc_Coltotal2()
            End If
        Catch eq As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sums adjamt and resets each Select box to whether adjamt is nonzero, so a typed amount also
    ''' checks its row. Amounts 100, 0 and -30 give 70, with the first and third rows checked.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Try
            Dim lcldcol As Double

            Dim slno As Integer = 0
            Dim francol As Double = 0

            For Each DRr As DataGridViewRow In DgvOut.Rows
                slno += 1
                If rnull(DRr.Cells("adjamt").Value) <> 0 Then
                    lcldcol = rnull(DRr.Cells("adjamt").Value)
                    francol = francol + lcldcol
                End If
                If rnull(DRr.Cells("adjamt").Value) <> 0 Then
                    DRr.Cells("Select").Value = True
                Else
                    DRr.Cells("Select").Value = False
                End If
            Next
            LblColTot2.Text = TransformN(francol, 13, m_IDecpos, True, "")

        Catch eq As Exception

        End Try
    End Sub

    Private Sub Get_OutPAYBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim Tdt As New DataTable
        Dim dr2 As DataRow
        Dim dbamt As Double
        Dim Sdt As DataColumn
        Dim Dgvr As DataGridViewRow


        ClearOutgrid()

        Try

            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code

            ' Saved adjustments for this voucher line are loaded first, so reopening the panel
            ' shows what was entered before.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "MJ", Pbilldt, DbService1)

            For Each dr1 As DataRow In Pbilldt.Rows

                ' Hash rows whose bill number is OAC are not shown as bills.
                If Trim(RnullS(dr1("hc_bno"))) = "OAC" Then Continue For

                ' The bill amount is rebuilt as adjusted plus discount, and the adjusted and
                ' discount columns keep their saved values.
                RtcOUtdt.Rows.Add({RnullS(dr1("hc_bno")),
                                        Format(dr1("hc_bdt"), "dd/MM/yyyy"),
                                        rnull(dr1("hc_amt")) + rnull(dr1("hc_dis")),
                                        rnull(dr1("hc_amt")),
                                        rnull(dr1("hc_dis")),
                                        RnullS(dr1("hc_bc")),
                                        rnull(dr1("hc_acid")),
                                        rnull(dr1("hc_brid")),
                                        rnull(dr1("hc_avn")),
                                        RnullS(dr1("hc_avtyp")),
                                        rnull(dr1("hc_asn")),
                                        "2"
                                  })
            Next

            DgvOut.DataSource = RtcOUtdt

            ' Pbilldt is reused, now holding the outstanding bills for this account code and
            ' branch.
            RctDataFn.GetPpayshow(Val(Txtvou.Text), Code, Bc, "MJ", Pbilldt, DbService1)

            For Each dr2 In Pbilldt.Rows
                If rnull(dr2("AMOUNT")) > 0.001 Then

                    dbamt = rnull(dr2("AMOUNT"))

                    ' TTYP 2 makes the amount negative, which CmdOok_Click later posts to the
                    ' debit side instead of the credit side.
                    If rnull(dr2("TTYP")) = 2 Then dbamt = dbamt * -1

                    If Math.Abs(dbamt) > 0.001 Then

                        For Each Dgvr In DgvOut.Rows
                            ' A bill matched by number and dd/MM/yyyy date came from the saved
                            ' rows. Only its Billamt is replaced by the current outstanding
                            ' amount, which keeps the saved adjustment, and GoTo Nexit skips
                            ' adding a duplicate.
                            If Trim(RnullS(Dgvr.Cells("Billno").Value)) = Trim(RnullS(dr2("billno"))) And Trim(RnullS(Dgvr.Cells("Billdt").Value)) = Format(dr2("bdate"), "dd/MM/yyyy") Then
                                Dgvr.Cells("Billamt").Value = dbamt
                                GoTo Nexit
                            End If

                        Next

                        ' Bills not yet in the grid are added with zero adjusted and discount
                        ' amounts and take Acid and brid from the parameters.
                        RtcOUtdt.Rows.Add({RnullS(dr2("billno")),
                                                Format(dr2("bdate"), "dd/MM/yyyy"),
                                                dbamt,
                                                0,
                                                0,
                                                RnullS(dr2("le_bc")),
                                                Acid,
                                                brid,
                                                RnullS(dr2("le_vn")),
                                                RnullS(dr2("vtyp")),
                                                rnull(dr2("le_sn")),
                                                "2"
                                          })
                    End If

                End If
Nexit:

            Next

            Try
                ' Drops a Select column left by an earlier call; the exception when none exists is
                ' ignored. Re-adding it below keeps it after the data columns with a False
                ' default.
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception

            End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White


            Sdt = New DataColumn("Select")
            Sdt.DataType = Type.GetType("System.Boolean")
            Sdt.DefaultValue = False
            RtcOUtdt.Columns.Add(Sdt)
            DgvOut.DataSource = RtcOUtdt

            ' Sorting is turned off, so rows keep the order they were added in.
            For ii As Integer = 0 To DgvOut.ColumnCount - 1
                DgvOut.Columns(ii).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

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
                ' The format is N plus the decimal count, so m_IDecpos 2 gives "N2"; LTrim strips
                ' the leading space Str puts before positive numbers.
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Adjamt").Width = 110
                .Item("Adjamt").HeaderText = "Adj.Amount"
                .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Disamt").Width = 110
                ' Discount is hidden but stays in the grid, because CmdOok_Click reads disamt from
                ' it.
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
                .Item("cotc").Visible = False
                .Item("Select").Width = 60

            End With

            FraOut.Visible = True
            ' With the main and save frames disabled, the panel acts as modal until OK or Escape.
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()

            ' Three queued Tab keystrokes move the current cell forward from where focus lands.
            SendKeys.Send("{Tab}") : SendKeys.Send("{Tab}") : SendKeys.Send("{Tab}")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
