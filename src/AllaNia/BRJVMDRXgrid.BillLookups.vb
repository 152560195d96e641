' Builds and saves the bill-adjustment rows for one serial entry of the voucher numbered in
' Txtvou. Get_Bills and Get_OutBills read saved rows for that voucher, serial and "M3" through
' RctDataFn.GetHashcolgrid into Pbilldt and load them into a DataTable. They then refill Pbilldt
' from GetPbillshow and merge it in by bill number and date text. Fill_BillBack writes ColGrid
' back through RctDataFn, deleting the serial's stored rows first. Pbilldt is shared and
' overwritten by each read, and the tables RtcColDt and RtcOUtdt must have their columns in the
' order the positional Rows.Add calls use.
Imports System.Data.OleDb
Namespace allaNia
Partial Public Class BRJVMDRXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces every stored "M3" row for this voucher and serial with one row per ColGrid line
    ''' whose adjustment plus discount is nonzero. For example, adj 50 and dis 0 is saved, while adj
    ''' 30 and dis -30 sums to 0 and is skipped.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)

        Try
            ' Tag is "Y" only while rows are being rewritten; both the normal path and the outer
            ' catch set it back to "".
            ColGrid.Tag = "Y"
            ' Deleting before re-adding means a second call for the same serial does not leave the
            ' previous rows alongside the new ones.
            RctDataFn.DelHashcol("M3", Val(Txtvou.Text), slno, DbService1)
            For Each row As DataGridViewRow In ColGrid.Rows
                If (rnull(row.Cells("adjamt").Value) + rnull(row.Cells("disamt").Value)) <> 0 Then
                    Try
                        ' Billdt is the "dd/MM/yyyy" text written by Get_Bills, so ParseExact
                        ' needs that exact form. A row that fails to parse or save shows a
                        ' message, and the loop moves on to the next row.
                        RctDataFn.AddMHashcol("M3", Val(Txtvou.Text), ComputerName(), slno, RnullS(row.Cells("billno").Value), Date.ParseExact(Trim(RnullS(row.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(row.Cells("adjamt").Value), rnull(row.Cells("disamt").Value), 0, 0, Code, RnullS(row.Cells("bc").Value), rnull(row.Cells("acid").Value), rnull(row.Cells("brid").Value), DbService1)
                    Catch ex As Exception
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ColGrid.Tag = ""
        Catch ex As Exception
            ColGrid.Tag = ""
            MessageBox.Show(Err.Description)
        End Try

    End Sub
    ''' <summary>
    ''' Creates a new RtcColDt rather than reusing the old one, so a Sel column added by a previous
    ''' Get_Bills call does not carry over. The eight columns are in the order Get_Bills passes
    ''' values to Rows.Add.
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
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Fills ColGrid for one serial entry, showing saved adjustments first and then every
    ''' outstanding bill not already listed, then opens the bill panel with the main and save frames
    ''' disabled.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim pbilltable As New DataTable
            Try
                Esc = False
                ColGrid.Tag = ""
                ' The entry being edited is kept on form controls: Lblslno holds the serial and
                ' code, and LblCabank and TxtNar hold the account and branch ids.
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                Dim DataItem As DataRow
                Dim billamt As Double
                ClearColgrid()
                RtcColDt.Clear()
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M3", Pbilldt, DbService1)
                For Each DataItem In Pbilldt.Rows
                    If Trim(RnullS(DataItem.Item("hc_bno"))) <> "OAC" Then
                        ' Billamt is rebuilt as amount plus discount. For example, hc_amt 80 and
                        ' hc_dis 20 give Billamt 100, Adjamt 80 and Disamt 20.
                        RtcColDt.Rows.Add(RnullS(DataItem.Item("hc_bno")), Format(DataItem.Item("hc_bdt"), "dd/MM/yyyy"), rnull((DataItem.Item("hc_amt"))) + rnull((DataItem.Item("hc_dis"))), rnull((DataItem.Item("hc_amt"))), rnull((DataItem.Item("hc_dis"))), RnullS(DataItem.Item("hc_BC")), rnull((DataItem.Item("hc_acid"))), rnull((DataItem.Item("hc_brid"))))
                    End If

                Next
                ' Binding before the merge lets the loop below search ColGrid.Rows for bills
                ' already loaded from the saved rows.
                ColGrid.DataSource = RtcColDt
                ' Pbilldt is reused here and now holds the bill list for this code and bc instead
                ' of the saved rows.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M3", Pbilldt, DbService1)
                For Each Rdt As DataRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are ignored, and TTYP 2 flips the sign, so
                    ' AMOUNT 250 with TTYP 2 becomes -250.
                    If Math.Abs(rnull(Rdt.Item("AMOUNT"))) > 0.001 Then
                        billamt = rnull(Rdt.Item("AMOUNT"))
                        If rnull(Rdt.Item("TTYP")) = 2 Then
                            billamt = billamt * -1
                        End If
                        If Math.Abs(billamt) > 0.001 Then
                            For Each Row As DataGridViewRow In ColGrid.Rows
                                ' A match needs both the trimmed bill number and the formatted
                                ' date to be equal. A matched row only has Billamt replaced,
                                ' keeping its saved Adjamt and Disamt, and GoTo LL1 skips the Add
                                ' below. An unmatched bill is added with zero adjustment and
                                ' discount and the caller's Acid and brid.
                                If Trim(RnullS(Row.Cells("Billno").Value)) = Trim(RnullS(Rdt.Item("billno"))) And Trim(RnullS(Row.Cells("Billdt").Value)) = Format(Rdt.Item("bdate"), "dd/MM/yyyy") Then
                                    Row.Cells("Billamt").Value = billamt
                                    GoTo LL1
                                End If
                            Next
                            RtcColDt.Rows.Add(RnullS(Rdt.Item("billno")), Format(Rdt.Item("bdate"), "dd/MM/yyyy"), billamt, 0, 0, RnullS(Rdt.Item("le_bc")), Acid, brid)
                        End If
                    End If
LL1:
                Next

                ' Sel is added after the rows exist and starts as False; rebinding on the next
                ' step makes the grid show it.
                Dim SELECTCOL As New DataColumn("Sel")
                SELECTCOL.DataType = Type.GetType("System.Boolean")
                SELECTCOL.DefaultValue = False
                RtcColDt.Columns.Add(SELECTCOL)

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
                    ' Str on a positive number adds a leading space, which LTrim removes. So
                    ' m_IDecpos 2 gives "N2", shown as 1,234.50.
                    .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    ' Adjamt, Disamt and Sel are not marked ReadOnly, but Disamt is hidden, so
                    ' Adjamt and Sel are the editable columns the user sees.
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

                ' The bill panel is shown while Framain and Frasave are disabled, and the totals
                ' are computed only after the grid is bound and laid out.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()
            Catch ex As Exception
                ' Errors inside the load show a message; the outer catch around it is silent.
                MessageBox.Show(Err.Description)
            End Try

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike ClearColgrid, this keeps the same RtcOUtdt object and clears its rows before adding
    ''' columns. Avno, Avtyp and Asn come last, matching the order of the Rows.Add calls in
    ''' Get_OutBills.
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
    ''' Follows the same saved-then-outstanding merge as Get_Bills, but into DgvOut. Each row also
    ''' carries Avno, Avtyp and Asn, taken from hc_avn, hc_avtyp and hc_asn for saved rows and from
    ''' le_vn, vtyp and le_sn for added bills.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim tem_dt As New DataTable
        ClearOutgrid()
        Try
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            Dim DataItem As DataRow
            Dim billamt As Double
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M3", Pbilldt, DbService1)
            For Each DataItem In Pbilldt.Rows
                If Trim(RnullS(DataItem.Item("hc_bno"))) <> "OAC" Then
                    ' Avno is a string column, but hc_avn is passed through rnull, so it is stored
                    ' as the text of a number.
                    RtcOUtdt.Rows.Add(RnullS(DataItem.Item("hc_bno")), Format(DataItem.Item("hc_bdt"), "dd/MM/yyyy"), rnull(DataItem.Item("hc_amt")) + rnull((DataItem.Item("hc_dis"))), rnull(DataItem.Item("hc_amt")), rnull(DataItem.Item("hc_dis")), RnullS(DataItem.Item("hc_bc")), rnull(DataItem.Item("hc_acid")), rnull(DataItem.Item("hc_brid")), rnull(DataItem.Item("hc_avn")), RnullS(DataItem.Item("hc_avtyp")), rnull(DataItem.Item("hc_asn")))
                End If
            Next

            DgvOut.DataSource = RtcOUtdt
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M3", Pbilldt, DbService1)
            For Each Rdt As DataRow In Pbilldt.Rows
                ' This test is on the signed AMOUNT, so a row with AMOUNT -40 is skipped before
                ' TTYP is checked, while AMOUNT 40 with TTYP 2 becomes -40.
                If rnull(Rdt.Item("AMOUNT")) > 0.001 Then
                    billamt = rnull(Rdt.Item("AMOUNT"))
                    If rnull(Rdt.Item("TTYP")) = 2 Then
                        billamt = billamt * -1
                    End If
                    If Math.Abs(billamt) > 0.001 Then
                        For Each Row As DataGridViewRow In DgvOut.Rows
                            ' The match works the same as in Get_Bills: a found bill only has its
                            ' Billamt refreshed, and an unfound one is added with zero adjustment
                            ' and discount.
                            If Trim(RnullS(Row.Cells("Billno").Value)) = Trim(RnullS(Rdt.Item("billno"))) And Trim(RnullS(Row.Cells("Billdt").Value)) = Format(Rdt.Item("bdate"), "dd/MM/yyyy") Then
                                Row.Cells("Billamt").Value = billamt
                                GoTo LL1
                            End If
                        Next
                        RtcOUtdt.Rows.Add(RnullS(Rdt.Item("billno")), Format(Rdt.Item("bdate"), "dd/MM/yyyy"), billamt, 0, 0, RnullS(Rdt.Item("le_bc")), Acid, brid, RnullS(Rdt.Item("le_vn")), RnullS(Rdt.Item("vtyp")), rnull(Rdt.Item("le_sn")))
                    End If
                End If
LL1:
            Next

            Try
                ' Because RtcOUtdt can keep its columns between calls, any earlier "Select" column
                ' is removed before it is added again. The empty catch covers the case where there
                ' is no such column.
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception

            End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            ' The column is named "Select" here and "Sel" in ColGrid, so code reading the two
            ' grids must use different names.
            Dim SELECTCOL As New DataColumn("Select")
            SELECTCOL.DataType = Type.GetType("System.Boolean")
            SELECTCOL.DefaultValue = False
            RtcOUtdt.Columns.Add(SELECTCOL)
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
                ' Select is the narrow editable column at the end; Avno, Avtyp, Asn, Acid and brid
                ' stay in the table but are hidden.
                .Item("Select").Width = 60
            End With
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()
            ' The three Tab keystrokes go to whichever window is active when they are processed,
            ' moving focus forward from DgvOut after it receives focus.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")

        Catch ex As Exception
            ' This method reports ex.Message, while the others in this class show Err.Description.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
