' Manages the bill-adjustment grid (ColGrid), the advance-adjustment panel (DgvAdv), KtFlex1 key
' shortcuts and printing for a payment voucher form. ColGrid rows carry a bill amount in column 2
' and adjusted amounts in columns 3 and 4. Keys and clicks fill those amounts from the LblBal
' balance and call Calc_Coltotal. Leaving the grid may write LblAdj into column 5 of the current
' KtFlex1 row, then hides FraCol. BtnAdv loads unadjusted entries from DbService1 into DgvAdv,
' Calc_Advtotal spreads the selected amounts over the bill balance, and BtnAdvsave posts them as
' XML and reloads the bills.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.IO
Imports AxProject1.AxKtFlex

Namespace allaNia
Partial Public Class Paymentvoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancels an edit of column 3 or 4 when the absolute new value plus the absolute value of the
    ''' other column exceeds the absolute column 2 amount. For example, with column 2 at 100 and
    ''' column 4 at 30, typing 80 in column 3 gives 110, so the cell keeps focus. A zero sum always
    ''' passes, and any exception is swallowed, which leaves the edit accepted.
    ''' </summary>
    Private Sub ColGrid_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            ' A Tag of "Y" works as a switch that turns off this and the other ColGrid handlers
            ' while it is set.
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                ' Rounding column 2 to m_IDecpos compares the limit at the voucher's decimal
                ' precision.
                If Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos)) < (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value))) And (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value))) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos)) < (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value))) And (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value))) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Space on the Sel column, F12 on column 3 and Escape are handled here; every other key falls
    ''' through to the grid's default behaviour.
    ''' </summary>
    Private Sub ColGrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown

        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If e.KeyCode = Keys.Space Then
                ' When Sel is True, Adjamt is cleared; otherwise, while LblBal is positive, Adjamt
                ' gets the smaller of BillAmt and the balance. With a balance of 500 and BillAmt
                ' 300 it gets 300; with a balance of 200 it gets the label text "200".
                If ColGrid.CurrentCell.ColumnIndex = 10 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        If Val(LblBal.Text) > 0 Then
                            ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = IIf(Val(LblBal.Text) > rnull(ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value), ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value, LblBal.Text)
                        End If
                    End If
                    ' Moving down, refreshing the edit and recomputing the totals makes the next
                    ' Space act on the next bill with an updated balance.
                    SendKeys.Send("{down}")
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If

            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then

                    ' F12 in column 3 fills it with the column 2 amount, less any column 4 amount.
                    If rnull(ColGrid.Item(4, ColGrid.CurrentRow.Index).Value) <> 0 Then
                        ' The sign of column 2 is kept while the size of column 4 is taken off.
                        ' Column 2 = -100 with column 4 = 30 gives -100 - (-1)*30 = -70. Column 2
                        ' = 100 with column 4 = -30 gives 70.
                        ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = rnull(ColGrid.Item(2, ColGrid.CurrentRow.Index).Value) - Math.Sign(rnull(ColGrid.Item(2, ColGrid.CurrentRow.Index).Value)) * Math.Abs(rnull(ColGrid.Item(4, ColGrid.CurrentRow.Index).Value))
                    Else
                        ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = ColGrid.Item(2, ColGrid.CurrentRow.Index).Value
                    End If
                    Call Calc_Coltotal()
                End If
                Exit Sub
            End If
            ' Esc is also read by ColGrid_LostFocus, so the focus change below closes the panel
            ' through that handler too.
            If e.KeyCode = Keys.Escape Then
                Esc = True
                If CheckColtotal() Then
                    Framain.Enabled = True : Frasave.Enabled = True
                    FraCol.Visible = False : KtFlex1.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When LblBal is negative, writes LblAdj, formatted to width 12 with m_IDecpos decimals, into
    ''' column 5 of KtFlex1's current row. It returns True in both branches.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 5, TransformN(Val(LblAdj.Text), 12, m_IDecpos, True, ""))
                Return True
            End If
            Return True
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Closes the panel when Escape was pressed or focus went to another control. It first pushes
    ''' the adjustments back through Fill_BillBack, using Lblslno's text and tag and LblCabank's
    ''' tag. If no control is active, the null-conditional gives Nothing, which VB compares as an
    ''' empty string, so the panel also closes.
    ''' </summary>
    Private Sub ColGrid_LostFocus(sender As Object, e As System.EventArgs) Handles ColGrid.LostFocus

        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If Esc = True Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() Then
                    Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(LblCabank.Tag))
                    FraCol.Visible = False : Framain.Enabled = True : Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Recomputing totals on each row change keeps LblBal current for the Space and click fills.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Call Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Prints the voucher through the payVOU report; a report load or data error shows the error
    ''' text instead.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As System.EventArgs) Handles CmdPrint.Click
        Try
            ' With nothing entered (not editing, zero total, empty first KtFlex1 cell), focus just
            ' returns to the voucher number.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(1, 1)))) = 0 Then Txtvou.Focus() : Exit Sub
            If m_Backdays <> 0 Then
                ' Dates are compared as yyyyMMdd strings, whose text order matches date order.
                ' With m_Backdays = 3 and m_Date on day 10 of a month, days 8 through 10 pass.
                If Format(dtpdt.Value, "yyyyMMdd") < (Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd")) Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : Exit Sub
            End If
            ' An enabled Save means there may be unsaved changes. A failed save stops printing,
            ' because the report reads stored data by voucher number.
            If Me.CmdSave.Enabled = True AndAlso Not SaveData() Then Exit Sub
            Dim RPT As New Rpt_Viewer
            Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim dthead As New DataTable

            Dim dtPAy As New DataTable
            Dim dtRef As New DataTable


            ' The header table feeds the main report, the adjustment table feeds the first
            ' subreport, and LblCabank's text goes in as the Mode parameter.
            dthead = RctDataFn.GetRPTPayVou(Val(Txtvou.Text), DbService1)
            dtPAy = RctDataFn.GetRPTPayVouAdj(Val(Txtvou.Text), DbService1)
            rptDoc.Load(Application.StartupPath & "\Reports\payVOU.rpt")
            rptDoc.SetDataSource(dthead)
            rptDoc.Subreports(0).SetDataSource(dtPAy)
            rptDoc.SetParameterValue("Mode", LblCabank.Text)
            RPT.CrptV.ReportSource = rptDoc
            RPT.Show()
            ' The form is cleared after the viewer opens, ready for the next voucher.
            ClearAll()
            Txtvou.Focus()
        Catch Ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the advance panel for the current ColGrid bill, listing unadjusted entries for the
    ''' account that can be set against that bill's outstanding amount.
    ''' </summary>
    Private Sub BtnAdv_Click(sender As Object, e As System.EventArgs) Handles BtnAdv.Click
        Dim dtRasied As New DataTable
        Dim dtDet As New DataTable
        If ColGrid.CurrentRow Is Nothing Then Exit Sub
        FraCol.Enabled = False

        Dim g_total As Double = 0
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        ' Outstanding amount = billamt - adjamt - disamt; for example, 1000 - 600 - 50 = 350. The
        ' Tag holds the bill date converted from dd/MM/yyyy to yyyy-MM-dd for the save call.
        LblBillamt.Text = (rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value))
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True, "")
        LblBillamt.Tag = Format(Date.ParseExact(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "yyyy-MM-dd")
        DbService1.Url = m_URL
        ' Fetches entries from a fixed early start date up to the voucher date for the TxtBc code
        ' and Lblslno's tag. The XML reply becomes a DataSet, and its first table is used.
        Dim UnadjXml As String = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "SERVICE_USER", "SERVICE_PASSWORD")
        Dim ds As DataSet = XMLToDataSet(UnadjXml, "")
        dtRasied = New DataTable
        ' Every column is a string so that formatted dates and amounts display as built; the
        ' Boolean Sel column is added after the rows.
        dtRasied.Columns.Add(New DataColumn("Date",
                           GetType(String)))
        dtRasied.Columns.Add(New DataColumn("VouNo",
                           GetType(String)))
        dtRasied.Columns.Add(New DataColumn("RefNo",
                           GetType(String)))
        dtRasied.Columns.Add(New DataColumn("Amount",
                           GetType(String)))
        dtRasied.Columns.Add(New DataColumn("s_vtyp",
                           GetType(String)))
        dtRasied.Columns.Add(New DataColumn("s_vou",
                           GetType(String)))
        dtRasied.Columns.Add(New DataColumn("Adjamt",
                           GetType(String)))
        dtRasied.Columns.Add(New DataColumn("lesn",
                           GetType(String)))


        dtDet = ds.Tables(0)
        Dim ss As String
        For Each dr As DataRow In dtDet.Rows
            g_total = g_total + rnull(dr("co_amt"))
            ss = RnullS(dr("co_vtyp"))
            ' The two-digit type code becomes a two-letter prefix in the displayed VouNo; a code
            ' that matches no case is shown as it is.
            Select Case RnullS(dr("co_vtyp"))
                Case "01"
                    ss = "Rv"
                Case "02"
                    ss = "Sv"
                Case "03"
                    ss = "Pv"
                Case "04"
                    ss = "Pu"
                Case "05"
                    ss = "Jv"
                Case "06"
                    ss = "Pr"
                Case "07"
                    ss = "Sr"
            End Select
            ' The date uses the first ten characters of co_dt. The raw type and number go into the
            ' hidden s_vtyp and s_vou columns for the save, and Adjamt starts at 0.
            dtRasied.Rows.Add(Format(CDate(Mid(RnullS(dr("co_dt")), 1, 10)), "yyyy/MM/dd"), ss & " " & RnullS(dr("co_vn")), RnullS(dr("le_rn")), TransformN(rnull(dr("co_amt")), 13, m_IDecpos, True, ""), RnullS(dr("co_vtyp")), RnullS(dr("co_vn")), 0, rnull(dr("le_sn")))
        Next
        Dim colc As DataColumn
        ' Sel defaults to False, so every loaded row starts unselected.
        colc = New DataColumn("Sel")
        colc.DataType = Type.GetType("System.Boolean")
        colc.DefaultValue = False
        dtRasied.Columns.Add(colc)

        DgvAdv.DataSource = dtRasied

        DgvAdv.EnableHeadersVisualStyles = False                                                               'Styling Dgv
        DgvAdv.ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
        DgvAdv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgvAdv.Columns
            .Item("s_VOU").Visible = False
            .Item("S_VTYP").Visible = False
            .Item("adjamt").Visible = False

            .Item("lesn").Visible = False
            .Item("sel").Width = 40
        End With
        ' The grid is read-only because selection is toggled in code by DgvAdv_MouseClick.
        DgvAdv.ReadOnly = True

        FraAdv.Visible = True
        Call Calc_Advtotal()
    End Sub
    ''' <summary>
    ''' Walks the rows in order and gives each selected row its full amount, capped at the remaining
    ''' bill balance. With a balance of 350 and selected amounts 200 and 300, the first takes 200
    ''' and the second is cut to 150, leaving 0. Any later selected rows then get 0. Both labels are
    ''' updated after each row.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Try
            Dim acash As Double
            Dim irow As Integer = 0
            Dim Tothead As Double = 0
            LblBillbal.Text = LblBillamt.Text
            For Each grow As DataGridViewRow In DgvAdv.Rows
                irow = irow + 1
                If grow.Cells("sel").Value = True Then
                    grow.Cells("adjamt").Value = rnull(grow.Cells("amount").Value)
                Else
                    grow.Cells("adjamt").Value = 0
                End If
                acash = rnull(grow.Cells("adjamt").Value)
                If acash > 0 Then
                    If acash > Val(LblBillbal.Text) Then
                        acash = Val(LblBillbal.Text)
                        grow.Cells("adjamt").Value = acash
                    End If
                End If

                Tothead += acash
                LblBilladjust.Text = TransformN(Tothead, 13, m_IDecpos, True, "")
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos, True, "")
            Next
            Exit Sub
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Closes the advance panel without saving and returns control to the bill grid.
    ''' </summary>
    Private Sub BtnAdvExit_Click(sender As Object, e As System.EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub
    ''' <summary>
    ''' Serializes the DgvAdv table, named "Table", as XML. It posts it with the bill number, the
    ''' bill date, Lblslno's tag and the TxtBc code, then reloads the bills for the current KtFlex1
    ''' row so ColGrid shows the new adjustments.
    ''' </summary>
    Private Sub BtnAdvsave_Click(sender As Object, e As System.EventArgs) Handles BtnAdvsave.Click


        Dim sw As New StringWriter
        Dim dt As New DataTable
        dt = DgvAdv.DataSource
        dt.TableName = "Table"
        dt.WriteXml(sw)
        RctDataFn.AddPayadvadj(Trim(Lbladvbill.Tag), Trim(LblBillamt.Tag), Trim(Lblslno.Tag), Trim(TxtBc.Text), sw.ToString, DbService1)
        FraAdv.Visible = False
        FraCol.Enabled = True
        Get_Bills(KtFlex1.Row, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()


    End Sub

    Private Sub DgvAdv_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DgvAdv.MouseClick
        ' A click on a cell of a row toggles its Sel value and then recomputes the totals.
        If DgvAdv.HitTest(e.X, e.Y).Type <> DataGridViewHitTestType.Cell OrElse DgvAdv.CurrentRow Is Nothing Then Exit Sub
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If
        Call Calc_Advtotal()

    End Sub

    ''' <summary>
    ''' Mouse counterpart of Space on the Sel column, using the same fill rule and the same move
    ''' down and recompute; header clicks (row -1) are ignored.
    ''' </summary>
    Private Sub ColGrid_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick

        If e.ColumnIndex = 10 AndAlso e.RowIndex >= 0 Then
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                If Val(LblBal.Text) > 0 Then
                    ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = IIf(Val(LblBal.Text) > rnull(ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value), ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value, LblBal.Text)
                End If
            End If
            SendKeys.Send("{down}")
            ColGrid.RefreshEdit()
            Call Calc_Coltotal()
        End If

    End Sub

    Private Sub txtcode_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles CmdDelete.Click


    End Sub


    ''' <summary>
    ''' F2 edits the current cell. An empty cell is filled from clipboard text stripped of CR and
    ''' LF, then validated. Otherwise, the lower-cased text is retyped through SendKeys with "%"
    ''' written as " PERCENT", and any character SendKeysChar cannot send is typed as "-".
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(sender As Object, e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim rowPos As Double = KtFlex1.Row
        If e.keyCode = Keys.F2 Then
            KtFlex1.CtlText = KtFlex1.get_TextMatrix(KtFlex1.Row, KtFlex1.Col)
            Dim right As String = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            If Trim(right) = "" Then
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, vbCr, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, KtFlex1.CtlText)
                KtFlex1_KtValidate(Me, Nothing)
            Else
                right = Replace(right, "%", " PERCENT")
                For i As Integer = 1 To Len(right)
                    Try
                        SendKeys.Send(SendKeysChar(Mid(right, i, 1)))
                    Catch ex As Exception
                        SendKeys.Send("-")
                    End Try

                Next
            End If
            KtFlex1.Focus()
            Exit Sub
        End If
        ' F3 runs a lookup chosen by the column: ModuleSrch.m_SrchAcmas for column 1,
        ' m_SrchNARMdes for column 6 and m_SrchPROFIT for column 9. LblError carries the current
        ' text in and the chosen value out. Columns 1 and 9 are validated only when a value comes
        ' back; column 6 is not validated.
        If e.keyCode = Keys.F3 Then


            Select Case KtFlex1.Col
                Case 1
                    LblError.Text = KtFlex1.CtlText
                    ModuleSrch.m_SrchAcmas(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        KtFlex1_KtValidate(Me, Nothing)
                    Else
                        LblError.Text = ""
                    End If

                Case 6
                    LblError.Text = ""
                    ModuleSrch.m_SrchNARMdes(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                    KtFlex1.Refresh()
                    LblError.Text = ""
                Case 9
                    LblError.Text = KtFlex1.CtlText
                    ModuleSrch.m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        KtFlex1_KtValidate(Me, Nothing)
                    Else
                        LblError.Text = ""
                    End If

            End Select
        End If
    End Sub

End Class
End Namespace
