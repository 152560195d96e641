' Builds the data behind a form that turns pending delivery notes into an invoice, and handles its
' keys and closing. Get_Pending fills DgvPend with one customer's pending notes, and
' Get_RateDetails fills DgvRate with past rates for the item on the current KtFlex1 row. Setdata
' calls SetGrid first, which rebuilds SpDt from the filled KtFlex1 rows. Setdata then writes SpDt
' and the payment and add/less grids as XML, and copies totals and header fields into Billdata.
' ClearAll resets those same fields and Decpos before the next document, and the key handler maps
' function keys onto the form's buttons.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraEditors.Filtering
Imports System.Math
Imports QRCoder
Imports DevExpress.Dialogs.Core
Imports DevExpress.XtraEditors
Imports DevExpress.RichEdit.Export.Rtf
Imports System.Web
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Collections.Generic
Imports System.Data.OleDb

Namespace allaNia

    Partial Public Class DCtoInv
        Inherits System.Windows.Forms.Form

#Region "Pending List And Its Details"
        Private Sub Get_Pending()

            ' Shows the pending panel and unbinds both grids first, so no rows or details from an
            ' earlier lookup stay on screen while the new list is built.
            FraPending.Visible = True
            Dim myDataColumn As DataColumn
            Dim Dt3 As New DataTable
            Dt3 = New DataTable
            Dt3.Clear()
            DgvPend.DataSource = Nothing
            DgvDcDet.DataSource = Nothing
            DgvPend.Refresh()
            DgvDcDet.Refresh()
            ' Every column is typed as String, so numbers and dates are stored as text that has
            ' already been formatted.
            Dt3.Columns.Add(New DataColumn("DCNo", GetType(String)))
            Dt3.Columns.Add(New DataColumn("Date", GetType(String)))
            Dt3.Columns.Add(New DataColumn("Id", GetType(String)))
            Dt3.Columns.Add(New DataColumn("LPO", GetType(String)))
            Dt3.Columns.Add(New DataColumn("LPODATE", GetType(String)))
            Dt3.Columns.Add(New DataColumn("REMARK", GetType(String)))
            Dt3.Columns.Add(New DataColumn("DISCOUNT", GetType(String)))
            Dt3.Columns.Add(New DataColumn("RC", GetType(String)))
            Dt3.Columns.Add(New DataColumn("MOBILE", GetType(String)))
            Dt3.Columns.Add(New DataColumn("SHIP1", GetType(String)))
            Dt3.Columns.Add(New DataColumn("SHIP2", GetType(String)))
            Dt3.Columns.Add(New DataColumn("SHIP3", GetType(String)))
            Dt3.Columns.Add(New DataColumn("WorkOrderNo", GetType(String)))
            Dt3.Columns.Add(New DataColumn("Notes", GetType(String)))
            Dt3.Columns.Add(New DataColumn("CURCOD", GetType(String)))
            Dt3.Columns.Add(New DataColumn("CURRENCY", GetType(String)))
            Dt3.Columns.Add(New DataColumn("CURRATE", GetType(String)))
            Dt3.Columns.Add(New DataColumn("EXPORT", GetType(String)))
            Dt3.Columns.Add(New DataColumn("DECPOS", GetType(String)))
            ' The lookup is filtered by the trimmed branch and customer code, and the loop below
            ' then reads its result from Dt.
            RctDataFn.GetDcPendingforbilling(Dt, Trim(txtBranch.Text), Trim(TxtCrCode.Text))

            For Each Dr1 As DataRow In Dt.Rows
                ' Values are added by position, so their order must match the column order above.
                ' The note date is shown as dd/MM/yyyy, but LPODATE is kept as yyyy-MM-dd.
                Dt3.Rows.Add(RnullS(Dr1("SH_NO")), Format(Dr1("SH_DT"), "dd/MM/yyyy"), rnull(Dr1("SH_ID")),
                                                            RnullS(Dr1("LPO")), Format(Dr1("LPODATE"), "yyyy-MM-dd"), RnullS(Dr1("REMARK")), rnull(Dr1("DISCOUNT")),
                                                            RnullS(Dr1("SH_RC")), RnullS(Dr1("SH_MOB")), RnullS(Dr1("SH_SHIP1")), RnullS(Dr1("SH_SHIP2")),
                                                             RnullS(Dr1("SH_SHIP3")), RnullS(Dr1("SH_WORKORDERNO")), RnullS(Dr1("SH_NOTES")), RnullS(Dr1("SH_CURCOD")), RnullS(Dr1("SH_CURNAME")),
                                                              rnull(Dr1("SH_CURRATE")), rnull(Dr1("SH_EXPORT")), rnull(Dr1("SH_DECPOS")))

            Next
            ' Sel is added last, so it shows as the last grid column, and before the table is
            ' bound, so that the grid has a column for it. Its default of False leaves every note
            ' unselected at first.
            myDataColumn = New DataColumn("Sel")
            myDataColumn.DataType = Type.GetType("System.Boolean")
            myDataColumn.DefaultValue = False
            Dt3.Columns.Add(myDataColumn)
            DgvPend.DataSource = Dt3
            DgvPend.EnableHeadersVisualStyles = False
            DgvPend.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSeaGreen
            DgvPend.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With DgvPend.Columns
                ' The hidden columns keep each note's header values in the row for later reading.
                ' Only DCNo, Date, LPO, LPODATE and Sel stay visible.
                .Item("Id").Visible = False
                .Item("REMARK").Visible = False
                .Item("DISCOUNT").Visible = False
                .Item("RC").Visible = False
                .Item("MOBILE").Visible = False
                .Item("SHIP1").Visible = False
                .Item("SHIP2").Visible = False
                .Item("SHIP3").Visible = False
                .Item("WorkOrderNo").Visible = False
                .Item("Notes").Visible = False
                .Item("CURCOD").Visible = False
                .Item("CURRENCY").Visible = False
                .Item("CURRATE").Visible = False
                .Item("EXPORT").Visible = False
                .Item("DECPOS").Visible = False
            End With
            DgvPend.Focus()

        End Sub
#End Region
#Region "Pending Rate Details"
        ''' <summary>
        ''' Shows rate history for the item on the current KtFlex1 row. Column 2 supplies the
        ''' caption, and column 23 is the key passed to the lookup, the same cell SetGrid saves as
        ''' TRD_PMID.
        ''' </summary>
        Private Sub Get_RateDetails()

            GrpCusrate.Visible = True
            Lblcusrate.Visible = True
            Lblcusrate.Text = KtFlex1.TextMatrix(KtFlex1.Row, 2)
            Dim Dt3 As New DataTable
            Dt3 = New DataTable
            Dt3.Clear()
            Dt3.Columns.Add(New DataColumn("Branch", GetType(String)))
            Dt3.Columns.Add(New DataColumn("BillNo", GetType(String)))
            Dt3.Columns.Add(New DataColumn("Date", GetType(String)))
            Dt3.Columns.Add(New DataColumn("Rate", GetType(String)))
            Dt3.Columns.Add(New DataColumn("Packing", GetType(String)))
            Dt3.Columns.Add(New DataColumn("Discount%", GetType(String)))

            ' The lookup is narrowed to the current customer's account through Cusdata.Acid.
            BilldataFn.GetCusrate(Dt, rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)), Cusdata.Acid)

            For Each Dr1 As DataRow In Dt.Rows
                ' Rates are formatted with the current Decpos, so they follow the decimal places
                ' of the note being billed. Packing joins the unit and trimmed bundle, so "BOX"
                ' and " 12 " give "BOX(12)".
                Dt3.Rows.Add(RnullS(Dr1("SD_BRCOD")), RnullS(Dr1("SD_NO")), Format(Rnulld(Dr1("SD_DT")), "dd/MM/yyyy"),
                                                 TransformN(rnull(Dr1("SD_SRT")), 12, Decpos, True),
                                                 RnullS(Dr1("SD_UOM")) & "(" & Trim(RnullS(Dr1("SD_BUN"))) & ")", TransformN(rnull(Dr1("SD_DISPER")), 6, 2, True))

            Next
            DgvRate.DataSource = Dt3
            DgvRate.EnableHeadersVisualStyles = False
            DgvRate.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue

            DgvRate.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With DgvPend.Columns

            End With
            ' Focus goes back to the pending-notes grid rather than the rate grid.
            DgvPend.Focus()

        End Sub
#End Region
#Region "Grid For Saving"
        ''' <summary>
        ''' Rebuilds SpDt from scratch on every call, so rows from an earlier save never build up.
        ''' Its columns follow the item fields (TRD_) and then the header fields (TRH_), which are
        ''' repeated on every row.
        ''' </summary>
        Private Sub SetGrid()
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("TRD_SNO", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_PC", GetType(String)))
            SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_QTY", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_BUN", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_FRQ", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_SRT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_MRP", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_DIS", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_TAX", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_TOT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_STID", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_INV", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_DISAMT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_TAXAMT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_DEPT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_NRT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_DES", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_OCOD", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_CESS", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_CESS2", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_ART", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_CESSAMT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_PMID", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_UOM", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_SHID", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_SDID", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_REM2", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRD_REM3", GetType(String)))

            SpDt.Columns.Add(New DataColumn("TRH_SONO", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRH_NOTES", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRH_CURRATE", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRH_CURCOD", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRH_CURNAME", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRH_EXPORT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRH_TAX", GetType(String)))
            SpDt.Columns.Add(New DataColumn("TRH_DECPOS", GetType(String)))

            Dim i As Integer
            ' Row 0 is skipped because it holds the grid's headings. Only rows with text in column
            ' 1 are copied.
            For i = 1 To KtFlex1.Rows - 1

                ' The length is converted to a Boolean, so any non-zero length counts as filled
                ' and a blank or all-space cell skips the row.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) Then
                    ' TRD_SNO takes the grid row index, so if rows 1, 2 and 4 are filled they are
                    ' saved as 1, 2 and 4. Grid columns 24 and 25 are not copied. The 37 values
                    ' must keep the same order as the 37 columns above.
                    SpDt.Rows.Add(i, RnullS(KtFlex1.TextMatrix(i, 1)), RnullS(KtFlex1.TextMatrix(i, 2)), rnull(KtFlex1.TextMatrix(i, 3)),
                                   rnull(KtFlex1.TextMatrix(i, 4)), rnull(KtFlex1.TextMatrix(i, 5)), rnull(KtFlex1.TextMatrix(i, 6)),
                                   rnull(KtFlex1.TextMatrix(i, 7)), rnull(KtFlex1.TextMatrix(i, 8)), rnull(KtFlex1.TextMatrix(i, 9)),
                                   rnull(KtFlex1.TextMatrix(i, 10)), rnull(KtFlex1.TextMatrix(i, 11)), rnull(KtFlex1.TextMatrix(i, 12)),
                                   rnull(KtFlex1.TextMatrix(i, 13)), rnull(KtFlex1.TextMatrix(i, 14)), RnullS(KtFlex1.TextMatrix(i, 15)),
                                   rnull(KtFlex1.TextMatrix(i, 16)), RnullS(KtFlex1.TextMatrix(i, 17)), RnullS(KtFlex1.TextMatrix(i, 18)),
                                   rnull(KtFlex1.TextMatrix(i, 19)), rnull(KtFlex1.TextMatrix(i, 20)), rnull(KtFlex1.TextMatrix(i, 21)),
                                   rnull(KtFlex1.TextMatrix(i, 22)), rnull(KtFlex1.TextMatrix(i, 23)), RnullS(KtFlex1.TextMatrix(i, 26)),
                                     rnull(KtFlex1.TextMatrix(i, 27)), rnull(KtFlex1.TextMatrix(i, 28)), RnullS(KtFlex1.TextMatrix(i, 29)),
                                       RnullS(KtFlex1.TextMatrix(i, 30)), Trim(TxtSoNo.Text), Trim(TxtNotes.Text),
                                       Val(TxtCurrate.Text), Val(TxtCurcod.Text), Trim(LblCurrency.Text), IIf(ChkExport.Checked, 1, 0), (IIf(ChkTax.Checked, 1, 0)),
                                       Decpos)
                End If
            Next
        End Sub
#End Region

#Region "Data Saving"
        ''' <summary>
        ''' Gathers everything a save needs into Billdata. The items, payments and add/less entries
        ''' are each serialised as XML strings. Every path that reaches the end returns True, and an
        ''' exception from any step propagates to the caller instead.
        ''' </summary>
        Private Function Setdata() As Boolean
            Dim Sw1 As StringWriter = New StringWriter()
            Dim Sw2 As StringWriter = New StringWriter()
            Dim DtP As DataTable = New DataTable
            Dim Sw4 As StringWriter = New StringWriter()
            Dim Offerdt As DataTable = New DataTable
            Dim Sw5 As StringWriter = New StringWriter()
            ' SetGrid must run before SpDt is written, or an out-of-date item table would be
            ' saved.
            SetGrid()
            ' Renaming the table to "Table" makes each row's XML element use that name, the same
            ' element the fixed Offerdet string uses.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Sw1)
            ' The total discount percentage adds the voucher discount to the typed percentage, so
            ' 5 and 2.5 give 7.5. Val treats a blank label as 0.
            Billdata.Odis = Val(lblDisvoucher.Text) + Val(TxtDisper.Text)
            Billdata.Offerdis = Val(lblOffer.Text)
            Billdata.Billtype = CmbBtyp.SelectedIndex
            Billdata.Rc = Trim(TxtRc.Text)
            Billdata.Cuname = Cunm
            Billdata.Brcod = txtBranch.Text
            Billdata.Tdisamt = Val(lblDis.Text)
            Billdata.Taxamt = Val(LblTax.Text)
            Billdata.Netamt = Val(LblNet.Text)
            Billdata.Coiamt = Val(LblNet.Tag)
            Billdata.Cess = TCess
            Billdata.Cuid = Val(TxtCrCode.Tag)
            Billdata.Cess2 = Tcess2
            Billdata.Ftyp = Cusdata.Adftyp
            ' A ticked export box overrides the customer's own value with 2.
            If ChkExport.Checked = True Then Billdata.Ftyp = 2
            Billdata.Tot = Val(Lbltot.Text)
            Billdata.Balancetopay = Val(LblBalancetopay.Text)
            Billdata.CashPaid = Val(TxtCashPaid.Text)
            Billdata.Sramt = Val(LblRtn.Text)
            Billdata.Redeemed = Val(Lblredeemed.Text)
            ' Takes characters 5 to 14 of the trimmed entry, so "SR-R001234" gives "001234". An
            ' entry shorter than five characters gives an empty string.
            Billdata.RedeemNo = Trim(Mid(Trim(TxtRedeem.Text), 5, 10))
            Billdata.Srno = Trim(Mid(Trim(TxtCrno.Text), 5, 10))
            ' The credit amount counts both PayTot and the redeemed value.
            Billdata.Cramt = PayTot + Val(Lblredeemed.Text)
            Billdata.Crcode = Trim(TxtCrCode.Text)
            Billdata.CashPartPay = 0
            Billdata.MobileNo = Trim(TxtMob.Text)
            Billdata.Mob = ""
            Billdata.Orddet = Sw1.ToString
            Billdata.Ship1 = Trim(TxtShip1.Text)
            Billdata.Ship2 = Trim(TxtShip2.Text)
            Billdata.Ship3 = Trim(TxtShip3.Text)
            Billdata.Ship4 = ""
            Billdata.Orderno = Trim(txtorderno.Text)
            Billdata.Addless = Val(TxtAdd.Text)
            Billdata.Orderdate = Format(DtpOrdt.Value, "yyyy-MM-dd")
            ' The order id is read from the textbox Tag. ClearAll sets that Tag to "", which Val
            ' turns into 0.
            Billdata.Ohid = Val(txtorderno.Tag)
            Billdata.RateType = CmbRtyp.SelectedIndex
            ' DgvPay must be bound to a DataTable here. Setting TableName renames the grid's own
            ' bound table, because it is the same object.
            DtP = DgvPay.DataSource
            DtP.TableName = "Table"
            DtP.WriteXml(Sw2)
            Billdata.Paydet = Sw2.ToString

            Offerdt = DgvOffer.DataSource
            ' Offers are always passed as this fixed document holding one empty Table element,
            ' whatever DgvOffer shows.
            Billdata.Offerdet = "<NewDataSet><Table></Table></NewDataSet>"


            ' The add/less table is written the same way as the payment table, under the name
            ' "Table".
            AddLessDt = DgvAddLess.DataSource
            AddLessDt.TableName = "Table"
            AddLessDt.WriteXml(Sw5)
            Billdata.AddLessDet = Sw5.ToString
            Billdata.Remark = Trim(TxtRemark.Text)
            Return True
        End Function
#End Region

#Region "CLEAR DATA's"
        ''' <summary>
        ''' Returns the form to its starting state before the next document. Decpos goes back to
        ''' m_IDecpos, so the decimal places of a foreign-currency note don't carry over.
        ''' </summary>
        Private Sub ClearAll()
            PnlCurrency.Visible = False
            ChkExport.Checked = False
            ChkTax.Checked = False
            Decpos = m_IDecpos
            TxtCurcod.Text = ""
            TxtCurrate.Text = ""
            LblCurrency.Text = ""
            TxtRemark.Text = ""
            TxtMob.Text = ""
            ' Setting SelectedIndex to 0 needs the combo to hold at least one item, or it throws.
            CmbRtyp.SelectedIndex = 0
            lblOffer.Text = ""
            CmbBtyp.SelectedIndex = 0
            ChangedRate = 0
            Hfil = ""
            LblPack1.Text = ""
            ICardno = ""
            lblDisvoucher.Text = ""
            TxtAdd.Text = ""
            txtorderno.Text = ""
            txtorderno.Tag = ""
            DtpOrdt.Value = Date.Today
            TxtShip1.Text = ""
            TxtShip2.Text = ""
            TxtShip3.Text = ""
            FraSr.Visible = False
            FraRedeem.Visible = False
            LblRtn.Text = ""
            Lblredeemed.Text = ""
            TxtCrno.Text = ""
            TxtRedeem.Text = ""
            LblTax.Text = ""
            LblColtot.Text = ""
            lblDis.Text = ""
            LblNet.Text = ""
            Lbltot.Text = ""
            LblBalancetopay.Text = ""
            TxtCashPaid.Text = ""
            TxtCrCode.Text = ""
            LblCrcode.Text = ""
            TxtCrCode.Text = ""
            LblCrcode.Text = ""
            TxtRc.Text = ""
            LblRc.Text = ""
            CmbType.SelectedIndex = 0
            ' The add/less data is reset last, after every other field.
            AddLess_Scatter()
        End Sub
#End Region
#Region "Handles"
        Private Sub Billing_CausesValidationChanged(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles Me.CausesValidationChanged
        End Sub
        Private Sub Billing_Activated(ByVal sender As System.Object,
                                      ByVal e As System.EventArgs) Handles Me.Activated
            ' Each time the form is activated it returns to normal size, so a minimized window
            ' comes back in normal size.
            Me.WindowState = FormWindowState.Normal
        End Sub
#End Region
#Region "Form Closing"
        Private Sub SpRct_FormClosing(ByVal sender As Object,
                                      ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

            ' The second button, No, is the default, so pressing Enter at the prompt keeps the
            ' form open.
            If MsgBox("Do You Want to Exit", vbDefaultButton2 + vbQuestion + vbYesNo) = vbYes Then
                ' Sends two 20-character halves, each padded with spaces and then cut to 20, which
                ' makes one 40-character string.
                PoleDisplay(Mid("       COUNTER" + StrDup(20, " "), 1, 20) + Mid("       CLOSED" + StrDup(20, " "), 1, 20), 0)
                ' Turning off auto-validation stops the focused control's validation from blocking
                ' the close once the user has chosen to exit.
                Me.AutoValidate = Windows.Forms.AutoValidate.Disable
                e.Cancel = False
                My.Forms.Mainform.ToolStripStatusLabel1.Text = ""

            Else
                AltCash.Visible = False
                ' Cancelling the close keeps the form open and hides the AltCash panel.
                e.Cancel = True

            End If
        End Sub

#End Region

#Region "Keys"
        Private Sub SpRct_KeyDown(ByVal sender As Object,
         ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

            If e.KeyCode = Keys.Escape Then
                ' Escape first closes the sub panel and re-enables the main panel. Only when no
                ' sub panel is open does it close the form.
                If FraSub.Visible = True Then
                    PanelMain.Enabled = True
                    FraSub.Visible = False
                    TxtCrCode.Focus()
                Else
                    Me.Close()
                End If

            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter moves focus to the next control, except on buttons and grids, which keep
                ' their own Enter behaviour.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                    Exit Sub
                End If
                SendKeys.Send("{tab}")

            ElseIf e.KeyCode = Keys.F1 Then
                ' Printing from F1 runs only when the net amount is not zero.
                If Not Val(LblNet.Text) = 0 Then BtnPrint_Click(Me, e)

            ElseIf e.KeyCode = Keys.F2 Then
                ' F2 confirms cash only while the AltCash panel is showing.
                If AltCash.Visible Then BtnCashOk_Click(Me, e)

            ElseIf e.KeyCode = Keys.F4 Then
                Btnsave_Click(Me, e)

            ElseIf e.KeyCode = Keys.F9 Then
                CmdCust_Click(Me, e)

            ElseIf e.Alt = True And e.KeyCode = Keys.F10 Then
                If AltCash.Visible Then
                    BtnRedeem_Click(Me, e)
                    TxtRedeem.Focus()
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If AltCash.Visible Then
                    CmdSr_Click(Me, e)
                    TxtCrno.Focus()
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                BtnUpdate_Click(Me, e)
            ElseIf e.KeyCode = Keys.F7 Then
                BtnSub_Click(Me, e)
            ElseIf e.KeyData = (Keys.C Or Keys.Alt) Then
                Btnsave_Click(Me, e)
            End If

        End Sub
        Private Sub QtyPlus()

        End Sub
        Private Sub QtyMinus()

        End Sub

        Private Sub SpRct_KeyPress(ByVal sender As Object,
      ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        End Sub

#End Region
    End Class

End Namespace
