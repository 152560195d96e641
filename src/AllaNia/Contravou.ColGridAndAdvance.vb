' Handles the bill-settlement panel (FraCol with ColGrid), the advance panel (FraAdv with DgvAdv),
' printing and the keys of the main KtFlex1 grid for the contra voucher form. ColGrid edits are
' checked against each bill's amount, and Calc_Coltotal refreshes the totals after each change.
' Escape or leaving the grid runs CheckColtotal, then Fill_BillBack, and returns to KtFlex1.
' BtnAdv lists unadjusted receipts for the current bill, and clicks select them against the bill's
' balance. BtnAdvsave then reloads the bills through Get_Bills. ColGrid.Tag = "Y" mutes the
' KeyDown, LostFocus, RowValidating and CellValidating handlers.
Imports System.IO

Namespace allaNia
    Partial Public Class Contravou
        Inherits System.Windows.Forms.Form

        Private Sub ColGrid_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating

            Try
                ' While ColGrid.Tag is "Y" no check runs; the same guard opens KeyDown, LostFocus
                ' and RowValidating.
                If ColGrid.Tag = "Y" Then Exit Sub
                LblError.Text = ""
                ' Column 3 is refused when its absolute value plus column 4's exceeds column 2
                ' rounded to m_IDecpos, unless both are zero; with column 2 = 100 and column 4 =
                ' 10, typing 95 gives 105 > 100 and the edit is cancelled.
                If e.ColumnIndex = 3 AndAlso Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value))) And Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' The same limit from the column 4 side: column 4 plus column 3 may not pass the
                ' column 2 amount. Any exception falls to the empty Catch, leaving e.Cancel unset
                ' so the value stands.
                If e.ColumnIndex = 4 AndAlso Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value))) And Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If

            Catch
            End Try
        End Sub
        Private Sub ColGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles ColGrid.KeyDown
            Try
                If ColGrid.Tag = "Y" Then Exit Sub
                If e.KeyCode = Keys.Space Then
                    ' Space on column 8: when Sel is already True the row's Adjamt is cleared,
                    ' otherwise it takes the whole BillAmt; ColGrid_CellMouseClick does the same
                    ' for a mouse click.
                    If ColGrid.CurrentCell.ColumnIndex = 8 Then
                        If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                            ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                        Else
                            ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                        End If
                        ColGrid.RefreshEdit()
                        Calc_Coltotal()
                        Exit Sub
                    End If
                End If
                If e.KeyCode = Keys.F12 Then
                    ' F12 fills the received column with the column 2 amount, less any column 4 amount.
                    If ColGrid.CurrentCell.ColumnIndex = 3 Then
                        ' Math.Sign keeps the direction of the column 2 amount: column 2 = -200
                        ' and column 4 = 50 gives -200 - (-1)*50 = -150.
                        ColGrid(3, ColGrid.CurrentRow.Index).Value = Rnull(ColGrid(2, ColGrid.CurrentRow.Index).Value) - Math.Sign(Rnull(ColGrid(2, ColGrid.CurrentRow.Index).Value)) * Math.Abs(Rnull(ColGrid(4, ColGrid.CurrentRow.Index).Value))
                        Calc_Coltotal()
                    End If
                    Exit Sub
                End If
                If e.KeyCode = Keys.Escape Then

                    ' Esc is set first so that the LostFocus raised by moving focus to KtFlex1
                    ' also closes the panel.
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
            Catch
            End Try
        End Sub


        ''' <summary>
        ''' Returns True whenever the body finishes; only an exception leaves the default False.
        ''' When LblBal is negative it first writes LblAdj into column 5 of the current KtFlex1 row:
        ''' LblBal "-10" and LblAdj "250" put 250 there in m_IDecpos format.
        ''' </summary>
        Private Function CheckColtotal() As Boolean
            Try
                If Val(LblBal.Text) < 0 Then KtFlex1.TextMatrix(KtFlex1.Row, 5) = TransformN(Val(LblAdj.Text), 12, m_IDecpos, True) : CheckColtotal = True : Exit Function
                CheckColtotal = True
            Catch
            End Try
        End Function
        Private Sub ColGrid_LostFocus(sender As Object, e As EventArgs) Handles ColGrid.LostFocus
            Try
                If ColGrid.Tag = "Y" Then Exit Sub
                ' Acts on Escape or when focus has gone to another control; a missing
                ' ActiveControl yields Nothing, which VB compares as an empty string, so that case
                ' counts as leaving too.
                If Esc Or (Me.ActiveControl?.Name <> "ColGrid") Then

                    If CheckColtotal() Then

                        ' The settled amounts go back into the voucher row before the panel hides
                        ' and the main frames are enabled again.
                        Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(LblCabank.Tag), Val(TxtNar.Tag))
                        FraCol.Visible = False

                        Framain.Enabled = True
                        Frasave.Enabled = True

                    Else
                        ColGrid.Focus()

                    End If
                End If
            Catch
            End Try
        End Sub
        Private Sub ColGrid_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Totals are recomputed whenever a row is left, so typed amounts reach the labels even
            ' without Space or F12.
            Calc_Coltotal()
        End Sub

        Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles CmdPrint.Click
            Try
                Dim l As Long
                ' Nothing to print when a new voucher has no total and no account in its first
                ' row.
                If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(KtFlex1.TextMatrix(1, 1)))) = 0 Then Txtvou.Focus() : Exit Sub
                If m_Backdays <> 0 Then
                    ' With m_Backdays = 3 and m_Date the 10th, the date must lie from the 8th to
                    ' the 10th; yyyyMMdd strings order the same way as the dates.
                    If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * (-1), m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : Exit Sub
                End If
                If Len(Trim(TxtCode.Text)) = 0 Then
                    MessageBox.Show("Code Blank ! Cannot Save")
                    Exit Sub
                End If
                If Len(Trim(TxtBc.Text)) = 0 Then
                    MessageBox.Show("Branch  Blank ! Cannot Save")
                    Exit Sub
                End If
                ' Every row with an account in column 1 needs a branch in column 3, and the
                ' message names the row by column 2.
                For l = 1 To KtFlex1.Rows - 1
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(l, 1)))) <> 0 Then
                        If Len(Trim(RnullS(KtFlex1.TextMatrix(l, 3)))) = 0 Then MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.TextMatrix(l, 2))) : Exit Sub
                    End If
                Next
                Calc_Total()

                ' While CmdSave is enabled the voucher is saved first, and a failed SaveData stops
                ' the print; the report then reads the saved voucher by its number.
                If CmdSave.Enabled = True AndAlso Not SaveData() Then Exit Sub
                Dim RV As Rpt_Viewer = New Rpt_Viewer
                Dim CrReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument

                Dim DtFirm As DataTable = New DataTable

                DtFirm = RctDataFn.GetRPTMRVVou(Val(Txtvou.Text), "60", DbService1)

                CrReport.Load(Application.StartupPath & "\Reports\" & "CONTRAVOU.rpt")
                CrReport.SetDataSource(DtFirm)

                CrReport.SetParameterValue("FIRM", m_sFirm)
                CrReport.SetParameterValue("ADD", m_sFirmAdd)
                CrReport.SetParameterValue("MODE", LblCabank.Text)
                CrReport.SetParameterValue("Chequeno", TxtChn.Text)
                ' The cheque date is sent only when a cheque number was typed, otherwise an empty
                ' string.
                CrReport.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))

                RV.CrptV.ReportSource = CrReport
                RV.Show()
                ' The form is cleared right after the viewer opens, ready for the next voucher.
                ClearAll()
                Txtvou.Focus()
            Catch
                MsgBox(Err.Description)
            End Try

        End Sub

        Private Sub BtnAdv_Click(sender As Object, e As EventArgs) Handles BtnAdv.Click
            Dim DtAdv As DataTable = New DataTable
            Dim DtGrid As DataTable = New DataTable
            Dim row As DataRow
            Dim strn As String
            Dim DC As DataColumn
            Dim TotalAdvamt As Double = 0
            If ColGrid.CurrentRow Is Nothing Then Exit Sub
            FraCol.Enabled = False


            Dim dts As DataSet
            Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
            ' The bill's open balance is billamt less adjamt less disamt: 1000 - 300 - 50 gives
            ' 650, which Calc_Advtotal uses as the ceiling.
            LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
            LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True)

            ' billdt must be text in dd/MM/yyyy form, or ParseExact throws; the Tag keeps it as
            ' yyyy-MM-dd.
            LblBillamt.Tag = Format(Date.ParseExact(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "yyyy-MM-dd")
            DbService1.Url = m_URL

            ' Asks the service, as XML, for unadjusted receipts dated from 2000-01-01 to the
            ' voucher date for the branch in TxtBc and the account in Lblslno.Tag.
            Dim UnadjXml As String = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "ServiceUser", "SERVICE_PASSWORD_PLACEHOLDER")
            dts = XMLToDataSet(UnadjXml)
            DtGrid = New DataTable
            DtGrid.Columns.Add(New DataColumn("Date", GetType(String)))

            DtGrid.Columns.Add(New DataColumn("VouNo", GetType(String)))

            DtGrid.Columns.Add(New DataColumn("RefNo", GetType(String)))
            DtGrid.Columns.Add(New DataColumn("Amount", GetType(String)))
            DtGrid.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
            DtGrid.Columns.Add(New DataColumn("s_vou", GetType(String)))
            DtGrid.Columns.Add(New DataColumn("Adjamt", GetType(String)))

            DtGrid.Columns.Add(New DataColumn("lesn", GetType(String)))
            DtAdv = dts.Tables(0)

            For Each row In DtAdv.Rows

                TotalAdvamt += rnull(row("co_amt"))
                strn = RnullS(row("co_vtyp"))
                ' Known voucher type codes become two-letter prefixes, so type "03" with number 45
                ' shows as "Pv 45"; an unknown code is shown as it is.
                Select Case RnullS(row("co_vtyp"))
                    Case "01"
                        strn = "Rv"
                    Case "02"
                        strn = "Sv"
                    Case "03"
                        strn = "Pv"
                    Case "04"
                        strn = "Pu"
                    Case "05"
                        strn = "Jv"
                    Case "06"
                        strn = "Pr"
                    Case "07"
                        strn = "Sr"
                End Select
                ' The date is cut to the first ten characters of co_dt and shown as yyyy/MM/dd;
                ' s_vtyp and s_vou keep the raw type and number, and Adjamt starts at 0.
                DtGrid.Rows.Add(Format(CDate(Mid(RnullS(row("co_dt")), 1, 10)), "yyyy/MM/dd"), strn & " " & RnullS(row("co_vn")), RnullS(row("le_rn")), TransformN((rnull(row("co_amt"))), 13, m_IDecpos, True), RnullS(row("co_vtyp")), RnullS(row("co_vn")), 0, rnull(row("le_sn")))
            Next
            ' Sel is added after the rows, with False as its default.
            DC = New DataColumn("Sel")

            DC.DataType = System.Type.GetType("System.Boolean")
            DC.DefaultValue = False
            DtGrid.Columns.Add(DC)

            DgvAdv.DataSource = DtGrid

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
            ' The grid is read-only, so Sel changes only through DgvAdv_MouseClick.
            DgvAdv.ReadOnly = True
            FraAdv.Visible = True
            Calc_Advtotal()
        End Sub
        ''' <summary>
        ''' Applies the selected receipts in grid order against the bill's balance, capping each
        ''' positive amount at what is left: with a balance of 650 and receipts of 400 and 500
        ''' selected, the second is cut to 250 and the balance ends at 0. With no rows, LblBillbal
        ''' returns to the bill amount and LblBilladjust keeps its old text.
        ''' </summary>
        Private Sub Calc_Advtotal()
            Try
                Dim row As DataGridViewRow
                Dim i As Integer = 0
                Dim tot As Double
                Dim amt As Double = 0
                LblBillbal.Text = LblBillamt.Text
                For Each row In DgvAdv.Rows
                    i += 1
                    If row.Cells("sel").Value = True Then
                        row.Cells("adjamt").Value = rnull(row.Cells("amount").Value)
                    Else
                        row.Cells("adjamt").Value = 0
                    End If

                    amt = rnull(row.Cells("adjamt").Value)
                    ' Only positive amounts are capped; any other amount is added to the total
                    ' unchanged.
                    If amt > 0 Then
                        If amt > Val(LblBillbal.Text) Then
                            amt = Val(LblBillbal.Text)
                            row.Cells("adjamt").Value = amt
                        End If
                    End If

                    tot += amt
                    LblBilladjust.Text = TransformN(tot, 13, m_IDecpos, True)
                    LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos, True)
                Next

            Catch
            End Try
        End Sub
        ''' <summary>
        ''' Leaves without applying anything and returns control to the bill panel.
        ''' </summary>
        Private Sub BtnAdvExit_Click(sender As Object, e As EventArgs) Handles BtnAdvExit.Click
            FraAdv.Visible = False
            FraCol.Enabled = True
            ColGrid.Focus()
        End Sub

        Private Sub BtnAdvsave_Click(sender As Object, e As EventArgs) Handles BtnAdvsave.Click
            Dim sw As StringWriter = New StringWriter
            Dim sw2 As StringWriter = New StringWriter
            Dim dt As DataTable = New DataTable
            dt = DgvAdv.DataSource

            dt.TableName = "Table"
            dt.WriteXml(sw)

            FraAdv.Visible = False
            FraCol.Enabled = True
            ' The bills of the current KtFlex1 row are fetched again, so ColGrid shows the
            ' balances after the advances.
            Get_Bills(KtFlex1.Row, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
            ColGrid.Focus()
        End Sub

        Private Sub DgvAdv_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvAdv.MouseClick
            ' A click on a cell of a row toggles that row's Sel and then recomputes the totals.
            If DgvAdv.HitTest(e.X, e.Y).Type <> DataGridViewHitTestType.Cell OrElse DgvAdv.CurrentRow Is Nothing Then Exit Sub
            If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
                DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
            Else
                DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
            End If
            Calc_Advtotal()
        End Sub

        ''' <summary>
        ''' This click path has no Tag guard, unlike the keyboard path in ColGrid_KeyDown.
        ''' </summary>
        Private Sub ColGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
            If e.ColumnIndex = 8 Then
                If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                    ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
                Else
                    ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
                End If
                ColGrid.RefreshEdit()
                Calc_Coltotal()
            End If
        End Sub

        Private Sub txtcode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged

        End Sub

        Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles CmdDelete.Click

        End Sub

        Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
            Dim strn As String
            Dim iChar As Integer
            Dim currro As Double = KtFlex1.Row
            ' Key 114 is F3. LblError carries the text into the search routine and the chosen
            ' value back into the cell.
            If e.keyCode = 114 Then ' Look Up
                If KtFlex1.Col = 1 Then ' account fn call here
                    LblError.Text = KtFlex1.CtlText
                    m_SrchAcmas(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                    KtFlex1.Refresh()
                    ' A chosen account is validated at once; a blank search result just clears
                    ' LblError.
                    If Len(Trim(LblError.Text)) <> 0 Then KtFlex1_KtValidate(Me, Nothing) : Exit Sub Else LblError.Text = ""
                End If
                If KtFlex1.Col = 6 Then  ' narr fn call here
                    LblError.Text = ""
                    m_SrchNARMdes(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                    KtFlex1.Refresh()
                    LblError.Text = ""
                    Exit Sub
                End If
                If KtFlex1.Col = 9 Then ' PROFIT CENTER FN CALL
                    LblError.Text = KtFlex1.CtlText
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text : KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then KtFlex1_KtValidate(Me, Nothing) : Exit Sub Else LblError.Text = ""
                End If
                ' F3 on any other column does nothing more.
                Exit Sub
            End If
            ' Key 113 is F2: it opens the cell editor with the current text.
            If e.keyCode = 113 Then

                KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
                strn = LCase(KtFlex1.CtlText)
                KtFlex1.Edit = True
                If Trim(strn) = "" Then
                    ' An empty cell is filled from the clipboard with carriage returns and line
                    ' feeds removed, then validated as if typed.
                    KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), Chr(13), ""))
                    KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, Chr(10), ""))
                    KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    ' Otherwise the lowercased text is typed back one character at a time, with
                    ' "%" first replaced by " PERCENT", so "10%" becomes "10 PERCENT".
                    strn = Replace$(strn, "%", " PERCENT")
                    For iChar = 1 To Len(strn)
                        Try
                            SendKeys.Send(SendKeysChar(Mid(strn, iChar, 1)))
                        Catch ex As Exception
                            ' A character that SendKeysChar or SendKeys cannot send is typed as
                            ' "-".
                            SendKeys.Send("-")
                        End Try
                    Next
                End If
                KtFlex1.Focus()
            End If
        End Sub
    End Class
End Namespace
