' Runs a billing form: on load it reads settings, resets the grids and sets up the three branch
' fields, then keyboard handlers drive item entry in the item grid and the product-code box. Each
' edit or row removal calls Calc_Total, which rebuilds row amounts and the bill totals.
' Calc_PayTotal and Calc_PayTotalHd spread payments in two grids against a bill amount shown in a
' label and show the balance due. Many handlers share form-level state such as ProData, BRdata,
' Qty, ChangedRate and flags kept in control Tag values.
Namespace allaNia
Partial Public Class TFRBilling
    Inherits System.Windows.Forms.Form

    Private Sub SpRct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any failing step, such as a settings or branch lookup, is skipped and loading carries
        ' on, so labels may be left blank rather than the form failing to open.
        On Error Resume Next

        DbService1.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, DbService1)
        NoPort = False
        NoPoleDisp = False

        NoPort = True

        BtnCost.Enabled = m_Cancelrights

        CmbCurrency.Visible = False

        ClearAll()
        ClearFlex()


        ' Builds two 20-character segments: the firm name after five spaces, then "WELCOMES YOU"
        ' after four spaces. Each is padded with spaces and cut to 20, giving a 40-character line.
        PoleDisplay(Mid(("     " & m_sFirm & Space(20)), 1, 20) + Mid(("    WELCOMES YOU" & Space(20)), 1, 20), 0)

        CmdSrpay.Text = "F11 Rdm/Rtn"

        Get_Rpt(CmbCopyFormat)

        CmbCopyFormat.SelectedIndex = 0
        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""


        ' With branch accounting on, the sale, copy and cancel branch fields and their labels are
        ' shown. Otherwise all three just take the default branch.
        If m_Sysc.BranchAccounting Then
            LblBranch.Visible = True
            txtBranch.Visible = True

            LblBranchCap.Visible = True
            Lblcopybranchcaption.Visible = True
            Lblcapcancel.Visible = True
            TxtCopybranch.Visible = True
            Txtcancbrcod.Visible = True
            Lblcancelbrcod.Visible = True
            LblCopyBranch.Visible = True

            ' A non-blank m_BranchCode becomes True here. The three branch boxes are then fixed to
            ' that code and skipped by Tab. BRdata is overwritten by each GetBrmas call, so each
            ' name label is read straight after its own lookup.
            If Len(Trim(m_BranchCode)) Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode

                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                txtBranch.TabStop = False


                TxtCopybranch.ReadOnly = True
                TxtCopybranch.Text = m_BranchCode

                BRdataFn.GetBrmas(TxtCopybranch.Text, BRdata, DbService1)
                LblCopyBranch.Text = BRdata.Brnm
                TxtCopybranch.TabStop = False

                Txtcancbrcod.ReadOnly = True
                Txtcancbrcod.Text = m_BranchCode
                BRdataFn.GetBrmas(Txtcancbrcod.Text, BRdata, DbService1)
                Lblcancelbrcod.Text = BRdata.Brnm
                Txtcancbrcod.TabStop = False

            End If

            ' A user tied to a branch cannot edit any of the three branch boxes.
            If Len(Trim(m_UserBranch)) Then
                txtBranch.Enabled = False
                TxtCopybranch.Enabled = False
                Txtcancbrcod.Enabled = False
            End If
        Else
            txtBranch.Text = m_DefaultBranch
            TxtCopybranch.Text = m_DefaultBranch
            Txtcancbrcod.Text = m_DefaultBranch
            ' Only txtBranch is looked up here, so BRdata holds the default branch's record when
            ' loading ends.
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        End If

        ' Copy and cancel stay off when the form opens.
        BtnCopy.Enabled = False
        BtnCancel.Enabled = False
    End Sub

    Sub PoleDisplay(ByVal PolText As String, ByVal PolVal As Double)
    End Sub

    Public Function mWritePD(ByVal mdata As String, ByVal mlength As Long) As Long

    End Function

    Public Function mWritePD80(ByVal mdataArr As Byte) As Long

    End Function


    Public Function mPdState() As Long

    End Function


    Function mOpenUSBpd() As Long

    End Function

    Function mCloseUSBpd() As Long


    End Function

    Private Sub DgvItem_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub
    Private Sub DgvItem_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)

        Calc_Total()
    End Sub
    Private Sub DgvItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Left Then
            LblBIllamt.Tag = "Y"

        ElseIf e.KeyCode = Keys.Delete Then
            ' The confirm box defaults to Cancel, so pressing Enter does not delete. After a
            ' removal the totals are rebuilt.
            If MsgBox("Delete Row", MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                DgvItem.Rows.Remove(DgvItem.CurrentRow)
                Calc_Total()
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 in the product column runs the product search. LblError carries the cell text
            ' into the search and the chosen code back out. If a code came back, Enter is queued
            ' to move on, then the label is cleared.
            If DgvItem.CurrentCell.ColumnIndex = 1 Then

                LblError.Text = RnullS(DgvItem.Item(1, DgvItem.CurrentRow.Index).Value)

                m_srchpromasBILL(LblError)

                DgvItem.Item(1, DgvItem.CurrentRow.Index).Value = LblError.Text

                If Len(Trim(LblError.Text)) Then
                    SendKeys.Send("{Enter}")
                End If
                LblError.Text = ""
            End If
        ElseIf e.KeyCode = Keys.Enter Then

            ' The grid's own Enter handling moves down a row. The queued TAB moves right, and UP
            ' returns to the original row, except on the last row, where Enter does not move down.
            ' Column 17 is only checked when it falls outside the range 3 to Lastcol.
            If DgvItem.CurrentCell.ColumnIndex > 2 And DgvItem.CurrentCell.ColumnIndex < Lastcol Then
                SendKeys.Send("{TAB}")
                If (DgvItem.CurrentRow.Index + 1 < DgvItem.Rows.Count) Then
                    SendKeys.Send("{UP}")
                End If
            ElseIf DgvItem.CurrentCell.ColumnIndex = Lastcol Then
                ' At the last editable column, HOME goes back to the first cell of the row.
                SendKeys.Send("{HOME}")
            ElseIf DgvItem.CurrentCell.ColumnIndex = 17 Then
                SendKeys.Send("{TAB}")
            ElseIf DgvItem.CurrentCell.ColumnIndex = 1 Then
                If DgvItem.CurrentRow.Index + 1 < DgvItem.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If
                SendKeys.Send("{RIGHT}")

            End If
        End If


        Try

            If (e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Right) And (DgvItem.CurrentCell.ColumnIndex = 1 Or DgvItem.CurrentCell.ColumnIndex = 3) Then

            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' F3 in a cell editor searches only when sSrchFlg is "I". The result goes into both column 1
    ''' and the editor. The flag is cleared after any F3.
    ''' </summary>
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "I" Then
                LblError.Text = sender.text
                m_srchpromasBILL(LblError)
                DgvItem.Item(1, DgvItem.CurrentRow.Index).Value = LblError.Text
                sender.text = LblError.Text
                LblError.Text = ""
            End If
            sSrchFlg = ""
        End If

    End Sub
    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' Adds up the payment rows that have a type in column 0. A blank quantity counts as 1, so
    ''' amount = quantity × rate. If the running total would go past the bill amount, that row's
    ''' rate and amount are zeroed and it is recomputed as 0. Example: bill 100, rows of 60 and 50:
    ''' the second row pushes the total to 110, so it is zeroed. PayTot is 60, and the balance is 40
    ''' less cash, return and redeemed amounts.
    ''' </summary>
    Private Sub Calc_PayTotal()

        Dim amt As Double
        Dim TaxAmt As Double
        Dim Qty As Double
        Hd = ""
        amt = 0
        TaxAmt = 0
        PayTot = 0

        For i = 0 To DgvPay.Rows.Count - 1

            If Not (Len(Trim(RnullS(DgvPay.Item(0, i).Value))) = 0) Then

code:
                Qty = IIf(rnull(DgvPay.Item(3, i).Value) = 0, 1, rnull(DgvPay.Item(3, i).Value))

                amt = Qty * rnull(DgvPay.Item(2, i).Value)
                PayTot = PayTot + amt

                DgvPay.Item(3, i).Value = TransformN(Qty, 4, 0)
                DgvPay.Item(4, i).Value = TransformN(amt, 10, m_IDecpos)
                TaxAmt = TaxAmt + amt

                ' Hd becomes "Y" if any counted row has type "H".
                If ucase(trim(rnullS(dgvpay.item(0, i).value))) = "H" Then Hd = "Y"

                If TaxAmt > Val(LblBIllamt.Text) Then
                    TaxAmt = TaxAmt - amt
                    PayTot = PayTot - amt
                    DgvPay.Item(2, i).Value = 0
                    DgvPay.Item(4, i).Value = 0


                    LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos)
                    GoTo code
                End If
                LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos)
            End If
        Next

        LblColtot.Text = TransformN(PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text), 12, m_IDecpos)
        LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos)
        PoleDisplay("Bill Amt " & TransformN(Val(LblBIllamt.Text), 11, m_IDecpos) & "Paid Amt " & TransformN(Val(LblColtot.Text), 11, m_IDecpos), 0)
    End Sub


    ''' <summary>
    ''' Works like Calc_PayTotal against LblHdAmount, but only rows of type "C" count toward the
    ''' cap. Other rows add to PayTot without being checked. Example: amount 50 with "C" rows of 30
    ''' and 40: the second row is zeroed, leaving 30 paid.
    ''' </summary>
    Private Sub Calc_PayTotalHd()

        Dim amt As Double
        Dim TaxAmt As Double
        Dim Qty As Double
        amt = 0
        TaxAmt = 0
        PayTot = 0
        For i = 0 To DgvHd.Rows.Count - 1

            If Not (Len(Trim(RnullS(DgvHd.Item(0, i).Value))) = 0) Then

code:
                Qty = IIf(rnull(DgvHd.Item(3, i).Value) = 0, 1, rnull(DgvHd.Item(3, i).Value))

                amt = Qty * rnull(DgvHd.Item(2, i).Value)
                PayTot = PayTot + amt

                DgvHd.Item(3, i).Value = TransformN(Qty, 4, 0)
                DgvHd.Item(4, i).Value = TransformN(amt, 10, m_IDecpos)

                If UCase(Trim(RnullS(DgvHd.Item(0, i).Value))) = "C" Then TaxAmt = TaxAmt + amt

                If TaxAmt > Val(LblHdAmount.Text) Then
                    TaxAmt = TaxAmt - amt
                    PayTot = PayTot - amt
                    DgvHd.Item(2, i).Value = 0
                    DgvHd.Item(4, i).Value = 0
                    LblBalancetopayHd.Text = TransformN(Val(LblHdAmount.Text) - (PayTot + Val(TxtCashPaidHd.Text)), 12, m_IDecpos)
                    GoTo code
                End If
                LblBalancetopayHd.Text = TransformN(Val(LblHdAmount.Text) - (PayTot + Val(TxtCashPaidHd.Text)), 12, m_IDecpos)
            End If
        Next

        LblColtotHd.Text = TransformN(PayTot + Val(TxtCashPaidHd.Text), 12, m_IDecpos)
        LblBalancetopayHd.Text = TransformN(Val(LblHdAmount.Text) - (PayTot + Val(TxtCashPaidHd.Text)), 12, m_IDecpos)
        PoleDisplay("Bill Amt " & TransformN(Val(LblHdAmount.Text), 11, m_IDecpos) & "Paid Amt " & TransformN(Val(LblColtotHd.Text), 11, m_IDecpos), 0)
    End Sub
    ''' <summary>
    ''' Recomputes each filled item row and the bill totals. Rows without a product code are
    ''' skipped. Example: rate 50, quantity 3, discount 10%: total 150, discount 15. The row's tax
    ''' is 0, and the net is 150 − 15 − OfAmt.
    ''' </summary>
    Private Sub Calc_Total()
        Dim amt As Double
        Dim TaxAmt As Double
        Dim Vat As Double
        Dim srt As Double
        Dim Disamt As Double
        Dim Qty As Double

        Dim TDisamt As Double
        Dim Tamt As Double
        Dim tTaxamt As Double
        TCess = 0
        Tcess2 = 0
        TDisamt = 0
        Tamt = 0
        TaxAmt = 0
        tTaxamt = 0
        amt = 0
        Disamt = 0

        For i = 0 To DgvItem.Rows.Count - 1


            If Not (Len(Trim(RnullS(DgvItem.Item(1, i).Value))) = 0) Then

                ' In weight mode, a quantity above 250 gives a warning but is still used.
                If rnull(DgvItem.Item(3, i).Value) > 250 And ChkWeight.Checked = True Then MsgBox("Please check the qty")
                srt = rnull(DgvItem.Rows(i).Cells("TRD_SRT").Value)

                amt = srt * rnull(DgvItem.Rows(i).Cells("TRD_QTY").Value)
                Disamt = (amt * rnull(DgvItem.Rows(i).Cells("TRD_DIS").Value)) / 100
                ' Tax and both cess values are set to zero here, so LblTax and the cess parts of
                ' the net always add nothing.
                TaxAmt = 0
                tTaxamt = tTaxamt + TaxAmt


                TDisamt = TDisamt + Disamt
                Tamt = Tamt + amt

                Vat = 0
                Qty = 0

                TCess = TCess + Vat
                Tcess2 = Tcess2 + Qty

                ' Serial numbers are rewritten on every pass, so deleting a row renumbers the rows
                ' after it.
                DgvItem.Item(0, i).Value = i + 1

                DgvItem.Rows(i).Cells("TRD_TOT").Value = TransformN(amt, 10, m_IDecpos)
                DgvItem.Rows(i).Cells("TRD_DISAMT").Value = TransformN(Disamt, 10, m_IDecpos)
                DgvItem.Rows(i).Cells("TRD_TAXAMT").Value = TransformN(TaxAmt, 10, m_IDecpos)
            End If

        Next
        lblOffer.Text = TransformN(OfAmt, 12, m_IDecpos)
        LblTot.Text = TransformN(Tamt, 12, m_IDecpos)
        LblDis.Text = TransformN(TDisamt, 12, m_IDecpos)
        LblTax.Text = TransformN(tTaxamt, 12, m_IDecpos)
        ' The net is rounded to m_IDecpos places before formatting, and LblDnet shows the same
        ' figure.
        LblNet.Text = TransformN(System.Math.Round(Tamt - TDisamt + tTaxamt + TCess + Tcess2 - OfAmt, m_IDecpos), 12, m_IDecpos)
        LblDnet.Text = TransformN(System.Math.Round(Tamt - TDisamt + tTaxamt + TCess + Tcess2 - OfAmt, m_IDecpos), 12, m_IDecpos)
        DgvItem.Tag = ""
    End Sub
    Private Sub DgvItem_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
    End Sub
    Private Sub SkipSlno(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Jumps to column 7 of the next row, so a row must exist below the current one.
        DgvItem.CurrentCell = DgvItem.Rows(DgvItem.CurrentRow.Index + 1).Cells(7)

    End Sub

    Private Sub DgvItem_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs)
        Try

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' What happens depends on which panel is open: the copy panel fills in the last bill number
    ''' and resets the copy details, the hold panel is cleared, or normal entry resets the rate and
    ''' clears the item fields.
    ''' </summary>
    Private Sub TxtPc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Disablefields()

        If GrpCopy.Visible Then
            GrpCopy.Visible = True
            TxtCno.Text = Billdata.Billno
            LblCopyAmt.Text = ""
            LblCopydate.Text = ""
            Billdata.BillExists = False
            TxtCno.Focus()
        ElseIf FraHd.Visible Then
            TxtHdBillno.Text = ""
            LblHdAmount.Text = ""
            TxtCashPaidHd.Text = ""
            LblColtotHd.Text = ""
            ClearHDFlex()
            TxtHdBillno.Focus()
        Else
            ChangedRate = 0
            ' Tag "Y" is set before a product search runs. When focus comes back, the item fields
            ' are kept and the flag is reset instead.
            If TxtPc.Tag <> "Y" Then
                ClearItems()
            Else
                TxtPc.Tag = ""
            End If
            FraStock.Visible = False
        End If

    End Sub

    Private Sub TxtPc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)


        ' Alt+Y opens bill copy, F3 opens product search and then tabs on, and F8 moves into the
        ' quantity column (column 3) of the current grid row.
        If e.Alt = True And e.KeyCode = Keys.Y Then
            BtnCopy_Click(Me, e)
            Exit Sub

        ElseIf e.KeyCode = Keys.F3 Then
            TxtPc.Tag = "Y"
            m_srchpromasBILL(TxtPc)

            SendKeys.Send("{tab}")
            Exit Sub

        ElseIf e.KeyCode = Keys.F8 Then

            If DgvItem.Rows.Count > 0 Then
                Application.DoEvents()
                DgvItem.CurrentCell = DgvItem.Rows(DgvItem.CurrentRow.Index).Cells(3)
                DgvItem.CurrentCell.Selected = True
                Enablefields()
                DgvItem.Focus()
            End If

        End If

    End Sub

    Private Sub TxtPc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' A typed single quote is dropped from the product code.
        If e.KeyChar = "'" Then e.KeyChar = ControlChars.NullChar
    End Sub
    Private Sub TxtPc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Moving to BtnCost skips validation. Moving to any of the listed controls, or having AltCash
    ''' open, leaves without checks, so the user can reach those controls with the box empty or
    ''' invalid.
    ''' </summary>
    Private Sub TxtPc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If ActiveControl Is BtnCost Then

        Else
            Dim Dt As New DataTable
            If AltCash.Visible = True Or ActiveControl?.Name = "BtnHd" Or ActiveControl?.Name = "TxtSrpaycardno" Or ActiveControl?.Name = "CmdSrpay" Or ActiveControl?.Name = "CmdSrpay" Or ActiveControl?.Name = "TxtCrCode" Or ActiveControl?.Name = "CmdCust" Or ActiveControl?.Name = "BtnUpdate" Or ActiveControl?.Name = "Btnsave" Or ActiveControl?.Name = "BtnCancel" Or ActiveControl?.Name = "BtnCopy" Or ActiveControl?.Name = "DgvItem" Or ActiveControl?.Name = "BtnPrint" Or ActiveControl?.Name = "BtnWeight" Or AltCash.Visible = True Then
                Exit Sub
            End If

            ' A blank code cancels validation, so focus stays in the box.
            If Len(Trim(TxtPc.Text)) = 0 Then
                e.Cancel = True
            ElseIf Len(Trim(TxtPc.Text)) = 12 Then


                ' A 12-character code starting "21" or "22" carries its own quantity. For
                ' "210012301250", characters 3–7 give product "00123" and characters 8–12 give
                ' "01250": 1.25 after dividing by 1000 for "21", or 1250 for "22".
                If Mid(TxtPc.Text, 1, 2) = "21" Or Mid(TxtPc.Text, 1, 2) = "22" Then
                    If Mid(TxtPc.Text, 1, 2) = "21" Then
                        Qty = Val(Mid(TxtPc.Text, 8, 5)) / 1000
                    Else
                        Qty = Val(Mid(TxtPc.Text, 8, 5))
                    End If

                    Fbflg = True
                    TxtPc.Text = Mid(TxtPc.Text, 3, 5)
                Else
                    Qty = 1
                End If

            Else
                Qty = 1
                ' In weight mode the quantity comes from Get_Weight, and a reading of 0 falls back
                ' to 1.
                If ChkWeight.Checked = True Then

                    Qty = Get_Weight()
                    If Qty = 0 Then Qty = 1
                End If

            End If

            ' A code starting with "#" uses the digits after it as an exchange lookup key. If a
            ' row is found, its rate goes into ChangedRate and its product code replaces the text.
            If Mid(TxtPc.Text, 1, 1) = "#" Then
                ChangedRate = 0
                BilldataFn.Getexchrate(Val(Mid(TxtPc.Text, 2, 10)), Dt)
                If Dt.Rows.Count > 0 Then
                    ChangedRate = rnull(Dt.Rows(0).Item("EX_RATE"))
                    TxtPc.Text = Trim(RnullS(Dt.Rows(0).Item("EX_PMCOD")))
                End If
            End If

            ' The text is resolved through GetBarcode for this station and branch before the
            ' product master is read.
            TxtPc.Text = ProDataFn.GetBarcode(Trim(TxtPc.Text), Stid, Trim(txtBranch.Text), "")

            ProDataFn.GetProMas(TxtPc.Text, ProData)

            ' An unknown code keeps focus in the box and sets Tag "Y" so the item fields survive
            ' the search. If the box is not empty, search opens with its text.
            If Not ProData.CPM_EXIST Then

                e.Cancel = True
                TxtPc.Tag = "Y"

                If Not Len(Trim(TxtPc.Text)) = 0 Then
                    m_srchpromasBILL(TxtPc)
                    SendKeys.Send("{tab}")
                End If

                Exit Sub

            Else

                ScatterItemdetails()

                ' The prompt flag is set to 1 here, so the quantity box is shown, and an empty or
                ' zero quantity becomes 1.
                ProData.Cpm_qtyprompt = 1


                Codevalidate = True


                If ProData.Cpm_qtyprompt = 1 Then
                    TxtQty.Visible = True
                    Application.DoEvents()
                Else
                    TxtQty.Visible = False
                End If
                If Not TxtQty.Visible Then
                    If Not QtyEdit(Stid, Qty, ProData.CPm_Inv, DgvItem.Rows.Count) Then

                    End If
                Else
                    If Val(TxtQty.Text) = 0 Then
                        TxtQty.Text = 1
                    End If
                End If

            End If

        End If
    End Sub

    Private Sub ScatterItemdetails()
        lblpc.Text = ProData.CPM_NM
    End Sub
End Class
End Namespace
