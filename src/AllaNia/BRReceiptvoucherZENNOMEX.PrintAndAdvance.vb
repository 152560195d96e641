' Prints receipt vouchers and matches advance receipts against bills. Printing validates the form,
' saves it when saving is still enabled, and shows the voucher report. The advance panel (FraAdv)
' lists unadjusted receipts for the branch and ledger in Lblslno.Tag. Clicking a row toggles its
' Sel flag, and Calc_Advtotal spreads the bill balance over the selected rows. While the panel is
' open FraCol stays disabled; both exit buttons must re-enable it. A key handler on the voucher
' grid adds lookups (F3), paste or retype (F2) and outstanding-bill loading (F8).
Imports System.Data.OleDb
Namespace allaNia
Partial Public Class BRReceiptvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click

        Try
            ' Leaves quietly when nothing has been entered: not editing, zero total and an empty
            ' account cell in the first grid row.
            If Not Editing And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(KtFlex1.TextMatrix(1, 1)))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            ' Voucher date restriction
            If m_Backdays <> 0 Then
                ' Dates are compared as yyyyMMdd strings, so text order matches date order. With
                ' m_Backdays = 3 and m_Date on the 10th, the earliest allowed date is the 8th,
                ' since it steps back 3 - 1 = 2 days. Future dates are also rejected.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or _
           Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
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

            Dim i As Long
            ' Any row with an account in column 1 must also have a branch code in column 3. The
            ' message names the row by its column 2 text.
            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 3)))) = 0 Then
                        MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.TextMatrix(i, 2)))
                        Exit Sub
                    End If
                End If
            Next

            ' Totals are recalculated before saving so that the saved figures match the grid. A
            ' failed save stops printing, so an unsaved voucher is never printed.
            Calc_Total()
            If CmdSave.Enabled Then
                If Not SaveData() Then Exit Sub
            End If
            Dim Printdia As New Rpt_Viewer
            Dim RptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim Dt As New DataTable
            Dim dtsub As New DataTable
            ' Report rows are fetched again by voucher number, so the print shows what was stored,
            ' not the live form values.
            Dt = RctDataFn.GetRPTMRVVouZENNOMEX(Val(Txtvou.Text), "50", DbService1)
            RptDoc.Load(Application.StartupPath & "\Reports\MRVOUCNC.rpt")
            RptDoc.SetDataSource(Dt)
            RptDoc.SetParameterValue("FIRM", m_sFirm)
            RptDoc.SetParameterValue("ADD", m_sFirmAdd)
            RptDoc.SetParameterValue("Chequeno", TxtChn.Text)
            ' The cheque date is left blank when there is no cheque number, so the report never
            ' shows a date without a cheque.
            RptDoc.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))
            Printdia.CrptV.ReportSource = RptDoc
            Printdia.Show()
            ' The form is cleared once the viewer is shown. The viewer keeps its own
            ' ReportDocument, so the next voucher can start right away.
            ClearAll()
            Txtvou.Focus()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub BtnAdv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdv.Click
        Dim xmlstr As String
        Dim dtsub, Dt As New DataTable
        Dim column1 As DataColumn
        Dim advds As DataSet

        FraCol.Enabled = False
        Dim billamt As Double = 0
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        ' Open balance of the current bill = bill amount - amount already adjusted - discount. For
        ' example, 1000 - 200 - 50 = 750.
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True, "")
        ' The bill date is kept in the Tag in yyyy-MM-dd form for later use.
        LblBillamt.Tag = Format(CDate(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value))), "yyyy-MM-dd")
        DbService1.Url = m_URL
        ' Requests unadjusted receipts dated from 2000-01-01 up to the voucher date, for this
        ' branch and the ledger in Lblslno.Tag.
        xmlstr = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "Brarinex", "YOUR_SERVICE_PASSWORD")

        advds = XMLToDataSet(xmlstr, "")
        dtsub = New DataTable
        dtsub.Columns.Add(New DataColumn("Date", GetType(String)))
        dtsub.Columns.Add(New DataColumn("VouNo", GetType(String)))
        dtsub.Columns.Add(New DataColumn("RefNo", GetType(String)))
        dtsub.Columns.Add(New DataColumn("Amount", GetType(String)))
        dtsub.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        dtsub.Columns.Add(New DataColumn("s_vou", GetType(String)))
        dtsub.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        dtsub.Columns.Add(New DataColumn("lesn", GetType(String)))

        ' Only the first table of the returned data set is read. Each row becomes one display row.
        Dt = advds.Tables(0)
        Dim vtyp As String
        For Each row As DataRow In Dt.Rows
            billamt += rnull(row("co_amt"))
            vtyp = RnullS(row("co_vtyp"))
            ' Two-digit voucher type codes become short prefixes for the VouNo column. Codes not
            ' listed keep their raw value. The raw code and number also go into hidden columns.
            Select Case RnullS(row("co_vtyp"))
                Case "01" : vtyp = "Rv"
                Case "02" : vtyp = "Sv"
                Case "03" : vtyp = "Pv"
                Case "04" : vtyp = "Pu"
                Case "05" : vtyp = "Jv"
                Case "06" : vtyp = "Pr"
                Case "07" : vtyp = "Sr"
            End Select

            dtsub.Rows.Add(Format(CDate(Mid(RnullS(row("co_dt")), 1, 10)), "yyyy/MM/dd"), vtyp & " " & RnullS(row("co_vn")), RnullS(row("le_rn")), TransformN(rnull(row("co_amt")), 13, m_IDecpos, True, ""), RnullS(row("co_vtyp")), RnullS(row("co_vn")), 0, rnull(row("le_sn")))
        Next

        ' Sel is added after the rows are filled, so its default of False leaves every row
        ' unselected at first.
        column1 = New DataColumn("Sel")
        column1.DataType = System.Type.GetType("System.Boolean")
        column1.DefaultValue = False
        dtsub.Columns.Add(column1)

        DgvAdv.DataSource = dtsub

        DgvAdv.EnableHeadersVisualStyles = False
        DgvAdv.ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
        DgvAdv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgvAdv.Columns
            .Item("s_VOU").Visible = False
            .Item("S_VTYP").Visible = False
            .Item("adjamt").Visible = False
            .Item("lesn").Visible = False
            .Item("sel").Width = 40

        End With

        ' The grid is read-only, so selection changes only through the MouseClick handler.
        DgvAdv.ReadOnly = True
        FraAdv.Visible = True
        Calc_Advtotal()
    End Sub
    ''' <summary>
    ''' Walks the rows in order and caps each selected amount at the balance still left. Example: a
    ''' balance of 1000 with 600 and 700 selected gives 600, then 400, for a total of 1000 and a
    ''' balance of 0. Unselected rows are reset to 0, and exceptions are discarded.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Try
            Dim dbl_adjamt As Double
            Dim IntRowcnt As Integer = 0
            Dim dbladjtot As Double = 0
            ' The balance restarts from the full bill amount on every pass, because selections may
            ' have changed anywhere in the grid.
            LblBillbal.Text = LblBillamt.Text
            For Each r As DataGridViewRow In DgvAdv.Rows
                IntRowcnt = IntRowcnt + 1
                If r.Cells("sel").Value = True Then
                    r.Cells("adjamt").Value = rnull(r.Cells("amount").Value)
                Else
                    r.Cells("adjamt").Value = 0
                End If
                dbl_adjamt = rnull(r.Cells("adjamt").Value)
                If dbl_adjamt > 0 Then
                    If dbl_adjamt > Val(LblBillbal.Text) Then
                        dbl_adjamt = Val(LblBillbal.Text)
                        r.Cells("adjamt").Value = dbl_adjamt
                    End If
                End If
                dbladjtot += dbl_adjamt


                ' Both labels are updated inside the loop, so the next row is capped against the
                ' balance after the rows before it.
                LblBilladjust.Text = TransformN(dbladjtot, 13, m_IDecpos, True, "")
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos, True, "")
            Next

        Catch
        End Try
    End Sub

    Private Sub BtnAdvExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvExit.Click
        ' Closing without saving leaves the selections unused. It only restores the collection
        ' frame and its focus.
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()

    End Sub

    Private Sub BtnAdvsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvsave.Click
        Dim sw As New IO.StringWriter
        Dim sw1 As New IO.StringWriter
        Dim dtsub As New DataTable
        dtsub = DgvAdv.DataSource
        dtsub.TableName = "Table"
        dtsub.WriteXml(sw)
        FraAdv.Visible = False
        FraCol.Enabled = True
        ' Reloads the bill list for the current voucher row, using its ledger, branch and the tag
        ' values, once the adjustment panel closes.
        Get_Bills(KtFlex1.Row, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub

    Private Sub DgvAdv_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvAdv.MouseClick
        If DgvAdv.CurrentRow Is Nothing Then Exit Sub
        ' Flips the selection of the current row and recalculates at once, so the labels always
        ' reflect the current choice.
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If
        Calc_Advtotal()
    End Sub

    Private Sub ColGrid_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        ' Acts only on column 8 and data rows. A header click gives a negative RowIndex.
        If e.ColumnIndex = 8 AndAlso e.RowIndex >= 0 Then
            ' Uses the Sel value as read when the click is handled. True clears the adjustment,
            ' and anything else adjusts the full bill amount.
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ' RefreshEdit pushes the new value into the cell before the collection totals are
            ' recalculated.
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub

    Private Sub txtcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click

    End Sub

    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim row As Double
        row = KtFlex1.Row
        ' F3 opens a lookup that depends on the column. The picked value travels through LblError
        ' and is written back into both the edit text and the grid cell.
        If e.keyCode = Keys.F3 Then ' GRID SEARCH BUTTON
            If KtFlex1.Col = 1 Then ' LEDGER/ACCOUNTS NO
                LblError.Text = KtFlex1.CtlText
                m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                ' When a search returns an account, the row is validated at once and the handler
                ' exits, so the column checks below are skipped.
                If Len(Trim(LblError.Text)) <> 0 Then ' acno in le_rn
                    KtFlex1_KtValidate(Me, Nothing)
                    Exit Sub
                Else
                    LblError.Text = ""
                End If
            End If
            If KtFlex1.Col = 7 Then ' NARR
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
        ElseIf e.keyCode = Keys.F2 Then ' copy/paste
            ' F2 on an empty cell pastes the clipboard text with CR and LF removed, then validates
            ' it. Otherwise the lowercased cell text is typed back one key at a time.
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            Dim data As String = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            If Trim(data) = "" Then
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), vbCr, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
            Else
                ' The percent sign is spelled out before typing. Any character SendKeys rejects is
                ' typed as "-".
                data = Replace(data, "%", " PERCENT")
                For i As Integer = 1 To Len(data)
                    Try
                        SendKeys.Send(SendKeysChar(Mid(data, i, 1)))
                    Catch ex As Exception
                        SendKeys.Send("-")
                    End Try

                Next

            End If
            KtFlex1.Focus()
        ElseIf e.keyCode = Keys.F8 Then 'getsuppbills
            ' F8 loads outstanding bills only when that system option is on, column 3 is blank and
            ' column 12 holds "SD". Billrow records which row the bills belong to.
            If m_Sysc.Boutstanding And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) = 0 Then
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 12))) = "SD" Then
                    Billrow = KtFlex1.Row
                    Get_OutBills(KtFlex1.Row, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 14)), 0)
                Else
                End If
            Else
            End If
        End If

    End Sub

End Class
End Namespace
