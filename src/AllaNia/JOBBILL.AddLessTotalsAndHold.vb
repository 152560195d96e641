' Keeps a billing form's totals and side panels in step with what the user types. AddLess_Scatter
' binds a fresh add/less table to DgvAddLess, and Calc_Addlesstotal, run after each row edit, sums
' that grid into TxtAdd and rebuilds LblNet from the item total, discount and tax labels. Pressing
' Enter in ListHold reads a held bill from an XML file into the KtFlex1 item grid, then calls
' Calc_Total. The sub-product and customer-rate panels disable PanelMain while they are open, and
' their close buttons enable it again.
Imports System.ComponentModel
Imports System.Xml
Imports allaNia.Module1
Namespace allaNia
Partial Public Class JOBBILL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Totals are recomputed whenever the user leaves a row, so an edited amount shows up in TxtAdd
    ''' and LblNet at once; On Error Resume Next hides any failure.
    ''' </summary>
    Private Sub DgvAddLess_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DgvAddLess.RowValidating
        On Error Resume Next
        Calc_Addlesstotal()
    End Sub
    ''' <summary>
    ''' Relies on ac_cod and ac_amt being the first and third columns of AddLessDt, so cell indexes
    ''' 0 and 2 are the code and the amount. A row counts only when its amount is non-zero and its
    ''' code is not blank. Rows ("A1", 10), ("", 5) and ("B2", -3) give 7, because negative amounts
    ''' are allowed and act as deductions.
    ''' </summary>
    Private Sub Calc_Addlesstotal()
        On Error Resume Next
        Dim n As Integer
        Dim Ttot As Double = 0
        For n = 0 To DgvAddLess.Rows.Count - 1

            If rnull(DgvAddLess(2, n).Value) <> 0 And Len(Trim(RnullS(DgvAddLess(0, n).Value))) <> 0 Then
                Ttot = Ttot + rnull(DgvAddLess(2, n).Value)
            End If
            ' Every amount cell is rewritten in formatted form, including rows left out of the
            ' sum.
            DgvAddLess(2, n).Value = TransformN(rnull(DgvAddLess(2, n).Value), 12, m_IDecpos, True, "")

        Next
        TxtAdd.Text = TransformN(Ttot, 12, m_IDecpos, True, "")
        ' Net is add/less plus item total, minus discount, plus tax. With TxtAdd 7, Lbltot 100,
        ' lblDis 5 and LblTax 15, the net is 117.
        LblNet.Text = TransformN(Val(TxtAdd.Text) + Val(Lbltot.Text) - Val(lblDis.Text) + Val(LblTax.Text), 12, m_IDecpos, True, "")
        ' When Syrouoff is 100, the net is rounded to a whole number and Tag keeps the rounding
        ' difference. 117.40 becomes 117 and Tag becomes -0.4. Math.Round here rounds halves to
        ' even, so 116.5 becomes 116.
        If m_Sysc.Syrouoff = 100 Then
            LblNet.Tag = LblNet.Text
            LblNet.Text = TransformN(Math.Round(Val(LblNet.Text), 0), 12, m_IDecpos, True, "")
            LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
        End If
    End Sub
    ''' <summary>
    ''' Every call starts a new, empty table, so any earlier add/less lines are dropped. The grid's
    ''' columns are then generated from the table before they are styled.
    ''' </summary>
    Private Sub AddLess_Scatter()
        On Error Resume Next
        Dim retuern As New DataTable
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
            CType(DgvAddLess.Columns("ac_cod"), DataGridViewTextBoxColumn).MaxInputLength = 15
            .Item("ac_nm").Width = 300
            .Item("ac_nm").HeaderText = "Description"
            .Item("ac_nm").ReadOnly = True
            .Item("ac_nm").DisplayIndex = 1
            .Item("ac_amt").Width = 100
            .Item("ac_amt").HeaderText = "Amount"
            .Item("ac_amt").DisplayIndex = 2
            .Item("ac_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ac_amt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

            .Item("ac_rem").Width = 200
            .Item("ac_rem").HeaderText = "Remark"
            .Item("ac_rem").DisplayIndex = 3
            CType(DgvAddLess.Columns("ac_rem"), DataGridViewTextBoxColumn).MaxInputLength = 25
            ' ac_typ and ac_acid stay in the bound table for other code to read, but the user
            ' cannot see or edit them.
            .Item("ac_typ").Visible = False
            .Item("ac_acid").Visible = False
        End With
        ' Recalculating here resets TxtAdd to zero and refreshes LblNet for the empty grid.
        Calc_Addlesstotal()
    End Sub

    ''' <summary>
    ''' A row with no product code in column 1 forces the cursor back to column 1, so a code has to
    ''' be entered before the other cells.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(sender As Object, e As EventArgs) Handles KtFlex1.RowColChange

        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(CInt(KtFlex1.Row), 1)))) = 0 Then
            KtFlex1.Col = 1
        End If

        ' Column 25 holds pack text. NIL is shown in red and anything else in green.
        LblPack1.Text = Trim(RnullS(KtFlex1.TextMatrix(CInt(KtFlex1.Row), 25)))
        If Trim(LblPack1.Text) = "NIL" Then
            LblPack1.ForeColor = Color.Red
        Else
            LblPack1.ForeColor = Color.Green
        End If
    End Sub
    ''' <summary>
    ''' A blank order number skips the check. A number that is already billed only raises a warning,
    ''' because e.Cancel is never set and focus can still leave.
    ''' </summary>
    Private Sub txtorderno_Validating(sender As Object, e As CancelEventArgs) Handles txtorderno.Validating
        If Len(Trim(txtorderno.Text)) <> 0 Then
            Billdata.Orderno = Trim(txtorderno.Text)
            BilldataFn.CHECK_LPO(Billdata, txtBranch.Text)
            If Billdata.BillExists = True Then
                MsgBox("This order is billed under invoice No. " & Billdata.Billno)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the customer-rate group and hands control back to the item grid.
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
    ''' Enter loads the chosen held bill from the hold folder under the program folder into the item
    ''' grid.
    ''' </summary>
    Private Sub ListHold_KeyDown(sender As Object, e As KeyEventArgs) Handles ListHold.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim totVat As Double
            Dim totDis, totOff As Double
            Dim totNet As Double
            Dim netamt As Double
            Dim XmlDoc As New XmlDocument
            Dim List As XmlNodeList
            Dim Node As XmlNode
            ' Hfil is a field, so the chosen file name is still available after this handler ends.
            ' The list is hidden before the blank-name check, so an empty choice just closes it.
            Hfil = ListHold.Text
            ListHold.Visible = False
            Try
                If Len(Trim(Hfil)) = 0 Then Exit Sub
                ' With no resolver, the load cannot fetch external resources such as a DTD
                ' referenced by the file.
                XmlDoc.XmlResolver = Nothing
                XmlDoc.Load(Application.StartupPath & "\hold\" & Hfil)
                ' The grid is cleared only after the file has loaded. If the load fails, the Catch
                ' leaves the old rows in place.
                ClearFlex()
                ' Each Table element under the DocumentElement root becomes one item line.
                List = XmlDoc.DocumentElement.SelectNodes("/DocumentElement/Table")
                For Each Node In List
                    totNet = 0
                    totDis = 0
                    Qty = 0
                    totOff = 0
                    totVat = 0
                    netamt = 0
                    Stid = 0
                    ' If any expected child element is missing, SelectSingleNode returns Nothing
                    ' and InnerText throws. Rows already added stay, and the Catch recalculates
                    ' the totals.
                    TxtPc.Text = Trim(RnullS(Node.SelectSingleNode("TRD_PC").InnerText))
                    ProDataFn.GetProMas(TxtPc.Text, ProData)
                    ' Codes not found in the product master are skipped without notice.
                    If ProData.CPM_EXIST Then
                        ' Each item is written into the last, blank row, with its serial number in
                        ' column 0. Rows += 1 then adds a new blank row for the next item or for
                        ' typing.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Trim(RnullS(Node.SelectSingleNode("TRD_QTY").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(Node.SelectSingleNode("TRD_BUN").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(RnullS(Node.SelectSingleNode("TRD_FRQ").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(Node.SelectSingleNode("TRD_SRT").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(Node.SelectSingleNode("TRD_MRP").InnerText), 12, m_IDecpos, True, "")
                        ' The discount column uses width 6 with two decimals, while the other
                        ' money columns use m_IDecpos.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(Node.SelectSingleNode("TRD_DIS").InnerText), 6, 2, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(Node.SelectSingleNode("TRD_TAX").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(Node.SelectSingleNode("TRD_TOT").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = rnull(Node.SelectSingleNode("TRD_STID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = rnull(Node.SelectSingleNode("TRD_INV").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(rnull(Node.SelectSingleNode("TRD_DISAMT").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(rnull(Node.SelectSingleNode("TRD_TAXAMT").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = RnullS(Node.SelectSingleNode("TRD_DEPT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(Node.SelectSingleNode("TRD_NRT").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(Node.SelectSingleNode("TRD_DES").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(Node.SelectSingleNode("TRD_CESS").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(Node.SelectSingleNode("TRD_CESS2").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(Node.SelectSingleNode("TRD_ART").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(Node.SelectSingleNode("TRD_CESSAMT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(Node.SelectSingleNode("TRD_PMID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = RnullS(Node.SelectSingleNode("TRD_UOM").InnerText)
                        KtFlex1.Rows += 1
                    End If
                Next   'node
                ' Totals are worked out once after all lines are in, and then focus moves to
                ' TxtCrCode.
                Calc_Total()
                TxtCrCode.Focus()
            Catch ex As Exception
                MsgBox("Held bill could not be loaded: " & ex.Message)
                Calc_Total()
            End Try

        End If
    End Sub

    Private Sub lblOffer_GotFocus(sender As Object, e As EventArgs) Handles lblOffer.GotFocus
        ' Selecting the whole text lets a typed value replace the old offer in one go.
        lblOffer.SelectAll()
    End Sub


    Private Sub lblOffer_LostFocus(sender As Object, e As EventArgs) Handles lblOffer.LostFocus

        ' The offer only takes effect in the totals when focus leaves the box.
        Calc_Total()

    End Sub

    Private Sub lblOffer_TextChanged(sender As Object, e As EventArgs) Handles lblOffer.TextChanged

    End Sub

    Private Sub PanelAddLess_Paint(sender As Object, e As PaintEventArgs) Handles PanelAddLess.Paint

    End Sub
    Private Sub Billing_Validating(sender As Object, e As CancelEventArgs) Handles Me.Validating
        ' When the active form has any other name, validation is explicitly allowed to pass.
        If ActiveForm.Name <> "Billing" Then
            e.Cancel = False
        End If
    End Sub
    Private Sub TxtSod_TextChanged(sender As Object, e As EventArgs) Handles TxtSod.TextChanged

    End Sub

    Private Sub CmbBtyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBtyp.SelectedIndexChanged

    End Sub

    Private Sub CmbBtyp_TextChanged(sender As Object, e As EventArgs) Handles CmbBtyp.TextChanged
        ' Reloads the print-format list for the bill type and picks its first entry. If Get_Rpt
        ' leaves the list empty, setting SelectedIndex to 0 throws.
        Get_Rpt(CmbCopyFormat)
        CmbCopyFormat.SelectedIndex = 0
    End Sub
    Private Sub Btnsubexit_Click(sender As Object, e As EventArgs) Handles Btnsubexit.Click
        ' Reverses what BtnSub_Click does: PanelMain is enabled again and FraSub is hidden.
        PanelMain.Enabled = True
        FraSub.Visible = False
        TxtCrCode.Focus()
    End Sub

    ''' <summary>
    ''' Locks the main panel and opens the sub-product search with an empty box and no grid data.
    ''' </summary>
    Private Sub BtnSub_Click(sender As Object, e As EventArgs)
        PanelMain.Enabled = False
        FraSub.Visible = True
        TxtSub.Text = ""
        Dgvsub.DataSource = Nothing
        TxtSub.Focus()
    End Sub

    ''' <summary>
    ''' Queries sub-products for the trimmed text, even if it is blank, and binds the first table
    ''' returned. Renaming the headers expects PM_cod, PM_nm, brcod and PARTNO to be present,
    ''' otherwise Item returns Nothing and the styling throws.
    ''' </summary>
    Private Sub TxtSub_Validating(sender As Object, e As CancelEventArgs) Handles TxtSub.Validating
        Dim rdata As New DataTable
        Dim rdataset As DataSet
        rdataset = New DataSet
        rdata = New DataTable
        rdata.Clear()
        Dgvsub.DataSource = rdata
        rdataset = DbService1.fvGetSUBPRODUCTS(m_Constring, Trim(TxtSub.Text), "SERVICE_USER", "SERVICE_PASSWORD")
        rdata = rdataset.Tables(0)
        Dgvsub.DataSource = rdata
        Dgvsub.EnableHeadersVisualStyles = False
        Dgvsub.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgvsub.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With Dgvsub.Columns
            .Item("PM_cod").HeaderText = "Code"
            .Item("PM_nm").HeaderText = "Item"

            .Item("brcod").HeaderText = "Branch"
            .Item("PM_NM").Width = 500
            .Item("PARTNO").Width = 200
        End With
    End Sub

    Private Sub txtBranch_TextChanged(sender As Object, e As EventArgs) Handles txtBranch.TextChanged

    End Sub

    Private Sub BtnArabic_Click(sender As Object, e As EventArgs)
        ' Cancelling the input box gives an empty string, which clears column 17 for the current
        ' row. The held-bill loader fills that same column from TRD_DES.
        Dim Adscript As String = InputBox("Arabic DescriAption")
        KtFlex1.TextMatrix(CInt(KtFlex1.Row), 17) = Adscript
    End Sub

    Private Sub PnlHeader_Paint(sender As Object, e As PaintEventArgs) Handles PnlHeader.Paint

    End Sub


    Private Sub KtFlex1_KeyUpEvent(sender As Object, e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent


    End Sub

    Private Sub PanelMain_Paint(sender As Object, e As PaintEventArgs) Handles PanelMain.Paint

    End Sub

    Private Sub DgvPend_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvPend.MouseClick
        Try

            ' Any click flips the Sel tick of the current row. Errors, for example when there is
            ' no current row or the cell holds no boolean, are ignored.
            If DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Sel").Value = True Then
                DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Sel").Value = False
            Else
                DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Sel").Value = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtIdisamt_TextChanged(sender As Object, e As EventArgs) Handles TxtIdisamt.TextChanged

    End Sub

    Private Sub TxtIdisamt_Validating(sender As Object, e As CancelEventArgs) Handles TxtIdisamt.Validating
        ' Turns a discount amount into a percentage of the item total: 12 on 240 gives 5. If
        ' either value is zero nothing happens, so clearing the amount leaves the old percentage
        ' in place.
        If Val(TxtIdisamt.Text) <> 0 And Val(Lbltot.Text) <> 0 Then
            TxtDisper.Text = (Val(TxtIdisamt.Text) / Val(Lbltot.Text)) * 100
            Calc_Total()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub
    Private Sub TextBox1_Validating(sender As Object, e As CancelEventArgs) Handles TextBox1.Validating
        ' Leaving TextBox1 reruns the full total calculation.
        Calc_Total()
    End Sub


End Class
End Namespace
