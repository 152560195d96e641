' Manages bill-wise adjustments for a voucher form: it loads a party's stored adjustments and its
' pending bills into an editable grid, writes the adjusted amounts back, and fills the form from a
' loaded voucher. Get_Bills and Get_OutBills each read the rows stored under the voucher number,
' entry serial and the "M1" set, then merge in the pending-bill list from RctDataFn. They match
' rows on trimmed bill number plus the "dd/MM/yyyy" date string, then show their panel and disable
' Framain and Frasave. Fill_BillBack replaces the stored rows for a serial from ColGrid. Pbilldt
' serves as the result buffer for both RctDataFn reads, so each read overwrites the previous one.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Namespace allaNia
Partial Public Class BRMDRVOUXgrid
    Inherits Form

    ''' <summary>
    ''' Rewrites the stored adjustments for one entry serial from the current ColGrid contents:
    ''' existing rows are deleted first, so re-saving never duplicates bills.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ' ColGrid.Tag is "Y" only while the rows are being written, and both the normal path
            ' and the error path reset it to "".
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("M1", Val(Txtvou.Text), slno, DbService1)

            Dim mRow As DataGridViewRow
            For Each mRow In ColGrid.Rows
                ' Only bills carrying an adjustment or a discount are stored. A row with 0 in both
                ' is dropped, which is how a bill is un-adjusted.
                If rnull(mRow.Cells("adjamt").Value) + rnull(mRow.Cells("disamt").Value) <> 0 Then
                    Try
                        ' The date cell holds text, so it is parsed back with the same
                        ' "dd/MM/yyyy" pattern the loaders format with. The two zeros fill fixed
                        ' slots of the stored row. A bad date or failed insert on one row is
                        ' reported, and the loop goes on with the next row.
                        RctDataFn.AddMHashcol("M1", Val(Txtvou.Text), ComputerName(), slno, RnullS(mRow.Cells("billno").Value), Date.ParseExact(Trim(RnullS(mRow.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(mRow.Cells("adjamt").Value), rnull(mRow.Cells("disamt").Value), 0, 0, Code, RnullS(mRow.Cells("bc").Value), rnull(mRow.Cells("acid").Value), rnull(mRow.Cells("brid").Value), DbService1)

                    Catch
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
    ''' Replaces RtcColDt with a new table of eight columns that Get_Bills fills positionally, so
    ''' the order of Columns.Add must match the value order in its Rows.Add calls. The acid and brid
    ''' columns are typed String even though numbers are stored into them.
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
    ''' Builds the adjustment grid for one entry: stored adjustments first, then pending bills
    ''' merged in. The entry's serial, code, account id and branch id are kept on the Text and Tag
    ''' of Lblslno, LblCabank and TxtNar for later steps.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim mTblBill As New DataTable
            Try
                Dim mBillamt As Double
                Dim mcol As DataColumn, mRowCol As DataRow
                Dim GrRow As DataGridViewRow
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ' A fresh table is built here, before loading, so no columns or rows from an
                ' earlier call survive, including the "Sel" column added below.
                ClearColgrid()

                RtcColDt.Clear()

                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)
                For Each mRowCol In Pbilldt.Rows
                    ' Rows whose bill number is "OAC" are left out of the grid.
                    If Trim(RnullS(mRowCol("hc_bno"))) <> "OAC" Then
                        ' For a stored row, Billamt is rebuilt as amount plus discount. For
                        ' example, hc_amt 400 with hc_dis 20 gives Billamt 420, Adjamt 400 and
                        ' Disamt 20, until a matching pending bill overwrites Billamt below.
                        RtcColDt.Rows.Add(RnullS(mRowCol("hc_bno")), Format(mRowCol("hc_bdt"), "dd/MM/yyyy") _
                         , rnull(mRowCol("hc_amt")) + rnull(mRowCol("hc_dis")) _
                         , rnull(mRowCol("hc_amt")) _
                         , rnull(mRowCol("hc_dis")), RnullS(mRowCol("hc_BC")), rnull(mRowCol("hc_acid")), rnull(mRowCol("hc_brid")))
                    End If
                Next
                ' Binding happens before the merge so that the loop below can search ColGrid.Rows
                ' for bills already shown.
                ColGrid.DataSource = RtcColDt

                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)

                For Each mRowCol In Pbilldt.Rows
                    ' Amounts within 0.001 of zero, positive or negative, count as settled and are
                    ' skipped.
                    If Math.Abs(rnull(mRowCol("AMOUNT"))) > 0.001 Then
                        mBillamt = rnull(mRowCol("AMOUNT"))
                        ' A TTYP of 2 flips the sign. For example, AMOUNT 1000 with TTYP 2 becomes
                        ' Billamt -1000.
                        If rnull(mRowCol("TTYP")) = 2 Then mBillamt *= -1
                        If Math.Abs(mBillamt) > 0.001 Then
                            For Each GrRow In ColGrid.Rows
                                ' A match needs both the trimmed bill number and the formatted
                                ' date, so the same number on a different date becomes a separate
                                ' row. On a match, only Billamt is refreshed and the stored
                                ' adjustment is kept. GoTo skips the add below.
                                If Trim(RnullS(GrRow.Cells("Billno").Value)) = Trim(RnullS(mRowCol("billno"))) And Trim(RnullS(GrRow.Cells("Billdt").Value)) = Format(mRowCol("bdate"), "dd/MM/yyyy") Then
                                    GrRow.Cells("Billamt").Value = mBillamt
                                    GoTo NextBill
                                End If
                            Next
                            ' An unmatched pending bill is added with zero adjustment and zero
                            ' discount. Its account and branch ids come from the parameters, not
                            ' from the bill row.
                            RtcColDt.Rows.Add(RnullS(mRowCol("billno")), Format(mRowCol("bdate"), "dd/MM/yyyy") _
                              , mBillamt, 0 _
                              , 0, RnullS(mRowCol("le_bc")), Acid, brid)
                        End If
                    End If
NextBill:
                Next

                ' The Boolean "Sel" column is added after the merge, so the positional Rows.Add
                ' calls above never have to supply it. Each row starts unticked.
                mcol = New DataColumn("Sel")
                mcol.DataType = Type.GetType("System.Boolean")
                mcol.DefaultValue = False
                RtcColDt.Columns.Add(mcol)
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
                    ' The "N" format takes its decimal places from m_IDecpos. For example, 2 gives
                    ' "N2", which shows 1234.5 as 1,234.50.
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

                End With
                ' The panel is shown and the main and save frames are locked until the grid is
                ' closed, and then Calc_Coltotal totals the merged rows.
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
    ''' Unlike ClearColgrid, this keeps the same RtcOUtdt object: it empties the rows and appends
    ''' the eight columns. Any exception here is swallowed.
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

        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Builds the outstanding-bill grid DgvOut by the same merge as Get_Bills, but each row also
    ''' carries the voucher reference values from the stored or pending row.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim mTblBill As New DataTable
        ClearOutgrid()
        Try

            Dim mBillamt As Double
            Dim mcol As DataColumn, mRowCol As DataRow
            Dim GrRow As DataGridViewRow
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code


            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)
            For Each mRowCol In Pbilldt.Rows
                ' As in Get_Bills, "OAC" rows are excluded. Billamt is amount plus discount, and
                ' hc_avn, hc_avtyp and hc_asn come after the id columns.
                If Trim(RnullS(mRowCol("hc_bno"))) <> "OAC" Then
                    RtcOUtdt.Rows.Add(RnullS(mRowCol("hc_bno")), Format(mRowCol("hc_bdt"), "dd/MM/yyyy") _
                     , rnull(mRowCol("hc_amt")) + rnull(mRowCol("hc_dis")) _
                     , rnull(mRowCol("hc_amt")) _
                     , rnull(mRowCol("hc_dis")), RnullS(mRowCol("hc_bc")), rnull(mRowCol("hc_acid")), rnull(mRowCol("hc_brid")), rnull(mRowCol("hc_avn")), RnullS(mRowCol("hc_avtyp")), rnull(mRowCol("hc_asn")))
                End If
            Next
            DgvOut.DataSource = RtcOUtdt
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)


            For Each mRowCol In Pbilldt.Rows
                ' Unlike Get_Bills, this test is not on the absolute value: only a positive AMOUNT
                ' above 0.001 passes, and TTYP 2 then makes it negative.
                If rnull(mRowCol("AMOUNT")) > 0.001 Then
                    mBillamt = rnull(mRowCol("AMOUNT"))
                    If rnull(mRowCol("TTYP")) = 2 Then mBillamt *= -1
                    If Math.Abs(mBillamt) > 0.001 Then
                        For Each GrRow In DgvOut.Rows
                            ' The match rule is the same as in Get_Bills: trimmed bill number plus
                            ' the "dd/MM/yyyy" date. A match refreshes only Billamt.
                            If Trim(RnullS(GrRow.Cells("Billno").Value)) = Trim(RnullS(mRowCol("billno"))) And Trim(RnullS(GrRow.Cells("Billdt").Value)) = Format(mRowCol("bdate"), "dd/MM/yyyy") Then
                                GrRow.Cells("Billamt").Value = mBillamt
                                GoTo NextOutBill
                            End If
                        Next

                        ' A new pending bill takes le_vn, vtyp and le_sn as its voucher reference,
                        ' with zero adjustment and discount.
                        RtcOUtdt.Rows.Add(RnullS(mRowCol("billno")), Format(mRowCol("bdate"), "dd/MM/yyyy") _
                          , mBillamt, 0 _
                          , 0, RnullS(mRowCol("le_bc")), Acid, brid, RnullS(mRowCol("le_vn")), RnullS(mRowCol("vtyp")), rnull(mRowCol("le_sn")))
                    End If

                End If
NextOutBill:
            Next
            ' Any earlier "Select" column is removed, and the error raised when none exists is
            ' ignored. That way exactly one checkbox column is present, and it is added after all
            ' data columns.
            Try
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception

            End Try

            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            mcol = New DataColumn("Select")
            mcol.DataType = Type.GetType("System.Boolean")
            mcol.DefaultValue = False
            RtcOUtdt.Columns.Add(mcol)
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
                .Item("Select").Width = 60

            End With
            ' FraOut is shown and the main and save frames are disabled while the grid is in use.
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()




            ' Three Tab keystrokes are queued after DgvOut takes focus, so input moves forward
            ' from the grid's starting position once the form processes them.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a voucher into the form. Header fields are copied only when Editing is True, while the
    ''' detail rows are always reloaded from EditDt.
    ''' </summary>
    Public Sub scatter()
        Try
            If Editing = True Then


                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                DtpChdt.Value = RctData.Lechdt

                ' The validating handlers are called directly so that the lookups tied to the
                ' account code and branch code run for the loaded values, just as they do after
                ' user entry.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)

                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the accounting entry window of m_Sysc can be viewed but
                ' not saved. Nothing here re-enables CmdSave.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False

            End If
            ' ClearFlex runs before SpDt is filled, so rows from an earlier voucher do not remain.
            ' Each EditDt row adds 16 positional values, whose order must follow SpDt's columns.
            ClearFlex()
            For Each mRowN As DataRow In EditDt.Rows

                SpDt.Rows.Add(rnull(mRowN("le_sn")), RnullS(mRowN("le_cod")), RnullS(mRowN("ac_nm")), RnullS(mRowN("le_bc")), RnullS(mRowN("le_rn")), rnull(mRowN("le_amt")), RnullS(mRowN("le_rem")), Rnulld(mRowN("le_cdt")), RnullS(mRowN("le_flg")), RnullS(mRowN("le_pc")), RnullS(mRowN("pr_nm")), RnullS(mRowN("ac_untyp")), RnullS(mRowN("le_rc")), rnull(mRowN("le_acid")), rnull(mRowN("le_prid")), rnull(mRowN("le_brid")))
            Next mRowN
            ' Totals are recalculated once, after all detail rows are in place.
            Calc_Total()

        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

End Class
End Namespace
