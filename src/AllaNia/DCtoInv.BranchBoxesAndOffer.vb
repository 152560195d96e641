' Handles three branch-code boxes and the offer grid of the form. The boxes are the main branch,
' the delivery challan cancel and the copy challan boxes. In each box, F3 opens m_SrchBranch.
' Validating looks the code up with BRdataFn.GetBrmas into the shared BRdata and cancels the focus
' change when the code is blank or unknown. All three validators fill the same BRdata, so it holds
' whichever branch was validated last. CheckOffer refreshes grid rates and discounts, then
' converts each OfferDt2 row into a display row of OfferDt3 by offer type and binds OfferDt3 to
' DgvOffer.
Namespace allaNia
Partial Public Class DCtoInv
    Inherits System.Windows.Forms.Form

    Private Sub txtBranch_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback

    End Sub

    ' Branch
    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' Only the main branch box is emptied before the search; the cancel and copy boxes
                ' keep their text when F3 opens the search.
                txtBranch.Text = ""
                m_SrchBranch(txtBranch, "")
            End If
        Catch
        End Try
    End Sub
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try
            ' A blank or whitespace-only code cancels validation, so focus cannot leave the box
            ' until a code is entered.
            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
                Return
            End If
            ' GetBrmas overwrites the shared BRdata, and its BrExists flag decides whether the
            ' code is accepted.
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If Not BRdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBranch.Text = BRdata.Brnm
            ' The Tag keeps the branch id alongside the typed code. m_Stockcheck is set only by
            ' this box, not by the cancel or copy boxes.
            txtBranch.Tag = BRdata.Brid
            m_Stockcheck = BRdata.StockCheck
        Catch
        End Try
    End Sub
    '   Deliverychallan cancel
    Private Sub Txtcancbrcod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtcancbrcod.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(Txtcancbrcod, "")
            End If
        Catch
        End Try
    End Sub

    'Copy challan
    Private Sub TxtCopybranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCopybranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtCopybranch, "")
            End If
        Catch
        End Try
    End Sub
    Private Sub Txtcancbrcod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtcancbrcod.Validating
        Try
            If Len(Trim(Txtcancbrcod.Text)) = 0 Then
                e.Cancel = True
                Return
            End If
            BRdataFn.GetBrmas(Trim(Txtcancbrcod.Text), BRdata, DbService1)
            If Not BRdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            Lblcancelbrcod.Text = BRdata.Brnm
        Catch
            ' Unlike the main branch box, an exception during lookup here also keeps focus in the
            ' box.
            e.Cancel = True
        End Try
    End Sub
    Private Sub TxtCopybranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCopybranch.Validating
        Try
            If Len(Trim(TxtCopybranch.Text)) = 0 Then
                e.Cancel = True
                Return
            End If
            BRdataFn.GetBrmas(Trim(TxtCopybranch.Text), BRdata, DbService1)
            If Not BRdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblCopyBranch.Text = BRdata.Brnm
        Catch
            e.Cancel = True
        End Try
    End Sub

    Private Function CheckOffer() As Boolean
        'offer 
        If Val(lblDisvoucher.Text) <> 0 Then    'discount voucher Generated then no offer check
            ' When a discount voucher value is present, the grid and OfferDt3 are left untouched.
            Exit Function
        End If
        Dim sw As New System.IO.StringWriter, oe_pmcod As String
        Dim Offerdt As New DataTable, swd As New System.IO.StringWriter, DTot As Double = 0, OM_AMT As Double = 0
        Dim typetext As String = "", Dqty As Double = 0, rowno, rowno1 As Integer
        Dim strofferGrpCod As String = "", srt As Double, qty As Double, dis As Double, amt As Double
        Dim sr_rate As Double, sr_dis As Double, Desc As String = "", DelDt As String
        rowno = 1
        Dim Ser_Trnsdt As String
        Dim totqty As Double
        Dim splratedt As New DataTable
        ' Rows start at 1, skipping the header row. Column 8 is reset to 0 and column 6 is
        ' restored from column 21 when column 21 is nonzero, before any special rate is applied.
        For rowno1 = 1 To KtFlex1.Rows - 1
            KtFlex1.set_TextMatrix(rowno1, 8, CStr(0))
            If rnull(KtFlex1.get_TextMatrix(rowno1, 21)) <> 0 Then
                KtFlex1.set_TextMatrix(rowno1, 6, CStr(rnull(KtFlex1.get_TextMatrix(rowno1, 21))))
            End If
            splratedt.Clear()
            ' Special rates are looked up by branch code, the row's product code in column 1, and
            ' m_Date as yyyy-MM-dd.
            Call BilldataFn.Getsplratecode(splratedt, Trim(txtBranch.Text), Trim(RnullS(KtFlex1.get_TextMatrix(rowno1, 1))), Format(m_Date, "yyyy-MM-dd"))
            ' If several special-rate rows come back, the last one decides the rate and discount.
            ' A zero sr_rate keeps the current rate but still writes sr_dis.
            For Each dr As DataRow In splratedt.Rows
                If rnull(dr("sr_rate")) <> 0 Then
                    KtFlex1.set_TextMatrix(rowno1, 6, CStr(rnull(dr("sr_rate"))))
                End If
                KtFlex1.set_TextMatrix(rowno1, 8, CStr(rnull(dr("sr_dis"))))
            Next

        Next
        ' Columns are added only when missing, so repeated calls do not fail on duplicate column
        ' names. Their order must match the values passed at 177.
        For Each C As String In New String() {"Description", "qty", "Amount", "OM_ID", "oe_pmcod", "om_name", "om_pmcod", "om_amt", "om_qty", "om_dis", "om_typ", "oe_qty", "oe_srt"}
            If Not OfferDt3.Columns.Contains(C) Then OfferDt3.Columns.Add(New DataColumn(C, GetType(String)))
        Next

        For Each dro As DataRow In OfferDt2.Rows
            Dqty = 0 : DTot = 0 : typetext = "" : Desc = ""
            If rnull(dro("om_typ")) = 0 Then ' Offer Amount ( Slab )
                typetext = " Offer Amount"
                strofferGrpCod = Trim(RnullS(dro("OE_PMCOD")))
                Dqty = 0
                OM_AMT = rnull(dro("om_amt"))
                DTot = OM_AMT
                ' OfAmt accumulates across offers and is not reset in this method.
                OfAmt = OfAmt + OM_AMT
                For rowno = 1 To KtFlex1.Rows - 1
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(rowno, 1)))) <> 0 Then

                        ' Matching is trimmed and case-insensitive. The first matching grid row
                        ' supplies the description, then the loop stops.
                        If UCase(Trim(RnullS(KtFlex1.get_TextMatrix(rowno, 1)))) = UCase(Trim(RnullS(dro("OE_PMCOD")))) Then
                            Desc = Trim(RnullS(KtFlex1.get_TextMatrix(rowno, 2))) & " " & typetext
                            Exit For
                        End If
                    End If
                Next
            ElseIf rnull(dro("om_typ")) = 1 Then   'Offer Discount ( Slab )
                typetext = " Offer Discount"
                strofferGrpCod = Trim(RnullS(dro("OE_PMCOD")))
                Dqty = 0
                ' Discount amount is quantity times rate times percent over 100. For example,
                ' oe_qty 10, oe_srt 50 and om_dis 5 give 10*50*5/100 = 25.
                DTot = (rnull(dro("oe_qty")) * rnull(dro("oe_srt")) * rnull(dro("om_dis"))) / 100


                For rowno = 1 To KtFlex1.Rows - 1
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(rowno, 1)))) <> 0 Then
                        If UCase(Trim(RnullS(KtFlex1.get_TextMatrix(rowno, 1)))) = UCase(Trim(RnullS(dro("OE_PMCOD")))) Then
                            ' Unlike the amount case, every matching row gets the discount in
                            ' column 7. The description comes from the last match.
                            KtFlex1.set_TextMatrix(rowno, 7, CStr(rnull(dro("om_dis"))))
                            Desc = Trim(RnullS(KtFlex1.get_TextMatrix(rowno, 2))) & " " & typetext
                        End If
                    End If
                Next
            ElseIf rnull(dro("om_typ")) = 2 Then   ''Product offer
                ' The free product is om_pmcod with quantity om_qty and zero amount. If it is not
                ' found, the row is still added with an empty description and zero quantity.
                ProDataFn.GetProMas(RnullS(dro("om_pmcod")), ProData)
                If ProData.CPM_EXIST Then
                    Desc = ProData.CPM_NM
                    Dqty = rnull(dro("om_qty"))
                    DTot = 0
                End If
            Else        ' offer Rate (change in rate)

                ' Any om_typ other than 0, 1 or 2 is treated as a rate offer, and om_amt is
                ' written to column 7 of every matching row.
                typetext = " Offer Rate"
                strofferGrpCod = Trim(RnullS(dro("OE_PMCOD")))
                Dqty = rnull(dro("om_qty"))
                DTot = 0
                For rowno = 1 To KtFlex1.Rows - 1
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(rowno, 1)))) <> 0 Then
                        If UCase(Trim(RnullS(KtFlex1.get_TextMatrix(rowno, 1)))) = UCase(Trim(RnullS(dro("OE_PMCOD")))) Then
                            Desc = Trim(RnullS(KtFlex1.get_TextMatrix(rowno, 2))) & " " & typetext
                            KtFlex1.set_TextMatrix(rowno, 7, CStr(rnull(dro("om_amt"))))
                        End If
                    End If
                Next
            End If
            ' Quantity and amount are passed through TransformN for display. The remaining fields
            ' are copied raw in the column order set at 118.
            OfferDt3.Rows.Add(Desc, TransformN(Dqty, 10, 3, True, ""), TransformN(DTot, 12, Decpos, True, ""), rnull(dro("om_id")), RnullS(dro("oe_pmcod")), RnullS(dro("om_name")), RnullS(dro("om_pmcod")), rnull(dro("om_amt")), rnull(dro("om_qty")), rnull(dro("om_dis")), rnull(dro("om_typ")), rnull(dro("oe_qty")), rnull(dro("oe_srt")))
        Next

        DgvOffer.DataSource = OfferDt3

        DgvOffer.EnableHeadersVisualStyles = False
        DgvOffer.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvOffer.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvOffer.ReadOnly = True
        With DgvOffer.Columns
            .Item("qty").Width = 60 : .Item("Amount").Width = 100 : .Item("Description").Width = 460
            ' The raw offer fields stay in the bound table but are hidden, leaving only
            ' Description, qty and Amount visible.
            .Item("OM_ID").Visible = False : .Item("oe_pmcod").Visible = False : .Item("om_name").Visible = False : .Item("om_pmcod").Visible = False
            .Item("om_amt").Visible = False : .Item("om_qty").Visible = False : .Item("om_dis").Visible = False : .Item("om_typ").Visible = False : .Item("oe_qty").Visible = False : .Item("oe_srt").Visible = False
        End With
    End Function   'Check Offer

End Class
End Namespace
