' Lets the user match one voucher line against bills. Get_Bills and Get_OutBills first load the
' adjustments already held under "M1" for the voucher and line, then add the pending bills that
' GetPbillshow returns, and put both into one in-memory table. That table is bound to ColGrid or
' DgvOut, and the main and save frames are disabled while the bill panel is open. Fill_BillBack
' replaces that line's M1 entries with ColGrid's non-zero adjustments. scatter copies a loaded
' voucher into the form's controls and into SpDt.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Namespace allaNia
Partial Public Class BRMCRVOUXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites the stored M1 entries for this voucher line from ColGrid, so it assumes Get_Bills
    ''' has bound the grid and the user has edited it. The voucher number comes from
    ''' Val(Txtvou.Text), and the account and branch ids saved come from each row's hidden acid and
    ''' brid cells.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ColGrid.Tag = "Y" ' To lock Coloumn sno 
            ' Deleting first makes the save a full replacement, so running it twice for the same
            ' slno leaves one set of entries, not two.
            Call RctDataFn.DelHashcol("M1", Val(Txtvou.Text), slno, DbService1)
            For Each r As DataGridViewRow In ColGrid.Rows
                ' A row whose adjustment plus discount is zero is not written, so zeroing a row
                ' drops its bill from M1 once the delete above has run; adj 0 with dis 0 is
                ' skipped, while adj 250 with dis 0 is saved.
                If rnull(r.Cells("adjamt").Value) + rnull(r.Cells("disamt").Value) = 0 Then Continue For
                Try
                    ' Each row has its own Try, so one bad row (for example a Billdt that CDate
                    ' cannot read as "dd/MM/yyyy") shows a message and the remaining rows are still saved.
                    Call RctDataFn.AddMHashcol("M1", Val(Txtvou.Text), ComputerName(), slno, RnullS(r.Cells("billno").Value), Date.ParseExact(Trim(RnullS(r.Cells("billdt").Value)), "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture), rnull(r.Cells("adjamt").Value), rnull(r.Cells("disamt").Value), 0, 0, Code, RnullS(r.Cells("bc").Value), rnull(r.Cells("acid").Value), rnull(r.Cells("brid").Value), DbService1)
                Catch
                    MessageBox.Show(Err.Description)
                End Try
            Next
            ColGrid.Tag = "" ' To unlock Coloumn sno 
        Catch
            ' The Tag is reset here as well, so a failure in the delete or the loop does not leave
            ' the column lock set.
            ColGrid.Tag = "" ' To unlock Coloumn sno 
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces RtcColDt with a new table holding the eight columns Get_Bills fills. Because the
    ''' table is new each time, the Sel column that Get_Bills adds later is never already present on
    ''' the next load.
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
    ''' Loads one voucher line's bills into ColGrid: first the adjustments already saved in M1, then
    ''' every pending bill, matched by bill number and dd/MM/yyyy date text. Errors inside show a
    ''' message; the outer Catch silently swallows anything that escapes it.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim Osdt As New DataTable
            Dim bamt As Double
            Dim myColumn As DataColumn
            Dim ped As DataGridViewRow
            Try
                Esc = 0
                ColGrid.Tag = ""
                ' Slno, Code, Acid and brid are parked in control Tags, so the line the panel
                ' belongs to stays readable from the form after this method returns.
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()
                Call RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)
                For Each r As DataRow In Pbilldt.Rows
                    If Trim(RnullS(r("hc_bno"))) = "OAC" Then Continue For
                    ' Billamt for a saved row starts as amount plus discount (hc_amt 900 and
                    ' hc_dis 100 give 1000), until a matching pending bill overwrites it below.
                    RtcColDt.Rows.Add(RnullS(r("hc_bno")), Format(r("hc_bdt"), "dd/MM/yyyy"), rnull(r("hc_amt")) + rnull(r("hc_dis")), rnull(r("hc_amt")), rnull(r("hc_dis")), RnullS(r("hc_BC")), rnull(r("hc_acid")), rnull(r("hc_brid")))
                Next
                ' Binding before the pending loop lets the match below walk ColGrid.Rows, which
                ' mirror RtcColDt.
                ColGrid.DataSource = RtcColDt
                Call RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)
                For Each r As DataRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero, either way, count as settled and are skipped.
                    If System.Math.Abs(rnull(r("AMOUNT"))) <= 0.001 Then Continue For
                    bamt = rnull(r("AMOUNT"))
                    ' TTYP 2 reverses the sign, so AMOUNT 500 shows as -500; the next check
                    ' repeats the near-zero test on the signed value.
                    If rnull(r("TTYP")) = 2 Then bamt = bamt * (-1)
                    If System.Math.Abs(bamt) <= 0.001 Then Continue For
                    For Each ped In ColGrid.Rows
                        ' A match updates only Billamt and keeps the saved Adjamt, so a bill with
                        ' 400 already adjusted and 1000 pending shows Amount 1000 and Adj. Amount
                        ' 400. GoTo cont then skips the Add for that bill.
                        If Trim(RnullS(ped.Cells("Billno").Value)) = Trim(RnullS(r("billno"))) And Trim(RnullS(ped.Cells("Billdt").Value)) = Format(r("bdate"), "dd/MM/yyyy") Then
                            ped.Cells("Billamt").Value = bamt : GoTo cont
                        End If
                    Next
                    ' Unmatched pending bills enter with zero adjustment and discount, and take
                    ' the Acid and brid passed in.
                    RtcColDt.Rows.Add(RnullS(r("billno")), Format(r("bdate"), "dd/MM/yyyy"), bamt, 0, 0, RnullS(r("le_bc")), Acid, brid)
cont:
                Next
                ' Sel is added after all rows are in, so every row gets the default False;
                ' rebinding makes the grid show the new column.
                myColumn = New DataColumn("Sel")
                myColumn.DataType = System.Type.GetType("System.Boolean")
                myColumn.DefaultValue = False : RtcColDt.Columns.Add(myColumn)
                ColGrid.DataSource = RtcColDt
                With ColGrid
                    .EnableHeadersVisualStyles = False
                    .ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                    .ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                    With .Columns
                        .Item("Billno").Width = 100 : .Item("Billno").HeaderText = "Bill No." : .Item("Billno").DisplayIndex = 0 : .Item("Billno").ReadOnly = 1
                        .Item("Billdt").Width = 100 : .Item("Billdt").HeaderText = "Date" : .Item("Billdt").DisplayIndex = 1 : .Item("Billdt").ReadOnly = 1
                        .Item("Billamt").Width = 110 : .Item("Billamt").HeaderText = "Amount" : .Item("Billamt").DisplayIndex = 2 : .Item("Billamt").ReadOnly = 1
                        .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                        ' The number format follows m_IDecpos: with 2, Str gives " 2", LTrim
                        ' removes the leading space, and the format becomes N2.
                        .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                        .Item("Adjamt").Width = 110 : .Item("Adjamt").HeaderText = "Adj.Amount" : .Item("Adjamt").DisplayIndex = 3
                        .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                        .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                        .Item("Disamt").Width = 110 : .Item("Disamt").HeaderText = "Discount" : .Item("Disamt").DisplayIndex = 4
                        .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                        ' Discount stays in the table and is saved by Fill_BillBack, but is hidden
                        ' here.
                        .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos)) : .Item("Disamt").Visible = False
                        .Item("bc").Width = 100 : .Item("bc").HeaderText = "Branch" : .Item("bc").DisplayIndex = 5 : .Item("bc").ReadOnly = 1
                        .Item("sel").Width = 50
                        .Item("Acid").Visible = False
                        .Item("brid").Visible = False
                    End With
                End With
                FraCol.Visible = True
                Framain.Enabled = False : Frasave.Enabled = False
                ' Totals are computed after binding, so they cover both saved and pending rows.
                Call Calc_Coltotal()
                ColGrid.Focus()
            Catch
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlike ClearColgrid, this empties the existing RtcOUtdt rather than replacing it. Clear
    ''' drops rows only, so when the columns already exist the first Add raises a duplicate-column
    ''' error, which the empty Catch absorbs, leaving the earlier columns in place.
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
    ''' Does the same merge as Get_Bills, but into DgvOut, with three hidden columns carrying each
    ''' bill's source voucher number, type and serial. Every error is swallowed without a message.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim Osdt As New DataTable
        ClearOutgrid()
        Dim bamt As Double
        Dim myColumn As DataColumn
        Dim ped As DataGridViewRow
        Try
            Esc = 0
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code

            Call RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)
            For Each r As DataRow In Pbilldt.Rows
                If Trim(RnullS(r("hc_bno"))) = "OAC" Then Continue For
                RtcOUtdt.Rows.Add(RnullS(r("hc_bno")), Format(r("hc_bdt"), "dd/MM/yyyy"), rnull(r("hc_amt")) + rnull(r("hc_dis")), rnull(r("hc_amt")), rnull(r("hc_dis")), RnullS(r("hc_bc")), rnull(r("hc_acid")), rnull(r("hc_brid")), rnull(r("hc_avn")), RnullS(r("hc_avtyp")), rnull(r("hc_asn")))
            Next
            DgvOut.DataSource = RtcOUtdt
            Call RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)
            For Each r As DataRow In Pbilldt.Rows
                ' Only amounts above 0.001 pass here, so negative AMOUNT rows are dropped before
                ' the TTYP sign flip; a TTYP 2 row with AMOUNT 300 still enters as -300.
                If rnull(r("AMOUNT")) <= 0.001 Then Continue For
                bamt = rnull(r("AMOUNT"))
                If rnull(r("TTYP")) = 2 Then bamt = bamt * (-1)
                If System.Math.Abs(bamt) <= 0.001 Then Continue For
                For Each ped In DgvOut.Rows
                    If Trim(RnullS(ped.Cells("Billno").Value)) = Trim(RnullS(r("billno"))) And Trim(RnullS(ped.Cells("Billdt").Value)) = Format(r("bdate"), "dd/MM/yyyy") Then
                        ped.Cells("Billamt").Value = bamt : GoTo cont
                    End If
                Next
                ' Rows added here carry le_vn, vtyp and le_sn into the hidden Avno, Avtyp and Asn
                ' columns.
                RtcOUtdt.Rows.Add(RnullS(r("billno")), Format(r("bdate"), "dd/MM/yyyy"), bamt, 0, 0, RnullS(r("le_bc")), Acid, brid, RnullS(r("le_vn")), RnullS(r("vtyp")), rnull(r("le_sn")))
cont:
            Next
            ' RtcOUtdt keeps its columns across calls, so a Select column from an earlier load is
            ' removed first so it can be added again. On a load where no Select column exists, the
            ' Remove fails and the failure is ignored.
            Try
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception
            End Try
            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            myColumn = New DataColumn("Select")
            myColumn.DataType = System.Type.GetType("System.Boolean")
            myColumn.DefaultValue = False : RtcOUtdt.Columns.Add(myColumn)
            DgvOut.DataSource = RtcOUtdt
            With DgvOut.Columns
                .Item("Billno").Width = 100 : .Item("Billno").HeaderText = "Bill No." : .Item("Billno").DisplayIndex = 0 : .Item("Billno").ReadOnly = 1
                .Item("Billdt").Width = 100 : .Item("Billdt").HeaderText = "Date" : .Item("Billdt").DisplayIndex = 1 : .Item("Billdt").ReadOnly = 1
                .Item("Billamt").Width = 110 : .Item("Billamt").HeaderText = "Amount" : .Item("Billamt").DisplayIndex = 2 : .Item("Billamt").ReadOnly = 1
                .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Adjamt").Width = 110 : .Item("Adjamt").HeaderText = "Adj.Amount" : .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("Disamt").Width = 110 : .Item("Disamt").Visible = False : .Item("Disamt").HeaderText = "Discount" : .Item("Disamt").DisplayIndex = 4
                .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("bc").Width = 60 : .Item("bc").HeaderText = "Branch" : .Item("bc").DisplayIndex = 5 : .Item("bc").ReadOnly = 1
                .Item("Avno").Visible = False : .Item("Avtyp").Visible = False : .Item("Asn").Visible = False
                .Item("Acid").Visible = False : .Item("brid").Visible = False
                .Item("Select").Width = 60
            End With
            FraOut.Visible = True
            Framain.Enabled = False : Frasave.Enabled = False
            ' After the grid takes focus, three Tab keystrokes are queued, moving focus three tab
            ' stops on.
            DgvOut.Focus() : System.Windows.Forms.SendKeys.Send("{Tab}") : System.Windows.Forms.SendKeys.Send("{Tab}") : System.Windows.Forms.SendKeys.Send("{Tab}")
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Copies a loaded voucher into the form: header fields only when Editing is True, then
    ''' EditDt's detail lines into SpDt in every case, followed by Calc_Total.
    ''' </summary>
    Public Sub scatter()
        '============================================ User Defined Scatter ===============================================
        Try
            If Editing = True Then
                TxtBc.Text = RctData.Brcod : LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar)) : TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod)) : LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn)) : DtpChdt.Value = RctData.Lechdt
                ' Both Validating handlers are called directly with Nothing as the event args, and
                ' the voucher date is set only after they run.
                Call TxtCode_Validating(Me, Nothing) : Call TxtBc_Validating(Me, Nothing) : dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the account-entry start and end dates loads with the
                ' Save button disabled.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = 0
            End If
            Call ClearFlex()
            For Each r As DataRow In EditDt.Rows
                ' Rows.Add is positional, so each EditDt row's sixteen values must stay in SpDt's
                ' column order; le_cdt is read through Rnulld.
                SpDt.Rows.Add(rnull(r("le_sn")), RnullS(r("le_cod")), RnullS(r("ac_nm")), RnullS(r("le_bc")), RnullS(r("le_rn")), rnull(r("le_amt")), RnullS(r("le_rem")), Rnulld(r("le_cdt")), RnullS(r("le_flg")), RnullS(r("le_pc")), RnullS(r("pr_nm")), RnullS(r("ac_untyp")), RnullS(r("le_rc")), rnull(r("le_acid")), rnull(r("le_prid")), rnull(r("le_brid")))
            Next
            Call Calc_Total()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
End Class
End Namespace
