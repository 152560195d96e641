' Handles printing and advance adjustment for a payment voucher form. Printing checks the date
' window, header fields and grid rows, saves through SaveData while saving is still enabled, then
' loads a Crystal Reports layout with rows fetched by voucher number, shows it in Rpt_Viewer and
' clears the form. The advance panel opens from the current ColGrid bill: unadjusted entries come
' back from the web service as XML, are reshaped into a string table with a Sel checkbox and bound
' to DgvAdv, and Calc_Advtotal spreads the bill's open amount over the selected rows. FraCol stays
' disabled while that panel is open, and exit or save re-enables it.
Imports System.IO

Namespace allaNia
Partial Public Class BRPaymentvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

    '#################################################################################################################################################################################################
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles CmdPrint.Click
        ' Any exception raised during validation, saving or report loading lands in a single
        ' message showing Err.Description, and the form is then left uncleared.
        Try
            Dim VRPT As Rpt_Viewer
            Dim RPTDT As DataTable
            Dim RPTDT2 As DataTable
            Dim MyRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim k As Long
            Dim no As Double
            ' When not editing, with a zero total and a blank first account cell, the click only
            ' returns focus to the voucher number and prints nothing.
            If (Editing = False) And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(KtFlex1.TextMatrix(1, 1)))) = 0 Then Txtvou.Focus() : Exit Sub
            If (m_Backdays <> 0) Then
                ' Dates are compared as yyyyMMdd strings, which sort in date order. With
                ' m_Backdays = 3 the allowed range runs from m_Date minus 2 days to m_Date. A zero
                ' m_Backdays skips the check.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") _
                Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") _
                Then MsgBox("Date out of range") : Exit Sub
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' Row 0 is the header. Every data row with an account in column 1 must also have a
            ' branch in column 3, and the message names the row by its column 2 text.
            For k = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(k, 1)))) <> 0 Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(k, 3)))) = 0 Then
                        MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.TextMatrix(k, 2))) : Exit Sub
                    End If
                End If
            Next
            ' Totals are recomputed so that the saved figures match the grid.
            Calc_Total()
            ' Saving runs only while CmdSave is enabled, and a failed save stops the print. When
            ' saving is disabled, the report shows whatever is already stored for the voucher
            ' number.
            If CmdSave.Enabled = True AndAlso Not SaveData() Then Exit Sub
            VRPT = New Rpt_Viewer
            MyRpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            RPTDT = New DataTable
            RPTDT2 = New DataTable

            ' The report rows are read back through the data layer by voucher number, not taken
            ' from the grid, so they reflect the saved state.
            RPTDT = RctDataFn.GetRPTMPVVouZENNOMEX(Val(Txtvou.Text), "55", DbService1)
            MyRpt.Load(Application.StartupPath & "\Reports\MPVOUCNC.rpt")
            MyRpt.SetDataSource(RPTDT)
            MyRpt.SetParameterValue("FIRM", m_sFirm)
            MyRpt.SetParameterValue("ADD", m_sFirmAdd)
            MyRpt.SetParameterValue("Chequeno", TxtChn.Text)
            ' The cheque date is sent blank when there is no cheque number, so a date never prints
            ' without a cheque.
            MyRpt.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))
            VRPT.CrptV.ReportSource = MyRpt
            VRPT.Show()
            ' The form is cleared right after the viewer is shown, while the viewer still holds
            ' its own report document.
            ClearAll()
            Txtvou.Focus()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    '#################################################################################################################################################################################################
    Private Sub BtnAdv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdv.Click
        Dim Advds As DataSet
        Dim VTYP As String
        Dim dvt As New DataTable
        Dim dvb As New DataTable
        Dim q As DataColumn = Nothing
        ' Without a current bill row nothing happens. Otherwise FraCol stays disabled until
        ' BtnAdvExit or BtnAdvsave re-enables it.
        If ColGrid.CurrentRow Is Nothing Then Exit Sub
        FraCol.Enabled = False
        Dim bild As Double = 0
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        ' The bill's open amount is billamt minus adjamt minus disamt, for example 1000 - 300 - 50
        ' = 650, formatted to m_IDecpos decimals. Calc_Advtotal later uses it as the starting
        ' balance.
        LblBillamt.Text = (rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value))
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True, "")
        ' The bill date must parse as a date. This handler has no Try, so a bad value raises out
        ' of the click.
        LblBillamt.Tag = Format(Date.ParseExact(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "yyyy-MM-dd")
        ' The service URL is reset before each call. The request is limited to entries up to the
        ' voucher date for branch TxtBc and the account held in Lblslno.Tag, and only the first
        ' table of the parsed DataSet is used.
        DbService1.Url = m_URL
        Dim UnadjXml As String
        UnadjXml = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        Advds = XMLToDataSet(UnadjXml, "")
        dvt = New DataTable
        dvt.Columns.Add(New DataColumn("Date", GetType(String)))
        dvt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        dvt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        dvt.Columns.Add(New DataColumn("Amount", GetType(String)))
        dvt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        dvt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        dvt.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        dvt.Columns.Add(New DataColumn("lesn", GetType(String)))
        dvb = Advds.Tables(0)
        For Each dr As DataRow In dvb.Rows

            bild += rnull(dr("co_amt"))
            VTYP = RnullS(dr("co_vtyp"))
            ' Two-digit type codes become short prefixes shown before the voucher number; for
            ' example code "03" with voucher 125 displays "Pv 125". An unlisted code is shown as
            ' the raw code.
            Select Case RnullS(dr("co_vtyp"))
                Case "01"
                    VTYP = "Rv"
                Case "02"
                    VTYP = "Sv"
                Case "03"
                    VTYP = "Pv"
                Case "04"
                    VTYP = "Pu"
                Case "05"
                    VTYP = "Jv"
                Case "06"
                    VTYP = "Pr"
                Case "07"
                    VTYP = "Sr"
            End Select
            ' The first 10 characters of co_dt are parsed with CDate under the current culture and
            ' shown as yyyy/MM/dd. Adjamt starts at 0, and s_vtyp and s_vou keep the raw code and
            ' number in hidden columns.
            dvt.Rows.Add(Format(CDate(Mid(RnullS(dr("co_dt")), 1, 10)), "yyyy/MM/dd"), VTYP & " " & RnullS(dr("co_vn")), RnullS(dr("le_rn")), TransformN(rnull(dr("co_amt")), 13, m_IDecpos, True, ""), RnullS(dr("co_vtyp")), RnullS(dr("co_vn")), 0, rnull(dr("le_sn")))
        Next
        ' Sel is added after the rows are filled, as a boolean column defaulting to False.
        q = New DataColumn("Sel")
        q.DataType = Type.GetType("System.Boolean")
        q.DefaultValue = False
        dvt.Columns.Add(q)
        With DgvAdv
            .DataSource = dvt
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With .Columns
                .Item("s_VOU").Visible = False
                .Item("S_VTYP").Visible = False
                .Item("adjamt").Visible = False
                .Item("lesn").Visible = False
                .Item("sel").Width = 40
            End With
            ' The grid is read-only, so Sel is never edited directly; DgvAdv_MouseClick toggles it
            ' and recalculates.
            .ReadOnly = True
            FraAdv.Visible = True
        End With
        Calc_Advtotal()
    End Sub
    '#################################################################################################################################################################################################
    Private Sub Calc_Coltotal2()
        ' Sums every non-zero adjamt in DgvOut into LblColTot2 and ticks Select on exactly those
        ' rows. Any exception is ignored, which leaves the label as it was.
        Try
            Dim ADJAMT As Double
            Dim t As Integer = 0
            Dim COltotal As Double = 0
            For Each rows As DataGridViewRow In DgvOut.Rows
                t = t + 1
                If rnull(rows.Cells("adjamt").Value) <> 0 Then
                    ADJAMT = rnull(rows.Cells("adjamt").Value)
                    COltotal = COltotal + ADJAMT
                End If
                If rnull(rows.Cells("adjamt").Value) <> 0 Then
                    rows.Cells("Select").Value = True
                Else
                    rows.Cells("Select").Value = False
                End If
            Next
            LblColTot2.Text = TransformN(COltotal, 13, m_IDecpos, True, "")
        Catch
        End Try
    End Sub
    '#################################################################################################################################################################################################
    Private Sub Calc_Advtotal()
        Try
            Dim ADJAMT As Double
            Dim t As Integer = 0
            Dim COltotal As Double = 0
            ' The balance starts at the bill's full open amount and shrinks row by row in grid
            ' order, so selected rows higher up are served first.
            LblBillbal.Text = LblBillamt.Text
            For Each rows As DataGridViewRow In DgvAdv.Rows
                t = t + 1
                If (rows.Cells("sel").Value = True) Then
                    ' A selected row first claims its whole amount. An unselected row is reset to
                    ' 0, which frees its earlier share.
                    rows.Cells("adjamt").Value = rnull(rows.Cells("amount").Value)
                Else
                    rows.Cells("adjamt").Value = 0
                End If
                ADJAMT = rnull(rows.Cells("adjamt").Value)
                If ADJAMT > 0 Then
                    ' The claim is capped at the remaining balance. With a bill of 650 and
                    ' selected rows of 400 and 500, the first takes 400 and leaves 250, and the
                    ' second is capped to 250, leaving 0. Any later selected row then gets 0.
                    If ADJAMT > Val(LblBillbal.Text) Then ADJAMT = Val(LblBillbal.Text) : rows.Cells("adjamt").Value = ADJAMT
                End If
                COltotal = COltotal + ADJAMT
                ' Both labels are updated inside the loop because the next row's cap reads the
                ' running balance from LblBillbal.
                LblBilladjust.Text = TransformN(COltotal, 13, m_IDecpos, True, "")
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos, True, "")
            Next
        Catch
        End Try
    End Sub
    '#################################################################################################################################################################################################
    Private Sub BtnAdvExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdvExit.Click
        ' Closes the panel without acting on the selections; the next BtnAdv_Click rebuilds
        ' DgvAdv's table from the service.
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()

    End Sub
    '#################################################################################################################################################################################################
    Private Sub BtnAdvsave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdvsave.Click
        Dim Reader As New StringWriter
        Dim sw As New System.IO.StringWriter
        Dim dtrv As DataTable
        dtrv = New DataTable 'data source table
        ' dtrv ends up as the same table bound to DgvAdv, replacing the freshly created one, and
        ' it is named "Table" before being written as XML.
        dtrv = DgvAdv.DataSource
        dtrv.TableName = "Table"
        dtrv.WriteXml(Reader)
        FraAdv.Visible = False
        FraCol.Enabled = True
        ' The bills are reloaded for the current KtFlex1 row using the account in Lblslno.Tag, the
        ' branch text and the numeric values in LblCabank.Tag and TxtBc.Tag.
        Get_Bills(KtFlex1.Row, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub
    '#################################################################################################################################################################################################
    Private Sub DgvAdv_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DgvAdv.MouseClick
        If DgvAdv.CurrentRow Is Nothing Then Exit Sub
        ' A click anywhere in the grid toggles Sel on the current row, not only a click in the Sel
        ' column, and then the totals are recomputed.
        If (DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True) Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If
        Calc_Advtotal()
    End Sub
    '#################################################################################################################################################################################################
    Private Sub ColGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        ' Sel is read before the click's change is committed. A row that is ticked at that moment
        ' has Adjamt cleared, and an unticked row takes its full BillAmt. RefreshEdit then updates
        ' the display before Calc_Coltotal recomputes the total.
        If e.ColumnIndex = 8 AndAlso e.RowIndex >= 0 Then 'Checkbox column index  
            If (ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True) Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub
    '#################################################################################################################################################################################################
    Private Sub txtcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged
    End Sub
    '#################################################################################################################################################################################################
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles CmdDelete.Click

    End Sub
    '#################################################################################################################################################################################################
    Private Sub KtFlex1_KeyDownEvent(sender As Object, e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim sn As Double
        sn = KtFlex1.Row
        If e.keyCode = 114 Then  ' F3
            ' F3 in column 1 passes the cell text through LblError to m_SrchAcmas and writes the
            ' result to both the editor and the cell. It validates only when the result is not
            ' blank and otherwise clears the label.
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
            ' Column 7 starts its narration search from a blank label and never validates. Column
            ' 10 behaves like column 1 but uses m_SrchPROFIT.
            If KtFlex1.Col = 7 Then
                LblError.Text = ""
                m_SrchNARMdes(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                LblError.Text = ""
            ElseIf KtFlex1.Col = 10 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchPROFIT(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        ElseIf e.keyCode = 113 Then  ' F2
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            Dim neone As String = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            ' On an empty cell, F2 pastes the clipboard text with line breaks removed and
            ' validates it. On a filled cell, the lowercased text is retyped through SendKeys one
            ' character at a time, with "%" first expanded to " PERCENT", and any character that
            ' fails to send is sent as "-".
            If Trim(neone) = "" Then
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, vbCrLf, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
            Else
                neone = Replace(neone, "%", " PERCENT")
                For i As Integer = 1 To Len(neone)
                    Try
                        SendKeys.Send(SendKeysChar(Mid(neone, i, 1)))
                    Catch ex As Exception
                        SendKeys.Send("-")
                    End Try
                Next
            End If
            KtFlex1.Focus()

        ElseIf e.keyCode = 119 Then
            If m_Sysc.Boutstanding = True And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) = 0 Then
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 12))) = "SC" Then 'Call New advance Function
                    Billrow = KtFlex1.Row
                    Get_OutBills(KtFlex1.Row, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), TransformN(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 14)), 12, m_IDecpos))
                Else
                End If
            Else
            End If
        End If
    End Sub
    '#################################################################################################################################################################################################
End Class
End Namespace
