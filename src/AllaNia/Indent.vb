' Builds and saves an indent in a grid form. Get_Pending lists the branch's pending vouchers from
' the shared Dt table in DgvPend and hides the entry panels and the grid. Scatter fills the header
' fields and the KtFlex1 grid from Dt. It reads saved indent columns when Editing is True and
' suggested-order columns otherwise. ClearFlex resets the grid's 26-column layout and clears its
' Tag. SaveData sets the Tag to "Y", recalculates totals and writes the indent only when Setdata
' accepts the data. Dt must already hold the matching rows before Scatter runs.
Imports System.Math
Imports System.Data.OleDb
Imports allaNia.Flexsg
Imports System.IO.StreamReader
Imports Microsoft
Namespace allaNia
Partial Public Class Indent
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Main entry grid. ClearFlex gives it 26 columns. Columns 11 to 25 have zero width but still
    ''' hold the values that Scatter writes.
    ''' </summary>
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents LblWarning As System.Windows.Forms.Label

    ''' <summary>
    ''' Scatter resets these four values to 0 at the start of every row it reads from Dt.
    ''' </summary>
    Dim CMS As Double
    Dim Git As Double
    Dim Lms1 As Double
    Dim Lms2 As Double
    ''' <summary>
    ''' Chooses which set of Dt columns Scatter reads, and whether it loads the header fields from
    ''' RctData. SaveData sets it to True after a successful save.
    ''' </summary>
    Dim Editing As Boolean
    Dim RctData As New ClassReord
    Dim RctdataFn As New ClassReordFn
    ''' <summary>
    ''' Shared result table. Get_Pending and Scatter both read whatever rows the last data call left
    ''' here.
    ''' </summary>
    Dim Dt As DataTable
    Dim Supdata As New ClassAcmas
    Dim SupdataFn As New ClassAcmasFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Comdata As New ClassCompany
    Dim Comdatafn As New ClassCompanyFn
    Dim Catdata As New ClassProcat
    Dim Catdatafn As New ClassProcatFn
    Dim Gendata As New ClassGeneric
    Dim Gendatafn As New ClassGenericFn
    Dim Fromgrid As Boolean

    ''' <summary>
    ''' Swaps the form into its pending-list view: the entry panels and the grid are disabled and
    ''' hidden, and FraPending is shown.
    ''' </summary>
    Private Sub Get_Pending()
        PnlTop.Enabled = False
        PnlBottom.Enabled = False
        KtFlex1.Enabled = False
        FraPending.Visible = True
        PnlTop.Visible = False
        PnlBottom.Visible = False
        KtFlex1.Visible = False
        Dim Dd As DataTable = New DataTable
        Dd = New DataTable
        Dd.Clear()
        ' All four columns are typed String, so the date is stored already formatted rather than
        ' as a date value.
        Dd.Columns.Add(New DataColumn("Date", GetType(String)))
        Dd.Columns.Add(New DataColumn("VouNo", GetType(String)))
        Dd.Columns.Add(New DataColumn("Supplier", GetType(String)))
        Dd.Columns.Add(New DataColumn("Remark", GetType(String)))
        ' The loop below reads Dt after this call, so it relies on the call filling Dt with the
        ' branch's pending rows. The branch code is trimmed first.
        RctdataFn.GetINDENTPending(Dt, Trim(txtBranch.Text))
        For Each dr As DataRow In Dt.Rows
            ' The date is formatted dd/MM/yyyy, so it shows two-digit day, then two-digit month,
            ' then four-digit year.
            Dd.Rows.Add(Format(Rnulld(dr("BI_DT")), "dd/MM/yyyy"), RnullS(dr("BI_VNO")), RnullS(dr("SU_NM")), RnullS(dr("BI_REM")))
        Next dr
        DgvPend.DataSource = Dd
        DgvPend.EnableHeadersVisualStyles = False
        DgvPend.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPend.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvPend.Columns
            .Item("Supplier").Width = 200
            .Item("Remark").Width = 250
            .Item("VouNo").Width = 50
            ' Only the header caption changes. The column is still addressed by the name "VouNo".
            .Item("VouNo").HeaderText = "No."
        End With
        DgvPend.Focus()
    End Sub

    ''' <summary>
    ''' Loads the current indent into the form. The header fields are loaded only when editing. The
    ''' grid is always rebuilt from Dt, and the totals are recalculated at the end.
    ''' </summary>
    Private Sub Scatter()
        Dim Ds As DataSet = New DataSet
        Dim Cnt As Integer = 0
        Try
            Cnt = 0
            If Editing = True Then
                With RctData
                    DtpBdt.Value = .Trhbilldt
                    TxtRem.Text = .Remark
                    txtSupCode.Text = .Trhsucod
                    txtBranch.Text = .Trhbc
                    lblSuplier.Text = RctData.TrhSupnm
                    If RctData.Flg = "A" Then
                    End If
                End With
            End If

            ' Rebuilds the grid as one header row plus one blank row. Each loop below writes into
            ' the last row (Rows - 1) and then adds a row. For example, with Rows = 2 the first
            ' record lands in row 1 and Rows becomes 3. The grid therefore always ends with one
            ' empty row.
            ClearFlex()
            If Editing = True Then
                For Each dr As DataRow In Dt.Rows
                    Git = 0
                    Lms1 = 0
                    Lms2 = 0
                    CMS = 0
                    ' In editing mode the serial number comes from the saved bi_sno, and the Order
                    ' Qty (column 8) and Remark (column 10) columns are filled from the saved row.
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, rnull(dr("bi_sno")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(dr("bi_pmcod")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(dr("pm_nm")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, rnull(dr("pm_un")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 4, Trim(TransformN(rnull(dr("bi_PSALES")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, Trim(TransformN(rnull(dr("bi_stk")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, Trim(TransformN(rnull(dr("bi_TRA")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, Trim(TransformN(rnull(dr("bi_SQTY")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, Trim(TransformN(rnull(dr("bi_qty")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, Trim(TransformN(rnull(dr("bi_RT")), 10, m_IDecpos, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, RnullS(dr("bi_rem")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, Trim(TransformN(rnull(dr("bi_CMS")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, Trim(TransformN(rnull(dr("bi_LMS1")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, Trim(TransformN(rnull(dr("bi_LMS2")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, Trim(TransformN(rnull(dr("bi_LMS3")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 15, Trim(TransformN(rnull(dr("bi_LMS6")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 16, Trim(TransformN(rnull(dr("bi_LMS12")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 17, Trim(TransformN(rnull(dr("pm_stl")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 18, RnullS(dr("bi_pmcod")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 19, Trim(TransformN(rnull(dr("BI_STOSTK")), 10, 2, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 20, RnullS(dr("bi_CMNM")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 21, RnullS(dr("bi_CAT")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 22, RnullS(dr("bi_GENERIC")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 23, RnullS(dr("bi_SUNM")))
                    KtFlex1.Rows = KtFlex1.Rows + 1
                Next dr
            Else
                For Each dr As DataRow In Dt.Rows
                    Git = 0
                    Lms1 = 0
                    Lms2 = 0
                    CMS = 0
                    ' The filters are checked one after the other. Optspl keeps only products
                    ' whose PM_SPL is 1. OptOth drops those products. If neither option is
                    ' checked, every row is kept.
                    If Optspl.Checked = True Then
                        If rnull(dr("PM_SPL")) <> 1 Then
                            GoTo SkipDet
                        End If
                    End If
                    If OptOth.Checked = True Then
                        If rnull(dr("PM_SPL")) = 1 Then
                            GoTo SkipDet
                        End If
                    End If
                    ' Cnt counts only the rows that pass the filters. For example, with PM_SPL
                    ' values 1, 0, 1 and Optspl checked, the kept rows get serials 1 and 2.
                    Cnt += 1
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, Cnt)
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(dr("tpm_cod")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(dr("tpm_nm")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, rnull(dr("tpm_un")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 4, Trim(TransformN(rnull(dr("SQ")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, Trim(TransformN(rnull(dr("stk")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, Trim(TransformN(rnull(dr("TRA")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, Trim(TransformN(rnull(dr("QTY")), 10, 0, True, "")))
                    ' Column 8 (Order Qty) and column 10 (Remark) are left blank for new indents.
                    ' Only the suggested quantity is written, in column 7.
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, Trim(TransformN(rnull(dr("rt")), 10, m_IDecpos, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, Trim(TransformN(rnull(dr("CMS")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, Trim(TransformN(rnull(dr("LMS1")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, Trim(TransformN(rnull(dr("LMS2")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, Trim(TransformN(rnull(dr("LMS3")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 15, Trim(TransformN(rnull(dr("LMS6")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 16, Trim(TransformN(rnull(dr("LMS12")), 10, 0, True, "")))
                    ' Column 17 (Ord.Level) takes qty2 here, while in editing mode it takes
                    ' pm_stl.
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 17, Trim(TransformN(rnull(dr("qty2")), 10, 0, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 18, RnullS(dr("tpm_cod")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 19, Trim(TransformN(rnull(dr("VST_QTY")), 10, 2, True, "")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 20, RnullS(dr("CM_NM")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 21, RnullS(dr("CT_NM")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 22, RnullS(dr("GE_NM")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 23, RnullS(dr("SU_NM")))
                    KtFlex1.Rows = KtFlex1.Rows + 1
SkipDet:
                Next dr
            End If

            ' Totals are recomputed only after all rows are written. An exception skips this call.
            Calc_Total()
        Catch ex As Exception
            ' Any error is shown in a message box. Rows written before the error stay in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        Try
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Resets the grid's layout, headers, formats and edit settings. It also clears Tag, which
    ''' SaveData sets to "Y".
    ''' </summary>
    Private Sub ClearFlex()

        KtFlex1.CellFontSize = 10
        ' FixedRows is dropped to 0 before Rows goes to 0, and it is restored to 1 only after Rows
        ' is 2. This keeps the row count from falling below the fixed-row count.
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &HAC7A3E
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 26
        KtFlex1.set_ColWidth(0, 500)
        KtFlex1.set_ColWidth(1, 1500)
        KtFlex1.set_ColWidth(2, 5500)
        KtFlex1.set_ColWidth(3, 500)
        KtFlex1.set_ColWidth(4, 1000) '' PSales
        KtFlex1.set_ColWidth(5, 1000) '' Stk
        KtFlex1.set_ColWidth(6, 1000) '' Git
        KtFlex1.set_ColWidth(7, 1000) '' Sugg Qty
        KtFlex1.set_ColWidth(8, 1000) '' Qty
        KtFlex1.set_ColWidth(9, 1000) ''Rate
        If m_ShowCost = 0 Then
            KtFlex1.set_ColWidth(9, 0) ''Rate
        End If
        KtFlex1.set_ColWidth(10, 2500) ''Remark 
        ' Columns 11 to 25 hold the sales history, order level, code copy, store stock and master
        ' names. Zero width hides them but keeps their values.
        KtFlex1.set_ColWidth(11, 0)
        KtFlex1.set_ColWidth(12, 0)
        KtFlex1.set_ColWidth(13, 0)
        KtFlex1.set_ColWidth(14, 0)
        KtFlex1.set_ColWidth(15, 0)
        KtFlex1.set_ColWidth(16, 0)
        KtFlex1.set_ColWidth(17, 0)
        KtFlex1.set_ColWidth(18, 0)
        KtFlex1.set_ColWidth(19, 0)
        KtFlex1.set_ColWidth(20, 0)
        KtFlex1.set_ColWidth(21, 0)
        KtFlex1.set_ColWidth(22, 0)
        KtFlex1.set_ColWidth(23, 0)
        KtFlex1.set_ColWidth(24, 0)
        KtFlex1.set_ColWidth(25, 0)
        KtFlex1.set_TextMatrix(0, 0, "Sn")
        KtFlex1.set_TextMatrix(0, 1, "Code")
        KtFlex1.set_TextMatrix(0, 2, "Product                 ")
        KtFlex1.set_TextMatrix(0, 3, "Pack")
        KtFlex1.set_TextMatrix(0, 4, "P.Sales")
        KtFlex1.set_TextMatrix(0, 5, "Stock")
        KtFlex1.set_TextMatrix(0, 6, "GIT")
        KtFlex1.set_TextMatrix(0, 7, "Sugg.Ord")
        KtFlex1.set_TextMatrix(0, 8, "Order Qty")
        KtFlex1.set_TextMatrix(0, 9, "Rate")
        KtFlex1.set_TextMatrix(0, 10, "Remark")
        KtFlex1.set_TextMatrix(0, 11, "CMS")
        KtFlex1.set_TextMatrix(0, 12, "LMS1")
        KtFlex1.set_TextMatrix(0, 13, "LMS2")
        KtFlex1.set_TextMatrix(0, 14, "3Mth.Cum.Sales")
        KtFlex1.set_TextMatrix(0, 15, "6Mth.Cum.Sales")
        KtFlex1.set_TextMatrix(0, 16, "12Mth.Cum.Sales")
        KtFlex1.set_TextMatrix(0, 17, "Ord.Level")
        KtFlex1.set_TextMatrix(0, 18, "Ocod")
        KtFlex1.set_TextMatrix(0, 19, "Store Stock")
        KtFlex1.set_TextMatrix(0, 20, "Company")
        KtFlex1.set_TextMatrix(0, 21, "Category")
        KtFlex1.set_TextMatrix(0, 22, "Generic")
        KtFlex1.set_TextMatrix(0, 23, "Supplier")
        KtFlex1.set_TextMatrix(0, 24, "controled")
        KtFlex1.set_TextMatrix(0, 25, "GIT2")
        If m_ShowCost = 0 Then
            KtFlex1.set_ColWidth(9, 0)
            LblNet.Visible = False
        End If
        KtFlex1.set_ColAlignment(1, 1)
        KtFlex1.set_ColAlignment(2, 1)
        KtFlex1.set_ColAlignment(3, 1)
        KtFlex1.set_ColAlignment(4, 1)
        KtFlex1.set_ColAlignment(13, 1)
        KtFlex1.ValidChar = Valid_string
        ' Among the visible columns, only column 1 (Code) and column 8 (Order Qty) are left out of
        ' this list.
        KtFlex1.SkipCol = "00,02,03,04,05,06,07,09,10,11,12,13,14,15,16,17,18"
        KtFlex1.Refresh()
        ' Both quantity columns are numeric with width 10 and no decimals. Rate uses width 12 with
        ' m_IDecpos decimals, which matches the formatting in Scatter.
        KtFlex1.ColFormat(7, Flexsg.sgFormat.Numeric, 10, 0)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 10, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        Calc_Total()
        ' Row 1 is the first row below the fixed header row.
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub
    ''' <summary>
    ''' Tag is set to "Y" before Calc_Total runs, so the total calculation runs while the grid is
    ''' marked as saving. If Setdata returns False, nothing is written and the form's state is
    ''' unchanged.
    ''' </summary>
    Private Sub SaveData()
        KtFlex1.Tag = "Y"
        Calc_Total()
        If Setdata() Then
            RctdataFn.AddIndent(RctData)
            ' These two lines run only when Setdata returns True. After a save, the form stays in
            ' editing mode and shows RctData's voucher number.
            Editing = True
            txtVouNo.Text = RctData.Trhvn
        End If
    End Sub

End Class
End Namespace
