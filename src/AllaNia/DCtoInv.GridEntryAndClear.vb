' Handles line-item entry in the KtFlex1 invoice grid and resets the form's grids. Key presses in
' the grid can re-edit or paste a cell, open rate details, or jump to stock. Validating a code
' cell looks the product up and fills the row's hidden and visible columns. Later steps rely on
' those columns: column 23 gates F5, column 16 is the cost floor for the rate check, and column 18
' stops repeat lookups from overwriting edited values. ClearFlex defines the 31-column layout that
' all of this indexes into. ClearPayFlex and Get_PendingdcDetail build the payment grid and the
' pending-detail grid from fresh DataTables.
Namespace allaNia
Partial Public Class DCtoInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every key press in the item grid and branches on the key: F2 edits or pastes the
    ''' current cell, F5 opens rate details, and F8 shows stock for the row.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim Cbm As String
        Dim Row As Double
        Row = KtFlex1.Row
        If e.keyCode = Keys.Alt And e.keyCode = Keys.F1 Then
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, Nothing)
                Exit Sub
            End If
        End If
        ' Key code 113 is Keys.F2. The current cell text is loaded into the editor and edit mode
        ' is switched on before one of the two branches below fills it.
        If e.keyCode = 113 Then
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            Cbm = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            ' An empty cell takes the clipboard text with CR and LF removed, is written back to
            ' the cell, and is validated at once as if it had been typed.
            If Trim(Cbm) = "" Then
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, vbCr, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
            Else
                ' A non-empty cell is re-typed one character at a time through SendKeys so editing
                ' starts from its existing content. "%" is the SendKeys Alt prefix, so it is
                ' replaced first; for example "5%" is sent as "5 PERCENT". A character that
                ' SendKeysChar or SendKeys rejects is sent as "-".
                Cbm = Replace(Cbm, "%", " PERCENT")
                For X As Integer = 1 To Len(Cbm)
                    Try
                        System.Windows.Forms.SendKeys.Send(SendKeysChar(Mid(Cbm, X, 1)))
                    Catch ex As Exception
                        System.Windows.Forms.SendKeys.Send("-")
                    End Try
                Next

            End If
            KtFlex1.Focus()
        ElseIf e.keyCode = Keys.F5 Then
            ' Column 23 holds the product id written by KtFlex1_KtValidate, so rate details open
            ' only for rows whose code has been validated.
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)) <> 0 Then
                Get_RateDetails()
                Exit Sub
            End If
        ElseIf e.keyCode = Keys.F8 Then
            If Len(Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> 0 Then
                ' While the pack column is being edited, its value is committed as a number first,
                ' so the stock view uses the new pack.
                If KtFlex1.Col = 4 Then

                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = Val(KtFlex1.CtlText)
                End If
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                ' Sets the shared Qty field from the pack column. Showstock receives 1 for zero or
                ' positive values and 0 for negative ones.
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                DgStock.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Validates the cell just left and acts by column: column 1 looks up the product and fills the
    ''' row, column 6 warns about low rates, columns after 4 recalculate totals, and column 3
    ''' refreshes the pack display.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Try
            Dim Dt As New DataTable
            If KtFlex1.Col = 1 Then
                ' Entering a single "." as the code moves focus to the save button without
                ' validating anything.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                    Btnsave.Focus()
                    Exit Sub
                End If
                ' The typed code or barcode is resolved to a product code in TxtPc. The product
                ' record, including any customer contract price, is then loaded into ProData for
                ' the customer in TxtCrCode and the date m_Date.
                TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text))
                ProDataFn.GetProMasCONPRICE(Trim(TxtCrCode.Text), TxtPc.Text, Format(m_Date, "yyyy-MM-dd"), ProData)
                KtFlex1.CtlText = TxtPc.Text
                ' When no product is found, m_srchpromasBILL runs with LblError carrying the typed
                ' text in and the chosen code out. That result replaces the cell, and Enter is
                ' queued only if something was chosen. Valid = False keeps the original entry from
                ' being accepted.
                If ProData.CPM_EXIST = False Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    m_srchpromasBILL(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        System.Windows.Forms.SendKeys.Send("{enter}")
                    End If
                    LblError.Text = ""
                    KtFlex1.Valid = False
                    Exit Sub
                End If
                ' Products whose CPm_Inv is 3 are refused as line items.
                If ProData.CPm_Inv = 3 Then
                    KtFlex1.Valid = False
                    Exit Sub
                End If
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
                KtFlex1.Refresh()
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                KtFlex1.TextMatrix(KtFlex1.Row, 23) = ProData.CPM_ID
                ' Column 18 keeps the code from the last successful validation. The rate, pack,
                ' MRP, tax and cess columns are refilled only when the code changes, so
                ' re-validating the same code keeps values the user has edited.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 18))) Then
                    ' A non-zero contract price wins. Otherwise the rate type combo chooses the
                    ' price: index 0 uses CPM_SRT, 1 uses Cpm_Wrt, 2 uses Cpm_Crt, and any other
                    ' index uses CPM_NRT. Column 21 keeps a copy of the rate placed in column 6.
                    If ProData.Conprice <> 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(ProData.Conprice, 10, Decpos, True))
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(ProData.Conprice, 10, Decpos, True)
                    Else
                        If CmbRtyp.SelectedIndex = 0 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(rnull(ProData.CPM_SRT), 10, Decpos, True))
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.CPM_SRT), 10, Decpos, True)
                        ElseIf CmbRtyp.SelectedIndex = 1 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.Cpm_Wrt), 10, Decpos, True)
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.Cpm_Wrt), 10, Decpos, True)
                        ElseIf CmbRtyp.SelectedIndex = 2 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.Cpm_Crt), 10, Decpos, True)
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.Cpm_Crt), 10, Decpos, True)
                        Else
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.CPM_NRT), 10, Decpos, True)
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.CPM_NRT), 10, Decpos, True)
                        End If
                        ' Billing type index 1 overrides the rate-type choice with CPM_NRT.
                        ' ClearFlex also makes the rate column skipped for this billing type.
                        If CmbBtyp.SelectedIndex = 1 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.CPM_NRT), 10, Decpos, True)
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.CPM_NRT), 10, Decpos, True)
                        End If
                    End If
                    ' Column 4 (pack) and column 24 both start from CPM_UN. Column 24 stays as the
                    ' product's base unit for the cost check on column 6. Column 16 stores CPM_NRT
                    ' as that cost.
                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull(ProData.CPM_UN)
                    KtFlex1.TextMatrix(KtFlex1.Row, 16) = rnull(ProData.CPM_NRT)
                    KtFlex1.TextMatrix(KtFlex1.Row, 7) = TransformN(rnull(ProData.CPM_MRP), 12, Decpos, True)
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = TransformN(rnull(ProData.Cpm_Tps), 6, 2, True)
                    KtFlex1.TextMatrix(KtFlex1.Row, 19) = TransformN(rnull(ProData.Cess), 6, 2, True)
                    KtFlex1.TextMatrix(KtFlex1.Row, 20) = TransformN(rnull(ProData.Cess2), 10, 2, True)

                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = 0
                    KtFlex1.TextMatrix(KtFlex1.Row, 24) = (rnull(ProData.CPM_UN))
                    KtFlex1.TextMatrix(KtFlex1.Row, 26) = RnullS(ProData.CPM_UNP)
                    KtFlex1.Refresh()
                End If
                KtFlex1.TextMatrix(KtFlex1.Row, 18) = Trim(RnullS(TxtPc.Text))
                KtFlex1.TextMatrix(KtFlex1.Row, 11) = Stid
                KtFlex1.TextMatrix(KtFlex1.Row, 12) = ProData.CPm_Inv
                ' Stock is shown for quantity plus free quantity, with the same sign rule as F8.
                Qty = rnull((KtFlex1.TextMatrix(KtFlex1.Row, 3))) + rnull((KtFlex1.TextMatrix(KtFlex1.Row, 5)))
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                Exit Sub
            ElseIf KtFlex1.Col = 6 Then
                ' The rate is scaled from the current pack to the product's base unit before it is
                ' compared with the stored cost. For example, rate 120 with pack 6 and base unit
                ' 12 gives 240. Falling below the cost only shows a warning; the value is not
                ' rejected.
                If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 6)) / rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4)) * rnull(KtFlex1.TextMatrix(KtFlex1.Row, 24)) < rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)) Then
                    MsgBox("Selling Rate less than Cost")
                    KtFlex1.Focus()
                End If
            End If
            If KtFlex1.Col > 4 Then
                Calc_Total()
            End If
            If KtFlex1.Col = 3 Then
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Packdisplay()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the item grid as one header row and one empty row with 31 columns. Zero-width
    ''' columns keep per-row data such as the product id, stock id, cost and previous code that
    ''' validation and totals read back. Rows is set to 0 before Clear so no old rows survive.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 9
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = RGB(0, 128, 0)
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1

        KtFlex1.Cols = 31
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 6000
        KtFlex1.ColWidth(3) = 1200
        KtFlex1.ColWidth(4) = 1200
        KtFlex1.ColWidth(5) = 1200
        ' Free quantity, discount and remark columns appear only when the matching Sysc setting
        ' enables them. Billing type index 1 also hides discount and tax.
        If Sysc.FreeinBilling = False Then
            KtFlex1.ColWidth(5) = 0
        End If
        KtFlex1.ColWidth(6) = 1200
        KtFlex1.ColWidth(7) = 1200
        KtFlex1.ColWidth(8) = 800
        If Sysc.Discountinbilling = False Then
            KtFlex1.ColWidth(8) = 0
        End If

        KtFlex1.ColWidth(9) = 1200
        If CmbBtyp.SelectedIndex = 1 Then
            KtFlex1.ColWidth(8) = 0
            KtFlex1.ColWidth(9) = 0
        End If
        KtFlex1.ColWidth(10) = 1200
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 1200
        If Sysc.Discountinbilling = False Then
            KtFlex1.ColWidth(13) = 0
        End If
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0
        If Sysc.RemarkinBilling = True Then
            KtFlex1.ColWidth(17) = 2500
            KtFlex1.ColWidth(29) = 2500
            KtFlex1.ColWidth(30) = 2500
        End If
        KtFlex1.ColWidth(18) = 0
        KtFlex1.ColWidth(19) = 0
        KtFlex1.ColWidth(20) = 0
        KtFlex1.ColWidth(21) = 0
        KtFlex1.ColWidth(22) = 0
        KtFlex1.ColWidth(23) = 0
        KtFlex1.ColWidth(24) = 0
        KtFlex1.ColWidth(25) = 0
        KtFlex1.ColWidth(26) = 0
        KtFlex1.ColWidth(27) = 0
        KtFlex1.ColWidth(28) = 0
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "Code"
        KtFlex1.TextMatrix(0, 2) = "Product                 "
        KtFlex1.TextMatrix(0, 3) = "Qty"
        KtFlex1.TextMatrix(0, 4) = "PACK"
        KtFlex1.TextMatrix(0, 5) = "Free"
        KtFlex1.TextMatrix(0, 6) = "Rate"
        KtFlex1.TextMatrix(0, 7) = "M.R.P"
        KtFlex1.TextMatrix(0, 8) = "Disc%"
        KtFlex1.TextMatrix(0, 9) = "Tax%"
        KtFlex1.TextMatrix(0, 10) = "Amount"
        KtFlex1.TextMatrix(0, 11) = "STID"
        KtFlex1.TextMatrix(0, 12) = "INV"
        KtFlex1.TextMatrix(0, 13) = "Dis.Amount"
        KtFlex1.TextMatrix(0, 14) = "Tax Amount"
        KtFlex1.TextMatrix(0, 15) = "Dept"
        KtFlex1.TextMatrix(0, 16) = "NRT"
        KtFlex1.TextMatrix(0, 17) = "Remark"
        KtFlex1.TextMatrix(0, 18) = "Ocod"
        KtFlex1.TextMatrix(0, 19) = "Cess"
        KtFlex1.TextMatrix(0, 20) = "Cess2"
        KtFlex1.TextMatrix(0, 21) = "Art"
        KtFlex1.TextMatrix(0, 22) = "Cessamt"
        KtFlex1.TextMatrix(0, 23) = "PMID"
        KtFlex1.TextMatrix(0, 24) = "PMUN"
        KtFlex1.TextMatrix(0, 25) = "STOCK"
        KtFlex1.TextMatrix(0, 26) = "SPACK"
        KtFlex1.TextMatrix(0, 27) = "SDSHID"
        KtFlex1.TextMatrix(0, 28) = "SDID"
        KtFlex1.TextMatrix(0, 29) = "Remark-2"
        KtFlex1.TextMatrix(0, 30) = "Remark-3"
        ' With Sysc.Tax equal to 0, the MRP, tax % and tax amount columns are hidden.
        If Sysc.Tax = 0 Then
            KtFlex1.ColWidth(7) = 0
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(14) = 0
        End If
        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ValidChar = Valid_string
        ' SkipCol lists the columns the cursor passes over, so entry stops only at the columns
        ' that are still editable.
        KtFlex1.SkipCol = "00,01,02,03,04,05,07,09,10"
        If CmbBtyp.SelectedIndex = 1 Then
            KtFlex1.SkipCol = KtFlex1.SkipCol & ",06"
        End If
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, Decpos)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 6, 2)
        KtFlex1.ColFormat(17, Flexsg.sgFormat.General, 100, 0)
        ' Totals are recalculated against the emptied grid. Tag is cleared here, while SaveData
        ' sets it to "Y" before its own Calc_Total call.
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""

    End Sub
    ''' <summary>
    ''' Binds DgvPay to a new, empty payment table. All six columns are strings, and only rate and
    ''' quantity are left editable.
    ''' </summary>
    Private Sub ClearPayFlex()
        Paydt = New DataTable
        Paydt.Clear()
        Paydt.Columns.Add(New DataColumn("PAY_COD", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_NM", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_RATE", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_QTY", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_AMT", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_CARDNO", GetType(String)))
        DgvPay.DataSource = Paydt
        With DgvPay
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Drawing.Color.SteelBlue
            .ColumnHeadersDefaultCellStyle.ForeColor = Drawing.Color.White
            With .Columns
                .Item("PAY_COD").Width = 70
                .Item("PAY_COD").HeaderText = "Code"
                .Item("PAY_COD").DisplayIndex = 0
                .Item("PAY_COD").ReadOnly = True
                .Item("PAY_NM").Width = 150
                .Item("PAY_NM").HeaderText = "Description"
                .Item("PAY_NM").DisplayIndex = 1
                .Item("PAY_NM").ReadOnly = True
                .Item("PAY_RATE").Width = 75
                .Item("PAY_RATE").HeaderText = "Rate"
                .Item("PAY_RATE").DisplayIndex = 2
                .Item("PAY_RATE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("PAY_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Str puts a leading space before positive numbers, so LTrim is needed: with
                ' Decpos 2 the format becomes "N2", not "N 2".
                .Item("PAY_RATE").DefaultCellStyle.Format = "N" & LTrim(Str(Decpos))

                .Item("PAY_QTY").Width = 45
                .Item("PAY_QTY").HeaderText = "Nos"
                .Item("PAY_QTY").DisplayIndex = 3
                .Item("PAY_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("PAY_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("PAY_QTY").DefaultCellStyle.Format = "N0"

                .Item("PAY_AMT").Width = 90
                .Item("PAY_AMT").HeaderText = "Amount"
                .Item("PAY_AMT").DisplayIndex = 4
                .Item("PAY_AMT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("PAY_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("PAY_AMT").DefaultCellStyle.Format = "N" & LTrim(Str(Decpos))
                .Item("PAY_AMT").ReadOnly = True
                .Item("PAY_CARDNO").Visible = False
            End With
        End With
    End Sub
    Private Sub ClearItems()
        TxtPc.Text = ""
        LblStock.Text = ""
    End Sub
    ''' <summary>
    ''' Marks the grid with Tag "Y" and recalculates totals before Setdata runs.
    ''' </summary>
    Private Sub SaveData()
        KtFlex1.Tag = "Y"
        Calc_Total()


        If Setdata() = False Then
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Fills DgvDcDet with the pending detail lines for Id. RctDataFn fills the form-level Dt, and
    ''' each row is copied into a new display table.
    ''' </summary>
    Private Sub Get_PendingdcDetail(ByVal Id As Double)
        Dim pdt As New DataTable
        Dim Nr As DataRow
        pdt = New DataTable
        pdt.Clear()
        pdt.Columns.Add(New DataColumn("Code", GetType(String)))
        pdt.Columns.Add(New DataColumn("BarCode", GetType(String)))
        pdt.Columns.Add(New DataColumn("Product", GetType(String)))
        pdt.Columns.Add(New DataColumn("Qty", GetType(String)))
        pdt.Columns.Add(New DataColumn("Pack", GetType(String)))
        RctDataFn.GetDcPendingDetailforbilling(Dt, Id)
        For Each Nr In Dt.Rows
            ' The quantity is shown in packs: SD_QTY divided by SD_BUN, so 24 units with a bundle
            ' of 12 shows as 2. The Pack column shows SD_BUN itself.
            pdt.Rows.Add(RnullS(Nr("SD_PC")), RnullS(Nr("PM_BARCODE")), RnullS(Nr("PM_NM")), TransformN(rnull(Nr("SD_QTY")) / rnull(Nr("SD_BUN")), 12, m_Iqtypos), rnull(Nr("SD_BUN")))
        Next

        DgvDcDet.DataSource = pdt
        With DgvDcDet
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Drawing.Color.DarkSeaGreen
            .ColumnHeadersDefaultCellStyle.ForeColor = Drawing.Color.White
            With .Columns
                .Item("Product").Width = 300
            End With
        End With
    End Sub

End Class
End Namespace
