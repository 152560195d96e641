' Handles keystrokes and cell validation for the billing form's item grid KtFlex1, where each row
' holds one product line spread over numbered columns. The key handler maps keys to actions: F1
' prints, F5 loads rate details, F2 edits the current cell, Delete removes a row, F3 searches for
' a product and F8 opens the stock panel. Validating column 1 turns the typed code into a product
' record in ProData and fills the rate, unit, tax, cost and loyalty columns. Validating column 6
' checks the rate against cost and reuses ProData, so that check reads whichever product was
' validated last. Quantity and rate edits end in Calc_Total, and the shared Qty field picks the
' Showstock mode.
Imports Ionic.Zip
Imports System.Web.Services.Protocols
Imports System.Web.Services
Imports System.Web
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports Excel = Microsoft.Office.Interop.Excel
Imports DevExpress.XtraPivotGrid
Imports System.Net.Mail
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Namespace allaNia
Partial Public Class Billing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Integer field that is only compared with 1 here, where it decides along with other flags
    ''' whether loyalty discounts are fetched.
    ''' </summary>
    Dim LtTier%
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        ' Captures the current row before any branch moves the cursor, so Delete removes the row
        ' the user was on.
        Dim kc As Double = KtFlex1.Row
        If e.keyCode = Keys.F1 Then
            ' The empty Then branch makes F1 do nothing while the net label reads zero.
            If Val(LblNet.Text) = 0 Then
            Else
                Call BtnPrint_Click(Me, Nothing)
            End If
        ElseIf e.keyCode = Keys.F5 Then
            ' Column 23 receives the product id during column 1 validation, so F5 does nothing on
            ' rows that have not been validated yet.
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)) = 0 Then
            Else
                Get_RateDetails()
            End If
        ElseIf (e.keyCode = Keys.F2) Then
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            Dim tt As String = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            ' If the cell is empty, clipboard text is trimmed, stripped of CR and LF, stored and
            ' validated at once as if it had been typed.
            If Trim(tt) = "" Then
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, vbCr, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
            Else
                ' The text is lowercased before "%" becomes " PERCENT", because SendKeys reads "%"
                ' as the Alt modifier, so "Abc 10%" is retyped as "abc 10 PERCENT".
                tt = Replace(tt, "%", " PERCENT")
                For ii As Integer = 1 To Len(tt) Step 1
                    Try
                        SendKeys.Send(SendKeysChar(Mid(tt, ii, 1)))
                    Catch ex As Exception
                        ' A character that fails to send is replaced by "-", which keeps the
                        ' retyped text the same length.
                        SendKeys.Send("-")
                    End Try
                Next
            End If
            KtFlex1.Focus()
        ElseIf (e.keyCode = Keys.Delete) Then 'delete row
            If MsgBox("Delete Row", MsgBoxStyle.OkCancel + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                ' With only the header and one data row, a blank row is added and selected first,
                ' so a data row is still there after the removal.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                    KtFlex1.Row = KtFlex1.Rows - 1
                End If
                KtFlex1.RemoveItem(kc)

                ' Moving the column to 2 and back to 1 on row 1 leaves the cursor on the first
                ' cell of the only remaining row.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Col = 2
                    KtFlex1.Col = 1
                    KtFlex1.Row = 1
                ElseIf KtFlex1.Rows > KtFlex1.Row + 1 Then
                    KtFlex1.Row = KtFlex1.Row + 1
                End If
                If KtFlex1.Row = 0 Then
                    KtFlex1.Row = 1
                End If
                Call Calc_Total()
            End If
        ElseIf e.keyCode = Keys.F3 Then
            ' LblError serves as an in-and-out buffer for m_srchpromasBILL: it passes in the edit
            ' text and returns the chosen code, and a blank result validates nothing.
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                Call m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) = 0 Then
                    LblError.Text = ""
                Else
                    Call KtFlex1_KtValidate(Me, Nothing)
                End If
            End If
        ElseIf e.keyCode = Keys.F8 Then
            If Len(Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> 0 Then
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3))
                ' A negative quantity selects Showstock mode 0 and any other quantity selects 1,
                ' and the stock panel opens only when DgStock has rows.
                Call Showstock(IIf(Qty >= 0, 1, 0), 0)
                If DgStock.Rows.Count > 0 Then
                    FraStock.Visible = True
                    DgStock.Focus()
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles column 1 (product lookup and fill), column 17 (proper-casing) and all other columns
    ''' (cost check, loyalty refresh, totals), and sets Valid to False to keep the cursor on a
    ''' rejected cell.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim dt As New DataTable
        If KtFlex1.Col = 1 Then
            ' A lone "." in the code column ends item entry and moves focus to the save button.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                Btnsave.Focus()
            Else
                ' The typed text goes through GetBarcode to a product code in TxtPc, and
                ' GetProMasCONPRICE then fills ProData for the customer in TxtCrCode on m_Date.
                TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")
                ProDataFn.GetProMasCONPRICE(Trim(TxtCrCode.Text), TxtPc.Text, Format(m_Date, "yyyy-MM-dd"), ProData)
                KtFlex1.CtlText = TxtPc.Text
                ' For an unknown code, the search opens prefilled with the typed text, and a
                ' chosen code is written back with Enter sent so that validation runs again on it.
                If ProData.CPM_EXIST = False Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    Call m_srchpromasBILL(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) = 0 Then
                    Else
                        SendKeys.Send("{enter}")
                    End If
                    LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                    ' When CmbBtyp is at index 1, only products whose CPm_Inv is 0 are accepted.
                    If CmbBtyp.SelectedIndex = 1 Then
                        If ProData.CPm_Inv <> 0 Then
                            MsgBox("No stock item  not allowed")
                            KtFlex1.Valid = False
                            Exit Sub
                        End If
                    End If
                    ' CPm_Inv 3 is rejected without a message, and inactive products are rejected
                    ' with one.
                    If ProData.CPm_Inv = 3 Then
                        KtFlex1.Valid = False
                    ElseIf ProData.Inactive = 1 Then
                        MsgBox("Inactive product")
                        KtFlex1.Valid = False
                        KtFlex1.Focus()
                    Else
                        KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
                        KtFlex1.Refresh()
                        KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                        KtFlex1.TextMatrix(KtFlex1.Row, 23) = ProData.CPM_ID
                        ' Column 18 stores the code from this row's last successful validation, so
                        ' validating the same code again skips the pricing block and keeps any
                        ' rate edited by hand.
                        If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 18))) Then
                        Else
                            ' Rate precedence is Conprice if nonzero, otherwise CmbRtyp index
                            ' 0→CPM_SRT, 1→Cpm_Wrt, 2→Cpm_Crt, else CPM_NRT, and CmbBtyp index 1
                            ' overrides to CPM_NRT. Column 21 keeps a copy of the rate in column
                            ' 6.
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
                                If CmbBtyp.SelectedIndex = 1 Then
                                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.CPM_NRT), 10, Decpos, True)
                                    KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.CPM_NRT), 10, Decpos, True)
                                End If
                                KtFlex1.TextMatrix(KtFlex1.Row, 16) = Math.Round(rnull(ProData.CPM_NRT), Decpos)

                                ' For export, rate, rate copy and cost are divided by TxtCurrate,
                                ' so a rate of 110 at 2.75 becomes 40.
                                If ChkExport.Checked Then
                                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 6)) / Val(TxtCurrate.Text), 10, Decpos, True))
                                    KtFlex1.TextMatrix(KtFlex1.Row, 21) = Trim(TransformN(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 21)) / Val(TxtCurrate.Text), 10, Decpos, True))
                                    KtFlex1.TextMatrix(KtFlex1.Row, 16) = Trim(TransformN(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)) / Val(TxtCurrate.Text), 10, Decpos, True))
                                End If
                            End If

                            ' Columns 4 and 24 both receive CPM_UN, and their ratio scales the
                            ' rate in the column 6 cost check.
                            KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull(ProData.CPM_UN)

                            KtFlex1.TextMatrix(KtFlex1.Row, 7) = TransformN(rnull(ProData.CPM_MRP), 12, Decpos, True)

                            KtFlex1.TextMatrix(KtFlex1.Row, 9) = TransformN(rnull(ProData.Cpm_Tps), 6, 2, True)
                            KtFlex1.TextMatrix(KtFlex1.Row, 19) = TransformN(rnull(ProData.Cess), 6, 2, True)
                            KtFlex1.TextMatrix(KtFlex1.Row, 20) = TransformN(rnull(ProData.Cess2), 10, 2, True)
                            ' Column 11 is cleared here and set to Stid further down on every
                            ' accepted product.
                            KtFlex1.TextMatrix(KtFlex1.Row, 11) = 0
                            KtFlex1.TextMatrix(KtFlex1.Row, 24) = rnull(ProData.CPM_UN)
                            KtFlex1.TextMatrix(KtFlex1.Row, 26) = RnullS(ProData.CPM_UNP)

                            ' The loyalty discount in column 34 is fetched only with a non-blank
                            ' TxtMob.Tag, CmbType not at index 2, Sysc.CusLoylty 1 and LtTier 1.
                            If Not Trim(TxtMob.Tag) = "" And Not CmbType.SelectedIndex = 2 And Sysc.CusLoylty = 1 And LtTier = 1 Then
                                Srv.Url = m_URL
                                KtFlex1.TextMatrix(KtFlex1.Row, 34) = Srv.Get_Loyaldisforbilling(Trim(ProData.CPM_COD), Lttyp, LtCtyp, ProData.CPM_NRT, ProData.CPM_SRT, m_Constring)
                            End If

                            KtFlex1.Refresh()
                        End If
                        KtFlex1.TextMatrix(KtFlex1.Row, 18) = Trim(RnullS(TxtPc.Text))
                        KtFlex1.TextMatrix(KtFlex1.Row, 11) = Stid
                        KtFlex1.TextMatrix(KtFlex1.Row, 12) = ProData.CPm_Inv
                        ' The sum of columns 3 and 5 picks the Showstock mode, and a nonzero
                        ' Avgcost afterwards replaces the cost in column 16, converted by the
                        ' currency rate for export.
                        Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) + rnull(KtFlex1.TextMatrix(KtFlex1.Row, 5))
                        Call Showstock(IIf(Qty >= 0, 1, 0), 0)
                        If Avgcost <> 0 Then
                            If ChkExport.Checked Then
                                Avgcost = Math.Round(Avgcost / Val(TxtCurrate.Text), Decpos)
                            End If
                            KtFlex1.TextMatrix(KtFlex1.Row, 16) = Avgcost
                        End If
                        ' When Autoskip is nonzero and no quantity is entered, the quantity
                        ' defaults to 1, totals are recomputed and Enter is sent from column 17 to
                        ' move on.
                        If Not BRdata.Autoskip = 0 Then
                            If Qty = 0 Then
                                Qty = 1
                                KtFlex1.TextMatrix(KtFlex1.Row, 3) = 1
                                Call Calc_Total()
                                KtFlex1.Col = 17
                                SendKeys.Send("{enter}")
                            Else
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        ElseIf KtFlex1.Col = 17 Then
            ' Both the edit buffer and the stored cell are proper-cased so they stay the same.
            KtFlex1.CtlText = Proper(KtFlex1.CtlText)
            KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = Proper(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col))
        Else
            If KtFlex1.Col = 6 Then
                ' The per-unit rate, rate / col4 × col24 rounded to 2, must not fall below the
                ' cost in column 16. A rate of 90 against a cost of 95 with equal units is cleared
                ' and rejected. The check is skipped for CmbBtyp index 1, a quantity of zero or
                ' less, or a zero cost.
                If Not CmbBtyp.SelectedIndex = 1 And rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) > 0 And Math.Round(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 6)) / rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4)) * rnull(KtFlex1.TextMatrix(KtFlex1.Row, 24)), 2) < Math.Round(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)), 2) And Not rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)) = 0 Then
                    MsgBox("Selling Rate less than Cost")
                    KtFlex1.CtlText = ""
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = ""
                    KtFlex1.Valid = False
                    Call Calc_Total()
                    KtFlex1.Focus()
                    Exit Sub
                End If
                ' Loyalty is recomputed with the entered rate in place of CPM_SRT, using ProData
                ' from the last product validated.
                If Not Trim(TxtMob.Tag) = "" And Not CmbType.SelectedIndex = 2 And Sysc.CusLoylty = 1 And LtTier = 1 Then
                    Srv.Url = m_URL
                    KtFlex1.TextMatrix(KtFlex1.Row, 34) = Srv.Get_Loyaldisforbilling(Trim(ProData.CPM_COD), Lttyp, LtCtyp, ProData.CPM_NRT, rnull(KtFlex1.TextMatrix(KtFlex1.Row, 6)), m_Constring)
                End If
            End If
            ' Any edit past column 2 recomputes totals, and a quantity edit also refreshes the
            ' pack display for the row's code.
            If KtFlex1.Col > 2 Then
                Call Calc_Total()
            End If
            If KtFlex1.Col = 3 Then
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Call Packdisplay()
            Else
            End If
        End If
    End Sub
End Class
End Namespace
