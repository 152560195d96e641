' Loads order lines into the KtFlex1 grid, resets it, and saves the order. ClearFlex rebuilds the
' 34-column grid with a header row and one blank row. Scatter and DisplayCreated both call
' ClearFlex first, then copy each row of Dt into the grid's last row and add a new blank row after
' it. Scatter reads stored order columns and fills the header controls from RctData.
' DisplayCreated reads a different column set and numbers the lines itself. SaveData recalculates
' the total and, only when Setdata succeeds, stores RctData through RctdataFn.AddTLPO and switches
' the form to editing.
Imports DevExpress.XtraSplashScreen
Namespace allaNia
Partial Public Class LPONEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows an existing record. Header fields come from RctData and grid lines from Dt. When
    ''' Editing is False, it only resets the grid to its empty state and recalculates the total.
    ''' </summary>
    Private Sub Scatter()
        Dim ds As New DataSet, i As Integer
        Try
            i = 0
            If Editing Then
                With RctData
                    DtpBdt.Value = .Trhbilldt
                    TxtRem.Text = .Remark
                    txtSupCode.Text = .Trhsucod
                    txtBranch.Text = .Trhbc
                    lblSuplier.Text = RctData.TrhSupnm
                    TxtRef.Text = RctData.Ref
                    TxtCperson.Text = RctData.Cperson
                    TxtNotes.Text = RctData.Notes
                End With
            End If

            ' Resetting the grid leaves header row 0 plus blank row 1. The loop relies on that,
            ' because it always writes into row Rows - 1.
            ClearFlex()
            If Editing = True Then
                For Each row As DataRow In Dt.Rows
                    Git = 0 : Lms1 = 0 : Lms2 = 0 : CMS = 0
                    ' Type, terms, currency, rate and expiry date are set again for every Dt row.
                    ' Only the last row's values remain in the controls.
                    CmbType.SelectedIndex = rnull(row("BI_TYP"))
                    CmbTerms.SelectedIndex = rnull(row("BI_TERMS"))
                    CmbCur.Text = RnullS(row("BI_CUR"))
                    TxtRate.Text = rnull(row("BI_CURRATE"))
                    DtpExpdt.Value = Rnulld(row("BI_EXPDT"))
                    ' The serial number is taken from the stored bi_sno, not counted. Lines
                    ' therefore keep their saved numbering even if Dt comes back in a different
                    ' order.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(row("bi_sno"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(row("bi_pmcod"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(row("pm_nm"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(row("pm_un"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Trim(TransformN(rnull(row("bi_PSALES")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(TransformN(rnull(row("bi_stk")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = Trim(TransformN(rnull(row("bi_TRA")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Trim(TransformN(rnull(row("bi_SQTY")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Trim(TransformN(rnull(row("bi_qty")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = Trim(TransformN(rnull(row("bi_frq")), 10, 0))
                    ' Rate columns (10, 28, 30, 31) are formatted with m_IDecpos decimals.
                    ' Quantity columns use 0 decimals, store stock uses 2, and Dis% uses width 6
                    ' with 2 decimals.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = Trim(TransformN(rnull(row("bi_RT")), 10, m_IDecpos))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = Trim(TransformN(rnull(row("bi_CMS")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = Trim(TransformN(rnull(row("bi_LMS1")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Trim(TransformN(rnull(row("bi_LMS2")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = Trim(TransformN(rnull(row("bi_LMS3")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = Trim(TransformN(rnull(row("bi_LMS6")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = Trim(TransformN(rnull(row("bi_LMS12")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = Trim(TransformN(rnull(row("pm_stl")), 10, 0))
                    ' bi_pmcod is written to both column 1 and column 18. The two columns start
                    ' equal for each loaded line.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = RnullS(row("bi_pmcod"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = Trim(TransformN(rnull(row("BI_STOSTK")), 10, 2))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = RnullS(row("bi_CMNM"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = RnullS(row("bi_CAT"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = RnullS(row("bi_GENERIC"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = RnullS(row("bi_SUNM"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = RnullS(row("BI_lpbillno"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 25) = RnullS(row("BI_lpbdt"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = Trim(TransformN(rnull(row("BI_LPQTY")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = Trim(TransformN(rnull(row("BI_LPFRQ")), 10, 0))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = Trim(TransformN(rnull(row("BI_LPRT")), 10, m_IDecpos))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 29) = Trim(TransformN(rnull(row("BI_DISPER")), 6, 2))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 30) = Trim(TransformN(rnull(row("BI_DISAMT")), 10, m_IDecpos))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 31) = Trim(TransformN(rnull(row("BI_AMT")), 10, m_IDecpos))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 32) = RnullS(row("bi_rem"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 33) = RnullS(row("bi_SPL"))
                    ' The grid grows after each line, so a blank row stays at the bottom. With
                    ' three Dt rows, rows 1 to 3 are filled and Rows ends at 5.
                    KtFlex1.Rows = KtFlex1.Rows + 1
                Next
            End If
            ' Runs once after all lines are in place, whether or not any were loaded.
            Calc_Total()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This is a separate Try so the wait form is closed even when loading the grid throws.
        Try
            SplashScreenManager.CloseDefaultWaitForm()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the grid from Dt rows that use plain column names (tpm_cod, SQ, QTY, ...) instead of
    ''' the bi_ names. Columns 8, 9 and 29 to 32 are left empty for the user to fill.
    ''' </summary>
    Private Sub DisplayCreated()
        Dim I As Integer
        I = 0
        Try
            ClearFlex()

            For Each row As DataRow In Dt.Rows
                I = I + 1
                Git = 0 : Lms1 = 0 : Lms2 = 0 : CMS = 0
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = I
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(row("tpm_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(row("tpm_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(row("tpm_un"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Trim(TransformN(rnull(row("SQ")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(TransformN(rnull(row("stk")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = Trim(TransformN(rnull(row("TRA")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Trim(TransformN(rnull(row("QTY")), 10, 0))
                ' Only the rate is loaded into column 10. Order quantity and free quantity
                ' (columns 8 and 9) stay blank.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = Trim(TransformN(rnull(row("rt")), 10, m_IDecpos))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = Trim(TransformN(rnull(row("CMS")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = Trim(TransformN(rnull(row("LMS1")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Trim(TransformN(rnull(row("LMS2")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = Trim(TransformN(rnull(row("LMS3")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = Trim(TransformN(rnull(row("LMS6")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = Trim(TransformN(rnull(row("LMS12")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = Trim(TransformN(rnull(row("qty2")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = RnullS(row("tpm_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = Trim(TransformN(rnull(row("VST_QTY")), 10, 2))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = RnullS(row("CM_NM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = RnullS(row("CT_NM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = RnullS(row("GE_NM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = RnullS(row("SU_NM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = RnullS(row("lpbillno"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 25) = RnullS(row("lpbdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = Trim(TransformN(rnull(row("LPQTY")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = Trim(TransformN(rnull(row("LPFRQ")), 10, 0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = Trim(TransformN(rnull(row("LPRT")), 10, m_IDecpos))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 33) = rnull(row("SPL"))

                KtFlex1.Rows = KtFlex1.Rows + 1
                ' Lets the form process pending window messages after each added line, so it keeps
                ' repainting while a long Dt is copied.
                Application.DoEvents()
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            ' This closes the default splash screen, while Scatter closes the default wait form.
            ' The separate Try keeps a failure here from reaching the caller.
            SplashScreenManager.CloseDefaultSplashScreen()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: layout, column widths, headers, alignment, input rules and
    ''' formats. Afterwards it holds header row 0 and one empty row 1.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        ' FixedRows is dropped to 0 before Rows goes to 0, and raised back to 1 only after Rows is
        ' 2. This keeps the row count from ever falling below the fixed-row count.
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &HAC7A3E
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        ' 34 columns, indexes 0 to 33. Both loaders and the header texts below address every one
        ' of them.
        KtFlex1.Cols = 34
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 5500
        KtFlex1.ColWidth(3) = 500
        KtFlex1.ColWidth(4) = 1000
        KtFlex1.ColWidth(5) = 1000
        KtFlex1.ColWidth(6) = 1000
        KtFlex1.ColWidth(7) = 1000
        KtFlex1.ColWidth(8) = 1000
        KtFlex1.ColWidth(9) = 1000
        KtFlex1.ColWidth(10) = 1000
        If m_ShowCost = 0 And m_UsrTyp <> 1 Then KtFlex1.ColWidth(10) = 0
        ' A width of 0 hides columns 11 to 28 and 33. They still carry data for each line. Columns
        ' 29 to 31 are not sized here and keep the grid's default width.
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0
        KtFlex1.ColWidth(18) = 0
        KtFlex1.ColWidth(19) = 0
        KtFlex1.ColWidth(20) = 0
        KtFlex1.ColWidth(21) = 0
        KtFlex1.ColWidth(22) = 0
        KtFlex1.ColWidth(23) = 0
        KtFlex1.ColWidth(24) = 0
        KtFlex1.ColWidth(25) = 0
        KtFlex1.ColWidth(26) = 0
        KtFlex1.ColWidth(27) = 0
        KtFlex1.ColWidth(28) = 0
        KtFlex1.ColWidth(32) = 2500
        KtFlex1.ColWidth(33) = 0

        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "Code"
        KtFlex1.TextMatrix(0, 2) = "Product                 "
        KtFlex1.TextMatrix(0, 3) = "Pack"
        KtFlex1.TextMatrix(0, 4) = "P.Sales"
        KtFlex1.TextMatrix(0, 5) = "Stock"
        KtFlex1.TextMatrix(0, 6) = "GIT"
        KtFlex1.TextMatrix(0, 7) = "Sugg.Ord"
        KtFlex1.TextMatrix(0, 8) = "Order Qty"
        KtFlex1.TextMatrix(0, 9) = "FREE"
        KtFlex1.TextMatrix(0, 10) = "Rate"
        KtFlex1.TextMatrix(0, 11) = "CMS"
        KtFlex1.TextMatrix(0, 12) = "LMS1"
        KtFlex1.TextMatrix(0, 13) = "LMS2"
        KtFlex1.TextMatrix(0, 14) = "3Mth.Cum.Sales"
        KtFlex1.TextMatrix(0, 15) = "6Mth.Cum.Sales"
        KtFlex1.TextMatrix(0, 16) = "12Mth.Cum.Sales"
        KtFlex1.TextMatrix(0, 17) = "Ord.Level"
        KtFlex1.TextMatrix(0, 18) = "Ocod"
        KtFlex1.TextMatrix(0, 19) = "Store Stock"
        KtFlex1.TextMatrix(0, 20) = "Company"
        KtFlex1.TextMatrix(0, 21) = "Category"
        KtFlex1.TextMatrix(0, 22) = "Generic"
        KtFlex1.TextMatrix(0, 23) = "Supplier"
        KtFlex1.TextMatrix(0, 24) = "Pbillno"
        KtFlex1.TextMatrix(0, 25) = "Pbdt"
        KtFlex1.TextMatrix(0, 26) = "Pqty"
        KtFlex1.TextMatrix(0, 27) = "Pfre"
        KtFlex1.TextMatrix(0, 28) = "Prate"
        KtFlex1.TextMatrix(0, 29) = "Dis%"
        KtFlex1.TextMatrix(0, 30) = "Dis.Amount"
        KtFlex1.TextMatrix(0, 31) = "Amount"
        KtFlex1.TextMatrix(0, 32) = "Remark"
        KtFlex1.TextMatrix(0, 33) = "Spl"
        If m_ShowCost = 0 And m_UsrTyp <> 1 Then KtFlex1.ColWidth(10) = 0 : LblNet.Visible = False
        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ColAlignment(3) = 1
        KtFlex1.ColAlignment(4) = 1
        KtFlex1.ColAlignment(13) = 1
        KtFlex1.ValidChar = Valid_string
        ' Two-digit column indexes, separated by commas. Code, order qty, free, rate, store stock
        ' onward to 29, and remark are not in the list.
        KtFlex1.SkipCol = "00,02,03,04,05,06,07,11,12,13,14,15,16,17,18,30,31"
        KtFlex1.Refresh()
        ' The formats match the widths and decimals used when lines are loaded. For example,
        ' column 10 is numeric width 12 with m_IDecpos decimals, and Dis% (29) is width 6 with 2
        ' decimals.
        KtFlex1.ColFormat(32, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 10, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.Numeric, 10, 0)
        KtFlex1.ColFormat(10, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(29, Flexsg.sgFormat.Numeric, 6, 2)

        ' Runs on the empty grid, before the loaders add lines, so totals start from a blank
        ' state.
        Calc_Total()
        KtFlex1.Row = 1
        ' Tag is cleared on every reset. SaveData sets it to "Y" just before its own Calc_Total
        ' call.
        KtFlex1.Tag = ""
    End Sub


    ''' <summary>
    ''' Saves the current order. Nothing is stored and the form state is unchanged when Setdata
    ''' returns False.
    ''' </summary>
    Private Sub SaveData()
        KtFlex1.Tag = "Y"
        Calc_Total()
        ' Setdata runs after the total is recalculated, so it sees current totals before RctData
        ' is stored.
        If Setdata() Then
            Me.RctdataFn.AddTLPO(RctData)
            ' From now on the form counts as an existing record. A later Scatter call also fills
            ' the header controls from RctData.
            Editing = True
            ' Shows Trhvn as RctData holds it after AddTLPO returns.
            txtVouNo.Text = RctData.Trhvn
        End If
    End Sub

End Class
End Namespace
