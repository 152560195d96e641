' Builds and saves the bill-adjustment grids for one voucher line. Get_Bills and Get_OutBills
' first load the adjustments already held in the hash table for voucher Val(Txtvou.Text), line
' Slno and type "M1". They then merge the pending bills returned by GetPbillshow, overwriting the
' amount of a bill already listed or appending it with zero adjustment. Both fetches reuse the
' shared Pbilldt table, so the first loop must finish before the second fetch replaces it.
' Fill_BillBack writes ColGrid's adjustments back, and bill dates travel between grids and save as
' dd/MM/yyyy text.
Imports System.Data
Imports System.Data.SqlClient
Imports allaNia.DBService.DBService
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Web
Imports System.Math

Namespace allaNia
Partial Public Class BRJVMCRXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites the saved adjustments of line slno from ColGrid. The old M1 hash rows for this
    ''' voucher and line are deleted first, so a bill whose amounts now sum to zero simply
    ''' disappears. The account and branch written come from each grid row's own hidden cells.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ' ColGrid.Tag is "Y" only while the write-back runs, and it is reset to empty on both
            ' the normal path and the error path.
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("M1", Val(Txtvou.Text), slno, DbService1)
            For Each Newrow As DataGridViewRow In ColGrid.Rows
                ' A row is saved when adjustment plus discount is non-zero. For example, adj 500
                ' with discount -500 sums to 0 and is skipped, while adj 0 with discount 20 is
                ' saved.
                If rnull(Newrow.Cells("adjamt").Value) + rnull(Newrow.Cells("disamt").Value) <> 0 Then
                    ' A row that fails to parse or save is reported, and the loop goes on to the
                    ' next row, so one bad row does not stop the rest.
                    Try
                        ' Billdt must be text in dd/MM/yyyy, the form Get_Bills writes. The
                        ' machine name from ComputerName() is stored with each row.
                        Call RctDataFn.AddMHashcol("M1", Val(Txtvou.Text), CStr(ComputerName()), slno, RnullS(Newrow.Cells("billno").Value), Date.ParseExact(Trim(RnullS(Newrow.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(Newrow.Cells("adjamt").Value), rnull(Newrow.Cells("disamt").Value), 0, 0, Code, RnullS(Newrow.Cells("bc").Value), rnull(Newrow.Cells("acid").Value), rnull(Newrow.Cells("brid").Value), DbService1)
                    Catch ex As Exception
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next Newrow
            ColGrid.Tag = ""
        Catch
            ColGrid.Tag = ""
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces RtcColDt with a fresh table holding the eight columns ColGrid binds to. acid and
    ''' brid are string columns even though numbers are written into them.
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
    ''' Opens the collection grid for line Slno. Code, Acid and brid are stored in Lblslno.Tag,
    ''' LblCabank.Tag and TxtNar.Tag, and Esc and ColGrid.Tag are cleared before loading.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim dtab As New DataTable
            Try
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()
                ' The first query fills Pbilldt with this line's saved M1 adjustments, and the OAC
                ' row is left out of the grid.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)
                For Each Newrow As DataRow In Pbilldt.Rows
                    If Trim(RnullS(Newrow("hc_bno"))) <> "OAC" Then
                        ' Billamt starts as saved amount plus discount, so hc_amt 900 and hc_dis
                        ' 100 give 1000, until a matching pending bill overwrites it.
                        RtcColDt.Rows.Add(RnullS(Newrow("hc_bno")), Format(Newrow("hc_bdt"), "dd/MM/yyyy"), rnull(Newrow("hc_amt")) + rnull(Newrow("hc_dis")), rnull(Newrow("hc_amt")), rnull(Newrow("hc_dis")), RnullS(Newrow("hc_BC")), rnull(Newrow("hc_acid")), rnull(Newrow("hc_brid")))
                    End If
                Next Newrow
                ColGrid.DataSource = RtcColDt
                ' The second query reuses Pbilldt, replacing the saved rows with the pending bills
                ' for Code and branch Bc.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)
                Dim Billamt As Double
                For Each Newrow As DataRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are skipped. TTYP 2 flips the sign, so AMOUNT
                    ' 250 with TTYP 2 shows as -250.
                    If Math.Abs(rnull(Newrow("AMOUNT"))) > 0.001 Then
                        Billamt = rnull(Newrow("AMOUNT"))
                        If rnull(Newrow("TTYP")) = 2 Then Billamt = -Billamt
                        If Math.Abs(Billamt) > 0.001 Then
                            For Each Newrow1 As DataGridViewRow In ColGrid.Rows
                                ' A bill matches on trimmed number and on date text, so the same
                                ' number on another date becomes a separate row.
                                If Trim(RnullS(Newrow1.Cells("Billno").Value)) = Trim(RnullS(Newrow("billno"))) And Trim(RnullS(Newrow1.Cells("Billdt").Value)) = Format(Newrow("bdate"), "dd/MM/yyyy") Then
                                    Newrow1.Cells("Billamt").Value = Billamt
                                    ' The jump skips the append below, so a matched bill is not
                                    ' listed twice.
                                    GoTo NextRowNot
                                End If
                            Next Newrow1
                            ' An unmatched pending bill starts with zero adjustment and discount
                            ' and takes this line's Acid and brid rather than values from the
                            ' query.
                            RtcColDt.Rows.Add(RnullS(Newrow("billno")), Format(Newrow("bdate"), "dd/MM/yyyy"), Billamt, 0, 0, RnullS(Newrow("le_bc")), Acid, brid)
                        End If
                    End If
NextRowNot:
                Next Newrow

                ' The Sel checkbox column is added only after all rows are loaded, and the table
                ' is then rebound so the grid picks it up.
                Dim sele As New DataColumn("Sel")
                sele.DataType = System.Type.GetType("System.Boolean")
                sele.DefaultValue = False
                RtcColDt.Columns.Add(sele)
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
                    ' Amount columns use N format with m_IDecpos decimals, so 2 gives N2. LTrim
                    ' removes the leading space Str puts before a positive number.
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
                    ' The discount column is hidden, but Fill_BillBack still reads it from each
                    ' row.
                    .Item("Disamt").Visible = False
                    .Item("bc").Width = 100
                    .Item("bc").HeaderText = "Branch"
                    .Item("bc").DisplayIndex = 5
                    .Item("bc").ReadOnly = True
                    .Item("sel").Width = 50
                    ' acid and brid are hidden, yet Fill_BillBack saves them from these cells.
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                End With

                ' While the grid frame is shown, the main and save frames are disabled.
                ' Calc_Coltotal runs once the rows are in place.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()
            Catch
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlike ClearColgrid, this clears the existing RtcOUtdt instead of creating a new table, so
    ''' RtcOUtdt must already exist. The extra Avno, Avtyp and Asn columns hold hc_avn, hc_avtyp and
    ''' hc_asn, or le_vn, vtyp and le_sn for pending bills.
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
    ''' Performs the same merge as Get_Bills for DgvOut, but only Slno and Code are stored on the
    ''' form, and each row also carries Avno, Avtyp and Asn.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim dtab As New DataTable
        Call ClearOutgrid()
        Try
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)
            For Each Newrow As DataRow In Pbilldt.Rows
                If Trim(RnullS(Newrow("hc_bno"))) <> "OAC" Then
                    RtcOUtdt.Rows.Add(RnullS(Newrow("hc_bno")), Format(Newrow("hc_bdt"), "dd/MM/yyyy"), rnull(Newrow("hc_amt")) + rnull(Newrow("hc_dis")), rnull(Newrow("hc_amt")), rnull(Newrow("hc_dis")), RnullS(Newrow("hc_bc")), rnull(Newrow("hc_acid")), rnull(Newrow("hc_brid")), rnull(Newrow("hc_avn")), RnullS(Newrow("hc_avtyp")), rnull(Newrow("hc_asn")))
                End If
            Next Newrow
            DgvOut.DataSource = RtcOUtdt
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)
            Dim Billamt As Double
            For Each Newrow As DataRow In Pbilldt.Rows
                ' Only a positive AMOUNT passes here, unlike the absolute test in Get_Bills. A
                ' negative amount is dropped before the TTYP sign flip, so every appended row is
                ' positive unless TTYP is 2.
                If rnull(Newrow("AMOUNT")) > 0.001 Then
                    Billamt = rnull(Newrow("AMOUNT"))
                    If rnull(Newrow("TTYP")) = 2 Then Billamt = -Billamt
                    If Math.Abs(Billamt) > 0.001 Then
                        For Each Newrow1 As DataGridViewRow In DgvOut.Rows
                            ' Matching uses the same number-and-date text comparison as Get_Bills,
                            ' and a hit only replaces Billamt.
                            If Trim(RnullS(Newrow1.Cells("Billno").Value)) = Trim(RnullS(Newrow("billno"))) And Trim(RnullS(Newrow1.Cells("Billdt").Value)) = Format(Newrow("bdate"), "dd/MM/yyyy") Then
                                Newrow1.Cells("Billamt").Value = Billamt
                                GoTo NextRowNot
                            End If
                        Next Newrow1
                        ' An appended pending bill fills Avno, Avtyp and Asn from le_vn, vtyp and
                        ' le_sn.
                        RtcOUtdt.Rows.Add(RnullS(Newrow("billno")), Format(Newrow("bdate"), "dd/MM/yyyy"), Billamt, 0, 0, RnullS(Newrow("le_bc")), Acid, brid, RnullS(Newrow("le_vn")), RnullS(Newrow("vtyp")), rnull(Newrow("le_sn")))
                    End If
                End If
NextRowNot:
            Next Newrow
            ' Removing Select first stops a repeated call from adding the column twice, and the
            ' error raised when it is absent is ignored.
            Try
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception
            End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            Dim sele As New DataColumn("Select")
            sele.DataType = System.Type.GetType("System.Boolean")
            sele.DefaultValue = False
            RtcOUtdt.Columns.Add(sele)
            DgvOut.DataSource = RtcOUtdt
            ' Sorting is turned off on every column, so rows stay in load order: saved adjustments
            ' first, then appended pending bills.
            For loopcolumn As Integer = 0 To DgvOut.ColumnCount - 1
                DgvOut.Columns(loopcolumn).SortMode = DataGridViewColumnSortMode.NotSortable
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
            ' Showing FraOut disables the main and save frames until the out grid is closed.
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()
            ' Three Tab keystrokes are queued after DgvOut takes focus, moving the current cell
            ' along from where focus lands.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub


End Class
End Namespace
