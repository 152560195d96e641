' Loads bill lines into the KtFlex1 item grid from two sources and keeps the bill totals current.
' One source is a held-bill XML file picked in ListHold; the other is a saved bill that DbService1
' returns when TxtBillno is validated. Both paths call ClearFlex first. Each line is written into
' the grid's last row and then one more row is added, and Calc_Total runs at the end. A separate
' add/less grid, DgvAddLess, is bound to a fresh string table, and its amounts are summed into
' TxtAdd and folded into the net in LblNet. The sub-product search panel FraSub and the
' customer-rate group each disable or re-enable PanelMain around their use.
Imports System.Xml
Imports System.ComponentModel

Namespace allaNia
Partial Public Class BillEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the add/less total and the net amount from the labels Calc_Total fills. With On Error
    ''' Resume Next, any statement that fails is skipped and the rest still run.
    ''' </summary>
    Private Sub Calc_Addlesstotal()
        On Error Resume Next
        Dim i As Integer
        Dim lastot As Double = 0
        For i = 0 To DgvAddLess.Rows.Count - 1
            ' A row counts only if it has a non-blank code and a non-zero amount. For example,
            ' rows (code "A", 10) and (blank code, 5) give a total of 10.
            If rnull(DgvAddLess.Item(2, i).Value) <> 0 And Len(Trim(RnullS(DgvAddLess.Item(0, i).Value))) <> 0 Then
                lastot = lastot + rnull(DgvAddLess.Item(2, i).Value)
            End If
            ' Every amount cell is rewritten through TransformN, including rows that were not
            ' counted.
            DgvAddLess.Item(2, i).Value = TransformN(rnull(DgvAddLess.Item(2, i).Value), 12, m_IDecpos, True)
        Next
        TxtAdd.Text = TransformN(lastot, 12, m_IDecpos, True)
        ' Net is add + total - discount + tax. For example, TxtAdd 10, Lbltot 100, lblDis 5 and
        ' LblTax 15 give 120.
        LblNet.Text = TransformN(Val(TxtAdd.Text) + Val(Lbltot.Text) - Val(lblDis.Text) + Val(LblTax.Text), 12, m_IDecpos, True)
        ' When Syrouoff is 100, the net is rounded to a whole number. Tag ends up holding the
        ' rounding difference, so 120.40 shows 120 with Tag -0.4. Math.Round rounds midpoints to
        ' even, so 120.5 becomes 120.
        If m_Sysc.Syrouoff = 100 Then
            ' Tag keeps the unrounded text so the difference can still be computed after Text is
            ' overwritten.
            LblNet.Tag = LblNet.Text
            LblNet.Text = TransformN(Math.Round(Val(LblNet.Text), 0), 12, m_IDecpos, True)
            LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
        End If
    End Sub
    ''' <summary>
    ''' Creates a new, empty add/less table on each call, so earlier rows are dropped. It then sets
    ''' up the grid columns and recomputes the totals, which gives a zero add amount.
    ''' </summary>
    Private Sub AddLess_Scatter()
        ' On Error Resume Next
        Dim Dt As New DataTable
        AddLessDt = New DataTable

        AddLessDt.Clear()
        AddLessDt.Columns.Add(New DataColumn("ac_cod", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_amt", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_rem", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_typ", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_acid", GetType(String)))
        DgvAddLess.DataSource = AddLessDt
        DgvAddLess.EnableHeadersVisualStyles = False
        DgvAddLess.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvAddLess.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvAddLess.Columns
            .Item("ac_cod").Width = 120
            .Item("ac_cod").HeaderText = "A/c Code"
            .Item("ac_cod").DisplayIndex = 0
            ' DirectCast needs the generated column to be a text-box column. The code is limited
            ' to 15 characters.
            DirectCast(DgvAddLess.Columns.Item("ac_cod"), DataGridViewTextBoxColumn).MaxInputLength = 15
            .Item("ac_nm").Width = 300
            .Item("ac_nm").HeaderText = "Description"
            .Item("ac_nm").ReadOnly = True
            .Item("ac_nm").DisplayIndex = 1
            .Item("ac_amt").Width = 100
            .Item("ac_amt").HeaderText = "Amount"
            .Item("ac_amt").DisplayIndex = 2
            .Item("ac_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Builds the format from the decimal places: Str(2) returns " 2", LTrim strips the
            ' space, and the result is "N2".
            .Item("ac_amt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
            .Item("ac_rem").Width = 200
            .Item("ac_rem").HeaderText = "Remark"
            .Item("ac_rem").DisplayIndex = 3
            DirectCast(DgvAddLess.Columns.Item("ac_rem"), DataGridViewTextBoxColumn).MaxInputLength = 25
            ' The type and account id travel with each row but are not shown.
            .Item("ac_typ").Visible = False
            .Item("ac_acid").Visible = False
        End With
        Call Calc_Addlesstotal()
    End Sub
    ''' <summary>
    ''' Until column 1 of the current row holds a product code, the cursor is forced back to column
    ''' 1. Column 25 feeds the pack label, which shows red for "NIL" and green otherwise.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(sender As Object, e As EventArgs) Handles KtFlex1.RowColChange
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
        LblPack1.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 25)))
        If Trim(LblPack1.Text) = "NIL" Then
            LblPack1.ForeColor = Color.Red
        Else
            LblPack1.ForeColor = Color.Green
        End If
    End Sub
    ''' <summary>
    ''' A non-blank order number is checked with CHECK_LPO against the branch. If it is already
    ''' billed, only a message naming the invoice is shown; e.Cancel is not set, so focus can still
    ''' leave the box.
    ''' </summary>
    Private Sub txtorderno_Validating(sender As Object, e As CancelEventArgs) Handles txtorderno.Validating
        If Not Len(Trim(txtorderno.Text)) = 0 Then
            Billdata.Orderno = Trim(txtorderno.Text)
            BilldataFn.CHECK_LPO(Billdata, txtBranch.Text)
            If Billdata.BillExists Then
                MsgBox("This order is billed under invoice No. " & Billdata.Billno)
                Exit Sub
            Else
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' Hides the customer-rate group and hands control back to the main panel and grid.
    ''' </summary>
    Private Sub BtnRate_Click(sender As Object, e As EventArgs) Handles BtnRate.Click
        GrpCusrate.Visible = False
        PanelMain.Enabled = True
        KtFlex1.Focus()
    End Sub


    Private Sub DgvAddLess_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvAddLess.CellContentClick

    End Sub


    Private Sub TxtCrCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCrCode.TextChanged
    End Sub

    ''' <summary>
    ''' Acts only on Enter. The selected list text is taken as a held-bill file name, and the list
    ''' is hidden even when that text is blank.
    ''' </summary>
    Private Sub ListHold_KeyDown(sender As Object, e As KeyEventArgs) Handles ListHold.KeyDown
        Dim Vatamt, Addtax, Disp, Stp, STamt As Double
        If e.KeyCode = Keys.Enter Then
            ' Hfil is a class-level field, so the chosen name stays available after this handler
            ' returns.
            Hfil = ListHold.Text
            ListHold.Visible = False
            Try
                If Len(Trim(Hfil)) = 0 Then
                    Exit Sub
                End If

                Dim doc As New XmlDocument()
                ' With no resolver set, external entities and DTD references in the file are not
                ' fetched.
                doc.XmlResolver = Nothing
                ' The file name is the selected list text, relative to the hold folder under the
                ' startup path.
                doc.Load(Application.StartupPath + "\hold\" & Hfil)

                ' The held lines replace whatever is in the grid, rather than being added to it.
                ClearFlex()

                Dim Xmlnode1 As XmlNodeList
                Dim node1 As XmlNode

                ' Each Table element under the DocumentElement root is one held line.
                Xmlnode1 = doc.DocumentElement.SelectNodes("/DocumentElement/Table")

                For Each node1 In Xmlnode1
                    Vatamt = 0
                    Addtax = 0
                    ' Qty and Stid are class-level fields. They are reset for each line along with
                    ' the local amounts.
                    Qty = 0
                    Disp = 0
                    Stp = 0
                    STamt = 0
                    Stid = 0
                    TxtPc.Text = Trim(RnullS(node1.SelectSingleNode("TRD_PC").InnerText))
                    ' Looks up the product code into ProData. Lines whose code is not found get no
                    ' grid row and no message.
                    ProDataFn.GetProMas(TxtPc.Text, ProData)
                    If ProData.CPM_EXIST Then
                        ' Writes into the last row, which is always the empty one. Column 0 gets
                        ' the row number.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Trim(RnullS(node1.SelectSingleNode("TRD_QTY").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(node1.SelectSingleNode("TRD_BUN").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(RnullS(node1.SelectSingleNode("TRD_FRQ").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(node1.SelectSingleNode("TRD_SRT").InnerText), 12, m_IDecpos, True)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(node1.SelectSingleNode("TRD_MRP").InnerText), 12, m_IDecpos, True)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(node1.SelectSingleNode("TRD_DIS").InnerText), 6, 2, True)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(node1.SelectSingleNode("TRD_TAX").InnerText), 12, m_IDecpos, True)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(node1.SelectSingleNode("TRD_TOT").InnerText), 12, m_IDecpos, True)
                        ' A line missing any of these elements makes InnerText throw. The Catch
                        ' then ends the restore, keeping the lines already added, recalculating
                        ' the totals and showing a message.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = rnull(node1.SelectSingleNode("TRD_STID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = rnull(node1.SelectSingleNode("TRD_INV").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(rnull(node1.SelectSingleNode("TRD_DISAMT").InnerText), 12, m_IDecpos, True)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(rnull(node1.SelectSingleNode("TRD_TAXAMT").InnerText), 12, m_IDecpos, True)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = RnullS(node1.SelectSingleNode("TRD_DEPT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(node1.SelectSingleNode("TRD_NRT").InnerText), 12, m_IDecpos, True)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(node1.SelectSingleNode("TRD_DES").InnerText)
                        ' Column 18 repeats the product code from column 1, as the saved-bill load
                        ' also does.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(node1.SelectSingleNode("TRD_CESS").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(node1.SelectSingleNode("TRD_CESS2").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(node1.SelectSingleNode("TRD_ART").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(node1.SelectSingleNode("TRD_CESSAMT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(node1.SelectSingleNode("TRD_PMID").InnerText)
                        ' Columns 24, 25, 27 and 28 are not filled from the held file.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = RnullS(node1.SelectSingleNode("TRD_UOM").InnerText)


                        ' Adding a row after each line leaves one empty row at the end, ready for
                        ' the next line or for typing.
                        KtFlex1.Rows = KtFlex1.Rows + 1
                    End If
                Next
                ' Recomputes the totals for the restored lines and moves on to the customer code.
                Call Calc_Total()
                TxtCrCode.Focus()
            Catch ex As Exception
                Call Calc_Total()
                MsgBox("The held bill could not be fully restored: " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets typing replace the offer value; losing focus recomputes the
    ''' totals.
    ''' </summary>
    Private Sub lblOffer_GotFocus(sender As Object, e As EventArgs) Handles lblOffer.GotFocus
        lblOffer.SelectAll()
    End Sub

    Private Sub lblOffer_LostFocus(sender As Object, e As EventArgs) Handles lblOffer.LostFocus
        Call Calc_Total()
    End Sub

    Private Sub lblOffer_TextChanged(sender As Object, e As EventArgs) Handles lblOffer.TextChanged

    End Sub

    Private Sub PanelAddLess_Paint(sender As Object, e As PaintEventArgs) Handles PanelAddLess.Paint

    End Sub

    ''' <summary>
    ''' Has no Handles clause. When the active form is not named "Billing", it clears Cancel.
    ''' </summary>
    Private Sub Billing_Validating(sender As Object, e As CancelEventArgs)
        If Not Form.ActiveForm.Name = "Billing" Then
            e.Cancel = False
        End If

    End Sub

    Private Sub TxtSod_TextChanged(sender As Object, e As EventArgs) Handles TxtSod.TextChanged

    End Sub

    Private Sub CmbBtyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBtyp.SelectedIndexChanged

    End Sub

    Private Sub CmbBtyp_TextChanged(sender As Object, e As EventArgs) Handles CmbBtyp.TextChanged
        ' Reloads the copy-format list for the new bill type and selects its first entry.
        Call Get_Rpt(CmbCopyFormat)
        CmbCopyFormat.SelectedIndex = 0
    End Sub

    Private Sub Btnsubexit_Click(sender As Object, e As EventArgs) Handles Btnsubexit.Click
        ' Closes the sub-product panel and returns to the customer code.
        PanelMain.Enabled = True

        FraSub.Visible = False
        TxtCrCode.Focus()

    End Sub

    Private Sub BtnSub_Click(sender As Object, e As EventArgs) Handles BtnSub.Click
        ' Disables the main panel so only FraSub can be used until Btnsubexit closes it. It also
        ' clears the search text and the results grid.
        PanelMain.Enabled = False

        FraSub.Visible = True
        TxtSub.Text = ""
        Dgvsub.DataSource = Nothing
        TxtSub.Focus()


    End Sub

    Private Sub TxtSub_Validating(sender As Object, e As CancelEventArgs) Handles TxtSub.Validating
        Dim Dt11 As New DataTable
        Dim Ds120 As New DataSet
        Dt11 = New DataTable
        Dt11.Clear()
        ' Binding an empty table first clears the old results before the service call.
        Dgvsub.DataSource = Dt11
        ' Fetches sub-products for the trimmed search text and shows the first returned table.
        Ds120 = DbService1.fvGetSUBPRODUCTS(m_Constring, Trim(TxtSub.Text), "SERVICE_USER", "SERVICE_PASSWORD")
        Dt11 = Ds120.Tables(0)
        Dgvsub.DataSource = Dt11
        Dgvsub.EnableHeadersVisualStyles = False
        Dgvsub.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgvsub.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With Dgvsub.Columns
            ' The returned table must contain these column names, or Item throws.
            .Item("PM_cod").HeaderText = "Code"
            .Item("PM_nm").HeaderText = "Item"
            .Item("brcod").HeaderText = "Branch"
            .Item("PM_NM").Width = 500
            .Item("PARTNO").Width = 200
        End With
    End Sub

    Private Sub txtBranch_TextChanged(sender As Object, e As EventArgs) Handles txtBranch.TextChanged

    End Sub

    Private Sub BtnArabic_Click(sender As Object, e As EventArgs) Handles BtnArabic.Click

        Dim fa As String

        ' InputBox returns an empty string on Cancel, so cancelling clears column 17 of the
        ' current row. The held-bill load fills that same column from TRD_DES.
        fa = InputBox("Arabic DescriAption", "")
        KtFlex1.TextMatrix(KtFlex1.Row, 17) = fa

    End Sub

    Private Sub PnlHeader_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub KtFlex1_KeyUpEvent(sender As Object, e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub

    Private Sub PanelMain_Paint(sender As Object, e As PaintEventArgs) Handles PanelMain.Paint

    End Sub

    Private Sub DgvPend_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvPend.MouseClick
        Try

            ' Any click flips the Sel tick box of the current row. Exceptions, such as when there
            ' is no current row, are caught and ignored.
            If DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Sel").Value = True Then
                DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Sel").Value = False

            Else
                DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Sel").Value = True

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtBillno_TextChanged(sender As Object, e As EventArgs) Handles TxtBillno.TextChanged

    End Sub

    Private Sub TxtBillno_Validating(sender As Object, e As CancelEventArgs) Handles TxtBillno.Validating
        Dim Ds89 As New DataSet
        Dim Dt89 As New DataTable
        Dim dttran As New DataTable
        Dim Dr89 As DataRow
        Dim I As Integer = 0
        ' Points the service at m_URL before the call, so the lookup goes to the configured
        ' address.
        DbService1.Url = m_URL
        Ds89 = DbService1.fvGetFORBILLEDIT(m_Constring, txtBranch.Text, Trim(TxtBillno.Text))
        ' If there is no header row, Cancel keeps focus in the bill number box. Table 0 is the
        ' bill header and table 1 holds its lines.
        If Ds89.Tables(0).Rows.Count <= 0 Then
            e.Cancel = True
        Else
            Dt89 = Ds89.Tables(0)
            dttran = Ds89.Tables(1)
            TxtCrCode.Text = Trim(RnullS(Ds89.Tables(0).Rows.Item(0).Item("sh_cucod")))
            txtorderno.Text = Trim(RnullS(Ds89.Tables(0).Rows.Item(0).Item("sh_ordno")))
            DtpOrdt.Text = Rnulld(Ds89.Tables(0).Rows.Item(0).Item("sh_orddt"))
            TxtDisper.Text = rnull(Ds89.Tables(0).Rows.Item(0).Item("sh_disper"))
            TxtRc.Text = RnullS(Ds89.Tables(0).Rows.Item(0).Item("sh_rc"))
            Billdata.BillDate = Rnulld(Ds89.Tables(0).Rows.Item(0).Item("sh_dt"))
            TxtMob.Text = Trim(RnullS(Ds89.Tables(0).Rows.Item(0).Item("sh_MOBILE")))
            TxtRemark.Text = Trim(RnullS(Ds89.Tables(0).Rows.Item(0).Item("sh_REM")))
            Billdata.Salid = rnull(Ds89.Tables(0).Rows.Item(0).Item("sh_ID"))
            lblOffer.Text = rnull(Ds89.Tables(0).Rows.Item(0).Item("sh_offerdis"))
            ' Runs the customer and Rc validation handlers directly, passing Nothing as their
            ' event args, so the fields that depend on those codes are refreshed.
            TxtCrCode_Validating(Me, Nothing)
            TxtRc_Validating(Me, Nothing)
            ' The saved lines replace the grid contents and are appended row by row, as in the
            ' held-bill restore.
            ClearFlex()
            For Each Dr89 In dttran.Rows
                I = I + 1
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(Dr89.Item("SD_PC"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(Dr89.Item("PM_NM"))
                ' The stored quantity is shown per bundle: SD_QTY 24 with SD_BUN 12 gives 2. The
                ' same value is also kept in column 27.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(Dr89.Item("SD_QTY")) / rnull(Dr89.Item("SD_BUN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(Dr89.Item("SD_BUN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = rnull(Dr89.Item("SD_FRQ")) / rnull(Dr89.Item("SD_BUN"))
                ' The rate is scaled from units to bundles: SD_SRT 60, SD_UN 12 and SD_BUN 6 give
                ' 30. The raw SD_SRT goes to column 21 and SD_UN to column 24.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN((rnull(Dr89.Item("SD_SRT")) / rnull(Dr89.Item("SD_UN")) * rnull(Dr89.Item("SD_BUN"))), 12, m_IDecpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(Dr89.Item("SD_MRP")), 12, m_IDecpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(Dr89.Item("SD_DISPER")), 6, 2, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(Dr89.Item("SD_STPER")), 12, m_IDecpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(Dr89.Item("SD_AMT")), 12, m_IDecpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = rnull(Dr89.Item("SD_STID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = rnull(Dr89.Item("PM_INV"))
                ' The discount, tax and cess amounts in columns 13, 14 and 22 start at zero here
                ' instead of being read from the bill.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(0, 12, m_IDecpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(0, 12, m_IDecpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = ""
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(Dr89.Item("SD_LCOST")), 12, m_IDecpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = ""
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = RnullS(Dr89.Item("SD_PC"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(Dr89.Item("PM_CESS"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(Dr89.Item("PM_CESS2"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(Dr89.Item("SD_SRT"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = 0
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(Dr89.Item("SD_PMID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = rnull(Dr89.Item("SD_UN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = RnullS(Dr89.Item("SD_UOM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = rnull(Dr89.Item("SD_QTY")) / rnull(Dr89.Item("SD_BUN"))
                ' Column 28 holds SD_ID, which the held-bill restore does not set.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = rnull(Dr89.Item("SD_ID"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            ' Recomputes the totals once all saved lines are in the grid.
            Calc_Total()

        End If
    End Sub

    Private Sub TxtMob_TextChanged(sender As Object, e As EventArgs) Handles TxtMob.TextChanged

    End Sub

    Private Sub Label33_Click(sender As Object, e As EventArgs) Handles Label33.Click

    End Sub

    Private Sub TxtDisper_Validating(sender As Object, e As CancelEventArgs) Handles TxtDisper.Validating
        ' Any change to the discount percentage recomputes the bill.
        Call Calc_Total()
    End Sub

    Private Sub TxtIdisamt_Validating(sender As Object, e As CancelEventArgs) Handles TxtIdisamt.Validating
        ' Turns a discount amount into a percentage of the total: 25 on 500 gives 5. This is
        ' skipped when either value is zero, so nothing is divided by zero.
        If Not Val(TxtIdisamt.Text) = 0 And Not Val(Lbltot.Text) = 0 Then
            TxtDisper.Text = Val(TxtIdisamt.Text) / Val(Lbltot.Text) * 100
            Call Calc_Total()
        End If
    End Sub

End Class
End Namespace
