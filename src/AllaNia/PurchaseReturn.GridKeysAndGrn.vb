' Handles the item grid of a purchase return form: key presses, cell checks and row movement in
' KtFlex1, and filling the grid from an earlier goods receipt. Product codes that are typed,
' pasted or searched into column 1 are resolved through ProDataFn into ProData. Its fields are
' then copied into fixed grid columns, and edits to quantity, tax, rate or discount columns call
' Calc_Total to refresh the totals. Column 17 holds the code last loaded into each row, so prices
' are reloaded only when the code in column 1 changes. The form can be dragged by its header,
' printed as a report, and used to open a stock ledger for the selected product.
Namespace allaNia
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for a number and shows that bill for the current branch through View_Bill; a cancelled
    ''' prompt passes an empty string.
    ''' </summary>
    Private Sub BtnList_Click(sender As Object, e As EventArgs) Handles BtnList.Click
        Dim Vno As String
        Vno = InputBox("No. ")

        View_Bill(Vno, txtBranch.Text, "BILL")
    End Sub
    ''' <summary>
    ''' Delete removes the current row after confirmation, F3 (key code 114) opens product search
    ''' from column 1, and F2 (key code 113) re-edits the current cell.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(sender As Object, e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim vrow As Double
        Dim sval As String
        vrow = KtFlex1.Row
        If e.keyCode = Keys.Delete Then
            If MsgBox("Delete Row", CInt(MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Information)) = MsgBoxResult.Ok Then
                ' When only the header and one data row exist, a spare row is added first so
                ' RemoveItem never leaves the grid without a data row.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                    KtFlex1.Row = KtFlex1.Rows - 1
                End If

                KtFlex1.RemoveItem(vrow)
                ' If one data row remains, moving Col away and back and setting Row to 1 puts the
                ' cursor at row 1, column 1.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Col = 2
                    KtFlex1.Col = 1
                    KtFlex1.Row = 1
                Else
                    ' Otherwise the cursor moves down one row, but only if a row exists below it.
                    If KtFlex1.Rows > KtFlex1.Row + 1 Then KtFlex1.Row = KtFlex1.Row + 1
                End If
                If KtFlex1.Row = 0 Then KtFlex1.Row = 1

                Calc_Total()
                Exit Sub
            End If
        ElseIf e.keyCode = 114 Then
            If KtFlex1.Col = 1 Then

                ' LblError carries the value: m_srchpromas receives the cell text in it and writes
                ' the chosen product code back into it.
                LblError.Text = KtFlex1.CtlText
                m_srchpromas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                ' Enter is sent and validation runs only when a code came back, so a cancelled
                ' search leaves the row unvalidated.
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{enter}")
                    Call KtFlex1_KtValidate(Me, Nothing)
                End If

                LblError.Text = ""
            End If
        ElseIf e.keyCode = 113 Then

            ' The stored cell value is copied into the editor before edit mode starts.
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)

            sval = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True

            ' An empty cell is filled from the clipboard text with CR and LF removed, then
            ' validated as if it had been typed.
            If Trim(sval) = "" Then

                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), vbCr, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText

                Call KtFlex1_KtValidate(Me, Nothing)
            Else
                ' A non-empty cell is retyped one character at a time through SendKeys. "%" is
                ' replaced because SendKeys reads it as the Alt modifier, and any character that
                ' SendKeys rejects is typed as "-".
                sval = Replace(sval, "%", " PERCENT")

                For I = 1 To Len(sval)
                    Try
                        SendKeys.Send(Mid(sval, I, 1))
                    Catch ex As Exception
                        SendKeys.Send("-")
                    End Try
                Next
            End If

            KtFlex1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Column 1 resolves a product code, columns 5 and 6 must hold known tax codes, column 3 opens
    ''' the pack picker, and some other columns recalculate totals.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(sender As Object, e As EventArgs) Handles KtFlex1.KtValidate
        Dim AcTab As New DataTable

        If KtFlex1.Col = 1 Then
            ' Entering "." in the code column ends entry and moves focus to the Save button.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                BtnSave.Focus()
                Exit Sub
            End If

            ' The typed text becomes a product code through GetBarcode for this branch, and
            ' ProData is then loaded for that code.
            TXTPC.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), 0, Trim(txtBranch.Text), "")
            ProDataFn.GetProMas(TXTPC.Text, ProData)
            If ProData.CPM_EXIST = False Then

                ' A non-empty unknown code opens product search with the typed text and writes the
                ' chosen code back. The cell is marked invalid so the cursor stays there, and
                ' Enter is sent only when a code was chosen.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    m_srchpromas(LblError, "")

                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{enter}")
                    End If

                    LblError.Text = ""
                    KtFlex1.Valid = False
                End If

            Else
                KtFlex1.CtlText = TXTPC.Text

                KtFlex1.TextMatrix(KtFlex1.Row, 1) = TXTPC.Text
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                KtFlex1.TextMatrix(KtFlex1.Row, 22) = ProData.CPM_ID
                KtFlex1.TextMatrix(KtFlex1.Row, 24) = ProData.CPM_UN
                ' Column 17 holds the code last loaded into this row. The two tax fields and three
                ' rates in columns 5 to 9 are reloaded only when column 1 differs from it, so
                ' hand-edited rates survive revalidation. Example: a row loaded with code A has
                ' column 17 = A, so revalidating A keeps an edited column 7, while changing to B
                ' reloads columns 5 to 9.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 17))) Then

                    KtFlex1.TextMatrix(KtFlex1.Row, 5) = TransformN(rnull(ProData.Cpm_Ptax), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 7) = TransformN(rnull(ProData.CPM_PRT), 12, m_IDecpos, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 8) = TransformN(rnull(ProData.CPM_MRP), 12, m_IDecpos, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = TransformN(rnull(ProData.CPM_SRT), 12, m_IDecpos, True, "")
                End If
                KtFlex1.TextMatrix(KtFlex1.Row, 17) = Trim(RnullS(TXTPC.Text))
                KtFlex1.Refresh()
                Exit Sub
            End If


            ' Reached only when the code was not found; the grid's Tag is set to "10".
            KtFlex1.Tag = "10"
        Else
            ' Columns 5 and 6 must hold a tax code that GetPTxMas finds; otherwise the cell is
            ' cleared and marked invalid.
            If KtFlex1.Col = 5 Or KtFlex1.Col = 6 Then
                Call TxdataFn.GetPTxMas(rnull(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)), Txdata)
                If Txdata.Txexists = False Then
                    KtFlex1.Valid = False
                    KtFlex1.CtlText = ""
                    KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = ""
                End If
            End If

            ' Column 3 is taken by this first branch, so the recalculation branch runs for columns
            ' 5, 7, 13 and 14.
            If KtFlex1.Col = 3 Then
                Packdisplay()
                DgvPack.Focus()
            ElseIf KtFlex1.Col = 3 Or KtFlex1.Col = 5 Or KtFlex1.Col = 7 Or KtFlex1.Col = 13 Or KtFlex1.Col = 14 Then
                Calc_Total()
            End If
        End If


    End Sub
    Private Sub KtFlex1_KeyUpEvent(sender As Object, e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub
    ''' <summary>
    ''' On every move, column 0 is refilled with the row number. The cursor is held in column 1
    ''' while the row has no product code, so other cells stay empty until a code is entered.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(sender As Object, e As EventArgs) Handles KtFlex1.RowColChange
        KtFlex1.TextMatrix(KtFlex1.Row, 0) = KtFlex1.Row
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
    End Sub
    ''' <summary>
    ''' PnlHeader acts as a title bar. The offset between cursor and form corner is stored on press
    ''' and reapplied on each move, so the form follows the cursor until the button is released.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub
    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click

        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbRtyp.SelectedIndexChanged

    End Sub

    Private Sub DtlPanel_Paint(sender As Object, e As PaintEventArgs) Handles DtlPanel.Paint

    End Sub

    ''' <summary>
    ''' Needs a supplier code, then saves the return with SaveData and sets Editing. It loads
    ''' TPRET.rpt from the Reports folder under the startup path, fed by RptTrct for this voucher
    ''' and branch. Any exception, such as a missing report file, is shown as a message.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim rptviewer As New Rpt_Viewer
        Dim rptd As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Dt As New DataTable
        Dim BillPr As New DataTable
        Dim setch As New DataTable
        Try
            If Len(Trim(txtSupCode.Text)) = 0 Then
                MessageBox.Show("Supplier code not entered")
                txtSupCode.Focus()
                Exit Sub
            End If
            SaveData()
            Editing = True
            RctdataFn.RptTrct(Dt, Val(txtVouNo.Text), txtBranch.Text)
            rptd.Load(Application.StartupPath & "\Reports\TPRET.rpt")
            rptd.SetDataSource(Dt)
            rptd.SetParameterValue("Hdg", "Branch:" & Trim(txtBranch.Text) & " " & Trim(LblBranch.Text))

            rptd.SetParameterValue("Showcost", m_ShowCost)
            rptviewer.CrptV.ReportSource = rptd
            rptviewer.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a goods receipt by number into the grid, splitting each line's quantity into whole
    ''' packs and loose units.
    ''' </summary>
    Private Sub BtnGrn_Click(sender As Object, e As EventArgs) Handles BtnGrn.Click
        Dim Vno As String
        Dim Qty, Boxqty, Loosqty As Double
        Dim crw As Integer = 0
        Dim Row As DataRow
        Dim VPc As String
        Vno = ""
        Vno = InputBox("Enter Grn No. ")
        If Len(Trim(Vno)) <> 0 Then
            ' The grid is cleared first. Each new line is written into the last row (Rows - 1) and
            ' a fresh empty row is then added, so the grid always ends with a blank row.
            ClearFlex()
            Call RctdataFn.GetGRNForPret(Vno, Trim(txtBranch.Text), Dt)
            For Each Row In Dt.Rows
                Call ProDataFn.GetProMas(Trim(RnullS(Row("RD_PC"))), ProData)
                TXTPC.Text = Trim(RnullS(Row("RD_PC")))
                ' Lines whose product is not found in the master are skipped.
                If ProData.CPM_EXIST = True Then
                    ' Example: RD_QTY 25 with pack size CPM_UN 12 gives Boxqty = Int(25 / 12) = 2
                    ' and Loosqty = 25 - 24 = 1, producing one pack row of 2 and one loose row of
                    ' 1.
                    Boxqty = Int(rnull(Row("RD_QTY")) / ProData.CPM_UN)
                    Loosqty = rnull(Row("rd_qty")) - Boxqty * ProData.CPM_UN

                    ' The pack row stores the pack count in columns 3 and 25, the pack size in
                    ' columns 23 and 24, and the amount as rate times packs in column 16. Column
                    ' 17 records the code so later validation keeps the receipt's rates.
                    If Boxqty <> 0 Then
                        crw = crw + 1
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = crw
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = ProData.CPM_COD
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Trim(TransformN(Boxqty, 10, 0, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Trim(RnullS(ProData.CPM_UNP))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = rnull(Row("RD_PTAX"))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = rnull(Row("RD_TPSP"))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Trim(TransformN(rnull(Row("RD_PRT")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Trim(TransformN(rnull(Row("RD_MRP")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = Trim(TransformN(rnull(Row("RD_SRT")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Trim(TransformN(rnull(Row("RD_DIS")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = Trim(TransformN(rnull(Row("RD_DIS2")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = Trim(TransformN(rnull(Row("RD_PRT")) * Boxqty, 12, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = ProData.CPM_COD
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = Trim(TransformN(rnull(Row("RD_DISAMT")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = Trim(TransformN(rnull(Row("RD_TAXAMT")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(Row("RD_STID"))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = ProData.CPM_ID
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = ProData.CPM_UN
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = ProData.CPM_UN
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 25) = Boxqty
                        ' Stid keeps the RD_STID of the last line written.
                        Stid = rnull(Row("RD_STID"))
                        KtFlex1.Row = KtFlex1.Rows - 1
                        KtFlex1.Rows = KtFlex1.Rows + 1
                    End If


                    ' The loose row is labelled "Loose", has 1 unit per entry in column 23, and
                    ' prorates the amount: a rate of 120 with 1 loose unit and a pack of 12 gives
                    ' 10. Columns 14, 18 and 19 are not filled on this row.
                    If Loosqty <> 0 Then
                        crw = crw + 1
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = crw
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = ProData.CPM_COD
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Trim(TransformN(Loosqty, 10, 0, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = "Loose"
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = rnull(Row("RD_PTAX"))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = rnull(Row("RD_TPSP"))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Trim(TransformN(rnull(Row("RD_PRT")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Trim(TransformN(rnull(Row("RD_MRP")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = Trim(TransformN(rnull(Row("RD_SRT")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Trim(TransformN(rnull(Row("RD_DIS")), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = Trim(TransformN(rnull(Row("RD_PRT")) * Loosqty / ProData.CPM_UN, 12, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = ProData.CPM_COD
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(Row("RD_STID"))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = ProData.CPM_ID
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = 1
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = ProData.CPM_UN
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 25) = Loosqty

                        KtFlex1.Row = KtFlex1.Rows - 1

                        KtFlex1.Rows = KtFlex1.Rows + 1
                    End If
                End If
            Next


            ' Totals are computed once, after all rows are added.
            Calc_Total()
        End If
        ' Focus goes back to the grid even when the prompt was cancelled.
        KtFlex1.Focus()
    End Sub

    ''' <summary>
    ''' Disables the detail panel, shows PnlTrn and clears both grid views. It then fetches, from
    ''' the web service at m_URL, a stock ledger for the current row's product and branch. The dates
    ''' are the day before the account start, the account start and m_Date. The first returned table
    ''' becomes M_Dt, which GridV displays.
    ''' </summary>
    Private Sub BtnMovement_Click(sender As Object, e As EventArgs) Handles BtnMovement.Click

        DtlPanel.Enabled = False
        PnlTrn.Visible = True
        Dim dtb As New DataTable
        Dim dts As New DataSet
        With GridView1
            .Columns.Clear()
        End With
        With LedView
            .Columns.Clear()
        End With
        GridControl1.DataSource = Nothing
        Crow = 0
        M_Dt.Clear()
        M_Dt = New DataTable
        DbService1.Url = m_URL
        dts = DbService1.fvGetProdStockLEDGER(m_InvConstring, Format(DateAdd("d", -1, m_Sysc.AcStartDate), "yyyy/MM/dd"), Format(m_Sysc.AcStartDate, "yyyy/MM/dd"), Format(m_Date, "yyyy/MM/dd"), Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1)), Trim(txtBranch.Text), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        M_Dt = dts.Tables(0)
        GridV()
    End Sub

End Class
End Namespace
