' Loads an existing quotation from the database service back onto the form so it can be edited or
' revised. Both routines fetch the quotation's rows, fill the header text boxes from the SH_
' fields, and add one grid line per product row whose code still exists in the product master.
' They finish by recomputing totals. BtnEdit_Click asks for the number, clears the grid first and
' flags edit mode in BtnEdit.Tag. Revised reuses the number already in txtorderno, also restores
' currency and export settings, and adds onto whatever the grid already holds.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Namespace allaNia
Partial Public Class QUOTE
    Inherits System.Windows.Forms.Form

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click

        Dim DtOrder As DataTable = New DataTable()
        Dim DsOrder As DataSet = New DataSet()

        ' The prompt text is upper-cased before the lookup, so a typed "q12" is sent as "Q12";
        ' Ebillno is a field, so the number stays available to other code after this handler ends.
        Ebillno = ""
        Ebillno = InputBox("Quotation No.")
        Ebillno = UCase(Ebillno)

        DbService1.Url = m_URL

        ' The service returns every detail row of the quotation, each carrying the header columns
        ' as well, so the loop below rewrites the header boxes once per row.
        DsOrder = DbService1.fvGetQUOTFOREDIT(m_Constring, Ebillno, Trim(txtBranch.Text), "<db-user>", "<db-password>")

        DtOrder = DsOrder.Tables(0)
        ' The grid is emptied before loading, so a second edit replaces the lines instead of
        ' adding to them.
        ClearFlex()
        For Each row As DataRow In DtOrder.Rows
            TxtCrCode.Text = RnullS(row("SH_CUCOD"))
            TxtRc.Text = RnullS(row("SH_RC"))
            txtorderno.Text = RnullS(row("SH_ORDNO"))
            TxtRemark.Text = RnullS(row("sh_rem"))
            ' TransformN formats the header discount to width 10 with 4 decimals, and Trim removes
            ' the padding before it goes into the text box.
            TxtDisper.Text = Trim(TransformN(rnull(row("sh_disper")), 10, 4, True))
            TxtIdisamt.Text = rnull(row("SH_DISAMT"))
            TxtShip1.Text = RnullS(row("sh_ship1"))
            TxtShip2.Text = RnullS(row("sh_ship2"))
            TxtShip3.Text = RnullS(row("sh_ship3"))
            TxtNotes.Text = RnullS(row("sh_notes"))
            Txtnar.Text = RnullS(row("sh_nar"))
            ' Any nonzero export value ticks the box; only 0 leaves it unticked.
            ChkExport.Checked = IIf(rnull(row("sh_export")) = 0, False, True)
            DtpOrdt.Value = Rnulld(row("SH_ORDDT"))
            TxtAdd.Text = rnull(row("sh_add"))
            ' The Tag keeps the quotation's own SH_DT as yyyy-MM-dd text, separate from the order
            ' date shown in the picker.
            DtpOrdt.Tag = Format(Rnulld(row("SH_DT")), "yyyy-MM-dd")
            ' An approved quotation stops the load at its first row, before Calc_Total, the focus
            ' call and the edit flag on BtnEdit.Tag.
            If rnull(row("SH_APPROVALFLG")) <> 0 Then
                MsgBox("This Quotation is closed ! Cannot Edit")
                Exit Sub
            End If
            ' The Validating handlers are called directly with Nothing as the event args, so they
            ' must not read e.
            TxtRc_Validating(Me, Nothing)
            TxtCrCode_Validating(Me, Nothing)
            TxtPc.Text = Trim(RnullS(row("SD_PC")))
            ProDataFn.GetProMas(TxtPc.Text, ProData)
            ' A row whose product code is not found in the master is skipped, so its amounts are
            ' left out of the grid and of Calc_Total.
            If ProData.CPM_EXIST Then
                ' Each row writes into the last grid row and then adds a new empty one; column 0
                ' gets that row's index as the line number.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = TxtPc.Text
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                ' The stored quantity is divided by the bundle size, e.g. SD_QTY 24 with SD_BUN 12
                ' shows 2.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(row("SD_QTY")) / rnull(row("SD_BUN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(row("SD_BUN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(RnullS(row("SD_FRQ")))
                ' The rate is scaled from the SD_UN unit to the bundle, e.g. SD_SRT 5, SD_UN 1,
                ' SD_BUN 12 gives 60, rounded to Decpos decimals.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN((rnull(row("SD_SRT")) / rnull(row("SD_UN")) * rnull(row("SD_BUN"))), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(row("SD_MRP")), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(row("SD_DISPER")), 6, 2, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(row("SD_STPER")), 6, 2, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(row("SD_AMT")), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = rnull(row("SD_STID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = ProData.CPm_Inv
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(rnull(row("SD_DISAMT")), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(rnull(row("SD_TAXAMT")), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = RnullS(ProData.Cpm_Dept)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(row("SD_LCOST")), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(row("SD_DES"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = TxtPc.Text
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(row("SD_CESS"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(row("SD_CESS2"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(row("SD_SRT"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(row("SD_CESSAMT"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(row("SD_PMID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = RnullS(row("SD_REM2"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = RnullS(row("SD_REM3"))

                KtFlex1.Rows = KtFlex1.Rows + 1
            End If
            ' Edit mode is flagged only after at least one row loads past the approval check.
            BtnEdit.Tag = "Y" ' for edit record
        Next
        ' Totals are rebuilt from the grid contents after every row has been added.
        Calc_Total()
        KtFlex1.Focus()
    End Sub
    ''' <summary>
    ''' Reloads the quotation numbered in txtorderno without a prompt and without clearing the grid,
    ''' so new lines are added below any that are already present.
    ''' </summary>
    Private Sub Revised()
        Dim DtOrder As DataTable = New DataTable()
        Dim DsOrder As DataSet = New DataSet()
        DbService1.Url = m_URL

        DsOrder = DbService1.fvGetQUOTFOREDIT(m_Constring, txtorderno.Text, Trim(txtBranch.Text), "<db-user>", "<db-password>")

        DtOrder = DsOrder.Tables(0)

        For Each row As DataRow In DtOrder.Rows
            TxtCrCode.Text = RnullS(row("SH_CUCOD"))
            TxtRc.Text = RnullS(row("SH_RC"))
            ' This approval check runs on each row, and it stops the load before the other header
            ' fields of that row are filled in.
            If rnull(row("SH_APPROVALFLG")) <> 0 Then
                MsgBox("This Quotation is closed ! Cannot Edit")
                Exit Sub
            End If
            TxtRc_Validating(Me, Nothing)
            TxtCrCode_Validating(Me, Nothing)
            TxtPc.Text = Trim(RnullS(row("SD_PC")))
            ' Unlike BtnEdit_Click, the discount percent is copied as it comes, without TransformN
            ' formatting.
            TxtDisper.Text = rnull(row("SH_DISPER"))
            TxtRemark.Text = RnullS(row("SH_REM"))
            TxtShip1.Text = RnullS(row("SH_SHIP1"))
            TxtShip2.Text = RnullS(row("SH_SHIP2"))
            TxtShip3.Text = RnullS(row("SH_SHIP3"))
            TxtNotes.Text = RnullS(row("SH_NOTES"))
            Txtnar.Text = RnullS(row("SH_NAR"))
            ' Currency code, rate and name are restored here but not in BtnEdit_Click.
            TxtCurcod.Text = RnullS(row("SH_CURCOD"))
            TxtCurrate.Text = rnull(row("SH_CURRATE"))
            LblCurrency.Text = RnullS(row("SH_CURNAME"))
            ' Export settings are only turned on here. When SH_EXPORT is not 1, ChkExport, Decpos
            ' and the panel keep their earlier state, and Decpos then sets the decimals of every
            ' amount column below.
            If rnull(row("SH_EXPORT")) = 1 Then
                ChkExport.Checked = True
                Decpos = CInt(rnull(row("SH_DECPOS")))
                PnlCurrency.Visible = True
            End If
            ProDataFn.GetProMas(TxtPc.Text, ProData)
            If ProData.CPM_EXIST Then
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = TxtPc.Text
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(row("SD_QTY")) / rnull(row("SD_BUN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(row("SD_BUN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(RnullS(row("SD_FRQ")))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN((rnull(row("SD_SRT")) / rnull(row("SD_UN")) * rnull(row("SD_BUN"))), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(row("SD_MRP")), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(row("SD_DISPER")), 6, 2, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(row("SD_STPER")), 6, 2, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(row("SD_AMT")), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = rnull(row("SD_STID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = ProData.CPm_Inv
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(rnull(row("SD_DISAMT")), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(rnull(row("SD_TAXAMT")), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = RnullS(ProData.Cpm_Dept)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(row("SD_LCOST")), 12, Decpos, True)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(row("SD_DES"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = TxtPc.Text
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(row("SD_CESS"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(row("SD_CESS2"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(row("SD_SRT"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(row("SD_CESSAMT"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(row("SD_PMID"))
                ' Column 26 gets the unit of measure, which BtnEdit_Click does not fill.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = RnullS(row("SD_UOM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = RnullS(row("SD_REM2"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = RnullS(row("SD_REM3"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            End If

        Next
        ' Totals cover every row in the grid, including lines that were there before this load.
        Calc_Total()
        KtFlex1.Focus()
    End Sub
End Class
End Namespace
