' Handles keystrokes and cell validation for the item grid KtFlex1 on the QUOTE form. Function
' keys start cell editing, delete a row, open product search, show stock or list earlier customer
' rates. Validating the code column resolves the text to a product and fills that row's columns.
' Column 23 holds the product id and column 18 the last validated code, which both later steps
' read. TxtPc, LblError, ProData, Qty and Dt are form members that these methods share to pass
' values.
Namespace allaNia
Partial Public Class QUOTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key codes follow Windows virtual-key values: 113 is F2, 46 is Delete, 116 is F5, 114 is F3
    ''' and 119 is F8.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim Ro As Double
        Dim [cStr] As String
        Dim j As Integer


        ' Ro keeps the row that had focus when the key was pressed, so Delete removes that row
        ' even after Row is moved below.
        Ro = KtFlex1.Row
        If e.keyCode = 262144 AndAlso e.keyCode = 112 Then
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, Nothing)
                Exit Sub
            End If
        End If
        If e.keyCode = 113 Then
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            ' F2 copies the cell into the editor. An empty cell is filled from the clipboard and
            ' validated at once; otherwise its lowercased text is replayed as keystrokes into the
            ' open editor.
            [cStr] = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            If Trim([cStr]) = "" Then
                ' Carriage returns and line feeds are stripped so a copied line or spreadsheet
                ' cell becomes one code.
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), vbCr, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
            Else
                ' SendKeys reads % as the Alt modifier, so a literal percent sign is sent as a
                ' word instead.
                [cStr] = Replace([cStr], "%", " PERCENT")
                For j = 1 To Len([cStr])
                    Try
                        SendKeys.Send(SendKeysChar(Mid([cStr], j, 1)))
                    Catch ex As Exception
                        ' A character that fails to send is replaced by a hyphen, so the replayed
                        ' text keeps its length.
                        SendKeys.Send("-")
                    End Try
                Next
            End If
            KtFlex1.Focus()

        ElseIf e.keyCode = 46 Then
            If MsgBox("Delete Row", vbOKCancel + vbInformation + vbDefaultButton2) = vbOK Then
                ' With only the header and one data row (Rows = 2), a blank row is added first, so
                ' removing the chosen row still leaves one editable data row.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                    KtFlex1.Row = KtFlex1.Rows - 1
                End If
                KtFlex1.RemoveItem(Ro)
                If KtFlex1.Rows = 2 Then
                    ' Setting Col to 2 and then back to 1 moves the current cell after the rows
                    ' change, ending on the code cell of the first data row.
                    KtFlex1.Col = 2
                    KtFlex1.Col = 1
                    KtFlex1.Row = 1
                Else
                    If KtFlex1.Rows > KtFlex1.Row + 1 Then
                        KtFlex1.Row = KtFlex1.Row + 1
                    End If
                End If
                ' Row 0 is the header, so the cursor is kept on a data row.
                If KtFlex1.Row = 0 Then KtFlex1.Row = 1
                Calc_Total()
            End If
        ElseIf e.keyCode = 116 Then
            ' F5 works only on a row whose product has already been validated, because column 23
            ' is nonzero only after that.
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)) <> 0 Then
                Get_RateDetails()
            End If
        ElseIf e.keyCode = 114 Then
            If KtFlex1.Col = 1 Then
                ' F3 in the code column passes the current text to m_srchpromasBILL through
                ' LblError and reads the chosen code back from it. An empty result means nothing
                ' was picked, so validation is skipped.
                LblError.Text = KtFlex1.CtlText
                m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        ElseIf e.keyCode = 119 Then
            If Len(Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> 0 Then
                ' F8 first saves a quantity still being typed in column 4 into the cell, so the
                ' stock view reads the current value.
                If KtFlex1.Col = 4 Then KtFlex1.TextMatrix(KtFlex1.Row, 4) = Val(KtFlex1.CtlText)
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
                ' Showstock gets 1 for a zero or positive quantity and 0 for a negative one.
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                DgStock.Focus()
            Else

            End If
        End If
    End Sub
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim dtNew As New DataTable

        If KtFlex1.Col = 1 Then
            ' Entering "." as the code ends item entry and moves focus to the save button.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                Btnsave.Focus()
                Exit Sub
            End If

            ' The typed text is resolved to a product code through GetBarcode, and GetProMas then
            ' loads that product's details into ProData.
            TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")
            ProDataFn.GetProMas(TxtPc.Text, ProData)
            KtFlex1.CtlText = TxtPc.Text
            ' For an unknown code, the search runs on the typed text. When a code is picked, Enter
            ' is sent so validation runs again with that code. Valid = False keeps the current
            ' entry from being accepted.
            If ProData.CPM_EXIST = False Then
                LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{enter}")
                End If
                LblError.Text = ""
                KtFlex1.Valid = False
            Else
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
                KtFlex1.Refresh()
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                KtFlex1.TextMatrix(KtFlex1.Row, 23) = ProData.CPM_ID
                ' Rates and product defaults are refilled only when the code differs from the one
                ' stored in column 18. Re-validating the same code keeps any rate or quantity
                ' already edited on that row.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 18))) Then
                    ' CmbRtyp chooses the rate list. Index 0 uses CPM_SRT, 1 uses Cpm_Wrt, 2 uses
                    ' Cpm_Crt, and any other index uses CPM_NRT. Each rate is written to column 6
                    ' and also to column 21.
                    If CmbRtyp.SelectedIndex = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.CPM_SRT), 10, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.CPM_SRT), 10, Decpos, True, "")
                    ElseIf CmbRtyp.SelectedIndex = 1 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.Cpm_Wrt), 10, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.Cpm_Wrt), 10, Decpos, True, "")
                    ElseIf CmbRtyp.SelectedIndex = 2 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.Cpm_Crt), 10, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.Cpm_Crt), 10, Decpos, True, "")
                    Else
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.CPM_NRT), 10, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.CPM_NRT), 10, Decpos, True, "")
                    End If
                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull(ProData.CPM_UN)
                    KtFlex1.TextMatrix(KtFlex1.Row, 16) = rnull(ProData.CPM_NRT)
                    KtFlex1.TextMatrix(KtFlex1.Row, 7) = TransformN(rnull(ProData.CPM_MRP), 12, Decpos, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 19) = TransformN(rnull(ProData.Cess), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 20) = TransformN(rnull(ProData.Cess2), 10, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = 0
                    KtFlex1.TextMatrix(KtFlex1.Row, 24) = rnull(ProData.CPM_UN) 'only for display
                    If ChkExport.Checked = True Then
                        ' For export quotes, both rates are divided by the currency rate. For
                        ' example, a rate of 100 with TxtCurrate 4 becomes 25, shown with Decpos
                        ' decimals.
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 6)) / Val(TxtCurrate.Text), 10, Decpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = Trim(TransformN(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 21)) / Val(TxtCurrate.Text), 10, Decpos, True, ""))
                    End If
                    KtFlex1.Refresh()
                End If
                KtFlex1.TextMatrix(KtFlex1.Row, 18) = Trim(RnullS(TxtPc.Text))
                KtFlex1.TextMatrix(KtFlex1.Row, 11) = Stid  'STOCK ID
                KtFlex1.TextMatrix(KtFlex1.Row, 12) = ProData.CPm_Inv
                ' The stock check uses the sum of columns 3 and 5 as the quantity.
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) + rnull(KtFlex1.TextMatrix(KtFlex1.Row, 5))
                Showstock(IIf(Qty >= 0, 1, 0), 0)
            End If
        ElseIf KtFlex1.Col > 4 Then
            Calc_Total()
        ElseIf KtFlex1.Col = 3 Then
            TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
            Packdisplay()
        Else

        End If
    End Sub
    Private Sub Get_RateDetails()


        ' Opens a popup that lists the customer's earlier sales of the row's product, with the
        ' product name from column 2 as its caption.
        GrpCusrate.Visible = True
        Lblcusrate.Visible = True
        GrpCusrate.BringToFront()
        Lblcusrate.Text = KtFlex1.TextMatrix(KtFlex1.Row, 2)
        Dim Dr1 As DataRow
        Dim dt1 As New DataTable
        dt1 = New DataTable
        dt1.Clear()
        dt1.Columns.Add(New DataColumn("Branch", GetType(System.String)))
        dt1.Columns.Add(New DataColumn("BillNo", GetType(System.String)))
        dt1.Columns.Add(New DataColumn("Date", GetType(System.String)))
        dt1.Columns.Add(New DataColumn("Rate", GetType(System.String)))
        dt1.Columns.Add(New DataColumn("Packing", GetType(System.String)))
        dt1.Columns.Add(New DataColumn("Discount%", GetType(System.String)))
        ' GetCusrate fills the shared Dt for the product id in column 23 and the customer in
        ' Cusdata.Acid. Each of its rows becomes one display row here.
        BilldataFn.GetCusrate(Dt, rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)), Cusdata.Acid)

        For Each Dr1 In Dt.Rows
            ' Every value is stored as text. Dates use dd/MM/yyyy, rates use Decpos decimals, and
            ' packing is shown as unit followed by the bundle size in brackets.
            dt1.Rows.Add(RnullS(Dr1("SD_BRCOD")), RnullS(Dr1("SD_NO")), Format(Rnulld(Dr1("SD_DT")), "dd/MM/yyyy"), TransformN(rnull(Dr1("SD_SRT")), 12, Decpos, True, ""), RnullS(Dr1("SD_UOM")) & "(" & Trim(RnullS(Dr1("SD_BUN"))) & ")", TransformN(rnull(Dr1("SD_DISPER")), 6, 2, True, ""))
        Next
        DgvRate.DataSource = dt1
        DgvRate.EnableHeadersVisualStyles = False
        DgvRate.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRate.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvRate.Focus()

    End Sub
End Class
End Namespace
