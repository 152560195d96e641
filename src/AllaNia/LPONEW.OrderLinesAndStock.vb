' Turns the order-entry grid KtFlex1 into saved data and fills in each row as products are
' entered. When the product-code cell is validated, the code is resolved through ProDataFn. If it
' differs from the code remembered in column 18, the row's rate, stock, period sales, goods in
' transit, names and last-purchase details are loaded from StodataFn and the Srv web service;
' edits in later columns call Calc_Total instead. Setdata copies every row that has a code,
' together with the header fields, into SpDt, serialises it as XML and places it with the header
' values in RctData. ClearAll resets all of this and runs whenever the voucher-number box gets
' focus, and GETBrstock shows per-branch stock for the current row.
Namespace allaNia
Partial Public Class LPONEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the line table and header record for saving. Grid columns map to table columns in
    ''' order, except that column 18 is skipped because it only remembers the last code loaded into
    ''' that row. The header combos, currency, rate, expiry date, reference, contact and notes are
    ''' repeated on every line. Only rows with a non-blank code are copied. RO_SNO takes the grid
    ''' row index, so with rows 1 and 3 filled and row 2 blank the serials are 1 and 3.
    ''' </summary>
    Private Function Setdata() As Boolean

        ' Receives the XML of SpDt, which becomes RctData.Tdet.
        Dim txw As New System.IO.StringWriter
        ' A new table on each call means the columns are added only once and lines from an earlier
        ' call are dropped.
        SpDt = New DataTable
        SpDt.Clear()
        ' All 41 columns are strings, so numbers from rnull and Val are stored in their text form
        ' when a row is added.
        SpDt.Columns.Add(New DataColumn("RO_SNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_PC", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PM_UN", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_PSALES", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_STK", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_GIT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_SQTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_QTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_FRQ", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_RT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_CMS", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_LMS1", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_LMS2", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_LMS3", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_LMS6", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_LMS12", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PM_STL", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_STOSTK", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_CMNM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_CATNM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_GENERIC", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_SUNM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_LPBILLNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_LPBDT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_LPQTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_LPFRQ", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_LPRT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_TYP", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_TERMS", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_CUR", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_CURRATE", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_EXPDT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_DISPER", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_DISAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_AMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_REM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_SPL", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RH_REF", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RH_CPERSON", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RH_NOTES", GetType(String)))

        Dim i As Integer
        ' Starts at row 1, so row 0 is never copied.
        For i = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                ' Values go in by position, so this argument order must match the Columns.Add
                ' order above. CmbType and CmbTerms supply index numbers rather than text. Grid
                ' columns 29 to 33 fill RO_DISPER through RO_SPL, after the header values.
                SpDt.Rows.Add(i, RnullS(KtFlex1.TextMatrix(i, 1)), RnullS(KtFlex1.TextMatrix(i, 2)), rnull(KtFlex1.TextMatrix(i, 3)), rnull(KtFlex1.TextMatrix(i, 4)), rnull(KtFlex1.TextMatrix(i, 5)), rnull(KtFlex1.TextMatrix(i, 6)), rnull(KtFlex1.TextMatrix(i, 7)), rnull(KtFlex1.TextMatrix(i, 8)), rnull(KtFlex1.TextMatrix(i, 9)), rnull(KtFlex1.TextMatrix(i, 10)), rnull(KtFlex1.TextMatrix(i, 11)), rnull(KtFlex1.TextMatrix(i, 12)), rnull(KtFlex1.TextMatrix(i, 13)), rnull(KtFlex1.TextMatrix(i, 14)), rnull(KtFlex1.TextMatrix(i, 15)), rnull(KtFlex1.TextMatrix(i, 16)), rnull(KtFlex1.TextMatrix(i, 17)), rnull(KtFlex1.TextMatrix(i, 19)), RnullS(KtFlex1.TextMatrix(i, 20)), RnullS(KtFlex1.TextMatrix(i, 21)), RnullS(KtFlex1.TextMatrix(i, 22)), RnullS(KtFlex1.TextMatrix(i, 23)), RnullS(KtFlex1.TextMatrix(i, 24)), RnullS(KtFlex1.TextMatrix(i, 25)), RnullS(KtFlex1.TextMatrix(i, 26)), RnullS(KtFlex1.TextMatrix(i, 27)), RnullS(KtFlex1.TextMatrix(i, 28)), CmbType.SelectedIndex, CmbTerms.SelectedIndex, CmbCur.Text, Val(TxtRate.Text), Format(DtpExpdt.Value, "yyyy-MM-dd"), rnull(KtFlex1.TextMatrix(i, 29)), rnull(KtFlex1.TextMatrix(i, 30)), rnull(KtFlex1.TextMatrix(i, 31)), RnullS(KtFlex1.TextMatrix(i, 32)), rnull(KtFlex1.TextMatrix(i, 33)), Trim(TxtRef.Text), Trim(TxtCperson.Text), Trim(TxtNotes.Text))
            End If
        Next

        ' WriteXml refuses a table without a name, and the name becomes the element for each row
        ' in the XML.
        SpDt.TableName = "Table"
        SpDt.WriteXml(txw)


        syscFn.GET_SETTINGS(Sysc, Srv)
        With RctData
            .Remark = Trim(TxtRem.Text)
            .Trhbilldt = DtpBdt.Value
            .Trhsucod = txtSupCode.Text
            .Trhbc = txtBranch.Text
            ' CDbl throws on a non-numeric voucher number; ClearAll sets the box to 0, so a
            ' cleared form still converts.
            .Trhvn = CDbl(txtVouNo.Text)
            .TrhExists = Editing
            .Tdet = txw.ToString()
            .Flg = "A"
        End With

        Return True
    End Function
    ''' <summary>
    ''' Resets the header fields, info labels and grid for a new entry. SpDt must already exist
    ''' (Setdata creates it), otherwise SpDt.Clear throws a NullReferenceException.
    ''' </summary>
    Private Sub ClearAll()
        TxtNotes.Text = ""
        TxtCperson.Text = ""
        TxtRef.Text = ""
        CmbTerms.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        ' The expiry date goes back to m_Date, while the bill date below takes the current clock
        ' time.
        DtpExpdt.Value = m_Date
        Lbltotal.Text = ""
        Lbldis.Text = ""
        LbllPrt.Text = ""
        LblPbdt.Text = ""
        LblPfrq.Text = ""
        Lblpqty.Text = ""
        LblPbillno.Text = ""
        DtpBdt.Value = Now
        TxtInto.Text = ""
        txtSupCode.Text = ""
        lblSuplier.Text = ""
        ' The number 0 is stored as the text "0".
        txtVouNo.Text = 0
        SpDt.Clear()
        ClearFlex()

        LblCms.Text = ""
        LblLms.Text = ""
        LblLms2.Text = ""
        LblLms3.Text = ""
        LblLms6.Text = ""
        LblLms12.Text = ""
        LblStoreStk.Text = ""
        LblCom.Text = ""
        LblCat.Text = ""
        LblGeneric.Text = ""
        LblSup.Text = ""
    End Sub
    ''' <summary>
    ''' Passes the current row's product name and code to BrStockview through its label and
    ''' m_Globalcode. Both are set before Show so they are in place when the form appears, and focus
    ''' goes back to the grid first.
    ''' </summary>
    Private Sub BtnBrstock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBrstock.Click

        BrStockview.LblProd.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 2)))
        m_Globalcode = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
        KtFlex1.Focus()
        BrStockview.Show()
    End Sub

    ''' <summary>
    ''' Fills DgvRpt with one line per branch stock record for the current row's code, plus a bold
    ''' total line. Each quantity is split into whole packs and a loose remainder, with a pack size
    ''' of 0 treated as 1. For example, st_qty 25 and st_un 10 give 2 packs and 5 loose, and st_un 0
    ''' gives 25 packs and 0 loose.
    ''' </summary>
    Private Sub GETBrstock()

        Dim Dt As DataTable
        Dim cnt As Integer
        Dim Tqty As Double, Tloose As Double

        Dim br As Double
        Dim netamt As Double
        Dim DtRpt As New DataTable
        Dim ds1 As New DataSet

        Dt = New DataTable
        Try
            ' cnt counts the data rows; the extra increment after the loop makes cnt - 1 the index
            ' of the total row.
            cnt = 0
            Tqty = 0
            Tloose = 0
            DtRpt.Clear()
            DtRpt = New DataTable
            DtRpt.Columns.Add(New DataColumn("Branch", GetType(String)))
            DtRpt.Columns.Add(New DataColumn("Pack", GetType(String)))
            DtRpt.Columns.Add(New DataColumn("MRP", GetType(String)))
            DtRpt.Columns.Add(New DataColumn("Stock", GetType(String)))
            DtRpt.Columns.Add(New DataColumn("Loose", GetType(String)))

            StodataFn.GetStoMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stodata, Dt)

            For Each drow As DataRow In Dt.Rows
                cnt = cnt + 1

                ' Int rounds down, so a negative quantity such as -25 with pack 10 gives -3 packs
                ' and 5 loose.
                br = Int(rnull(drow("st_qty")) / IIf(rnull(drow("St_un")) = 0, 1, rnull(drow("st_un"))))
                netamt = rnull(drow("st_qty")) - br * IIf(rnull(drow("St_un")) = 0, 1, rnull(drow("st_un")))
                Tqty = Tqty + br
                Tloose = Tloose + netamt
                ' Pack shows the unit size and MRP shows st_srt with m_IDecpos decimals; pack and
                ' loose counts are shown with no decimals.
                DtRpt.Rows.Add(RnullS(drow("branch")), RnullS(drow("st_un")), TransformN(rnull(drow("st_srt")), 12, m_IDecpos, True), TransformN(br, 12, 0, True), TransformN(netamt, 12, 0, True))

            Next
            ' With three branch records cnt becomes 4, and the total row sits at grid index 3,
            ' which the loop below colours.
            cnt = cnt + 1
            DtRpt.Rows.Add("Total", "", "", TransformN(Tqty, 12, 0, True), TransformN(Tloose, 12, 0, True))

            DgvRpt.DataSource = DtRpt
            DgvRpt.EnableHeadersVisualStyles = False
            DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            DgvRpt.ReadOnly = True
            DgvRpt.Columns("Branch").Width = 200
            DgvRpt.Columns("Stock").Width = 100
            DgvRpt.Columns("Loose").Width = 100
            DgvRpt.Columns("Stock").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DgvRpt.Columns("Stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DgvRpt.Columns("Loose").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DgvRpt.Columns("Loose").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Indexes 0 to 4 cover all five report columns.
            For i As Int32 = 0 To 4
                DgvRpt.Rows(cnt - 1).Cells(i).Style.BackColor = Color.SteelBlue
                DgvRpt.Rows(cnt - 1).Cells(i).Style.ForeColor = Color.White
                DgvRpt.Rows(cnt - 1).Cells(i).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
            Next
            DgvRpt.Visible = True
            DgvRpt.Focus()
        Catch ex As Exception
            MsgBox("No internet Connection")
        End Try

    End Sub
    ''' <summary>
    ''' Runs when the grid validates a cell. For the code column it resolves the entry, rejects
    ''' unknown or inactive products and loads the row's details. Setting Valid to False keeps the
    ''' grid from accepting the cell.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As EventArgs) Handles KtFlex1.KtValidate

        Dim ds1 As New DataSet
        Dim l3, l6, l12 As Double
        l3 = 0
        l6 = 0
        l12 = 0
        If KtFlex1.Col = 1 Then
            ' Stid is reset before every barcode lookup.
            Stid = 0
            Txtpc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")


            ProDataFn.GetProMas(Txtpc.Text, ProData)
            ' Unknown code: offer a product search seeded with the typed text.
            If ProData.CPM_EXIST = False Then

                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                    Lblerror.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    ' The search is limited to products whose inactive flag is not 1 (a null flag
                    ' counts as active), and the chosen code comes back in Lblerror's text.
                    m_srchpromas(Lblerror, "isnull(pm_inactive,0)<>1")
                    KtFlex1.CtlText = Lblerror.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = Lblerror.Text
                    KtFlex1.Refresh()
                    ' Enter is sent only when the search wrote back a non-empty code.
                    If Len(Trim(Lblerror.Text)) <> 0 Then

                        System.Windows.Forms.SendKeys.Send("{enter}")

                    End If
                    Lblerror.Text = ""
                End If
                ' The cell stays invalid on this pass even when a code was picked from the search.
                KtFlex1.Valid = False
            ElseIf ProData.Inactive = 1 Then
                KtFlex1.Valid = False
                KtFlex1.CtlText = ""
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = ""
            Else

                KtFlex1.CtlText = Txtpc.Text
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = Txtpc.Text
                KtFlex1.Refresh()
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM
                KtFlex1.TextMatrix(KtFlex1.Row, 3) = ProData.CPM_UN
                ' Column 33, saved as RO_SPL, is reset to 0 whenever a valid code is accepted.
                KtFlex1.TextMatrix(KtFlex1.Row, 33) = 0
                ' Column 18 holds the code last loaded into this row, so validating the same code
                ' again keeps the existing figures and the lookups run only when the code changes.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 18))) Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 10) = Trim(TransformN(ProData.CPM_NRT, 10, m_IDecpos, True))
                    StodataFn.GetTotStoQtyoneproduct(Txtpc.Text, Trim(txtBranch.Text), Stodata)
                    ' Converts stock to packs: 120 units with pack 12 gives 10, and pack 0 divides
                    ' by 1. Table 3 below overwrites this value when it has a row.
                    KtFlex1.TextMatrix(KtFlex1.Row, 5) = Trim(TransformN(Stodata.Cst_Tstqty / IIf(ProData.CPM_UN = 0, 1, ProData.CPM_UN), 10, 0, True))
                    KtFlex1.TextMatrix(KtFlex1.Row, 17) = ""
                    ' Git, Lms1 and Lms2 are form fields. Zeroing them means a product with no
                    ' result rows shows 0 rather than the previous product's figures.
                    Git = 0
                    Lms1 = 0
                    Lms2 = 0
                    l3 = 0
                    l6 = 0
                    l12 = 0
                    Srv.Url = m_URL
                    ' Sends the date range, month and rolling-period dates as yyyy-MM-dd text, a
                    ' transfer flag of 1 or 0 from OptTfr, the product code and the branch. The
                    ' code relies on five result tables: period and current-month sales, goods in
                    ' transit, names with VST_QTY, sales with stock, and the last purchase bill.
                    ds1 = Srv.fvGetLASTMONTHSALES(m_Constring, Format(DtpDtf.Value, "yyyy-MM-dd"), Format(DtpDtt.Value, "yyyy-MM-dd"), IIf(OptTfr.Checked = True, 1, 0), Format(Lms1dtf, "yyyy-MM-dd"), Format(Lms1dtt, "yyyy-MM-dd"), Format(Lms2dtf, "yyyy-MM-dd"), Format(Lms2dtt, "yyyy-MM-dd"), Format(Cmsdtf, "yyyy-MM-dd"), Format(m_Date, "yyyy-MM-dd"), Format(LMS3DTF, "yyyy-MM-dd"), Format(LMS3DTT, "yyyy-MM-dd"), Format(LMS6DTF, "yyyy-MM-dd"), Format(LMS6DTT, "yyyy-MM-dd"), Format(LMS12DTF, "yyyy-MM-dd"), Format(LMS12DTT, "yyyy-MM-dd"), ProData.CPM_COD, txtBranch.Text)
                    ' An empty table leaves the zero defaults in place.
                    If ds1.Tables(0).Rows.Count > 0 Then
                        Lms1 = rnull(ds1.Tables(0).Rows(0)("lms1"))
                        Lms2 = rnull(ds1.Tables(0).Rows(0)("lms2"))
                        l3 = rnull(ds1.Tables(0).Rows(0)("lms3"))
                        l6 = rnull(ds1.Tables(0).Rows(0)("lms6"))
                        l12 = rnull(ds1.Tables(0).Rows(0)("lms12"))
                        KtFlex1.TextMatrix(KtFlex1.Row, 11) = Trim(TransformN(rnull(ds1.Tables(0).Rows(0)("CMS")), 10, 0, True))
                    End If

                    If ds1.Tables(1).Rows.Count > 0 Then
                        Git = rnull(ds1.Tables(1).Rows(0)("GIT"))
                    End If
                    If ds1.Tables(2).Rows.Count > 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 20) = RnullS(ds1.Tables(2).Rows(0)("CM_NM"))
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = RnullS(ds1.Tables(2).Rows(0)("CT_NM"))
                        KtFlex1.TextMatrix(KtFlex1.Row, 22) = RnullS(ds1.Tables(2).Rows(0)("GE_NM"))
                        KtFlex1.TextMatrix(KtFlex1.Row, 23) = RnullS(ds1.Tables(2).Rows(0)("SU_NM"))
                        KtFlex1.TextMatrix(KtFlex1.Row, 19) = Trim(TransformN(rnull(ds1.Tables(2).Rows(0)("VST_QTY")), 10, 0, True))
                    End If
                    If ds1.Tables(3).Rows.Count > 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 4) = Trim(TransformN(rnull(ds1.Tables(3).Rows(0)("sales")), 10, 0, True))
                        KtFlex1.TextMatrix(KtFlex1.Row, 5) = Trim(TransformN(rnull(ds1.Tables(3).Rows(0)("stock")), 10, 0, True))
                    End If
                    If ds1.Tables(4).Rows.Count > 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 24) = Trim(RnullS(ds1.Tables(4).Rows(0)("BK_PBILLNO")))
                        ' The bill date is shown as dd-MM-yyyy, unlike the yyyy-MM-dd form sent to
                        ' the service.
                        KtFlex1.TextMatrix(KtFlex1.Row, 25) = Trim(Format(Rnulld(ds1.Tables(4).Rows(0)("BK_PBDT")), "dd-MM-yyyy"))
                        KtFlex1.TextMatrix(KtFlex1.Row, 26) = Trim(TransformN(rnull(ds1.Tables(4).Rows(0)("bK_pqty")), 10, 0, True))
                        KtFlex1.TextMatrix(KtFlex1.Row, 27) = Trim(TransformN(rnull(ds1.Tables(4).Rows(0)("bK_pfrq")), 10, 0, True))
                        KtFlex1.TextMatrix(KtFlex1.Row, 28) = Trim(TransformN(rnull(ds1.Tables(4).Rows(0)("bK_prt")), 10, m_IDecpos, True))
                    End If

                    ' These are written even when the tables were empty, so the cells then show 0.
                    KtFlex1.TextMatrix(KtFlex1.Row, 12) = Trim(TransformN(Lms1, 10, 0, True))
                    KtFlex1.TextMatrix(KtFlex1.Row, 13) = Trim(TransformN(Lms2, 10, 0, True))
                    KtFlex1.TextMatrix(KtFlex1.Row, 14) = Trim(TransformN(l3, 10, 0, True))
                    KtFlex1.TextMatrix(KtFlex1.Row, 15) = Trim(TransformN(l6, 10, 0, True))
                    KtFlex1.TextMatrix(KtFlex1.Row, 16) = Trim(TransformN(l12, 10, 0, True))

                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(Git, 10, 0, True))

                End If

                ' Remembers the loaded code so the next validation can tell whether the product
                ' changed.
                KtFlex1.TextMatrix(KtFlex1.Row, 18) = Trim(RnullS(Txtpc.Text))

                KtFlex1.Tag = "10"

            End If

        ElseIf KtFlex1.Col >= 8 Then
            ' Any edit in column 8 or later recalculates the totals; columns 2 to 7 trigger
            ' nothing here.
            Calc_Total()


        End If

    End Sub

    ''' <summary>
    ''' The whole form, including unsaved grid rows, is cleared every time this box gains focus.
    ''' </summary>
    Private Sub txtVouNo_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtVouNo.GotFocus
        ClearAll()
    End Sub


End Class
End Namespace
