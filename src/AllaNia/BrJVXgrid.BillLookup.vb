' Builds the bill-adjustment grid for one voucher line by filling RtcColDt, the table bound to
' ColGrid. Saved adjustments are loaded first, then outstanding bills are merged in by bill number
' and date. The result is shown in the bill panel while the main and save frames are disabled, and
' Calc_Coltotal then totals it.
Namespace allaNia
Partial Public Class BrJVXgrid
    Inherits System.Windows.Forms.Form

    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim tempdt1 As New DataTable
            Dim Tamount As Double
            Dim Column As DataColumn

            Try

                ' Esc and the grid tag are reset, and the line's serial, code, account and branch
                ' are kept on label, grid and textbox tags.
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                GridControl2.Tag = Acid
                TxtNar.Tag = brid

                '''''''''''''Collection Grid''''''''
                ClearColgrid()
                ' The table is emptied so rows from a previous call don't remain.
                RtcColDt.Clear()

                ' Saved adjustments for this voucher and serial under type MJ land in Pbilldt, and
                ' rows with bill number OAC are skipped. Billamt is rebuilt as amount plus
                ' discount, so amt 80 and dis 20 give Billamt 100, Adjamt 80 and Disamt 20.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "MJ", Pbilldt, DbService1)
                For Each R2 As DataRow In Pbilldt.Rows
                    If Not (Trim(RnullS(R2.Item("hc_bno"))) = "OAC") Then
                        RtcColDt.Rows.Add(RnullS(R2.Item("hc_bno")), Format(R2.Item("hc_bdt"), "dd/MM/yyyy"), rnull(R2.Item("hc_amt")) + rnull(R2.Item("hc_dis")), rnull(R2.Item("hc_amt")), rnull(R2.Item("hc_dis")), RnullS(R2.Item("hc_BC")), rnull(R2.Item("hc_acid")), rnull(R2.Item("hc_brid")), rnull(R2.Item("hc_avn")), RnullS(R2.Item("hc_avtyp")), rnull(R2.Item("hc_asn")), "1")
                    End If
                Next
                ColGrid.DataSource = RtcColDt

                ' Pbilldt is reloaded with the outstanding bills for the code and branch code,
                ' replacing the saved rows read above.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "MJ", Pbilldt, DbService1)
                For Each R1 As DataRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are ignored, and TTYP 2 flips the sign, so 150
                    ' becomes -150.
                    If Math.Abs(rnull(R1.Item("AMOUNT"))) > 0.001 Then
                        Tamount = rnull(R1.Item("AMOUNT"))
                        If rnull(R1.Item("TTYP")) = 2 Then Tamount *= -1
                        If Math.Abs(Tamount) > 0.001 Then
                            For Each R2 As DataGridViewRow In ColGrid.Rows
                                ' A bill already in the grid matches on trimmed bill number plus
                                ' its date as dd/MM/yyyy text. Only its Billamt is replaced,
                                ' keeping the saved Adjamt, and the GoTo skips the add below.
                                If (Trim(RnullS(R2.Cells("Billno").Value)) = Trim(RnullS(R1.Item("billno"))) And Trim(RnullS(R2.Cells("Billdt").Value)) = Format(R1.Item("bdate"), "dd/MM/yyyy")) Then
                                    R2.Cells("Billamt").Value = Tamount
                                    GoTo JmpColGrd
                                End If
                            Next
                            ' A bill with no saved adjustment is appended with zero adjusted and
                            ' discount amounts and the caller's account and branch.
                            RtcColDt.Rows.Add(RnullS(R1.Item("billno")), Format(R1.Item("bdate"), "dd/MM/yyyy"), Tamount, 0, 0, RnullS(R1.Item("le_bc")), Acid, brid, RnullS(R1.Item("le_vn")), RnullS(R1.Item("vtyp")), rnull(R1.Item("le_sn")), "1")
JmpColGrd:
                        End If
                    End If
                Next

                ' Sel is a Boolean column defaulting to False, added after all rows so existing
                ' rows read False too. Rebinding makes the grid create its column.
                Column = New DataColumn("Sel")
                Column.DataType = System.Type.GetType("System.Boolean")
                Column.DefaultValue = False
                RtcColDt.Columns.Add(Column)
                ColGrid.DataSource = RtcColDt

                ColGrid.EnableHeadersVisualStyles = False
                ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                ColGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                With ColGrid.Columns
                    .Item("Billno").Width = 100 : .Item("Billno").HeaderText = "Bill No." : .Item("Billno").DisplayIndex = 0 : .Item("Billno").ReadOnly = True
                    .Item("Billdt").Width = 100 : .Item("Billdt").HeaderText = "Date" : .Item("Billdt").DisplayIndex = 1 : .Item("Billdt").ReadOnly = True
                    .Item("Billamt").Width = 110 : .Item("Billamt").HeaderText = "Amount" : .Item("Billamt").DisplayIndex = 2 : .Item("Billamt").ReadOnly = True
                    .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    ' Str puts a leading space before positive numbers and LTrim strips it, so 2
                    ' decimal places gives the format N2.
                    .Item("Billamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
                    .Item("Adjamt").Width = 110 : .Item("Adjamt").HeaderText = "Adj.Amount" : .Item("Adjamt").DisplayIndex = 3
                    .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
                    .Item("Disamt").Width = 110 : .Item("Disamt").HeaderText = "Discount" : .Item("Disamt").DisplayIndex = 4
                    .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
                    .Item("Disamt").Visible = False
                    .Item("bc").Width = 100 : .Item("bc").HeaderText = "Branch" : .Item("bc").DisplayIndex = 5 : .Item("bc").ReadOnly = True

                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                    .Item("Avno").Visible = False
                    .Item("Avtyp").Visible = False
                    .Item("Asn").Visible = False

                End With

                ' Showing the panel and disabling the other frames confines input to the bill
                ' grid.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False

                ' Totals are taken only after all rows and columns exist.
                Calc_Coltotal()
                ColGrid.Focus()

                Exit Sub

            Catch ex As Exception
                ' Loading errors are reported in a message box rather than raised to the caller.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try

        Catch ex As Exception

        End Try

    End Sub


End Class
End Namespace
