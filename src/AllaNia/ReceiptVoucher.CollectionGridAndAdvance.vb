' Handles the receipt voucher form's entry checks and its bill-collection and advance-adjustment
' panels. The voucher-number and date Validating handlers cancel the focus change when input is
' out of range. A good number loads the voucher through RctDataFn.GetRctVou before scatter fills
' the form. ColGrid holds the bills for the current KtFlex1 line: edits, clicks and keys set
' adjusted amounts and recompute totals through Calc_Coltotal, and leaving the grid writes them
' back through Fill_BillBack. BtnAdv opens DgvAdv with unadjusted entries from the service, and
' BtnAdvsave posts the selection as XML and reloads the bills.
Namespace allaNia
Partial Public Class ReceiptVoucher
    Inherits System.Windows.Forms.Form

    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Moving focus to the exit button skips every check, so the form can be closed with a
            ' blank or bad number.
            If ActiveControl Is CmdExit Then GoTo Exit_Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                GoTo Exit_Sub
            End If

            ' Numbers above LastVou are refused without a message. Val reads non-numeric text as
            ' 0, so such text and 0 both become voucher 1 below.
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                GoTo Exit_Sub
            End If

            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            SpDt = Nothing
            Call RctDataFn.GetRctVou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            ' A lookup that failed (GetRctVou has shown why) leaves SpDt unset. The number is
            ' emptied and the box keeps the focus, so the voucher loaded before is not shown or
            ' edited under it, and the box, validated again, does not look it up again.
            If SpDt Is Nothing Then
                SpDt = New DataTable
                Txtvou.Text = ""
                e.Cancel = True
                GoTo Exit_Sub
            End If
            ' A number with no stored voucher starts a new entry. An existing one must match
            ' m_BranchCode when that is set. Save stays off unless m_Editvoucher is nonzero, and
            ' then it follows m_RvRight.
            If Not RctData.VouExists Then
                Editing = False
            Else
                If Not Len(Trim(m_BranchCode)) = 0 Then
                    If Not Trim(RctData.Brcod) = Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        GoTo Exit_Sub
                    End If
                End If
                Editing = True
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_RvRight
                End If
            End If
            ' scatter runs for both new and existing vouchers, after Editing and the Save button
            ' are settled.
            Call scatter()
Exit_Sub:
        Catch
        End Try
    End Sub

    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            ' Leaving for the exit or header-close button bypasses the date rules.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then GoTo Exit_sub
            ' Two windows are checked in turn, the accounting period and then the entry period.
            ' Both refuse silently.
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                GoTo Exit_sub
            End If

            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                GoTo Exit_Sub
            End If

            ' A zero m_Backdays turns the back-date window off. Otherwise m_Backdays counts m_Date
            ' itself: with 3 and m_Date on the 10th, the lower bound is the 8th, so the 8th to the
            ' 10th pass. Comparing yyyyMMdd strings ignores the time of day, and their text order
            ' matches date order.
            If Not m_Backdays = 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    GoTo Exit_sub
                End If
            End If
Exit_Sub:
        Catch
        End Try
    End Sub

    Private Sub ColGrid_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellClick

    End Sub

    Private Sub ColGrid_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        ' Each committed cell edit refreshes the collection totals.
        Call Calc_Coltotal()
    End Sub

    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            ' While ColGrid.Tag is "Y" the grid's checks are switched off.
            If ColGrid.Tag = "Y" Then GoTo Exit_sub
            LblError.Text = ""
            ' Columns 3 and 4 together may not exceed column 2 rounded to m_IDecpos, all by
            ' absolute value. With column 2 at 100.00, typing 80 in column 3 while column 4 holds
            ' 25 gives 105, so the edit is refused. The new value comes from the typed text, and
            ' the other column from its stored value. When both are zero the check passes.
            If e.ColumnIndex = 3 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) And Not (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) = 0) Then
                    e.Cancel = True
                    GoTo Exit_Sub
                End If
            End If

            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) And Not (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) = 0) Then
                    e.Cancel = True
                    GoTo Exit_Sub
                End If
            End If
Exit_Sub:
        Catch
        End Try
    End Sub

    Private Sub ColGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then GoTo Exit_Sub
            ' Space on column 10 acts on Adjamt. A row with Sel true gets 0. Otherwise, if the
            ' balance is positive, Adjamt gets the smaller of BillAmt and LblBal: balance 500 with
            ' BillAmt 300 gives 300, and balance 200 gives 200.
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 10 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Adjamt").Value = 0
                    ElseIf Val(LblBal.Text) > 0 Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Adjamt").Value = IIf(Val(LblBal.Text) > rnull(ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("BillAmt").Value), ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("BillAmt").Value, LblBal.Text)
                    End If
                    ' The caret moves to the next row and the edit is refreshed before the totals
                    ' are recomputed.
                    SendKeys.Send("{down}")
                    ColGrid.RefreshEdit()
                    Call Calc_Coltotal()
                End If
            ElseIf e.KeyCode = Keys.F12 Then
                ' F12 on column 3 fills it with the full column 2 amount.
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = ColGrid.Item(2, ColGrid.CurrentRow.Index).Value
                    Call Calc_Coltotal()
                End If
            ElseIf e.KeyCode = Keys.Escape Then
                ' Esc is set before focus moves to KtFlex1, so the LostFocus that follows treats
                ' the grid as closed and runs Fill_BillBack.
                Esc = True
                If CheckColtotal() Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    KtFlex1.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If
Exit_Sub:
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Both branches return True. When the balance is negative, the adjusted total from LblAdj is
    ''' first written, formatted, into column 5 of the current KtFlex1 row. An exception drops to
    ''' the Function's default of False.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 5) = TransformN(Val(LblAdj.Text), 12, m_IDecpos, True)
                Return True
            Else
                Return True
            End If
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Runs on Esc, or when focus has gone to another control. The grid's amounts are written back
    ''' for the line in Lblslno, the account in Lblslno.Tag and the mode in LblCabank.Tag. Then the
    ''' panel is hidden and the main and save frames are enabled again.
    ''' </summary>
    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then GoTo Exit_Sub
            If Esc Or Not Me.ActiveControl?.Name = "ColGrid" Then
                If CheckColtotal() Then
                    Call Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(LblCabank.Tag))
                    FraCol.Visible = False
                    Framain.Enabled = True
                    Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                End If
            End If
Exit_Sub:
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Totals are recomputed whenever the row changes, unless the grid is switched off.
    ''' </summary>
    Private Sub ColGrid_RowValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then GoTo Exit_Sub
        Call Calc_Coltotal()
Exit_Sub:
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Try
            ' A new voucher with a zero total and an empty first KtFlex1 row has nothing to print,
            ' so focus returns to the number box.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(KtFlex1.TextMatrix(1, 1)))) = 0 Then
                Txtvou.Focus()
                GoTo Exit_Sub
            End If

            ' The same back-date window as dtpdt_Validating is applied again before anything is
            ' saved.
            If Not m_Backdays = 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    GoTo Exit_Sub
                End If
            End If
            ' An editable voucher is saved first, and printing stops if the save fails. A voucher
            ' with Save disabled prints what is already stored.
            If CmdSave.Enabled Then
                If Not SaveData() Then Exit Sub
            End If
            Dim frm As Rpt_Viewer
            frm = New Rpt_Viewer()
            Dim oRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim dt As New DataTable
            Dim dtAdj As New DataTable
            Dim rpdt As New DataTable
            ' The report reads the voucher rows and its adjustment rows by voucher number. The
            ' adjustments feed the first subreport, and Mode takes LblCabank's text.
            dt = RctDataFn.GetRPTRctVou(Val(Txtvou.Text), DbService1)
            dtAdj = RctDataFn.GetRPTRctVouAdj(Val(Txtvou.Text), DbService1)
            oRpt.Load(Application.StartupPath & "\Reports\RCTVOU.rpt")
            oRpt.SetDataSource(dt)
            oRpt.Subreports(0).SetDataSource(dtAdj)
            oRpt.SetParameterValue("Mode", LblCabank.Text)
            frm.CrptV.ReportSource = oRpt
            frm.Show()
            ' The form is cleared once the viewer is shown. The viewer keeps its own report
            ' document.
            Call ClearAll()
            Txtvou.Focus()
Exit_Sub:
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub BtnAdv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdv.Click
        Dim dt As New DataTable
        Dim dtj As New DataTable
        Dim clAdd As DataColumn
        Dim ds As DataSet

        FraCol.Enabled = False
        Dim totamt As Double = 0
        Dim stxml As String
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        ' The open amount is bill amount less adjusted less discount: 1000 − 300 − 50 leaves 650.
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True)
        ' The bill date is kept in yyyy-MM-dd form because BtnAdvsave sends it with the
        ' adjustment.
        LblBillamt.Tag = Format(CDate(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value))), "yyyy-MM-dd")
        DbService1.Url = m_URL
        ' Unadjusted entries are fetched from 2000-01-01 through the voucher date for the branch
        ' code and the account in Lblslno.Tag. Only the first table of the parsed result is used.
        stxml = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "SERVICE_USER", "SERVICE_PASSWORD")

        ds = XMLToDataSet(stxml)

        dt = New DataTable

        dt.Columns.Add(New DataColumn("Date", GetType(String)))
        dt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        dt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        dt.Columns.Add(New DataColumn("Amount", GetType(String)))
        dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        dt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        dt.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        dt.Columns.Add(New DataColumn("lesn", GetType(String)))

        dtj = ds.Tables(0)

        Dim dr As DataRow
        Dim vtype As String


        ' Each entry's type code becomes a two-letter prefix shown before the number, as in "Rv
        ' 123". An unlisted code is shown as it stands. The date is taken from the first ten
        ' characters of co_dt.
        For Each dr In dtj.Rows
            totamt = totamt + rnull(dr("co_amt"))
            vtype = RnullS(dr("co_vtyp"))
            Select Case RnullS(dr("co_vtyp"))
                Case "01"
                    vtype = "Rv"
                Case "02"
                    vtype = "Sv"
                Case "03"
                    vtype = "Pv"
                Case "04"
                    vtype = "Pu"
                Case "05"
                    vtype = "Jv"
                Case "06"
                    vtype = "Pr"
                Case "07"
                    vtype = "Sr"
            End Select
            dt.Rows.Add(Format(CDate(Mid(RnullS(dr("co_dt")), 1, 10)), "yyyy/MM/dd"), vtype & " " & RnullS(dr("co_vn")), RnullS(dr("le_rn")), TransformN(rnull(dr("co_amt")), 13, m_IDecpos, True), RnullS(dr("co_vtyp")), RnullS(dr("co_vn")), 0, rnull(dr("le_sn")))
        Next

        ' Sel is added after the rows, so existing rows take its default of False and every entry
        ' starts unselected.
        clAdd = New DataColumn("Sel")
        clAdd.DataType = Type.GetType("System.Boolean")
        clAdd.DefaultValue = False
        dt.Columns.Add(clAdd)
        DgvAdv.DataSource = dt
        DgvAdv.EnableHeadersVisualStyles = False
        DgvAdv.ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
        DgvAdv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvAdv.Columns
            ' The hidden columns carry the type, number, serial and adjusted amount, which go out
            ' with the XML on save.
            .Item("s_VOU").Visible = False
            .Item("S_VTYP").Visible = False
            .Item("adjamt").Visible = False
            .Item("lesn").Visible = False
            .Item("sel").Width = 40
        End With

        ' The grid is read-only, so selection changes only through DgvAdv_MouseClick.
        DgvAdv.ReadOnly = True

        FraAdv.Visible = True

        Call Calc_Advtotal()
    End Sub
    ''' <summary>
    ''' Rows are applied in grid order against the bill's open amount. A selected row takes its full
    ''' amount, capped at what remains. With 650 open and rows of 400 and 500 selected, the first
    ''' takes 400 and the second is cut to 250, leaving 0. Later selected rows are then cut to 0.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Try
            Dim i As Integer = 0
            Dim Amt As Double
            Dim tot As Double = 0
            LblBillbal.Text = LblBillamt.Text
            Dim RwX As DataGridViewRow

            For Each RwX In DgvAdv.Rows
                i += 1
                If RwX.Cells.Item("sel").Value = True Then
                    RwX.Cells.Item("adjamt").Value = rnull(RwX.Cells.Item("amount").Value)
                Else
                    RwX.Cells.Item("adjamt").Value = 0
                End If
                Amt = rnull(RwX.Cells.Item("adjamt").Value)
                If Amt > 0 Then
                    If Amt > Val(LblBillbal.Text) Then
                        Amt = Val(LblBillbal.Text)
                        RwX.Cells.Item("adjamt").Value = Amt
                    End If
                End If
                tot += Amt
                LblBilladjust.Text = TransformN(tot, 13, m_IDecpos, True)
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos, True)
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Closing without saving discards the selection; nothing is sent.
    ''' </summary>
    Private Sub BtnAdvExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub

    ''' <summary>
    ''' The whole DgvAdv table goes out as XML under the name "Table", with the hidden columns, Sel
    ''' and the capped Adjamt. It is sent with the bill number, bill date, account and branch.
    ''' </summary>
    Private Sub BtnAdvsave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdvsave.Click
        Dim stWriter As New System.IO.StringWriter()
        Dim dt As New DataTable
        dt = DgvAdv.DataSource
        dt.TableName = "Table"
        dt.WriteXml(stWriter)
        RctDataFn.AddRctadvadj(Trim(Lbladvbill.Tag), Trim(LblBillamt.Tag), Trim(Lblslno.Tag), Trim(TxtBc.Text), stWriter.ToString, DbService1)
        FraAdv.Visible = False
        FraCol.Enabled = True
        ' The bills for the current KtFlex1 line are reloaded, so ColGrid shows the amounts after
        ' the adjustment.
        Call Get_Bills(KtFlex1.Row, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub

    ''' <summary>
    ''' Any click toggles Sel on the current row, then the adjustment totals are rebuilt.
    ''' </summary>
    Private Sub DgvAdv_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvAdv.MouseClick
        If DgvAdv.CurrentRow Is Nothing Then Exit Sub
        If DgvAdv.Rows.Item(DgvAdv.CurrentRow.Index).Cells.Item("Sel").Value = True Then
            DgvAdv.Rows.Item(DgvAdv.CurrentRow.Index).Cells.Item("Sel").Value = False
        Else
            DgvAdv.Rows.Item(DgvAdv.CurrentRow.Index).Cells.Item("Sel").Value = True
        End If
        Call Calc_Advtotal()
    End Sub

    ''' <summary>
    ''' Mouse counterpart of the Space key on column 10, using the same Adjamt rule. It does not
    ''' check ColGrid.Tag.
    ''' </summary>
    Private Sub ColGrid_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        If ColGrid.CurrentCell.ColumnIndex = 10 Then
            If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Sel").Value = True Then
                ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Adjamt").Value = 0
            Else
                If Val(LblBal.Text) > 0 Then
                    ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Adjamt").Value = IIf(Val(LblBal.Text) > rnull(ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("BillAmt").Value), ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("BillAmt").Value, LblBal.Text)
                End If
            End If
            SendKeys.Send("{down}")
            ColGrid.RefreshEdit()
            Call Calc_Coltotal()
        Else

        End If
    End Sub
End Class
End Namespace
