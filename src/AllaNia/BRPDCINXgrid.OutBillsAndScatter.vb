' Loads a ledger row's outstanding bills into the DgvOut adjustment panel, copies a loaded record
' into the entry form, totals adjustment amounts for two grids and rebuilds the SpDt line-item
' table. Get_OutBills fills RtcOUtdt in two passes over the shared Pbilldt table: first the
' adjustments already saved for this voucher and serial number, then the pending bills. It then
' rebinds the grid and shows FraOut while the main and save frames are disabled. scatter expects
' RctData and EditDt to be filled already; it calls ClearFlex before adding rows and Calc_Total
' after.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing.Printing
Namespace allaNia
Partial Public Class BRPDCINXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bills are matched on trimmed bill number plus the date formatted as dd/MM/yyyy text, so both
    ''' passes below must format dates the same way. Acid and brid are used only for bills that the
    ''' second pass appends.
    ''' </summary>
    Private Sub Get_OutBills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Dim dt As New DataTable
        Dim myrow As DataRow, nrow As DataRow
        Dim ColgridRow As DataGridViewRow
        ClearOutgrid()
        Dim cAdj, cbillamt As Double
        Dim dgCol As DataColumn
        Try
            Esc = False
            DgvOut.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            ' The first pass reads saved adjustments into Pbilldt; rows whose bill number trims to
            ' "OAC" are skipped.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "65", Pbilldt, DbService1)
            For Each myrow In Pbilldt.Rows
                If Trim(RnullS(myrow("hc_bno"))) <> "OAC" Then
                    ' Billamt is rebuilt as amount plus discount. For example, hc_amt 900 with
                    ' hc_dis 100 gives Billamt 1000, Adjamt 900 and Disamt 100.
                    RtcOUtdt.Rows.Add(RnullS(myrow("hc_bno")), Format(myrow("hc_bdt"), "dd/MM/yyyy"), rnull(myrow("hc_amt")) + rnull(myrow("hc_dis")), rnull(myrow("hc_amt")), rnull(myrow("hc_dis")), RnullS(myrow("hc_bc")), rnull(myrow("hc_acid")), rnull(myrow("hc_brid")), rnull(myrow("hc_avn")), RnullS(myrow("hc_avtyp")), rnull(myrow("hc_asn")))
                End If
            Next
            DgvOut.DataSource = RtcOUtdt
            ' This reuses Pbilldt, so the saved rows read above are replaced by the pending-bill
            ' rows.
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "65", Pbilldt, DbService1)
            For Each myrow In Pbilldt.Rows
                ' Amounts of 0.001 or less are ignored. A TTYP of 2 flips the sign, so AMOUNT 500
                ' becomes -500.
                If rnull(myrow("AMOUNT")) > 0.001 Then
                    cAdj = rnull(myrow("AMOUNT"))
                    If rnull(myrow("TTYP")) = 2 Then
                        cAdj = cAdj * (-1)
                    End If
                    If Math.Abs(cAdj) > 0.001 Then
                        For Each ColgridRow In DgvOut.Rows
                            ' A bill that is already in the grid only gets its Billamt refreshed,
                            ' which keeps the saved adjustment; GoTo 100 then skips the append
                            ' below.
                            If Trim(RnullS(ColgridRow.Cells("Billno").Value)) = Trim(RnullS(myrow("billno"))) And Trim(RnullS(ColgridRow.Cells("Billdt").Value)) = Format(myrow("bdate"), "dd/MM/yyyy") Then
                                ColgridRow.Cells("Billamt").Value = cAdj
                                GoTo 100
                            End If
                        Next
                        ' A bill with no saved adjustment is appended with Adjamt and Disamt set
                        ' to 0.
                        RtcOUtdt.Rows.Add(RnullS(myrow("billno")), Format(myrow("bdate"), "dd/MM/yyyy"), cAdj, 0, 0, RnullS(myrow("le_bc")), Acid, brid, RnullS(myrow("le_vn")), RnullS(myrow("vtyp")), rnull(myrow("le_sn")), RnullS(myrow("le_chn")), RnullS(myrow("le_rem")))
                    End If
                End If
100:
            Next
            ' The Select column is dropped before it is re-added so that a second call does not
            ' add a duplicate; when the column is absent, the exception is ignored.
            Try
                RtcOUtdt.Columns.Remove("Select")
            Catch ex As Exception

            End Try

            DgvOut.EnableHeadersVisualStyles = False
            DgvOut.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            DgvOut.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            'TO add a boolean column of true false21-Dec-2011
            dgCol = New DataColumn("Select")
            dgCol.DataType = Type.GetType("System.Boolean")
            dgCol.DefaultValue = False
            RtcOUtdt.Columns.Add(dgCol)
            ' Rebinding makes the grid pick up the newly added Select column.
            DgvOut.DataSource = RtcOUtdt
            ' These names must match RtcOUtdt columns. A missing one throws, and the Catch
            ' then reports the error and exits before the panel is shown.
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
                ' Str puts a leading space before a positive number, and LTrim removes it. With
                ' m_IDecpos 2 the format is "N2", so 1234.5 shows as 1,234.50.
                .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                ' Adjamt is not made read-only, so together with Select it is where the user
                ' enters adjustments.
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
            End With 'DgvOut.Columns
            ' The panel stays up with the main and save frames disabled until other code closes
            ' it.
            FraOut.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False
            DgvOut.Focus()
            ' Three Tab keystrokes are queued after focus moves to the grid, so they move on from
            ' there.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' The header controls are filled only when Editing; SpDt is rebuilt from EditDt in every case.
    ''' </summary>
    Sub scatter()
        Dim myrow As DataRow
        Try
            If Editing Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                TxtAmt.Text = TransformN(RctData.LeAmt, 12, m_IDecpos, True, "")
                TxtRc.Text = RctData.Rc
                DtpChdt.Value = RctData.Lechdt
                ' The validating handlers are called directly with Nothing arguments to refresh
                ' the labels that depend on the code, branch and Rc values.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If Trim(TxtRc.Text) <> "" Then
                    TxtRc_Validating(Me, Nothing)
                End If
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' If the entry date falls outside the accounting entry period, saving is disabled.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If ' If Editing
            ' ClearFlex must run first because it replaces SpDt with an empty table that has the
            ' expected columns.
            ClearFlex()
            For Each myrow In EditDt.Rows
                ' Values are added by position in the column order set in ClearFlex; ChequeNo and
                ' ChequeDate are not supplied.
                SpDt.Rows.Add(rnull(myrow("le_sn")), RnullS(myrow("le_cod")), RnullS(myrow("ac_nm")), RnullS(myrow("le_bc")), RnullS(myrow("le_rn")), rnull(myrow("le_dramt")), rnull(myrow("le_cramt")), RnullS(myrow("le_rem")), Rnulld(myrow("le_cdt")), RnullS(myrow("le_flg")), RnullS(myrow("le_pc")), RnullS(myrow("pr_nm")), RnullS(myrow("ac_untyp")), RnullS(myrow("le_rc")), rnull(myrow("le_acid")), rnull(myrow("le_prid")), rnull(myrow("le_brid")))
            Next
            Calc_Total()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Sums the adjamt values in ColGrid, ticks Sel on each nonzero row and shows the balance left.
    ''' For example, LblCol 1000 with adjustments of 300 and 200 gives LblAdj 500 and LblBal 500.
    ''' Errors are swallowed without a message.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim row, slno As Integer
            Dim Mtotal, amount As Double
            Dim ColgridRow As DataGridViewRow
            slno = 0
            Mtotal = 0
            For Each ColgridRow In ColGrid.Rows
                slno = slno + 1
                ' Negative adjustments also count and reduce the total.
                If rnull(ColgridRow.Cells("adjamt").Value) <> 0 Then
                    amount = rnull(ColgridRow.Cells("adjamt").Value)
                    Mtotal = Mtotal + amount
                End If
                If rnull(ColgridRow.Cells("adjamt").Value) <> 0 Then
                    ColgridRow.Cells("Sel").Value = True
                Else
                    ColgridRow.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(Mtotal, 13, m_IDecpos, True, "")
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Does the same for DgvOut but writes only LblColTot2 and computes no balance. It relies on
    ''' the Select column that Get_OutBills adds.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Try
            Dim row, slno As Integer
            Dim Mtotal, amount As Double
            Dim ColgridRow As DataGridViewRow
            slno = 0
            Mtotal = 0
            For Each ColgridRow In DgvOut.Rows
                slno = slno + 1
                If rnull(ColgridRow.Cells("adjamt").Value) <> 0 Then
                    amount = rnull(ColgridRow.Cells("adjamt").Value)
                    Mtotal = Mtotal + amount
                End If
                If rnull(ColgridRow.Cells("adjamt").Value) <> 0 Then
                    ColgridRow.Cells("Select").Value = True
                Else
                    ColgridRow.Cells("Select").Value = False
                End If
            Next
            LblColTot2.Text = TransformN(Mtotal, 13, m_IDecpos, True, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new SpDt instead of clearing the old one, so the column layout is rebuilt each
    ''' time. The totals and the grid are then refreshed against the empty table.
    ''' </summary>
    Private Sub ClearFlex()
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New System.Data.DataColumn("Sn", GetType(System.Int32)))
        SpDt.Columns.Add(New System.Data.DataColumn("AcCode", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Description", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Branch", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("RefNo", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("DrAmount", GetType(System.Double)))
        SpDt.Columns.Add(New System.Data.DataColumn("CrAmount", GetType(System.Double)))
        SpDt.Columns.Add(New System.Data.DataColumn("Remark", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("ClDate", GetType(System.DateTime)))
        SpDt.Columns.Add(New System.Data.DataColumn("Flg", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("PCentre", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Name", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Untyp", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Rc", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Acid", GetType(System.Double)))
        SpDt.Columns.Add(New System.Data.DataColumn("Prid", GetType(System.Double)))
        SpDt.Columns.Add(New System.Data.DataColumn("Brid", GetType(System.Double)))
        ' The two cheque columns come last, after Brid, which is why the positional Add in scatter
        ' can leave them empty.
        SpDt.Columns.Add(New System.Data.DataColumn("ChequeNo", GetType(System.String)))
        SpDt.Columns.Add(New System.Data.DataColumn("ChequeDate", GetType(System.DateTime)))
        Calc_Total()
        Gridview()
    End Sub

End Class
End Namespace
