' Restores a held quote from an XML file, runs a sub-product lookup, and handles the notes,
' discount and export-currency inputs of the quote form. Picking a hold file rebuilds the header
' fields and the item grid from the file, then reruns the customer and rate-code validation and
' the total calculation. The sub-product, notes and rate overlays all follow one pattern:
' PanelMain is disabled while the overlay is shown, and enabled again when it closes. The currency
' code drives the shared Decpos value, which sets how rates and amounts are formatted both in the
' grid and in the lookup columns.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports System.Drawing
Imports System.Security.Cryptography
Imports Ionic.Zip
Imports DevExpress.XtraEditors


Namespace allaNia
Partial Public Class QUOTE
    Inherits System.Windows.Forms.Form

    Private Sub ListHold_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListHold.KeyDown
        ' Only Enter loads a file. The list is hidden before the empty-name check, so an empty
        ' pick still closes it.
        If e.KeyCode = Keys.Enter Then

            Try
                Hfil = ListHold.Text
                ListHold.Visible = False


                If Len(Trim(Hfil)) = 0 Then Exit Sub

                Dim Xhold As New System.Xml.XmlDocument
                ' With no resolver, the load does not fetch external entities or DTDs that the
                ' hold file may reference.
                Xhold.XmlResolver = Nothing
                ' The hold file is read from the hold folder under the application's startup
                ' folder, using the list entry as the file name.
                Xhold.Load(Application.StartupPath & "\hold\" & Hfil)

                Dim K As System.Xml.XmlNodeList
                Dim J As System.Xml.XmlNode
                ' Clears the grid before the loop, because each node writes into the grid's
                ' current last row and then adds a new blank row after it.
                ClearFlex()
                K = Xhold.DocumentElement.SelectNodes("/DocumentElement/Table")
                ' Each Table node is one item line, but the header fields are also read from every
                ' node. Each accepted node overwrites them, so the last node whose product exists
                ' supplies the header values.
                For Each J In K
                    Dim _Srate, _Mrp, _drate, _Tax, _Amount As Double
                    Qty = 0
                    _Amount = 0
                    _Tax = 0
                    _drate = 0
                    _Mrp = 0
                    _Srate = 0
                    Stid = 0
                    TxtPc.Text = Trim(RnullS(J.SelectSingleNode("TRD_PC").InnerText))

                    ProDataFn.GetProMas(TxtPc.Text, ProData)
                    ' A node whose product code is not in the product master is skipped entirely:
                    ' no grid row is added and its header values are not applied.
                    If ProData.CPM_EXIST = True Then

                        TxtDisper.Text = rnull(J.SelectSingleNode("TRH_DISPER").InnerText)
                        TxtCrCode.Text = RnullS(J.SelectSingleNode("TRH_CUCOD").InnerText)
                        TxtRemark.Text = RnullS(J.SelectSingleNode("TRH_REM").InnerText)
                        TxtRc.Text = RnullS(J.SelectSingleNode("TRH_RC").InnerText)
                        TxtShip1.Text = RnullS(J.SelectSingleNode("TRH_SHIP1").InnerText)
                        TxtShip2.Text = RnullS(J.SelectSingleNode("TRH_SHIP2").InnerText)
                        TxtShip3.Text = RnullS(J.SelectSingleNode("TRH_SHIP3").InnerText)
                        txtorderno.Text = RnullS(J.SelectSingleNode("TRH_ORNO").InnerText)
                        DtpOrdt.Value = Rnulld(J.SelectSingleNode("TRH_ORDT").InnerText)
                        txtorderno.Tag = rnull(J.SelectSingleNode("TRH_OHID").InnerText)
                        ' An index outside the combo's item range throws. The Catch below reports
                        ' it, and any rows already added stay in the grid.
                        CmbRtyp.SelectedIndex = rnull(J.SelectSingleNode("TRH_RTYP").InnerText)
                        TxtNotes.Text = RnullS(J.SelectSingleNode("TRH_NOTES").InnerText)
                        TxtCurrate.Text = rnull(J.SelectSingleNode("TRH_CURRATE").InnerText)
                        TxtCurcod.Text = RnullS(J.SelectSingleNode("TRH_CURCOD").InnerText)
                        LblCurrency.Text = RnullS(J.SelectSingleNode("TRH_CURNAME").InnerText)
                        ' Setting Checked raises ChkExport_CheckedChanged when the value changes,
                        ' which also updates Export and the currency panel.
                        ChkExport.Checked = IIf(rnull(J.SelectSingleNode("TRH_EXPORT").InnerText) = 1, True, False)
                        ChkTax.Checked = IIf(rnull(J.SelectSingleNode("TRH_TAX").InnerText) = 1, True, False)

                        ' Decpos is read from the file only for export quotes. Otherwise the value
                        ' already in Decpos is used to format the rate and amount columns below.
                        If ChkExport.Checked = True Then
                            Decpos = rnull(J.SelectSingleNode("TRH_DECPOS").InnerText)
                            PnlCurrency.Visible = True
                        End If

                        ' Column 0 holds the serial number, which is the row index. Row 0 is taken
                        ' as the header, so the first item gets serial 1.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1

                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Trim(RnullS(J.SelectSingleNode("TRD_QTY").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(J.SelectSingleNode("TRD_BUN").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(RnullS(J.SelectSingleNode("TRD_FRQ").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN((rnull(J.SelectSingleNode("TRD_SRT").InnerText)), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN((rnull(J.SelectSingleNode("TRD_MRP").InnerText)), 12, Decpos, True, "")
                        ' The discount percentage is always shown with 2 decimals, whatever Decpos
                        ' is. The money columns use Decpos.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN((rnull(J.SelectSingleNode("TRD_DIS").InnerText)), 6, 2, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN((rnull(J.SelectSingleNode("TRD_TAX").InnerText)), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN((rnull(J.SelectSingleNode("TRD_TOT").InnerText)), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = rnull(J.SelectSingleNode("TRD_STID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = rnull(J.SelectSingleNode("TRD_INV").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN((rnull(J.SelectSingleNode("TRD_DISAMT").InnerText)), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN((rnull(J.SelectSingleNode("TRD_TAXAMT").InnerText)), 12, Decpos, True, "")

                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = RnullS(J.SelectSingleNode("TRD_DEPT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN((rnull(J.SelectSingleNode("TRD_NRT").InnerText)), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(J.SelectSingleNode("TRD_DES").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = TxtPc.Text

                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(J.SelectSingleNode("TRD_CESS").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(J.SelectSingleNode("TRD_CESS2").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(J.SelectSingleNode("TRD_ART").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(J.SelectSingleNode("TRD_CESSAMT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(J.SelectSingleNode("TRD_PMID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = RnullS(J.SelectSingleNode("TRD_REM2").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = RnullS(J.SelectSingleNode("TRD_REM3").InnerText)

                        ' Growing the grid leaves a fresh empty row at the end, and the next node
                        ' fills that row.
                        KtFlex1.Rows = KtFlex1.Rows + 1
                    End If
                Next
                ' The validating handlers are called directly with Nothing as the event args, so
                ' that the customer and rate-code lookups run again for the restored header
                ' values.
                TxtCrCode_Validating(Me, Nothing)
                TxtRc_Validating(Me, Nothing)
                ' Totals are recomputed from the grid rather than taken from any total stored in
                ' the file.
                Calc_Total()

                TxtCrCode.Focus()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub PanelMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelMain.Paint

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtnar.TextChanged

    End Sub

    Private Sub KtFlex1_KeyUpEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub

    Private Sub BtnRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRate.Click
        ' Closes the rate overlay and gives control back to the main panel.
        GrpCusrate.Visible = False
        PanelMain.Enabled = True
        KtFlex1.Focus()
    End Sub

    Private Sub BtnSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSub.Click
        ' Opens the sub-product search as an overlay. The search text and the previous results are
        ' cleared, so each search starts empty.
        PanelMain.Enabled = False
        FraSub.Visible = True
        FraSub.BringToFront()
        TxtSub.Text = ""
        Dgvsub.DataSource = Nothing
        TxtSub.Focus()
    End Sub

    Private Sub TxtSub_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSub.Validating
        Dim dtprd As New DataTable
        Dim SqlDs As New DataSet
        dtprd = New DataTable
        dtprd.Clear()
        ' Binds an empty table first, so the old results are removed from view before the service
        ' call returns.
        Dgvsub.DataSource = dtprd
        SqlDs = DbService1.fvGetSUBPRODUCTS(m_Constring, Trim(TxtSub.Text), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        dtprd = SqlDs.Tables(0)
        Dgvsub.DataSource = dtprd
        ' The label shows the code and name from the first result row. If nothing is found, the
        ' label keeps its previous text.
        If SqlDs.Tables(0).Rows.Count > 0 Then
            LblSub.Text = RnullS(SqlDs.Tables(0).Rows(0).Item("SC_cod")) & " " & RnullS(SqlDs.Tables(0).Rows(0).Item("SC_NM"))
        End If

        Dgvsub.EnableHeadersVisualStyles = False
        Dgvsub.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgvsub.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' This column setup expects the result set to contain every column named here.
        With Dgvsub.Columns
            .Item("PM_cod").HeaderText = "Code"
            .Item("PM_nm").HeaderText = "Item"
            .Item("brcod").HeaderText = "Branch"

            .Item("PM_nm").Width = 500
            .Item("PARTNO").Width = 200
            .Item("SC_COD").Visible = False
            .Item("SC_NM").Visible = False

            .Item("Stock").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str puts a leading space before positive numbers, and Trim removes it. For example,
            ' m_Iqtypos 3 gives "N3", so 1234.5 is shown as 1,234.500.
            .Item("Stock").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))
            .Item("Rate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Rate and C_Price use the currency's decimal places (Decpos) rather than the quantity
            ' decimals.
            .Item("Rate").DefaultCellStyle.Format = "N" & Trim(Str(Decpos))

            .Item("C_Price").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("C_Price").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("C_Price").DefaultCellStyle.Format = "N" & Trim(Str(Decpos))

        End With

    End Sub

    Private Sub Btnsubexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsubexit.Click
        ' Closes the search overlay and clears the label, so the next search does not show a stale
        ' sub-product.
        PanelMain.Enabled = True
        FraSub.Visible = False
        LblSub.Text = ""
        TxtCrCode.Focus()
    End Sub

    Private Sub TxtCrCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCrCode.TextChanged

    End Sub

    Private Sub TxtDisper_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDisper.TextChanged

    End Sub

    Private Sub TxtDisper_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtDisper.Validating
        ' A changed discount percentage is applied to the totals at once.
        Calc_Total()
    End Sub

    Private Sub TxtIdisamt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdisamt.TextChanged

    End Sub

    Private Sub TxtIdisamt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtIdisamt.Validating
        ' Turns an amount discount into the percentage that Calc_Total uses. For example, 50 off a
        ' total of 400 gives 50 / 400 × 100 = 12.5 in TxtDisper. Nothing happens when either value
        ' is zero, which also avoids dividing by zero.
        If Val(TxtIdisamt.Text) <> 0 And Val(Lbltot.Text) <> 0 Then
            TxtDisper.Text = Val(TxtIdisamt.Text) / Val(Lbltot.Text) * 100

            Calc_Total()

        End If
    End Sub

    Private Sub BtnNotesClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNotesClose.Click
        PanelNotes.Visible = False
        PanelMain.Enabled = True

        BtnNotes.Focus()
    End Sub

    Private Sub BtnNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNotes.Click
        ' Same overlay pattern as the sub-product search. The main panel stays disabled until
        ' BtnNotesClose re-enables it.
        PanelMain.Enabled = False
        PanelNotes.BringToFront()
        PanelNotes.Visible = True
        TxtNotes.Focus()

    End Sub

    Private Sub ChkExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkExport.CheckedChanged
        ' Export controls whether the currency panel is shown. This handler also runs when code
        ' sets Checked, as the hold loader does.
        If ChkExport.Checked = True Then
            PnlCurrency.Visible = True

            Export = True
        Else
            PnlCurrency.Visible = False
            Export = False
        End If
    End Sub

    Private Sub ChkExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkExport.Click
        ' Repeats the CheckedChanged logic for the Click event, which is raised by clicks rather
        ' than by code setting Checked.
        If ChkExport.Checked = True Then
            PnlCurrency.Visible = True

            Export = True
        Else
            PnlCurrency.Visible = False
            Export = False
        End If
    End Sub

    Private Sub TxtCurcod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCurcod.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the currency search, with the code box passed in as the field to fill.
            M_SrchCURRENCY(TxtCurcod)
        End If

    End Sub

    Private Sub TxtCurcod_Validating1(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCurcod.Validating
        ' The typed code is converted with Val, so text that is not numeric looks up code 0.
        AcdataFn.GetCurrency(Val(TxtCurcod.Text), Acdata, DbService1)
        If Acdata.Cuexists = True Then
            LblCurrency.Text = Acdata.Cunm
            Decpos = Acdata.DECPOS
            ' Tag holds the last code that passed validation. The master rate replaces the current
            ' rate only when the code has changed or the rate is zero. For example, if Tag is "5"
            ' and the user has edited the rate to 3.75, validating code 5 again keeps 3.75.
            If Val(TxtCurcod.Text) <> Val(TxtCurcod.Tag) Or Val(TxtCurrate.Text) = 0 Then
                TxtCurrate.Text = Acdata.Curate
            End If
            If Val(TxtCurrate.Text) = 0 Then
                ' A zero master rate falls back to 1, so currency conversion never multiplies by
                ' zero.
                TxtCurrate.Text = "1"
            End If
            TxtCurcod.Tag = TxtCurcod.Text
        Else
            ' An unknown code cancels validation, so focus stays in the currency box until a valid
            ' code is entered.
            e.Cancel = True
        End If

    End Sub

    Private Sub TxtCurcod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurcod.TextChanged

    End Sub


End Class
End Namespace
