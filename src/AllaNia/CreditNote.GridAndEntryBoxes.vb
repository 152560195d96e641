' Handles the credit note form's return grid and entry boxes. Grid edits and discount changes feed
' into Packdisplay and Calc_Total. The account box accepts only accounts of type "1" with an
' allowed unit type, and the loyalty box checks its number against the loyalty master; each stores
' the matched id or code in its Tag. The recall button fills the grid from a bill fetched through
' the web service, one row per kept line, and then totals it. The amount discount is converted to
' a percentage before totalling.
Namespace allaNia
Partial Public Class CreditNote
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        ' Keeps the cursor in the product code column until the row has a code, so no other cell
        ' on an empty row can be edited.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
    End Sub

    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        ' As Billing's grid: a quantity shows the line's packs (Packdisplay totals the lines), an
        ' edit right of the pack column totals them at once.
        If KtFlex1.Col = 3 Then
            Packdisplay()
        ElseIf KtFlex1.Col > 4 Then
            Calc_Total()
        End If
    End Sub

    Private Sub TxtCno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCno.TextChanged

    End Sub

    Private Sub TxtLno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLno.TextChanged

    End Sub

   
    Private Sub Txtaccod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtaccod.KeyDown
        ' F3 opens the account search limited to unit types CA, BA and SD.
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(Me.Txtaccod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If
    End Sub

    Private Sub Txtaccod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtaccod.Validating
        With Me.Txtaccod
            ' Moving focus to a cancel, exit, copy or update button skips the check, so the form
            ' can be left with a bad code.
            If ActiveControl Is Me.BtnCancel Or ActiveControl Is btnexit Or ActiveControl Is BtnCopy Or ActiveControl Is BtnUpdate Then Exit Sub
            If Me.ActiveControl?.Name = "BtnPayexit" Then Exit Sub
            CusdataFn.GetAcmas(.Text, Cusdata, DbService1)
            If Cusdata.AcExists Then
                ' Only accounts of type "1" pass, and their unit type must be CA, BA, SD or SC; SC
                ' passes here although the F3 search does not list it.
                If Cusdata.Actyp <> "1" Then
                    e.Cancel = True
                    Exit Sub
                End If

                If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" And Cusdata.AcUntyp <> "SC" Then
                    e.Cancel = True
                    Exit Sub
                End If
                Me.lblaccod.Text = Cusdata.Acnm
                ' The account id is kept in the box's Tag, and its name is shown beside it.
                .Tag = Cusdata.Acid
            Else
                e.Cancel = True
                ' For an unknown non-empty code, the search opens, then a Tab is queued to move
                ' on; an empty box stays cancelled with no search.
                If Len(Trim(Txtaccod.Text)) <> 0 Then m_SrchAcmas(Me.Txtaccod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')") : SendKeys.Send("{tab}")
            End If
        End With
    End Sub

    Private Sub KtFlex1_KeyUpEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent
    End Sub

    Private Sub TxtCrCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCrCode.TextChanged

    End Sub

    Private Sub BtnSrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSrt.Click
        Dim Dt As DataTable = New DataTable
        Dim DS As DataSet = New DataSet
        Srv.Url = m_URL
        ' The bill is fetched by order number and branch, and the grid is cleared before any row
        ' is added.
        DS = Srv.fvGetrecallBillFORSRT(m_Constring, Trim(txtorderno.Text), Trim(txtBranch.Text))
        Dt = DS.Tables(0)
        ClearFlex()
        For Each dr As DataRow In Dt.Rows
            ' Lines flagged "*" are dropped, and so are lines whose customer differs from the
            ' credit note's or whose SD_TC is not "50".
            If RnullS(dr("SH_FLG")) = "*" Then Continue For
            If Trim(RnullS(dr("SH_CUCOD"))) <> Trim(TxtCrCode.Text) Or RnullS(dr("SD_TC")) <> "50" Then Continue For
            ' Header fields are set again from each kept line, before the product check, so the
            ' last kept line decides them.
            Me.CmbRtyp.SelectedIndex = rnull(dr("SH_RATETYP"))
            Me.DtpOrdt.Value = dr("SH_DT")
            Me.TxtDisper.Text = rnull(dr("SH_DISPER"))
            Pointamt = rnull(dr("p_pointamt"))
            PointBillamt = rnull(dr("p_billamt"))
            Plmid = rnull(dr("p_lmid"))
            Plmcod = RnullS(dr("p_lmcod"))
            ProDataFn.GetProMas(Trim(RnullS(dr("SD_PC"))), ProData)
            ' Lines whose product is not in the product master are skipped without a row.
            If Not ProData.CPM_EXIST Then Continue For
            ' Each line is written to the last grid row, and a new row is then added, so a blank
            ' row always trails the loaded lines; column 0 holds that row's index.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(dr("SD_PC"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(dr("SD_PN")) & " " & RnullS(dr("PM_BARCODE"))
            ' Quantity is shown in packs, for example SD_QTY 24 with sd_bun 12 shows 2.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(dr("SD_QTY")) / rnull(dr("sd_bun"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(dr("SD_BUN"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = rnull(dr("SD_FRQ"))
            ' The stored rate is rescaled by sd_bun over sd_un, for example SD_SRT 60, sd_un 6 and
            ' sd_bun 12 gives 120.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = rnull(dr("SD_SRT")) / rnull(dr("sd_un")) * rnull(dr("sd_bun"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = rnull(dr("SD_MRP"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(dr("SD_DISPER")), 6, 2, True)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(dr("SD_STPER")), 12, m_IDecpos, True)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(dr("SD_AMT")), 12, m_IDecpos, True)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = rnull(dr("SD_STID"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = rnull(ProData.CPm_Inv)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(rnull(dr("SD_DISAMT")), 12, m_IDecpos, True)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(rnull(dr("SD_TAXAMT")), 12, m_IDecpos, True)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = ""
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(dr("SD_LCOST")), 12, m_IDecpos, True)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = ""
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = RnullS(dr("SD_PC"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(dr("SD_CESS"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(dr("SD_CESS2"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(ProData.CPM_SRT)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(dr("SD_CESSAMT"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(ProData.CPM_ID)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = rnull(dr("SD_UN"))
            ' Column 25 holds billed plus free quantity, for example 24 plus 2 gives 26.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 25) = rnull(dr("SD_QTY")) + rnull(dr("SD_FRQ"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = RnullS(dr("SD_UOM"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = TransformN(rnull(dr("SD_promodisper")), 12, m_IDecpos, True)
            ' The bill's line, sent as TRD_SDID, ties the return to it.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 29) = rnull(dr("sd_id"))
            KtFlex1.Rows = KtFlex1.Rows + 1

        Next
        ' Totals are worked out once after all rows are loaded, then focus moves to the grid.
        Call Calc_Total()
        KtFlex1.Focus()
    End Sub


    Private Sub TxtDisper_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDisper.TextChanged

    End Sub

    Private Sub TxtDisper_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtDisper.Validating
        ' Any change to the discount percentage recomputes the totals when the box is left.
        Call Calc_Total()
    End Sub

 
    Private Sub TxtIdisamt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdisamt.TextChanged

    End Sub

    Private Sub TxtIdisamt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtIdisamt.Validating
        ' The amount is turned into a percentage of Lbltot, for example 50 on 1000 gives 5. If
        ' either value is zero, nothing is converted and the old percentage stays.
        If Val(TxtIdisamt.Text) <> 0 And Val(Lbltot.Text) <> 0 Then TxtDisper.Text = Val(TxtIdisamt.Text) / Val(Lbltot.Text) * 100 : Call Calc_Total()
    End Sub

   
    Private Sub TxtMob_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtMob.Validating
        ' Loyalty lookup runs only when loyalty is on in Sysc, searching by mobile number with
        ' mode 1.
        If Sysc.CusLoylty = 1 Then
            Csrdatafn.GetLoyaltyMas(Trim(TxtMob.Text), 1, Csrdata)
            If Csrdata.LmExist Then
                TxtMob.Tag = Csrdata.LmCode
                ' Inactive or frozen members leave the Tag empty. If the number is not found, the
                ' Tag keeps whatever it held before.
                If Csrdata.LMINACTIVE = 1 Or Csrdata.Loyfreeze = 1 Then TxtMob.Tag = ""
            End If
        End If
    End Sub

  
End Class
End Namespace
