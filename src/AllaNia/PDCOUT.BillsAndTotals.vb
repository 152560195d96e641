' Runs the data side of a PDC voucher screen of type "PO": loading a voucher by number, showing
' its lines in KtFlex1 and opening a bill-adjustment grid for one line. Txtvou's GotFocus proposes
' the next voucher number and records it in LastVou as the highest number allowed. Validating then
' loads that voucher through RctDataFn into RctData and SpDt, and scatter copies both into the
' controls. ClearFlex rebuilds KtFlex1 with a single blank row, and Calc_Total renumbers and sums
' it. Get_Bills merges saved adjustments with pending bills into RtcColDt for ColGrid, and
' Calc_Coltotal re-totals them against LblCol after each cell edit.
Imports allaNia
Imports LinqDB.TABLE
Imports LinqDB.ConnectSQL
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils

Namespace allaNia
Partial Public Class PDCOUT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the adjustment panel for one voucher line: Slno and Code are kept in Lblslno's text
    ''' and tag, and Acid in LblCabank's tag. Acid and brid are written onto pending bills that have
    ''' no saved adjustment.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try

            Dim dtAccdetl As New DataTable

            Esc = False
            ColGrid.Tag = ""
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            LblCabank.Tag = Acid
            ClearColgrid()
            RtcColDt.Clear()

            ' Loads the adjustments already saved for this voucher and line into Pbilldt. "OAC"
            ' rows are skipped, so only real bill numbers reach the grid.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "PO", Pbilldt, DbService1)
            For Each dr As DataRow In Pbilldt.Rows
                If (Trim(RnullS(dr!hc_bno)) <> "OAC") Then
                    ' hc_amt is passed twice, so a bill adjusted earlier starts with its amount
                    ' and its adjustment both filled in.
                    RtcColDt.Rows.Add(RnullS(dr!hc_bno), Format(dr!hc_bdt, "dd/MM/yyyy"), rnull(dr!hc_amt), rnull(dr!hc_amt), rnull(dr!hc_dis), rnull(dr!hc_avn), RnullS(dr!hc_avtyp), rnull(dr!hc_asn), rnull(dr!hc_acid), rnull(dr!hc_brid))
                End If
            Next
            ColGrid.DataSource = RtcColDt
            ' Pbilldt is reused and now holds the pending bills for the account and branch, which
            ' are merged into the rows loaded above.
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "PO", Pbilldt, DbService1)
            Dim col As Double
            For Each dr1 As DataRow In Pbilldt.Rows
                If Math.Abs(rnull(dr1!AMOUNT)) <= 0.001 Then Continue For
                col = rnull(dr1!AMOUNT)
                ' TTYP 2 entries are negated so they reduce the bill amount. For example, AMOUNT
                ' 200 with TTYP 2 gives col = -200.
                If rnull(dr1!TTYP) = 2 Then col *= -1
                If Math.Abs(col) <= 0.001 Then Continue For
                For Each dr As DataGridViewRow In ColGrid.Rows
                    ' A pending bill matches a grid row only when both the trimmed bill number and
                    ' the date in dd/MM/yyyy form agree. The date must be formatted the same way
                    ' as in the rows added above.
                    If Trim(RnullS(dr.Cells("Billno").Value)) = Trim(RnullS(dr1!billno)) And Trim(RnullS(dr.Cells("Billdt").Value)) = Format(dr1!bdate, "dd/MM/yyyy") Then
                        ' For example, a saved adjustment of 500 followed by a matching pending
                        ' entry of -200 leaves Billamt at 300 and Adjamt at 500.
                        dr.Cells("Billamt").Value = rnull(dr.Cells("Billamt").Value) + col
                        GoTo NextRow1
                    End If
                Next
                ' An unmatched pending bill becomes a new row with zero adjustment and zero
                ' discount. The GoTo above skips this step for matched bills.
                RtcColDt.Rows.Add(RnullS(dr1!billno), Format(dr1!bdate, "dd/MM/yyyy"), col, 0, 0, RnullS(dr1!le_vn), RnullS(dr1!vtyp), rnull(dr1!le_sn), Acid, brid)
NextRow1:

            Next


            Dim S As DataColumn
            S = New System.Data.DataColumn("Sel")
            S.DataType = System.Type.GetType("System.Boolean")
            S.DefaultValue = False
            ' Sel defaults to False; Calc_Coltotal sets it from each row's adjusted amount.
            RtcColDt.Columns.Add(S)
            ColGrid.DataSource = RtcColDt
            With ColGrid.Columns
                ColGrid.EnableHeadersVisualStyles = False
                ColGrid.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.SteelBlue
                ColGrid.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.White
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
                .Item("Billamt").HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
                .Item("Billamt").DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
                ' The numeric columns are formatted with m_IDecpos decimals, for example "N2" when
                ' m_IDecpos is 2.
                .Item("Billamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
                .Item("Adjamt").Width = 110
                .Item("Adjamt").HeaderText = "Adj.Amount"
                .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
                .Item("Disamt").Width = 110
                .Item("Disamt").HeaderText = "Discount"
                .Item("Disamt").DisplayIndex = 4
                .Item("Disamt").HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
                .Item("Avno").Visible = False
                .Item("Avtyp").Visible = False
                .Item("Asn").Visible = False
                .Item("sel").Width = 50
                .Item("Acid").Visible = False
                .Item("brid").Visible = False
            End With
            FraCol.Visible = True
            ' The main and save frames stay disabled while the adjustment panel is open.
            Framain.Enabled = False
            Frasave.Enabled = False
            Calc_Coltotal()

            ColGrid.Focus()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When Editing is set, the header fields are filled from RctData. The line grid is always
    ''' rebuilt from SpDt, so a new voucher ends with an empty grid.
    ''' </summary>
    Sub scatter()
        Try
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                ' The validating handlers are called directly so the code and branch lookups run
                ' on the loaded values.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)

                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If

                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry window can be viewed, but it cannot be saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ClearFlex()
            For Each dr As DataRow In SpDt.Rows
                ' Each record is written into the last row, and then a row is appended, so a blank
                ' row always follows the data.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(dr!le_sn)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(dr!le_cod)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(dr!ac_nm)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(dr!le_rn)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Rnulld(dr!le_chdt)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(dr!le_amt), 12, m_IDecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(dr!le_rem)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Rnulld(dr!le_cdt)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = RnullS(dr!le_flg)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(dr!le_pc)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(dr!pr_nm)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(dr!ac_untyp)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(dr!le_rc)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = rnull(dr!le_acid)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(dr!le_prid)
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next

            ' A voucher with flag "P" opens read-only: the message is shown and saving is
            ' disabled.
            If RctData.Leflg = "P" Then
                MsgBox("Pdc in this voucher is realised. You Cannot Edit the voucher", MsgBoxStyle.OkOnly)
                CmdSave.Enabled = False
            End If
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Sums the adjusted amounts of all ColGrid rows and marks Sel on every row with a nonzero
    ''' adjustment. The balance is LblCol minus that sum; for example, 1000 collected and 700
    ''' adjusted shows 300.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim I As Integer, Tot, Amt As Double
            I = 0
            Tot = 0
            For Each dr As DataGridViewRow In ColGrid.Rows
                I = I + 1
                If rnull(dr.Cells("adjamt").Value) <> 0.0 Then
                    Amt = rnull(dr.Cells("adjamt").Value)
                    Tot = Tot + Amt
                End If
                If rnull(dr.Cells("adjamt").Value) <> 0.0 Then
                    dr.Cells("Sel").Value = True
                Else
                    dr.Cells("Sel").Value = False
                End If
            Next
            ' The balance is computed from LblAdj's text, so it uses the formatted total.
            LblAdj.Text = TransformN(Tot, 13, m_IDecpos)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets KtFlex1 to a header row plus one blank data row with 15 columns. Columns given width
    ''' 0 are hidden but still carry the values scatter writes into them.
    ''' </summary>
    Private Sub ClearFlex()

        KtFlex1.CellFontSize = 10
        ' FixedRows is set to 0 first, so Rows can drop to 0 and the grid can be rebuilt.
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &H404040
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 15
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 3000
        KtFlex1.ColWidth(3) = 2500
        KtFlex1.ColWidth(4) = 0
        KtFlex1.ColWidth(4) = 1200
        KtFlex1.ColWidth(5) = 1400
        KtFlex1.ColWidth(6) = 2500
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        ' The profit-centre code and name columns are shown only when profit centres are enabled.
        If m_Sysc.Profitcentre = False Then
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(10) = 0
        Else
            KtFlex1.ColWidth(9) = 800
            KtFlex1.ColWidth(10) = 2000
        End If
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "A/C Code"
        KtFlex1.TextMatrix(0, 2) = "Description                 "
        KtFlex1.TextMatrix(0, 3) = "Ref.No."
        KtFlex1.TextMatrix(0, 3) = "Cheque.No."
        KtFlex1.TextMatrix(0, 4) = "Chq.Date"
        KtFlex1.TextMatrix(0, 5) = "Amount"
        KtFlex1.TextMatrix(0, 6) = "Remark"
        KtFlex1.TextMatrix(0, 7) = "Cl.Date"
        KtFlex1.TextMatrix(0, 8) = "Flg"
        KtFlex1.TextMatrix(0, 9) = "P.Centre"
        KtFlex1.TextMatrix(0, 10) = "Name"
        KtFlex1.TextMatrix(0, 11) = "untyp"
        KtFlex1.TextMatrix(0, 12) = "rc"
        KtFlex1.TextMatrix(0, 13) = "acid"
        KtFlex1.TextMatrix(0, 14) = "prid"
        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ColAlignment(3) = 1
        KtFlex1.ColAlignment(4) = 3
        KtFlex1.ColAlignment(5) = 3
        KtFlex1.ValidChar = Valid_string
        ' The columns listed are the serial, description and profit-centre name columns.
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.dd_mm_yyyy)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 25)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3)

        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""

    End Sub
    ''' <summary>
    ''' Only rows with a non-blank code in column 1 add column 5 to the total, so the trailing blank
    ''' row adds nothing. Every row, including that blank row, is renumbered in column 0.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            ' The local Val hides the Val function inside this method.
            Dim I, Tot, Val As Double

            Tot = 0
            For intr = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(intr, 1)))) <> 0 Then
                    Val = rnull(KtFlex1.TextMatrix(intr, 5))
                    Tot = Tot + Val
                End If
                KtFlex1.TextMatrix(intr, 0) = intr
            Next
            LblTotal.Text = TransformN(Tot, 12, m_IDecpos)
            KtFlex1.Tag = ""
        Catch ex As Exception
        End Try
    End Sub

    Sub ClearAll()
        Try
            TxtNar.Text = ""
            TxtRem.Text = ""
            ' The next free "PO" voucher number is proposed, and the line data and grid are
            ' emptied.
            Txtvou.Text = RctDataFn.Get_PDCVou("PO", DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each focus resets the screen. LastVou becomes the highest number Validating will accept, so
    ''' any existing voucher or the new one can be chosen.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = 1
            End If
            LastVou = Val(Txtvou.Text)

            ' A voucher number waiting in m_Gvouno is used once and then cleared. The TAB moves
            ' focus on, which triggers Validating, and that loads the voucher.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub Txtvou_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Leaving through the exit or close buttons skips validation, so the form can close
            ' with a blank or invalid number.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' Numbers above LastVou are refused, so no voucher can be created past the proposed
            ' next number.
            If Val(Txtvou.Text) > LastVou Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"

            ' Fills RctData and SpDt. VouExists decides between entering a new voucher and editing
            ' a saved one.
            RctDataFn.GetPDCOUTVou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If Not RctData.VouExists Then
                Editing = False
            Else
                ' The branch check applies only when a branch code is set for the session. A
                ' voucher from another branch keeps focus here and is not loaded.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If (Trim(RctData.Brcod) <> Trim(m_BranchCode)) Then
                        MsgBox("This entry doesnot belongs to this branch", MsgBoxStyle.OkOnly)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
            End If
            scatter()
        Catch ex As Exception
            ' Any failure while loading keeps focus on the voucher number.
            e.Cancel = True
        End Try
    End Sub

    Private Sub dtpdt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' The date must lie within the accounting period and also within the entry window.
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' yyyyMMdd strings sort in the same order as dates and ignore the time part. With
                ' m_Backdays 3, the earliest allowed date is m_Date minus 2 days, so exactly three
                ' days are valid, ending at m_Date.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range", MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

	''' <summary>
	''' Re-totalling after every edit keeps Sel, LblAdj and LblBal in step with the adjusted
	''' amounts.
	''' </summary>
	Private Sub ColGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
		Calc_Coltotal()
	End Sub
End Class

End Namespace
