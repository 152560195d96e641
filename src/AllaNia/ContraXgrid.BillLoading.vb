' Builds and saves the bill-by-bill adjustment lists shown in ColGrid and DgvOut for one voucher
' line, identified by the voucher number in Txtvou and a serial number. Get_Bills and Get_OutBills
' first load rows already stored under key "M1" through RctDataFn, then merge in the pending bills
' returned by GetPbillshow, matching on bill number plus date string. Fill_BillBack writes the
' edited ColGrid rows back by deleting and re-adding that line's stored rows. The two loaders
' reuse the shared Pbilldt table for both queries, and show their panel while disabling Framain
' and Frasave.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Namespace allaNia
Partial Public Class ContraXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the stored adjustment rows for voucher Val(Txtvou.Text) and serial slno with the
    ''' current ColGrid contents. A row is saved only when adjusted amount plus discount is
    ''' non-zero, so rows the user left at 0 are dropped.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)

        Try
            ' ColGrid.Tag is "Y" only while saving; both the normal path and the outer Catch reset
            ' it to "", so other code can read it as a busy flag.
            ColGrid.Tag = "Y"
            ' The existing rows are deleted first, so the loop below inserts the full set instead
            ' of adding to old entries.
            RctDataFn.DelHashcol("M1", Val(Txtvou.Text), slno, DbService1)
            For Each Dr As DataGridViewRow In ColGrid.Rows
                ' An adjustment of 50 with a discount of -50 sums to 0, so that row is skipped as
                ' well.
                If rnull(Dr.Cells("adjamt").Value) + rnull(Dr.Cells("disamt").Value) <> 0 Then
                    Try
                        ' Billdt must be in exact dd/MM/yyyy text, which is how the loaders format
                        ' it. The two literal zeros are passed as fixed values. The acid and brid
                        ' stored are taken from each row, not from the method's parameters.
                        RctDataFn.AddMHashcol("M1", Val(Txtvou.Text), CStr(ComputerName()), slno, RnullS(Dr.Cells("billno").Value), Date.ParseExact(Trim(RnullS(Dr.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(Dr.Cells("adjamt").Value), rnull(Dr.Cells("disamt").Value), 0, 0, Code, RnullS(Dr.Cells("bc").Value), rnull(Dr.Cells("acid").Value), rnull(Dr.Cells("brid").Value), DbService1)
                    Catch ex As Exception
                        ' This per-row Catch reports the error and continues, so one bad row does
                        ' not stop the rest from being saved.
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ColGrid.Tag = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ColGrid.Tag = ""
        End Try
    End Sub

    ''' <summary>
    ''' Starts RtcColDt as a new table, so columns from an earlier load, such as Sel, are gone and
    ''' can be added again without a name clash.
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
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills ColGrid for one voucher line in two passes: first the stored adjustments, then the
    ''' pending bills for Code and Bc. Each pending bill either updates the matching row's amount or
    ''' is added as a new row.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim Dt As New DataTable
            Dim Amt As Double
            Dim Col As DataColumn
            Dim dr As DataRow

            Try
                Esc = False
                ColGrid.Tag = ""
                ' Serial, code, account id and branch id are kept in these controls' Text and Tag
                ' values, so later handlers can tell which line the open grid belongs to.
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()

                ' GetHashcolgrid fills the shared Pbilldt, which the GetPbillshow call below
                ' refills with a different result.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)

                For Each dr In Pbilldt.Rows
                    ' Stored rows whose bill number is "OAC" are not listed in the grid.
                    If Trim(RnullS(dr("hc_bno"))) <> "OAC" Then
                        ' Billamt is rebuilt as amount plus discount, for example 400 + 20 = 420,
                        ' with Adjamt 400 and Disamt 20. It stays that way unless the pending pass
                        ' below overwrites it.
                        RtcColDt.Rows.Add(RnullS(dr("hc_bno")), Format(dr("hc_bdt"), "dd/MM/yyyy"), rnull(dr("hc_amt")) + rnull(dr("hc_dis")), rnull(dr("hc_amt")), rnull(dr("hc_dis")), RnullS(dr("hc_BC")), rnull(dr("hc_acid")), rnull(dr("hc_brid")))
                    End If
                Next
                ColGrid.DataSource = RtcColDt


                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)

                For Each dr In Pbilldt.Rows
                    ' The 0.001 threshold treats rounding residue as zero. A row with TTYP 2 and
                    ' AMOUNT 1000 becomes Amt -1000.
                    If Math.Abs(rnull(dr("AMOUNT"))) > 0.001 Then
                        Amt = rnull(dr("AMOUNT"))
                        If rnull(dr("TTYP")) = 2 Then
                            Amt = -Amt
                        End If
                        If Math.Abs(Amt) > 0.001 Then
                            ' Rows match on trimmed bill number and the dd/MM/yyyy date string, so
                            ' the same number on two dates gives two separate rows.
                            For Each Gr As DataGridViewRow In ColGrid.Rows
                                If Trim(RnullS(Gr.Cells("Billno").Value)) = Trim(RnullS(dr("billno"))) And
                                Trim(RnullS(Gr.Cells("Billdt").Value)) = Format(dr("bdate"), "dd/MM/yyyy") Then
                                    ' For a bill already stored, only the amount shown is updated
                                    ' from the pending data. The stored Adjamt and Disamt are
                                    ' kept.
                                    Gr.Cells("Billamt").Value = Amt
                                    ' Jumps to the label just before Next, which moves on to the
                                    ' next pending bill without adding a duplicate row.
                                    GoTo NextBill
                                End If
                            Next
                            ' A new pending bill starts with no adjustment and no discount. Its
                            ' account and branch come from the parameters, not from the data row.
                            RtcColDt.Rows.Add(RnullS(dr("billno")), Format(dr("bdate"), "dd/MM/yyyy"), Amt, 0, 0, RnullS(dr("le_bc")), Acid, brid)
                        End If
                    End If
NextBill:
                Next

                ' The Boolean Sel column is added after all rows exist, and its DefaultValue fills
                ' it with False for each existing row.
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
                    ' Str puts a leading space on positive numbers, so LTrim is needed: with
                    ' m_IDecpos 2 the format becomes "N2", not "N 2".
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
                    .Item("Disamt").Visible = False

                    .Item("bc").Width = 100
                    .Item("bc").HeaderText = "Branch"
                    .Item("bc").DisplayIndex = 5
                    .Item("bc").ReadOnly = True

                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False

                End With
                ' Showing FraCol while disabling Framain and Frasave leaves the bill grid as the
                ' only active area.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False

                ' Totals are recalculated after the rows and formatting are in place.
                Calc_Coltotal()
                ColGrid.Focus()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Clears the rows of RtcOUtdt and adds the eight base columns. Any error here, including from
    ''' Add, is ignored by the empty Catch.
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
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works like Get_Bills but for DgvOut, and also carries each bill's voucher number, type and
    ''' serial (hc_avn, hc_avtyp, hc_asn from stored rows; le_vn, vtyp, le_sn from pending rows). It
    ''' does not set LblCabank.Tag or TxtNar.Tag and does not call Calc_Coltotal.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim Dt As New DataTable
        Dim Amt As Double
        Dim Col As DataColumn
        Dim dr As DataRow
        ClearOutgrid()
        Try
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)

            For Each dr In Pbilldt.Rows
                If Trim(RnullS(dr("hc_bno"))) <> "OAC" Then
                    RtcOUtdt.Rows.Add(RnullS(dr("hc_bno")), Format(dr("hc_bdt"), "dd/MM/yyyy"), rnull(dr("hc_amt")) + rnull(dr("hc_dis")), rnull(dr("hc_amt")), rnull(dr("hc_dis")), RnullS(dr("hc_bc")), rnull(dr("hc_acid")), rnull(dr("hc_brid")), rnull(dr("hc_avn")), RnullS(dr("hc_avtyp")), rnull(dr("hc_asn")))
                End If
            Next
            DgvOut.DataSource = RtcOUtdt


            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)
            For Each dr In Pbilldt.Rows
                ' Unlike Get_Bills, this test is not on the absolute value, so only positive
                ' AMOUNT rows pass. TTYP 2 then makes them negative, for example 250 becomes -250.
                If rnull(dr("AMOUNT")) > 0.001 Then
                    Amt = rnull(dr("AMOUNT"))
                    If rnull(dr("TTYP")) = 2 Then
                        Amt = -Amt
                    End If
                    If Math.Abs(Amt) > 0.001 Then
                        For Each Gr As DataGridViewRow In DgvOut.Rows
                            If Trim(RnullS(Gr.Cells("Billno").Value)) = Trim(RnullS(dr("billno"))) And
                            Trim(RnullS(Gr.Cells("Billdt").Value)) = Format(dr("bdate"), "dd/MM/yyyy") Then
                                Gr.Cells("Billamt").Value = Amt
                                GoTo NextBill
                            End If
                        Next

                        ' As in Get_Bills, a pending bill not already listed enters with Adjamt
                        ' and Disamt at 0.
                        RtcOUtdt.Rows.Add(RnullS(dr("billno")), Format(dr("bdate"), "dd/MM/yyyy"), Amt, 0, 0, RnullS(dr("le_bc")), Acid, brid, RnullS(dr("le_vn")), RnullS(dr("vtyp")), rnull(dr("le_sn")))
                    End If
                End If
NextBill:
            Next
            ' Removes any Select column from an earlier load so it can be added again below. The
            ' Catch covers the case where no such column exists.
            Try
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception

            End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

            ' Select is added after the rows, so its default of False fills each row.
            Col = New DataColumn("Select")
            Col.DataType = Type.GetType("System.Boolean")
            Col.DefaultValue = False
            RtcOUtdt.Columns.Add(Col)
            DgvOut.DataSource = RtcOUtdt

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
                .Item("Billamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                .Item("Adjamt").Width = 110
                .Item("Adjamt").HeaderText = "Adj.Amount"
                .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                .Item("Disamt").Width = 110
                .Item("Disamt").Visible = False
                .Item("Disamt").HeaderText = "Discount"
                .Item("Disamt").DisplayIndex = 4
                .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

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

            ' DgvOut gets focus, and then three Tab keystrokes are queued to the focused control,
            ' which moves the current cell forward.
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
End Namespace
