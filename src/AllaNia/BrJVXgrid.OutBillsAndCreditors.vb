' Drives this form's outstanding-bill panel. Get_OutBills fills RtcOUtdt and the bound DgvOut for
' one voucher line, then shows FraOut while Framain and Frasave are disabled. setScreditors then
' writes the Adj.Amount values into GridView2 and SpDt, and rewrites the stored hash rows. The
' order matters because setScreditors reads DgvOut by the column names Get_OutBills sets up, and
' parses Billdt in the dd/MM/yyyy text Get_OutBills writes. Both methods share form state: the
' voucher number in Txtvou, the "MJ" type, DbService1 and the Pbilldt table.
Namespace allaNia
Partial Public Class BrJVXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the outstanding grid for one voucher line. Previously adjusted bills for this voucher
    ''' and line come first, then outstanding bills are merged in by bill number and date. Any error
    ''' is shown in a message and leaves the grid partly filled.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim Adamt As Double
        Dim OutDt As New DataTable
        ClearOutgrid()
        Try
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code

            ' Loads rows already saved for this voucher and line into Pbilldt. Each row's Billamt
            ' is amount plus discount, so a bill adjusted by 900 with a 100 discount shows 1000.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "MJ", Pbilldt, DbService1)              '****EDIT MODE DISPLAY

            For Each dr As DataRow In Pbilldt.Rows
                ' Rows whose bill number is OAC are kept out of the grid.
                If Trim(RnullS(dr("hc_bno"))) <> "OAC" Then
                    RtcOUtdt.Rows.Add(RnullS(dr("hc_bno")), Format(dr("hc_bdt"), "dd/MM/yyyy"), rnull(dr("hc_amt")) + rnull(dr("hc_dis")), rnull(dr("hc_amt")), rnull(dr("hc_dis")), RnullS(dr("hc_bc")), rnull(dr("hc_acid")), rnull(dr("hc_brid")), rnull(dr("hc_avn")), RnullS(dr("hc_avtyp")), rnull(dr("hc_asn")), RnullS(dr("hc_tc")))
                End If
            Next dr
            DgvOut.DataSource = RtcOUtdt

            ' Pbilldt is passed again, now for the outstanding bills of this account code and
            ' branch code, after the saved rows have been copied into RtcOUtdt.
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "MJ", Pbilldt, DbService1)

            For Each dr As DataRow In Pbilldt.Rows
                ' Only positive amounts pass, and TTYP 2 then flips the sign, so an amount of 500
                ' with TTYP 2 becomes -500.
                If rnull(dr("AMOUNT")) > 0.001 Then
                    Adamt = rnull(dr("AMOUNT"))
                    If rnull(dr("TTYP")) = 2 Then Adamt = Adamt * -1
                    If Math.Abs(Adamt) > 0.001 Then
                        ' A grid row with the same bill number and date keeps its adjusted and
                        ' discount amounts and only takes the new Billamt. The date is compared as
                        ' dd/MM/yyyy text because that is how the grid holds it.
                        For Each ro As DataGridViewRow In DgvOut.Rows
                            If Trim(RnullS(ro.Cells("Billno").Value)) = Trim(RnullS(dr("billno"))) And Trim(RnullS(ro.Cells("Billdt").Value)) = Format(dr("bdate"), "dd/MM/yyyy") Then
                                ro.Cells("Billamt").Value = Adamt
                                GoTo Ds
                            End If
                        Next ro
                        ' An unmatched bill enters with nothing adjusted or discounted. Acid and
                        ' brid come from the caller, and the last column is "1".
                        RtcOUtdt.Rows.Add(RnullS(dr("billno")), Format(dr("bdate"), "dd/MM/yyyy"), Adamt, 0, 0, RnullS(dr("le_bc")), Acid, brid, RnullS(dr("le_vn")), RnullS(dr("vtyp")), rnull(dr("le_sn")), "1")
                    End If
                End If
' The GoTo target skips adding a row for a bill that was already matched.
Ds:
            Next dr
            ' Removing Select first lets the method refill the same table without a
            ' duplicate-column error. The failure when the column is absent is ignored.
            Try
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception
            End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

            Dim dsfld As New DataColumn("Select")
            dsfld.DataType = System.Type.GetType("System.Boolean")
            dsfld.DefaultValue = False
            RtcOUtdt.Columns.Add(dsfld)
            ' Rebinding after the schema change makes the grid generate the Select checkbox
            ' column.
            DgvOut.DataSource = RtcOUtdt

            ' Sorting is turned off so rows stay in the order they were filled.
            For i = 0 To DgvOut.ColumnCount - 1
                DgvOut.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            With (DgvOut.Columns)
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
                ' Str pads a positive number with a leading space, which LTrim removes, so an
                ' m_IDecpos of 2 gives the format N2.
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                ' Adjamt is left editable, and its values are what setScreditors later posts.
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
                .Item("cotc").Visible = False
                .Item("Select").Width = 60
            End With
            ' The main and save frames stay disabled until setScreditors enables them again.
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()

            ' SendKeys queues three Tab presses that move the focus onward from the grid once the
            ' form processes them.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")

        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    Private Sub setScreditors()
        Dim SpCod As Double
        Dim SCnam As String
        Dim Acna As String
        Dim j As Integer
        Dim Scno As Integer
        Dim RwInd As Integer

        ' The focused GridView2 row supplies the description and account code, and the account's
        ' Acid is looked up from that code.
        SCnam = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description")))
        Acna = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))
        AcdataFn.GetAcmas(Acna, Acdata, DbService1)
        SpCod = Acdata.Acid

        ' Scno counts bills with a nonzero adjustment. RwInd advances by one for each such bill,
        ' so the focus ends past them.
        Scno = 0
        RwInd = GridView2.FocusedRowHandle
        j = 0
        For Each ro As DataGridViewRow In DgvOut.Rows
            With ro
                If rnull(.Cells("adjamt").Value) <> 0 Then
                    Scno = Scno + 1
                    RwInd = RwInd + 1
                    BrdataFn.GetBrmas(Trim(RnullS(.Cells("bc").Value)), Brdata, DbService1)
                    ' The first adjusted bill fills the focused row itself, and its key j is the
                    ' row handle plus one, so handle 3 gives 4.
                    If Scno = 1 Then
                        j = GridView2.FocusedRowHandle + 1
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(.Cells("bc").Value))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(.Cells("Billno").Value))
                        ' A positive amount goes to debit and a negative one to credit as its
                        ' absolute value, so -250 gives DrAmount 0 and CrAmount 250.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), IIf(rnull(.Cells("adjamt").Value) > 0, rnull(.Cells("adjamt").Value), 0))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), IIf(rnull(.Cells("adjamt").Value) < 0, Math.Abs(rnull(.Cells("adjamt").Value)), 0))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), "SC")
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), SpCod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), "Adjusted Bill No." & RnullS(.Cells("Billno").Value))
                    Else
                        ' Later bills are appended to SpDt with serial Count+1, the same account
                        ' and dtpdt's date. j becomes the new row count, which equals that serial.
                        SpDt.Rows.Add(SpDt.Rows.Count + 1, Acna, SCnam, RnullS(.Cells("bc").Value), Trim(RnullS(.Cells("Billno").Value)), IIf(rnull(.Cells("adjamt").Value) > 0, rnull(.Cells("adjamt").Value), 0), IIf(rnull(.Cells("adjamt").Value) < 0, Math.Abs(rnull(.Cells("adjamt").Value)), 0), "Adjusted Bill No." & RnullS(.Cells("Billno").Value), Format(dtpdt.Value, "yyyy-MM-dd"), "", "", "", "SC", "", SpCod, 0, Brdata.Brid)
                        j = SpDt.Rows.Count
                    End If
                    ' Old hash rows for key j are deleted even when nothing is added back. A bill
                    ' whose adjusted and discount amounts sum to zero therefore ends with no
                    ' stored rows.
                    RctDataFn.DelHashcol("MJ", Val(Txtvou.Text), j, DbService1)
                    If rnull(.Cells("adjamt").Value) + rnull(.Cells("disamt").Value) <> 0 Then
                        Try
                            ' The bill date is parsed from the dd/MM/yyyy text Get_OutBills wrote.
                            ' A parse or database failure is shown, and the loop moves on to the
                            ' next bill.
                            RctDataFn.AddMHashcol("MJ", Val(Txtvou.Text), ComputerName(), j, RnullS(.Cells("billno").Value), Date.ParseExact(CStr(.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(.Cells("adjamt").Value), rnull(.Cells("disamt").Value), 0, 0, Acna, RnullS(.Cells("bc").Value), SpCod, Brdata.Brid, RnullS(.Cells("avtyp").Value), rnull(.Cells("avno").Value), rnull(.Cells("asn").Value), "2", DbService1)
                        Catch
                            MessageBox.Show(Err.Description)
                        End Try
                    End If
                End If
            End With
        Next
        FraOut.Visible = False
        Framain.Enabled = True
        Frasave.Enabled = True
        ' Totals are recalculated once every bill is written. Focus then moves to RwInd, which is
        ' the original focused handle plus the number of bills posted.
        Calc_Total()
        GridView2.FocusedRowHandle = RwInd
        GridView2.RefreshRow(RwInd)
        GridView2.Focus()
    End Sub


End Class
End Namespace
