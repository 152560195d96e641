' Builds and fills the branch indent form: a grid of product lines, a branch stock breakdown and
' the header data that gets saved. When a product code is validated in grid column 1,
' KtFlex1_KtValidate fills the rest of that row from the product master and from remote stock and
' sales queries made through Srv. Setdata later turns the grid into XML and copies it with the
' header fields into RctData. Entering the voucher box wipes the form through ClearAll, and
' leaving it loads an existing indent and sets Editing. Editing then decides the saved TrhExists
' flag.
Imports allaNia.DBService
Imports System.IO
Namespace allaNia
Partial Public Class Indent
    Inherits DevExpress.XtraEditors.XtraForm

    Private Srv As New allaNia.DBService.DBService
    ''' <summary>
    ''' Bounds of the sales periods; KtFlex1_KtValidate formats each as yyyy-MM-dd and sends them
    ''' with the sales request.
    ''' </summary>
    Private Lms1dtf As Date
    Private Lms2dtf As Date
    Private Lms1dtt As Date
    Private Lms2dtt As Date
    Private Cmsdtf As Date
    Private LMS3DTF, LMS3DTT As Date, LMS6DTF As Date, LMS6DTT As Date, LMS12DTF As Date, LMS12DTT As Date
    ''' <summary>
    ''' Passed to GetBarcode after being reset to zero on each code validation.
    ''' </summary>
    Private Stid As Double
    ''' <summary>
    ''' Holds the grid lines for saving; Setdata rebuilds it on each call, so columns are never
    ''' added twice.
    ''' </summary>
    Private SpDt As New DataTable
    Private ProData As New ClassProduct
    Private ProDataFn As New ClassProductFn
    Private Sysc As New Classsetmas
    Private syscFn As New ClasssetmasFn
    Private Stodata As New ClassStock
    Private StodataFn As New ClassStockFn
    ''' <summary>
    ''' Copies each grid row with a non-blank code into SpDt, writes it as XML and puts the XML in
    ''' RctData.Tdet with the header fields; it returns True on every path.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim xmlSW As New System.IO.StringWriter
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("RO_SNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_PC", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PM_UN", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_PSALES", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_STK", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_GIT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_SQTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_QTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_RT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RO_REM", GetType(String)))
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

        ' Row 0 is the header, so data starts at 1; rows with a blank code are skipped but keep
        ' their grid number as RO_SNO, so the numbers can have gaps.
        For I As Int32 = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                ' Values go in column order: grid columns 1 to 17, then 19 to 23. Column 18 holds
                ' only the last validated code and 24 and 25 are display-only, so none of these
                ' three is saved. Code, name, remark and the four lookup names go through RnullS;
                ' the rest go through rnull.
                SpDt.Rows.Add(I, _
                              RnullS(KtFlex1.TextMatrix(I, 1)), _
                              RnullS(KtFlex1.TextMatrix(I, 2)), _
                              rnull(KtFlex1.TextMatrix(I, 3)), _
                              rnull(KtFlex1.TextMatrix(I, 4)), _
                              rnull(KtFlex1.TextMatrix(I, 5)), _
                              rnull(KtFlex1.TextMatrix(I, 6)), _
                              rnull(KtFlex1.TextMatrix(I, 7)), _
                              rnull(KtFlex1.TextMatrix(I, 8)), _
                              rnull(KtFlex1.TextMatrix(I, 9)), _
                              RnullS(KtFlex1.TextMatrix(I, 10)), _
                              rnull(KtFlex1.TextMatrix(I, 11)), _
                              rnull(KtFlex1.TextMatrix(I, 12)), _
                              rnull(KtFlex1.TextMatrix(I, 13)), _
                              rnull(KtFlex1.TextMatrix(I, 14)), _
                              rnull(KtFlex1.TextMatrix(I, 15)), _
                              rnull(KtFlex1.TextMatrix(I, 16)), _
                              rnull(KtFlex1.TextMatrix(I, 17)), _
                              rnull(KtFlex1.TextMatrix(I, 19)), _
                              RnullS(KtFlex1.TextMatrix(I, 20)), _
                              RnullS(KtFlex1.TextMatrix(I, 21)), _
                              RnullS(KtFlex1.TextMatrix(I, 22)), _
                              RnullS(KtFlex1.TextMatrix(I, 23)))
            End If
        Next I

        ' The XML element name for each row comes from this table name, so whatever reads Tdet
        ' must expect "Table".
        SpDt.TableName = "Table"
        SpDt.WriteXml(xmlSW)
        syscFn.GET_SETTINGS(Sysc, Srv)
        With RctData
            .Remark = Trim(TxtRem.Text)
            .Trhbilldt = DtpBdt.Value
            .Trhsucod = txtSupCode.Text
            .Trhbc = txtBranch.Text
            .Trhvn = txtVouNo.Text
            ' Editing was set when the voucher number was validated, so the save knows whether
            ' this indent already exists.
            .TrhExists = Editing
            .Tdet = xmlSW.ToString
            .Flg = "A"
        End With
        Return True

    End Function
    ''' <summary>
    ''' The next voucher number for the current branch is fetched before the grid and labels are
    ''' cleared, so the branch box must already be filled.
    ''' </summary>
    Private Sub ClearAll()
        Clearwarning()
        DtpBdt.Value = Now
        TxtInto.Text = ""
        txtSupCode.Text = ""
        lblSuplier.Text = ""
        txtVouNo.Text = RctdataFn.GetIndentvouno(Trim(txtBranch.Text))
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
    ''' The selected row's name and code are handed to BrStockview through its label and
    ''' m_Globalcode; focus goes back to the grid before the view opens.
    ''' </summary>
    Private Sub BtnBrstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrstock.Click
        BrStockview.LblProd.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 2)))
        m_Globalcode = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
        KtFlex1.Focus()
        BrStockview.Show()

    End Sub
    ''' <summary>
    ''' Fills DgvRpt with one row per stock record for the current product, then adds a bold Total
    ''' row. Any exception shows the connection message and leaves the grid as it was.
    ''' </summary>
    Private Sub GETBrstock()
        Dim DT As DataTable
        Dim totCarton As Int32 = 0
        Dim st_qty As Double
        Dim st_Loose As Double
        Dim dtBrstock As New DataTable
        Dim dsstock As New DataSet
        Dim TotalCartons As Double = 0
        Dim TotalLoose As Double = 0
        Dim i As Integer
        Dim VDR As DataRow
        DT = New DataTable
        Try

            dtBrstock.Clear()
            dtBrstock = New DataTable
            dtBrstock.Columns.Add(New DataColumn("Branch", GetType(String)))
            dtBrstock.Columns.Add(New DataColumn("Pack", GetType(String)))
            dtBrstock.Columns.Add(New DataColumn("MRP", GetType(String)))
            dtBrstock.Columns.Add(New DataColumn("Stock", GetType(String)))
            dtBrstock.Columns.Add(New DataColumn("Loose", GetType(String)))
            StodataFn.GetStoMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stodata, DT)
            For Each VDR In DT.Rows
                ' Counts the data rows so that, after the Total row adds one more, totCarton - 1
                ' is the index of the Total row.
                totCarton = totCarton + 1
                ' Splits the quantity into whole packs and loose units, using 1 when the pack size
                ' is 0. With st_qty 25 and st_un 12 this gives 2 packs and 1 loose. With st_un 0
                ' it gives 25 packs and 0 loose.
                st_qty = Int(rnull(VDR("st_qty")) / IIf(rnull(VDR("St_un")) = 0, 1, rnull(VDR("st_un"))))
                st_Loose = rnull(VDR("st_qty")) - st_qty * IIf(rnull(VDR("St_un")) = 0, 1, rnull(VDR("st_un")))
                TotalCartons = TotalCartons + st_qty
                TotalLoose = TotalLoose + st_Loose
                dtBrstock.Rows.Add(RnullS(VDR("branch")), _
                RnullS(VDR("st_un")), _
                TransformN(rnull(VDR("st_srt")), 12, m_IDecpos, True, ""), _
                TransformN(st_qty, 12, 0, True, ""), _
                TransformN(st_Loose, 12, 0, True, ""))
            Next
            totCarton = totCarton + 1
            dtBrstock.Rows.Add("Total", "", "", TransformN(TotalCartons, 12, 0, True, ""), TransformN(TotalLoose, 12, 0, True, ""))
            DgvRpt.DataSource = dtBrstock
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

            ' Columns 0 to 4 are the five columns of dtBrstock, all styled for the Total row.
            For I = 0 To 4
                DgvRpt.Rows(totCarton - 1).Cells(I).Style.BackColor = Color.SteelBlue
                DgvRpt.Rows(totCarton - 1).Cells(I).Style.ForeColor = Color.White
                DgvRpt.Rows(totCarton - 1).Cells(I).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
            Next
            DgvRpt.Visible = True
            DgvRpt.Focus()
        Catch ex As Exception
            MsgBox("No internet Connection")
        End Try
    End Sub
    ''' <summary>
    ''' Runs when a grid cell is validated. Column 1 resolves and loads the product; column 8 or 10
    ''' recalculates totals.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim Lms3 As Double, Lms6 As Double, Lms12 As Double
        Dim sds As New DataSet
        If KtFlex1.Col = 1 Then
            Stid = 0
            ' Turns whatever was typed, code or barcode, into a product code for this branch; the
            ' master record is then loaded from that code.
            Txtpc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, m_BranchCode, "")
            ProDataFn.GetProMas(Txtpc.Text, ProData)
            ' If no product is found, a non-blank entry opens the product search with Lblerror
            ' carrying the text both ways. The chosen code is written back, and Enter is sent to
            ' validate it again. The cell stays invalid until then.
            If ProData.CPM_EXIST = False Then
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                    Lblerror.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    m_srchpromas(Lblerror, "")
                    KtFlex1.CtlText = Lblerror.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = Lblerror.Text
                    KtFlex1.Refresh()

                    If Len(Trim(Lblerror.Text)) <> 0 Then
                        SendKeys.Send("{enter}")
                    End If
                    Lblerror.Text = ""
                End If
                KtFlex1.Valid = False
            Else

                ' An inactive product is rejected and its code cleared, so the row is never
                ' filled.
                If ProData.Inactive = 1 Then
                    KtFlex1.Valid = False
                    KtFlex1.CtlText = ""
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = ""
                    Exit Sub
                End If
                KtFlex1.CtlText = Txtpc.Text
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = Txtpc.Text
                KtFlex1.Refresh()



                KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM
                KtFlex1.TextMatrix(KtFlex1.Row, 3) = ProData.CPM_UN
                KtFlex1.TextMatrix(KtFlex1.Row, 24) = ProData.CPM_SCH
                ' Column 18 remembers the last code validated on this row. The rate and all remote
                ' figures are fetched only when the code changes, so validating the same code
                ' again keeps a rate the user edited in column 9.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 18))) Then

                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = Trim(TransformN(ProData.CPM_NRT, 10, m_IDecpos, True, ""))
                    Git = 0
                    Lms1 = 0
                    Lms2 = 0
                    Lms3 = 0
                    Lms6 = 0
                    Lms12 = 0

                    Srv.Url = m_URL
                    ' This first GIT value goes to column 25. Column 6 gets the figure from the
                    ' sales query's second table, or 0 if that table is empty.
                    sds = Srv.fvGetGit(m_InvConstring, ProData.CPM_COD, txtBranch.Text, "Galnerel_Kluster", "GIT_KEY_PLACEHOLDER")
                    Git = rnull(sds.Tables(0).Rows(0)("git"))
                    KtFlex1.TextMatrix(KtFlex1.Row, 25) = Trim(TransformN(Git, 10, 0, True, ""))

                    Srv.Url = m_URL
                    ' A single request returns several tables. Table 0 holds the period sales and
                    ' current-month sales, table 1 GIT, table 2 company, category, generic and
                    ' supplier names, and table 3 stock. Each table is read only when it has rows.
                    sds = Srv.fvGetLASTMONTHSALES(m_Constring, Format(DtpDtf.Value, "yyyy-MM-dd"), _
                                                    Format(DtpDtt.Value, "yyyy-MM-dd"), 1, _
                                                    Format(Lms1dtf, "yyyy-MM-dd"), Format(Lms1dtt, "yyyy-MM-dd"), _
                                                    Format(Lms2dtf, "yyyy-MM-dd"), Format(Lms2dtt, "yyyy-MM-dd"), _
                                                    Format(Cmsdtf, "yyyy-MM-dd"), _
                                                    Format(m_Date, "yyyy-MM-dd"), _
                                                    Format(LMS3DTF, "yyyy-MM-dd"), Format(LMS3DTT, "yyyy-MM-dd"), _
                                                    Format(LMS6DTF, "yyyy-MM-dd"), Format(LMS6DTT, "yyyy-MM-dd"), _
                                                    Format(LMS12DTF, "yyyy-MM-dd"), Format(LMS12DTT, "yyyy-MM-dd"), _
                                                    ProData.CPM_COD, m_BranchCode)

                    If sds.Tables(0).Rows.Count > 0 Then
                        Lms1 = rnull(sds.Tables(0).Rows(0)("lms1"))
                        Lms2 = rnull(sds.Tables(0).Rows(0)("lms2"))
                        Lms3 = rnull(sds.Tables(0).Rows(0)("lms3"))
                        Lms6 = rnull(sds.Tables(0).Rows(0)("lms6"))
                        Lms12 = rnull(sds.Tables(0).Rows(0)("lms12"))
                        KtFlex1.TextMatrix(KtFlex1.Row, 11) = Trim(TransformN(rnull(sds.Tables(0).Rows(0)("CMS")), 10, 0, True, ""))
                    End If
                    If sds.Tables(1).Rows.Count > 0 Then
                        Git = rnull(sds.Tables(1).Rows(0)("GIT"))
                    Else
                        Git = 0
                    End If

                    If sds.Tables(2).Rows.Count > 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 20) = RnullS(sds.Tables(2).Rows(0)("CM_NM"))
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = RnullS(sds.Tables(2).Rows(0)("CT_NM"))
                        KtFlex1.TextMatrix(KtFlex1.Row, 22) = RnullS(sds.Tables(2).Rows(0)("GE_NM"))
                        KtFlex1.TextMatrix(KtFlex1.Row, 23) = RnullS(sds.Tables(2).Rows(0)("SU_NM"))
                    End If
                    If sds.Tables(3).Rows.Count > 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 5) = Trim(TransformN(rnull(sds.Tables(3).Rows(0)("stock")), 10, 0, True, ""))
                    End If
                    StodataFn.GetTotStoQtyoneproduct(Txtpc.Text, Trim(txtSupCode.Text), Stodata)
                    ' Store stock is shown in packs, using 1 when the pack size is 0. A total
                    ' quantity of 120 with a pack size of 12 shows as 10.
                    KtFlex1.TextMatrix(KtFlex1.Row, 19) = _
                     Trim(TransformN(Stodata.Cst_Tstqty / IIf(ProData.CPM_UN = 0, 1, _
                                      ProData.CPM_UN), 10, 0, True, ""))
                    KtFlex1.TextMatrix(KtFlex1.Row, 12) = Trim(TransformN(Lms1, 10, 0, True, ""))
                    KtFlex1.TextMatrix(KtFlex1.Row, 13) = Trim(TransformN(Lms2, 10, 0, True, ""))
                    KtFlex1.TextMatrix(KtFlex1.Row, 14) = Trim(TransformN(Lms3, 10, 0, True, ""))
                    KtFlex1.TextMatrix(KtFlex1.Row, 15) = Trim(TransformN(Lms6, 10, 0, True, ""))
                    KtFlex1.TextMatrix(KtFlex1.Row, 16) = Trim(TransformN(Lms12, 10, 0, True, ""))
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(Git, 10, 0, True, ""))
                End If


                ' Saves the resolved code so later validations of this row can tell whether the
                ' code changed.
                KtFlex1.TextMatrix(KtFlex1.Row, 18) = Trim(RnullS(Txtpc.Text))
                KtFlex1.Tag = "10"
            End If
        ElseIf KtFlex1.Col = 8 Or KtFlex1.Col = 10 Then

            Calc_Total()
        End If

    End Sub
    ''' <summary>
    ''' Each time the voucher box gains focus the whole form is cleared and a fresh number is
    ''' fetched, so unsaved lines are lost.
    ''' </summary>
    Private Sub txtVouNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVouNo.GotFocus

        ClearAll()

    End Sub

    ''' <summary>
    ''' A blank number cancels the event and keeps focus here. Otherwise the indent is loaded for
    ''' this branch, Editing follows whether it exists, and Scatter fills the form from the loaded
    ''' data.
    ''' </summary>
    Private Sub txtVouNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVouNo.Validating
        If Len(Trim(txtVouNo.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        RctdataFn.GetIndent(Trim(txtVouNo.Text), Trim(txtBranch.Text), RctData, Dt)
        If RctData.TrhExists = False Then
            Editing = False
        Else
            Editing = True
        End If
        Scatter()
    End Sub

    Private Sub Reord_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' AutoValidate is turned off so validating handlers, such as the voucher check that cancels on
    ''' blank input, cannot stop the form from closing.
    ''' </summary>
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            m_globalformname = ""
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then

            ' The default button is No, so pressing Enter at the prompt keeps the form open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()

            Else


            End If


        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter works like Tab except on buttons and grids, which keep their own Enter
            ' behaviour.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Replaces a typed semicolon, so it never reaches any control on the form.
        If e.KeyChar = ";" Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub Clearwarning()
        PnlHeader.BackColor = Color.SteelBlue
        LblWarning.Text = ""
    End Sub
    ''' <summary>
    ''' C is a known colour name, red by default; Clearwarning puts the header back to SteelBlue.
    ''' </summary>
    Private Sub Displaywarning(ByVal War As String, Optional ByVal C As String = "Red")
        LblWarning.Text = (War)
        PnlHeader.BackColor = Color.FromName(C)

    End Sub

End Class
End Namespace
