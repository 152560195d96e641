' Drives the bill-adjustment grid (ColGrid), the advance-adjustment panel (FraAdv) and voucher
' printing for a payment voucher form. ColGrid edits keep the two amount columns of a row within
' its bill amount, and toggling a row or leaving the grid reruns Calc_Coltotal and then writes
' totals back into KtFlex1 before FraCol is hidden and Framain and Frasave are re-enabled. BtnAdv
' loads unadjusted entries from DbService1 into DgvAdv while FraCol is disabled. Calc_Advtotal
' spreads the selected entries over the bill balance, and BtnAdvsave posts them as XML and reloads
' the bills through Get_Bills. A ColGrid.Tag of "Y" turns the grid's validation, key, focus and
' row handlers into no-ops.
Imports System.IO

Namespace allaNia
Partial Public Class BRPaymentvoucher
    Inherits System.Windows.Forms.Form

    Private Sub ColGrid_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            LblError.Text = ""
            ' Columns 3 and 4 together must not exceed the rounded absolute bill amount in column
            ' 2. With m_IDecpos 2 and column 2 at 100.004, the limit is 100.00, so typing 60 while
            ' column 4 holds 50 gives 110, and the edit is cancelled. A zero sum is always
            ' accepted.
            If e.ColumnIndex = 3 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + System.Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) And Math.Abs(rnull(e.FormattedValue)) + System.Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            ' This is the same limit seen from column 4, with column 3 as the other term.
            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + System.Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) And Math.Abs(rnull(e.FormattedValue)) + System.Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ColGrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            ' Space on column 8 sets Adjamt from the current Sel value: a row already marked is
            ' cleared to 0, otherwise it takes the full BillAmt. Sel itself is not written here.
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ' RefreshEdit makes a cell that is in edit mode show the new Adjamt before
                    ' totals are recalculated.
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            ' F12 in column 3 copies the whole column 2 amount into it. Any F12 ends the handler,
            ' whatever the column.
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            ' Esc is set before KtFlex1 takes focus, so the LostFocus handler that follows also
            ' treats the grid as closed and calls Fill_BillBack.
            If e.KeyCode = Keys.Escape Then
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
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' When LblBal reads as negative, the formatted LblAdj value goes into column 5 of the current
    ''' KtFlex1 row. If an exception is caught, the function falls through to the Boolean default of
    ''' False, and callers then keep focus on ColGrid.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 5, TransformN(Val(LblAdj.Text), 12, m_IDecpos, True, ""))
                Return True
            Else
                Return True
            End If
        Catch ex As Exception

        End Try
    End Function
    Private Sub ColGrid_LostFocus(sender As Object, e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            ' The grid closes either after Escape or when focus has moved to some other control.
            ' Plain focus changes inside the grid do nothing.
            If Esc = True Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() Then
                    ' Fill_BillBack gets the serial from Lblslno text and tag, plus LblCabank.Tag
                    ' and TxtNar.Tag converted with Val.
                    Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(LblCabank.Tag), Val(TxtNar.Tag))
                    FraCol.Visible = False

                    Framain.Enabled = True
                    Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving a row always recalculates the totals and never cancels the move.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then
            Exit Sub
        End If
            Calc_Coltotal()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click

        Try


            Dim Rview As Rpt_Viewer
            Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim tb As DataTable
            Dim tt As DataTable

            ' With no edit in progress, a zero total and an empty account in the first KtFlex1
            ' line, there is nothing to print, so focus returns to the voucher number.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(1, 1)))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' The dates are compared as yyyyMMdd strings, so text order matches date order.
                ' With m_Backdays 3, the window runs from m_Date minus 2 days up to m_Date
                ' inclusive. An m_Backdays of 0 skips the check.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub

            End If

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub

            End If
            ' Every KtFlex1 line from row 1 onward that has an account in column 1 needs a branch
            ' in column 3. The message names the line by its column 2 text.
            For p As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(p, 1)))) <> 0 Then
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(p, 3)))) = 0 Then
                        MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.get_TextMatrix(p, 2)))
                        Exit Sub
                    End If
                End If
            Next
            ' A save runs only while CmdSave is enabled, and a failed save stops the print.
            ' Otherwise the voucher already stored under Txtvou is printed.
            If CmdSave.Enabled AndAlso Not SaveData() Then Exit Sub

            Rview = New Rpt_Viewer
            rptDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            tb = New DataTable
            tt = New DataTable
            ' Both tables are fetched by voucher number with type "M3". The adjustment table feeds
            ' the report's first subreport.
            tb = RctDataFn.GetRPTMPVVou(Val(Txtvou.Text), "M3", DbService1)
            tt = RctDataFn.GetRPTMPayVouAdj(Val(Txtvou.Text), "M3", DbService1)
            ' The report file is loaded from a Reports folder beside the executable.
            rptDoc.Load(Application.StartupPath & "\Reports\mpvvou.rpt")
            rptDoc.SetDataSource(tb)
            rptDoc.Subreports.Item(0).SetDataSource(tt)
            rptDoc.SetParameterValue("Firm", m_sFirm)
            rptDoc.SetParameterValue("Add", m_sFirmAdd)
            rptDoc.SetParameterValue("Mode", LblCabank.Text)
            rptDoc.SetParameterValue("ChequeNo", TxtChn.Text)
            ' The cheque date parameter is left blank when no cheque number was entered.
            rptDoc.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))
            Rview.CrptV.ReportSource = rptDoc
            Rview.Show()
            ' The form is cleared as soon as the viewer opens, ready for the next voucher.
            ClearAll()
            Txtvou.Focus()

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub BtnAdv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdv.Click
        Dim dup As System.Data.DataTable = New System.Data.DataTable
        Dim dt As System.Data.DataTable = New System.Data.DataTable
        ' Nothing happens unless a bill row is current in ColGrid.
        If ColGrid.CurrentRow Is Nothing Then Exit Sub
        ' FraCol stays disabled while FraAdv is open; BtnAdvExit and BtnAdvsave re-enable it.
        FraCol.Enabled = False
        Dim ds As DataSet
        Dim d As Double = 0
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        ' The outstanding amount is billamt minus adjamt minus disamt. For example, 1000 - 300 -
        ' 50 gives 650.
        LblBillamt.Text = (rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value)) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True, "")
        ' billdt must be dd/MM/yyyy text. It is kept in LblBillamt.Tag as yyyy-MM-dd for
        ' BtnAdvsave.
        LblBillamt.Tag = Format(Date.ParseExact(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "yyyy-MM-dd")
        Dim UnadjXml As String
        DbService1.Url = m_URL
        ' The unadjusted entries requested run from a fixed start date up to the voucher date, for
        ' the branch in TxtBc and the account in Lblslno.Tag.
        UnadjXml = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "service_user", "YOUR_SERVICE_PASSWORD")
        ds = XMLToDataSet(UnadjXml, "")
        ' Every column is text. s_vtyp and s_vou keep the raw type code and number, and Adjamt
        ' starts at 0.
        dup = New System.Data.DataTable
        dup.Columns.Add(New DataColumn("Date", GetType(System.String)))
        dup.Columns.Add(New DataColumn("VouNo", GetType(System.String)))
        dup.Columns.Add(New DataColumn("RefNo", GetType(System.String)))
        dup.Columns.Add(New DataColumn("Amount", GetType(System.String)))
        dup.Columns.Add(New DataColumn("s_vtyp", GetType(System.String)))
        dup.Columns.Add(New DataColumn("s_vou", GetType(System.String)))
        dup.Columns.Add(New DataColumn("Adjamt", GetType(System.String)))
        dup.Columns.Add(New DataColumn("lesn", GetType(System.String)))
        dt = ds.Tables(0)
        Dim bls As String
        For Each ro As DataRow In dt.Rows
            d = d + rnull(ro("co_amt"))
            bls = RnullS(ro("co_vtyp"))
            ' Known numeric type codes become a two-letter prefix on VouNo. Any other code stays
            ' as it is, because bls already holds the raw code.
            Select Case RnullS(ro("co_vtyp"))
                Case "01"
                    bls = "Rv"
                Case "02"
                    bls = "Sv"
                Case "03"
                    bls = "Pv"
                Case "04"
                    bls = "Pu"
                Case "05"
                    bls = "Jv"
                Case "06"
                    bls = "Pr"
                Case "07"
                    bls = "Sr"
            End Select
            ' The first ten characters of co_dt are parsed with CDate and shown as yyyy/MM/dd.
            dup.Rows.Add(Format(CDate(Mid(RnullS(ro("co_dt")), 1, 10)), "yyyy/MM/dd"), bls & " " & RnullS(ro("co_vn")), RnullS(ro("le_rn")), TransformN(rnull(ro("co_amt")), 13, m_IDecpos, True, ""), RnullS(ro("co_vtyp")), RnullS(ro("co_vn")), 0, rnull(ro("le_sn")))
        Next
        ' Sel is added after the rows, and its DefaultValue of False fills the rows that already
        ' exist.
        Dim chkcolumn As DataColumn = New DataColumn("Sel")
        chkcolumn.DataType = System.Type.GetType("System.Boolean")
        chkcolumn.DefaultValue = False
        dup.Columns.Add(chkcolumn)

        DgvAdv.DataSource = dup
        DgvAdv.EnableHeadersVisualStyles = False
        DgvAdv.ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
        DgvAdv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' Column lookup by name ignores case, so "s_VOU" finds the s_vou column.
        With DgvAdv.Columns
            .Item("s_VOU").Visible = False
            .Item("S_VTYP").Visible = False
            .Item("adjamt").Visible = False
            .Item("lesn").Visible = False
            .Item("sel").Width = 40

        End With
        ' Because the grid is read-only, selection changes only through DgvAdv_MouseClick.
        DgvAdv.ReadOnly = True
        FraAdv.Visible = True
        Calc_Advtotal()
    End Sub
    ''' <summary>
    ''' The rows are walked in order. Each selected row claims its full amount, capped at the
    ''' balance still left. With a 650 bill and selected rows of 400 and 500, the first takes 400
    ''' and leaves 250, and the second is capped at 250. The total is then 650 and the balance 0, so
    ''' any later selected row gets 0.
    ''' </summary>
    Private Sub Calc_Advtotal()

        Try
            Dim dblamt As Double
            Dim intslno As Integer = 0
            Dim dblTot As Double = 0
            ' The balance is reset to the full outstanding amount before every pass.
            LblBillbal.Text = LblBillamt.Text
            For Each Row As DataGridViewRow In DgvAdv.Rows
                intslno += 1
                If Row.Cells("sel").Value = True Then
                    Row.Cells("adjamt").Value = rnull(Row.Cells("amount").Value)
                Else
                    Row.Cells("adjamt").Value = 0
                End If
                dblamt = rnull(Row.Cells("adjamt").Value)
                If dblamt > 0 Then
                    If dblamt > Val(LblBillbal.Text) Then
                        dblamt = Val(LblBillbal.Text)
                        Row.Cells("adjamt").Value = dblamt
                    End If
                End If
                dblTot = dblTot + dblamt
                LblBilladjust.Text = TransformN(dblTot, 13, m_IDecpos, True, "")
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos, True, "")
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnAdvExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub

    Private Sub BtnAdvsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvsave.Click

        Dim writer As New System.IO.StringWriter()
        Dim writerA As New System.IO.StringWriter()
        Dim dTable As DataTable = New DataTable()
        dTable = DgvAdv.DataSource
        ' WriteXml on a DataTable needs a table name, and dup was created without one.
        dTable.TableName = "Table"
        dTable.WriteXml(writer)
        ' The selected rows are posted as XML with the bill number, the bill date, the account and
        ' the branch.
        RctDataFn.AddPayadvadj(Trim(Lbladvbill.Tag), Trim(LblBillamt.Tag), Trim(Lblslno.Tag), Trim(TxtBc.Text), writer.ToString, DbService1)
        FraAdv.Visible = False
        FraCol.Enabled = True
        ' The bills for the current KtFlex1 line are reloaded so that ColGrid reflects the saved
        ' adjustments.
        Get_Bills(KtFlex1.Row, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub

    Private Sub DgvAdv_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvAdv.MouseClick
        ' A click anywhere on DgvAdv flips Sel on the current row and then recomputes the
        ' allocation.
        If DgvAdv.CurrentRow Is Nothing Then Exit Sub
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If
        Calc_Advtotal()
    End Sub

    Private Sub ColGrid_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        ' Only clicks on column 8 of a data row count; a header click has RowIndex -1.
        If e.ColumnIndex = 8 AndAlso e.RowIndex >= 0 Then
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub

    Private Sub txtcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click

    End Sub

    ''' <summary>
    ''' F3 opens a lookup for columns 1, 6 and 9. F2 puts the current cell into edit mode, either
    ''' pasting from the clipboard or replaying its text.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent

        ' KeyDOwn Event for KtFlex Control
        Dim Rws As Double
        Dim s As String
        Dim i As Integer
        Rws = KtFlex1.Row
        ' LblError serves as a carrier: the cell text goes in, the search routine writes the
        ' chosen value back, and that value is copied into the cell.
        If e.keyCode = Keys.F3 Then
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
            ' Column 6 starts its lookup from a blank value and is not revalidated afterwards.
            If KtFlex1.Col = 6 Then
                LblError.Text = ""
                m_SrchNARMdes(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()

                LblError.Text = ""
            ElseIf KtFlex1.Col = 9 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchPROFIT(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        ElseIf e.keyCode = Keys.F2 Then
            Rws = KtFlex1.Row
            KtFlex1.CtlText = KtFlex1.get_TextMatrix(KtFlex1.Row, KtFlex1.Col)
            s = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            ' For an empty cell, clipboard text with CR and LF removed is pasted and then
            ' validated.
            If Trim(s) = "" Then
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, vbCr, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, KtFlex1.CtlText)
                KtFlex1_KtValidate(Me, Nothing)
            Else
                ' The lowercased text is replayed keystroke by keystroke through SendKeysChar. "%"
                ' means Alt to SendKeys, so it is spelled out first, and any character that fails
                ' to send becomes "-".
                s = Replace(s, "%", " PERCENT")

                For i = 1 To Len(s)
                    Try
                        System.Windows.Forms.SendKeys.Send(SendKeysChar(Mid(s, i, 1)))
                    Catch ex As Exception
                        System.Windows.Forms.SendKeys.Send("-")
                    End Try
                Next
            End If
            KtFlex1.Focus()
        Else

        End If
    End Sub
End Class
End Namespace
