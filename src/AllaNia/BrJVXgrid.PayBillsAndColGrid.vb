' Lets the user spread an entry's amount over individual bills in a pop-up DataGridView, then
' writes that allocation back. Get_PayBills builds RtcColDt from the rows already saved for the
' voucher and line, merged with the account's outstanding bills. It binds the table to ColGrid,
' shows FraCol and disables Framain and Frasave. The edit, key and validation handlers keep each
' adjusted amount within its bill and refresh the totals through Calc_Coltotal. When the grid
' loses focus, ColGrid_LostFocus calls Fill_BillBack to replace the stored rows; while that runs,
' ColGrid.Tag = "Y" makes the grid handlers do nothing.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing.Printing
Imports DevExpress

Namespace allaNia
Partial Public Class BrJVXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The line number, code, account and branch ids are parked in control properties
    ''' (Lblslno.Text/Tag, GridControl2.Tag, TxtNar.Tag) so that ColGrid_LostFocus can hand them to
    ''' Fill_BillBack later. The outer Try discards errors silently, while the inner one shows them.
    ''' </summary>
    Private Sub Get_PayBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim CodeTable As DataTable
        Dim BAmt As Double
        Dim cl As DataColumn
        Dim Drow As DataRow
        Dim Trow As DataRow
        Dim ro As DataGridViewRow

        Dim co1 As System.Windows.Forms.DataGridViewColumnCollection
        Dim klp As Boolean
        Try
            CodeTable = New DataTable
            Try
                ' Clearing Esc means LostFocus saves only when focus really leaves the grid, and
                ' clearing ColGrid.Tag re-enables the grid handlers.
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                GridControl2.Tag = Acid
                TxtNar.Tag = brid
                ' ClearColgrid must run first, because it swaps in a new, empty RtcColDt with the
                ' fixed column layout the rows below rely on.
                ClearColgrid()
                RtcColDt.Clear()
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "MJ", Pbilldt, DbService1)

                For Each Drow In Pbilldt.Rows
                    ' "OAC" rows are skipped. For the others, Billamt is amount plus discount, so
                    ' hc_amt 800 and hc_dis 200 give Billamt 1000, Adjamt 800 and Disamt 200.
                    ' Dates are stored as dd/MM/yyyy text, the format the match below and
                    ' Fill_BillBack's ParseExact both expect.
                    klp = Trim(Rnulls(Drow("hc_bno"))) = "OAC"
                    If klp = False Then
                        RtcColDt.Rows.Add(Rnulls(Drow("hc_bno")), Format((Drow("hc_bdt")), "dd/MM/yyyy"), rnull(Drow("hc_amt")) + rnull(Drow("hc_dis")), rnull(Drow("hc_amt")), rnull(Drow("hc_dis")), Rnulls(Drow("hc_BC")), rnull(Drow("hc_acid")), rnull(Drow("hc_brid")), rnull(Drow("hc_avn")), Rnulls(Drow("hc_avtyp")), rnull(Drow("hc_asn")), "2")
                    End If

                Next
                ColGrid.DataSource = RtcColDt
                ' Pbilldt is passed again for the outstanding bills of Code and Bc, after the
                ' first loop has finished reading it.
                RctDataFn.GetPpayshow(Val(Txtvou.Text), Code, Bc, "MJ", Pbilldt, DbService1)

                For Each Trow In Pbilldt.Rows
                    ' The 0.001 threshold treats rounding residue as zero, and TTYP 2 flips the
                    ' sign, so AMOUNT 1500 with TTYP 2 becomes -1500.
                    If Math.Abs(rnull(Trow("AMOUNT"))) > 0.001 Then
                        BAmt = rnull(Trow("AMOUNT"))
                        If rnull(Trow("TTYP")) = 2 Then
                            BAmt = BAmt * -1
                        End If
                        If Math.Abs(BAmt) > 0.001 Then
                            ' A bill already loaded from saved rows keeps its Adjamt and Disamt,
                            ' but its Billamt is replaced by the outstanding amount. A match needs
                            ' both the number and the date text to agree, and the GoTo skips the
                            ' add.
                            For Each ro In ColGrid.Rows
                                If Trim(Rnulls(ro.Cells("Billno").Value)) = Trim(Rnulls(Trow("billno"))) And Trim(Rnulls(ro.Cells("Billdt").Value)) = Format(Trow("bdate"), "dd/MM/yyyy") Then
                                    ro.Cells("Billamt").Value = BAmt
                                    GoTo NextBill
                                End If
                            Next
                            ' Bills not yet allocated start with Adjamt and Disamt at 0, and they
                            ' take Acid and brid from the parameters rather than from the bill
                            ' row.
                            RtcColDt.Rows.Add(Rnulls(Trow("billno")), Format(Trow("bdate"), "dd/MM/yyyy"), BAmt, 0, 0, Rnulls(Trow("le_bc")), Acid, brid _
                                   , Rnulls(Trow("le_vn")), Rnulls(Trow("vtyp")), rnull(Trow("le_sn")), "2")

                        End If
                    End If
NextBill:
                Next
                ' Sel is added after every other column, which puts it at column index 12, the
                ' index ColGrid_KeyDown tests.
                Dim cot As New DataColumn("Sel")
                cot.DataType = System.Type.GetType("System.Boolean")
                cot.DefaultValue = False
                RtcColDt.Columns.Add(cot)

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
                    ' Str gives positive numbers a leading space, which LTrim removes, so an
                    ' m_IDecpos of 2 yields the format "N2".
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
                    ' Discounts are hidden and can only arrive from saved rows, yet CellValidating
                    ' still counts them against the bill amount.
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
                    .Item("cotc").Visible = False
                End With

                ' The panel behaves like a modal one: the main and save frames stay disabled until
                ' Escape or LostFocus closes it.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()
            Catch ex2 As Exception
                MessageBox.Show(ex2.Message)
            End Try
        Catch ex1 As Exception
        End Try
    Exit Sub
    End Sub
    ''' <summary>
    ''' The column order here fixes the positional indexes used in CellValidating and KeyDown:
    ''' Billamt is 2, Adjamt 3 and Disamt 4. An exception leaves the table only partly built, with
    ''' no message.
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
            RtcColDt.Columns.Add(New DataColumn("cotc", GetType(String)))

        Catch ex1 As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Sums Adjamt into LblAdj and makes Sel follow it, so a tick is always re-derived from whether
    ''' Adjamt is nonzero. LblBal is LblCol minus LblAdj; for example, 5000 − 4200 gives 800.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Dim cnt As Integer
        Dim Lcr As DataGridViewRow
        Dim Coll As Double
        Dim Tcoll As Double
        Try
            cnt = 0
            Coll = 0
            Tcoll = 0
            For Each Lcr In ColGrid.Rows
                cnt = cnt + 1
                ' Disamt is not included in the adjusted total.
                If rnull(Lcr.Cells("adjamt").Value) <> 0 Then
                    Coll = rnull(Lcr.Cells("adjamt").Value)
                    Tcoll = Tcoll + Coll
                End If
                If rnull(Lcr.Cells("adjamt").Value) <> 0 Then
                    Lcr.Cells("Sel").Value = True
                Else
                    Lcr.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(Tcoll, 13, m_IDecpos, True, "")
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch ex1 As Exception
            Exit Sub
        End Try

    End Sub
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub
    ''' <summary>
    ''' Rejects an Adjamt or Disamt entry when |Adjamt| + |Disamt| exceeds |Billamt| rounded to
    ''' m_IDecpos. With Billamt 1000 and Disamt 50, entering 980 gives 1030 &gt; 1000, so the edit
    ''' is cancelled and the cell stays active. A sum of zero always passes, so a cell can still be
    ''' cleared.
    ''' </summary>
    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating

        Try
            ' Skipped while Fill_BillBack is writing.
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                If Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If


        Catch ex1 As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub ColGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If e.KeyCode = Keys.Space Then
                ' Column 12 is Sel. Space toggles Adjamt between 0 and the full Billamt, and
                ' Calc_Coltotal then resets Sel from the new Adjamt.
                If ColGrid.CurrentCell.ColumnIndex = 12 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ' RefreshEdit makes the current cell show the value set in code.
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            If e.KeyCode = Keys.F12 Then
                ' F12 fills Adjamt with Billamt, but only in the Adjamt column; in every other
                ' column F12 just returns.
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                ' Setting Esc lets ColGrid_LostFocus take its save path once focus moves to
                ' GridView2.
                Esc = True
                If CheckColtotal() = True Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    GridView2.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If


        Catch ex1 As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' When the allocations exceed LblCol and the balance goes negative, the adjusted total is
    ''' written into DrAmount of the focused GridView2 row; for example, LblCol 500 and LblAdj 700
    ''' set DrAmount to 700. Both branches return True, so False comes only from an exception, and
    ''' the callers then keep focus on ColGrid.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), Val(LblAdj.Text))
                Return True
            Else
                Return True
            End If

        Catch ex1 As Exception
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Saves when Escape was pressed or when the active control is no longer ColGrid, using the
    ''' values Get_PayBills parked in the control properties.
    ''' </summary>
    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If Esc = True Or Not Me.ActiveControl?.Name = "ColGrid" Then
                If CheckColtotal() = True Then
                    Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(GridControl2.Tag), Val(TxtNar.Tag))
                    FraCol.Visible = False
                    Framain.Enabled = True
                    Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch ex1 As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Leaving a row recalculates the totals, except while Fill_BillBack runs.
    ''' </summary>
    Private Sub ColGrid_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then
            Exit Sub
        Else
            Calc_Coltotal()
        End If
    End Sub
    ''' <summary>
    ''' av is "2" when the focused GridView2 row has a nonzero DrAmount, and "1" otherwise. The
    ''' stored rows for this voucher and line are deleted and then rewritten from the grid, so a row
    ''' zeroed in the grid disappears from the store.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Dim Drow As DataGridViewRow
        Dim Trow As DataRow
        Dim av As String
        Try


            If rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"))) <> 0 Then
                av = "2"
            Else
                av = "1"
            End If

            ' The "Y" tag silences the ColGrid handlers during the write. It is cleared again on
            ' both the normal path and the error path.
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("MJ", Val(Txtvou.Text), slno, DbService1)
            For Each Drow In ColGrid.Rows
                If rnull(Drow.Cells("adjamt").Value) + rnull(Drow.Cells("disamt").Value) <> 0 Then
                    Try
                        ' The date text is parsed back with the same dd/MM/yyyy format it was
                        ' written in, and the row is stamped with ComputerName.
                        RctDataFn.AddMHashcol("MJ", Val(Txtvou.Text), CType(ComputerName(), String), slno, Rnulls(Drow.Cells("billno").Value), Date.ParseExact(CStr(Drow.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(Drow.Cells("adjamt").Value), rnull(Drow.Cells("disamt").Value), 0, 0, Code, Rnulls(Drow.Cells("bc").Value), rnull(Drow.Cells("acid").Value), rnull(Drow.Cells("brid").Value), Rnulls(Drow.Cells("avtyp").Value), rnull(Drow.Cells("avno").Value), CInt(rnull(Drow.Cells("asn").Value)), av, DbService1)
                    Catch ex2 As Exception
                        ' A failure on one row is reported, and the loop goes on to write the
                        ' remaining rows.
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ColGrid.Tag = ""
        Catch ex1 As Exception
            ColGrid.Tag = ""
            MessageBox.Show(ex1.Message)
            Exit Sub
        End Try
        Exit Sub
    End Sub

End Class
End Namespace
