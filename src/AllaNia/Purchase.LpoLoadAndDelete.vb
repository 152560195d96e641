' Three handlers of a purchase form fill the item grid KtFlex1 or delete the current voucher.
' BtnLpoCon_Click copies rows from DgvLpo2 into the grid. BtnDataloader_Click takes rows that a
' DataLoader dialog leaves in m_DataLoadDt, checks every code against the product master first,
' and loads only when all of them match. Both loading handlers write into the grid's last row and
' then add one row, so a blank row stays at the end, and both call Calc_Total afterwards.
' BtnDelete_Click sends three delete statements for the voucher number through a DBService web
' service.
Imports DevExpress.XtraSplashScreen

Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each DgvLpo2 row is looked up in the product master by its trimmed Code, and a row whose
    ''' code is not found is skipped without a message.
    ''' </summary>
    Private Sub BtnLpoCon_Click(sender As Object, e As EventArgs) Handles BtnLpoCon.Click
        Try
            Dim lm_amt As Double
            For Each r As DataGridViewRow In DgvLpo2.Rows
                With ProDataFn
                    .GetProMas(Trim(RnullS(DgvLpo2.Rows(r.Index).Cells("Code").Value)), ProData)
                    If ProData.CPM_EXIST Then
                        ' Free quantity as a percentage of Qty: Free 2 and Qty 10 give 20. A Qty
                        ' of zero is replaced by 1 so the division cannot fail.
                        lm_amt = (rnull(DgvLpo2.Rows(r.Index).Cells("Free").Value) / IIf(rnull(DgvLpo2.Rows(r.Index).Cells("Qty").Value) = 0, 1, rnull(DgvLpo2.Rows(r.Index).Cells("Qty").Value))) * 100
                        ' The last grid row is filled in place, and the Rows increment at the end
                        ' of the block adds a new blank row below it.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = Trim(RnullS(DgvLpo2.Rows(r.Index).Cells("Code").Value))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = Trim(RnullS(DgvLpo2.Rows(r.Index).Cells("Name").Value))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Trim(ProData.CPM_BARCODE)
                        ' Column 4 takes the Pending quantity, but the amount in column 11 uses
                        ' Qty times Rate, so Qty 5 and Rate 12.5 give 62.5.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Trim(TransformN(rnull(DgvLpo2.Rows(r.Index).Cells("Pending").Value), 10, 0, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(ProData.CPM_UNP)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Trim(TransformN(rnull(ProData.Cpm_Ptax), 6, 2, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = Trim(TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = Trim(TransformN(rnull(DgvLpo2.Rows(r.Index).Cells("Rate").Value), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = Trim(TransformN(rnull(DgvLpo2.Rows(r.Index).Cells("Qty").Value) * rnull(DgvLpo2.Rows(r.Index).Cells("Rate").Value), 12, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = ProData.CPM_COD
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 36) = ProData.CPM_ID
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 37) = ProData.CPM_UN
                        KtFlex1.Rows = KtFlex1.Rows + 1
                    End If
                End With
            Next
            ' Totals are recalculated once, after all rows are added. The LPO frame is then hidden
            ' and the buttons, account frame and grid are enabled again.
            Calc_Total()
            FraLpo.Visible = False
            PanelButtons.Enabled = True
            FraAc.Enabled = True
            KtFlex1.Enabled = True
            KtFlex1.Focus()
        Catch ex As Exception
            ' Any exception is shown as a message, and rows already added to the grid stay there.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TxtCurcod_StyleChanged(sender As Object, e As EventArgs) Handles TxtCurcod.StyleChanged

    End Sub

    Private Sub BtnDataloader_Click(sender As Object, e As EventArgs) Handles BtnDataloader.Click
        ' The headings are in the order the loops below use when they read dr1 by index: 0 code, 1
        ' product, 2 qty, 3 free, 4 rate, 5 and 6 discount, 7 batch, 8 expiry, 9 HSN, 10 selling
        ' rate, 11 MRP and 12 tax.
        Dim strall(13) As String, s As Integer = 0
        Dim dr As DataRow, ls_bar As String = ""
        Dim ds As New DataSet()
        s = 0
        ls_bar = ""
        strall(0) = "Code"
        strall(1) = "Product"
        strall(2) = "Qty"
        strall(3) = "Free"
        strall(4) = "BuyRate"
        strall(5) = "DiscPer"
        strall(6) = "DiscAmt"
        strall(7) = "Batch"
        strall(8) = "Expiry"
        strall(9) = "HSN"
        strall(10) = "SeRate"
        strall(11) = "MRP"
        strall(12) = "TAX%"

        ' M_dt collects the code and item of every imported row that has no product master entry.
        M_dt = New DataTable()
        M_dt.Clear()
        M_dt.Columns.Add(New DataColumn("Code", GetType(System.String)))
        M_dt.Columns.Add(New DataColumn("Item", GetType(System.String)))
        Dim dlf As New DataLoader
        dlf.Dl_Cols = 13
        dlf.Dl_flds = strall
        dlf.Dl_Hdg = strall
        ' m_DataLoadDt is emptied before the dialog opens, and both loops read from it after the
        ' dialog closes.
        m_DataLoadDt.Clear()
        dlf.ShowDialog()

        ClearFlex()
        SplashScreenManager.ShowDefaultWaitForm("Checking Master", "Please wait..")
        For Each dr1 As DataRow In m_DataLoadDt.Rows

            With ProDataFn
                ' The imported code is first turned into a barcode by GetBarcode, and the master
                ' lookup uses that barcode.
                ls_bar = .GetBarcode(RnullS(dr1(0)), 0, "", "")
                .GetProMas(ls_bar, ProData)
                If Not ProData.CPM_EXIST Then
                    M_dt.Rows.Add(RnullS(dr1(0)), RnullS(dr1(1)))
                End If
            End With
        Next

        ' If even one code is unmatched, Unmatched is called and nothing is loaded. The wait form
        ' is closed on this path as well as on the normal one.
        If M_dt.Rows.Count > 0 Then
            SplashScreenManager.CloseDefaultWaitForm()
            Unmatched()
            Exit Sub
        End If

        SplashScreenManager.CloseDefaultWaitForm()
        SplashScreenManager.ShowDefaultWaitForm("Downloading...", "Please wait..")
        ' The second pass repeats the same lookup for each row, and this time it fills the grid.
        For Each dr1 As DataRow In m_DataLoadDt.Rows
            With ProDataFn
                ls_bar = .GetBarcode(RnullS(dr1(0)), 0, "", "")
                .GetProMas(ls_bar, ProData)
                If ProData.CPM_EXIST Then
                    ' s counts only matched rows, so the serial numbers run 1, 2, 3 with no gaps.
                    s = s + 1
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = s
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = ProData.CPM_COD
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = ProData.CPM_BARCODE
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(dr1(2))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = ProData.CPM_UNP
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(dr1(7))

                    ' Expiry goes into column 7 only when it is not blank and its date is neither
                    ' 01-01-1900 nor 30-12-1899. Otherwise the column is left unchanged.
                    If Not Trim(RnullS(dr1(8))) = "" Then
                        If Not IsDBNull(dr1(8)) And Not Format(Rnulld(dr1(8)), "dd-MM-yyyy") = "01-01-1900" And Not Format(Rnulld(dr1(8)), "dd-MM-yyyy") = "30-12-1899" Then
                            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Format(Rnulld(dr1(8)), "dd-MM-yyyy")
                        End If
                    End If
                    ' Master values are written first as defaults. A non-zero value in the file
                    ' then replaces them, so TAX% 5 sets both columns 8 and 9 to 5.00, while 0
                    ' keeps the master tax.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Trim(TransformN(ProData.Cpm_Ptax, 10, 2, True, ""))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = Trim(TransformN(ProData.Cpm_Tps, 10, 2, True, ""))
                    If Not rnull(dr1(12)) = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Trim(TransformN(rnull(dr1(12)), 10, 2, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = Trim(TransformN(rnull(dr1(12)), 10, 2, True, ""))
                    End If
                    ' The buying rate uses 4 decimals here, while the LPO path uses m_IDecpos.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = Trim(TransformN(ProData.CPM_PRT, 12, 4, True, ""))
                    If Not rnull(dr1(4)) = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = Trim(TransformN(rnull(dr1(4)), 12, 4, True, ""))
                    End If
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Trim(TransformN(ProData.CPM_MRP, 12, m_IDecpos, True, ""))
                    If Not rnull(dr1(11)) = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Trim(TransformN(rnull(dr1(11)), 12, m_IDecpos, True, ""))
                    End If
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = Trim(TransformN(ProData.CPM_SRT, 12, m_IDecpos, True, ""))
                    If Not rnull(dr1(10)) = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = Trim(TransformN(rnull(dr1(10)), 12, m_IDecpos, True, ""))
                    End If
                    ' Free quantity is formatted with the quantity precision m_Iqtypos, not the
                    ' amount precision.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = Trim(TransformN(rnull(dr1(3)), 12, m_Iqtypos, True, ""))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = Trim(TransformN(rnull(dr1(5)), 6, 2, True, ""))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = Trim(TransformN(rnull(dr1(6)), 10, m_IDecpos, True, ""))
                    ' Column 23 gets the raw imported code, whereas the LPO path stores the
                    ' master's CPM_COD here.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = RnullS(dr1(0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 29) = RnullS(dr1(9)) 'Hsn
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 36) = ProData.CPM_ID
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 37) = ProData.CPM_UN
                    KtFlex1.Rows = KtFlex1.Rows + 1
                End If
            End With
        Next
        Calc_Total()
        SplashScreenManager.CloseDefaultWaitForm()
        KtFlex1.Focus()
    End Sub

    ''' <summary>
    ''' BtnDelete_Click removes the voucher's rows from three tables after the user confirms.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim ls_del As String = ""
        Dim DbServe As New DBService.DBService
        Dim drm As MsgBoxResult
        ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
        drm = MsgBox("Delete", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
        If drm = MsgBoxResult.Yes Then
            ' The header delete filters by voucher number and branch, with single quotes in the
            ' branch doubled. The detail and adjustment deletes filter by voucher number only. Val
            ' returns 0 for text that is not numeric.
            ls_del = "delete from trcthead where trh_vn=" & Val(txtVouNo.Text) & " and trh_brcod='" & Replace(Trim(txtBranch.Text), "'", "''") & "'"
            DbServe.Url = m_URL
            ' Each statement is sent in its own call, and the code does not check the result of
            ' any of them.
            DbServe.fbUPDAquery(m_Constring, ls_del, "YOUR_SERVICE_USER", "YOUR_SERVICE_KEY")
            ls_del = "delete from trctDET where trD_vn=" & Val(txtVouNo.Text)
            DbServe.fbUPDAquery(m_Constring, ls_del, "YOUR_SERVICE_USER", "YOUR_SERVICE_KEY")
            ls_del = "delete from trctADJ where RA_vn=" & Val(txtVouNo.Text)
            DbServe.fbUPDAquery(m_Constring, ls_del, "YOUR_SERVICE_USER", "YOUR_SERVICE_KEY")
            ' After the message the grid and form are cleared, and focus returns to the voucher
            ' number box.
            MsgBox("Deleted")
            ClearFlex()
            ClearAll()
            txtVouNo.Focus()
        End If

    End Sub
End Class
End Namespace
