' Runs a delivery-challan return screen. It lays out an ActiveX entry grid, lists a customer's
' pending challans at a branch, and shows one challan's lines in two DataGridViews. On save, the
' entry grid rows are copied into the XML table SpDt, and that XML and the form's totals are
' placed in the shared Billdata record. Load reads the settings into Sysc before ClearFlex runs,
' because ClearFlex hides or shows columns from those flags. Both pending lookups fill the
' form-level table Me.Dt through RctDataFn and then copy the rows into a local table for display.
Imports System.Data.SqlClient
Imports System.IO
Imports AxProject1
Imports Project1ctl
Imports DevExpress.XtraPrinting
Namespace allaNia
Partial Public Class DCReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Main entry grid. Row 0 is the header and data starts at row 1. SetGrid reads cells by the
    ''' column numbers that ClearFlex assigns, so the two must change together.
    ''' </summary>
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

#Region "  CLEAR FLEX  "
    ''' <summary>
    ''' Resets the grid to a header row and one empty data row with 30 columns. Columns with width 0
    ''' stay hidden but still hold values that SetGrid copies. It ends by recomputing totals on the
    ''' emptied grid.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 9
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &H808000
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        ' Rows = 2 with FixedRows = 1 leaves exactly one editable row (row 1), which the end of
        ' this method selects.
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 30
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 6000
        KtFlex1.ColWidth(3) = 1200
        KtFlex1.ColWidth(4) = 1200
        KtFlex1.ColWidth(5) = 0
        If Sysc.FreeinBilling = False Then KtFlex1.ColWidth(5) = 0
        KtFlex1.ColWidth(6) = 0
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        If Sysc.Discountinbilling = False Then
            KtFlex1.ColWidth(8) = 0
        End If
        KtFlex1.ColWidth(9) = 0
        KtFlex1.ColWidth(10) = 1200
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        If Sysc.Discountinbilling = False Then KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0

        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0
        ' Remark (17) is the only hidden column that a setting can reveal here; Free (5) and Disc%
        ' (8) stay at width 0 whatever their flags say.
        If Sysc.RemarkinBilling = True Then KtFlex1.ColWidth(17) = 2500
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
        KtFlex1.ColWidth(28) = 1200
        KtFlex1.ColWidth(29) = 0

        ' Header text is for display only; code addresses columns by index, such as 28 for the
        ' challan quantity and 29 for the challan detail id.
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "Code"
        KtFlex1.TextMatrix(0, 2) = "Product                 "
        KtFlex1.TextMatrix(0, 3) = "         Qty"
        KtFlex1.TextMatrix(0, 4) = "PACK"
        KtFlex1.TextMatrix(0, 5) = "Free"
        KtFlex1.TextMatrix(0, 6) = "Rate"
        KtFlex1.TextMatrix(0, 7) = "M.R.P"
        KtFlex1.TextMatrix(0, 8) = "Disc%"
        KtFlex1.TextMatrix(0, 9) = "Tax%"
        KtFlex1.TextMatrix(0, 10) = "      Amount"
        KtFlex1.TextMatrix(0, 11) = "STID"
        KtFlex1.TextMatrix(0, 12) = "INV"
        KtFlex1.TextMatrix(0, 13) = "Dis.Amount"
        KtFlex1.TextMatrix(0, 14) = "Tax Amount"
        KtFlex1.TextMatrix(0, 15) = "Dept"
        KtFlex1.TextMatrix(0, 16) = "NRT"
        KtFlex1.TextMatrix(0, 17) = "Remark"
        KtFlex1.TextMatrix(0, 18) = "Ocod"
        KtFlex1.TextMatrix(0, 19) = "Cess"
        KtFlex1.TextMatrix(0, 20) = "Cess2"
        KtFlex1.TextMatrix(0, 21) = "Art"
        KtFlex1.TextMatrix(0, 22) = "Cessamt"
        KtFlex1.TextMatrix(0, 23) = "PMID"
        KtFlex1.TextMatrix(0, 24) = "PMUN"
        KtFlex1.TextMatrix(0, 25) = "STOCK"
        KtFlex1.TextMatrix(0, 26) = "SPACK"
        KtFlex1.TextMatrix(0, 27) = "SDSHID"
        KtFlex1.TextMatrix(0, 28) = "       DC Qty"
        KtFlex1.TextMatrix(0, 29) = "SD_ID"
        ' Without tax, MRP, Tax% and Tax Amount are also hidden. The visible set is then Sn, Code,
        ' Product, Qty, PACK, Amount and DC Qty, plus Remark when enabled.
        If Sysc.Tax = 0 Then
            KtFlex1.ColWidth(7) = 0
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(14) = 0 'tax amount
        End If
        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ColAlignment(4) = 1
        KtFlex1.ValidChar = Valid_string
        ' Column numbers are given as two-digit codes separated by commas. Of the columns that can
        ' be visible, only Qty (3) and Remark (17) are not listed.
        KtFlex1.SkipCol = "00,01,02,04,05,07,09,10,28"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 25, 0)
        ' Qty and Free use m_Iqtypos decimal places and Rate uses m_IDecpos, so quantity and money
        ' precision are set separately.
        KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 6, 2)
        KtFlex1.ColFormat(17, Flexsg.sgFormat.General, 100, 0)
        Calc_Total()
        KtFlex1.Row = 1
        ' Tag works as a flag. It is cleared here and set to "Y" by SaveData just before
        ' Calc_Total runs.
        KtFlex1.Tag = ""

    End Sub

#End Region
    Private Sub ClearItems()
        TxtPc.Text = ""
    End Sub

#Region "  SAVE DATA NEWS  SAVE DATA  SAVE Pressed  "

    ''' <summary>
    ''' Marks the grid, recomputes totals so the total labels are current, then builds Billdata
    ''' through Setdata.
    ''' </summary>
    Private Sub SaveData()
        KtFlex1.Tag = "Y"
        Calc_Total()
        ' The result is not acted on; Setdata returns True in every case.
        If Setdata() Then
        End If
    End Sub

#End Region


#Region "  GET DC PENDING DETAIL "
    ''' <summary>
    ''' Shows the lines of one pending challan, looked up by its id, in DgvDcDet.
    ''' </summary>
    Private Sub Get_PendingdcDetail(ByVal Id As Double)
        Dim Dt As DataTable
        Dim Dtr As DataRow
        Dt = New DataTable
        Dt = New DataTable
        Dt.Clear()
        Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        Dt.Columns.Add(New DataColumn("BarCode", GetType(String)))
        Dt.Columns.Add(New DataColumn("Product", GetType(String)))
        Dt.Columns.Add(New DataColumn("Qty", GetType(String)))
        Dt.Columns.Add(New DataColumn("Pack", GetType(String)))
        ' Fills the form-level Me.Dt, not the local Dt declared above; the loop reads from one and
        ' writes to the other.
        RctDataFn.GetDcPendingDetailforbilling(Me.Dt, Id)
        For Each Dtr In Me.Dt.Rows
            ' Qty is shown in packs: SD_QTY divided by the pack size SD_BUN. For example, 24 units
            ' with SD_BUN 12 gives 2, formatted to width 12 with m_Iqtypos decimals.
            Dt.Rows.Add(RnullS(Dtr("SD_PC")), RnullS(Dtr("PM_BARCODE")), RnullS(Dtr("PM_NM")), TransformN(rnull(Dtr("SD_QTY")) / rnull(Dtr("SD_BUN")), 12, m_Iqtypos), rnull(Dtr("SD_BUN")))
        Next
        Me.DgvDcDet.DataSource = Dt
        DgvDcDet.EnableHeadersVisualStyles = False
        DgvDcDet.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSeaGreen
        DgvDcDet.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvDcDet.Columns
            .Item("Product").Width = 300

        End With
    End Sub
#End Region

    ''' <summary>
    ''' Lists the pending challans for the branch and customer codes typed on the form, and shows
    ''' the pending frame. Both grids are unbound first so that no stale challan detail stays
    ''' visible.
    ''' </summary>
    Private Sub Get_Pending()
        FraPending.Visible = True
        'SET DC PENDING DATA
        Dim Dt As DataTable
        Dim DCDtr As DataRow
        Dt = New DataTable
        Dt = New DataTable
        Dt.Clear()

        DgvPend.DataSource = Nothing
        DgvDcDet.DataSource = Nothing
        DgvPend.Refresh()
        DgvDcDet.Refresh()
        Dt.Columns.Add(New DataColumn("DCNo", GetType(String)))
        Dt.Columns.Add(New DataColumn("Date", GetType(String)))
        Dt.Columns.Add(New DataColumn("Id", GetType(String)))
        Dt.Columns.Add(New DataColumn("RC", GetType(String)))
        ' Both codes are trimmed, so leading or trailing spaces in the text boxes do not affect
        ' the lookup.
        RctDataFn.GetDcPendingforbilling(Me.Dt, Trim(txtBranch.Text), Trim(TxtCrCode.Text))
        For Each DCDtr In Me.Dt.Rows
            ' Rows with SD_QTY of zero or less are left out, so only challans with quantity still
            ' pending are listed.
            If rnull(DCDtr("SD_QTY")) > 0 Then
                ' The date is stored as dd/MM/yyyy text, so this column sorts as a string, not as
                ' a date.
                Dt.Rows.Add(RnullS(DCDtr("SH_NO")), Format(DCDtr("SH_DT"), "dd/MM/yyyy"), rnull(DCDtr("SH_ID")), RnullS(DCDtr("SH_RC")))
            End If
        Next
        Dim DcCol As New DataColumn("Sel")
        DcCol.DataType = System.Type.GetType("System.Boolean")
        DcCol.DefaultValue = False

        ' Sel comes after the other columns, and every row starts unselected. It is added before
        ' the table is bound, so that the grid has a column for it.
        Dt.Columns.Add(DcCol)
        Me.DgvPend.DataSource = Dt

        DgvPend.EnableHeadersVisualStyles = False
        DgvPend.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSeaGreen
        DgvPend.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvPend.Columns
            ' Id and RC stay in the bound table for code to read but are hidden from the user.
            .Item("Id").Visible = False
            .Item("RC").Visible = False
        End With
        DgvPend.Focus()
    End Sub

#Region "  SET GRID DATA TO DATATABLE  "

    ''' <summary>
    ''' Rebuilds SpDt from the entry grid, one row for each grid row whose Code cell is not blank.
    ''' </summary>
    Private Sub SetGrid()
        Dim I As Integer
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
        ' Starts at 1 to skip the header row, and runs to the last row, including any blank
        ' trailing row.
        For I = 1 To KtFlex1.Rows - 1
            ' A blank Code skips the row. TRD_SNO takes the grid row number I, so a blank row
            ' leaves a gap: rows 1 and 3 kept give serials 1 and 3.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) = 0 Then GoTo L1
            ' Grid columns 1 to 23 map in order to the TRD_ columns. Then TRD_UOM takes column 26
            ' (SPACK), TRD_SHID takes 27 and TRD_SDID takes 29. Columns 24, 25 and 28 (PMUN,
            ' STOCK, DC Qty) are not copied.
            SpDt.Rows.Add(I, RnullS(KtFlex1.TextMatrix(I, 1)), RnullS(KtFlex1.TextMatrix(I, 2)), rnull(KtFlex1.TextMatrix(I, 3)), _
                               rnull(KtFlex1.TextMatrix(I, 4)), rnull(KtFlex1.TextMatrix(I, 5)), _
                               rnull(KtFlex1.TextMatrix(I, 6)), rnull(KtFlex1.TextMatrix(I, 7)), _
                               rnull(KtFlex1.TextMatrix(I, 8)), rnull(KtFlex1.TextMatrix(I, 9)), rnull(KtFlex1.TextMatrix(I, 10)), rnull(KtFlex1.TextMatrix(I, 11)), rnull(KtFlex1.TextMatrix(I, 12)), rnull(KtFlex1.TextMatrix(I, 13)), rnull(KtFlex1.TextMatrix(I, 14)), RnullS(KtFlex1.TextMatrix(I, 15)), rnull(KtFlex1.TextMatrix(I, 16)), RnullS(KtFlex1.TextMatrix(I, 17)), RnullS(KtFlex1.TextMatrix(I, 18)), rnull(KtFlex1.TextMatrix(I, 19)), rnull(KtFlex1.TextMatrix(I, 20)), rnull(KtFlex1.TextMatrix(I, 21)), rnull(KtFlex1.TextMatrix(I, 22)), rnull(KtFlex1.TextMatrix(I, 23)), RnullS(KtFlex1.TextMatrix(I, 26)), rnull(KtFlex1.TextMatrix(I, 27)), rnull(KtFlex1.TextMatrix(I, 29)))
L1:
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Fills the shared Billdata record from the grid and the labels on the form and returns True.
    ''' It does not write anything to the database.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim SpRw As Boolean
        Dim swr As StringWriter
        swr = New StringWriter
        Dim Dt As New DataTable
        Dim swr1 As StringWriter
        swr1 = New StringWriter
        Dim swr2 As StringWriter
        Dim Dt2 As DataTable
        Dt2 = New DataTable
        swr2 = New StringWriter
        Dim swr3 As StringWriter

        swr3 = New StringWriter
        ' SetGrid must run first, because the XML below is written from SpDt.
        SetGrid()
        ' The table name becomes the row element name, so each row is written as a Table element
        ' inside the DataSet root.
        SpDt.TableName = "Table"
        SpDt.WriteXml(swr)

        Billdata.Remark = Trim(TxtRemark.Text)
        Billdata.Odis = 0
        Billdata.Offerdis = Val(lblOffer.Text)
        ' The bill type is fixed at 2 for this form. Payment, credit, redeem, shipping and order
        ' fields are set to zero or empty.
        Billdata.Billtype = 2
        Billdata.Rc = Trim(TxtRc.Text)
        Billdata.Cuname = Cunm
        Billdata.Brcod = txtBranch.Text

        ' Val turns an empty label into 0, so totals left blank by ClearAll are sent as zero.
        Billdata.Tdisamt = Val(lblDis.Text)
        Billdata.Taxamt = Val(LblTax.Text)
        Billdata.Netamt = Val(LblNet.Text)
        Billdata.Coiamt = Val(LblNet.Tag)
        Billdata.Cess = TCess
        Billdata.Cuid = Val(TxtCrCode.Tag)
        Billdata.Cess2 = Tcess2
        Billdata.Ftyp = Cusdata.Adftyp
        Billdata.Tot = Val(Lbltot.Text)
        Billdata.Balancetopay = 0
        Billdata.CashPaid = 0
        Billdata.Sramt = 0
        Billdata.Redeemed = 0
        Billdata.RedeemNo = ""
        Billdata.Srno = ""
        Billdata.Cramt = 0
        Billdata.Crcode = Trim(TxtCrCode.Text)
        Billdata.CashPartPay = 0
        Billdata.Mob = ""
        ' Carries the line-item XML built from SpDt above.
        Billdata.Orddet = swr.ToString
        Billdata.Ship1 = ""
        Billdata.Ship2 = ""
        Billdata.Ship3 = ""
        Billdata.Ship4 = ""
        Billdata.Orderno = ""
        Billdata.Addless = 0
        ' The date is sent as ISO yyyy-MM-dd text, whatever the display format of the picker.
        Billdata.Orderdate = Format(DtpOrdt.Value, "yyyy-MM-dd")
        Billdata.Ohid = 0
        Billdata.RateType = 0
        Dt2 = DgvOffer.DataSource

        ' Offer details are always an empty table in the same XML shape as Orddet.
        Billdata.Offerdet = "<NewDataSet>" & "<Table></Table>" & "</NewDataSet>"

        Return True
    End Function

#Region "  CLEAR ALL  "

    ''' <summary>
    ''' Resets the header fields, the total labels and the customer and rate-code boxes for a new
    ''' entry, and enables printing. The grid is reset by ClearFlex, not here.
    ''' </summary>
    Private Sub ClearAll()
        BtnPrint.Enabled = True
        TxtRemark.Text = ""
        lblOffer.Text = ""
        ChangedRate = 0
        Hfil = ""
        ICardno = ""
        TxtAdd.Text = ""
        DtpOrdt.Value = Date.Today
        LblTax.Text = ""
        lblDis.Text = ""
        LblNet.Text = ""
        Lbltot.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
    End Sub

#End Region

    ''' <summary>
    ''' Brings the form back to normal size whenever it is activated, for example after it was
    ''' minimised.
    ''' </summary>
    Private Sub Billing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub Billing_CausesValidationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.CausesValidationChanged

    End Sub

    ''' <summary>
    ''' Asks for confirmation before the form closes, with No as the default button. Answering No
    ''' cancels the close.
    ''' </summary>
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' Each half is padded with 20 spaces and cut to 20 characters, giving two fixed
            ' 20-character lines for the pole display.
            PoleDisplay(Mid("       COUNTER" & StrDup(20, " "), 1, 20) & Mid("       CLOSED" & StrDup(20, " "), 1, 20), 0)
            ' Turns off auto-validation so that no Validating handler can block the close once the
            ' user has confirmed.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
            Mainform.ToolStripStatusLabel1.Text = ""
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Form-level shortcut keys.
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape first closes the FraSub sub-panel and re-enables the main panel. Only when FraSub
        ' is hidden does it close the form, which triggers the exit prompt.
        If e.KeyCode = Keys.Escape Then
            If FraSub.Visible = True Then
                PanelMain.Enabled = True
                FraSub.Visible = False
                TxtCrCode.Focus()
                Exit Sub
            End If
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves to the next control like Tab, except on buttons and grids, where Enter
            ' keeps its normal action.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub Else SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F1 Then
            ' F1 prints only when the net amount is not zero, so an empty bill cannot be printed
            ' from the keyboard.
            If Val(LblNet.Text) <> 0 Then BtnPrint_Click(Me, e)
        ElseIf e.KeyCode = Keys.F9 Then
            CmdCust_Click(Me, e)
        ElseIf e.KeyCode = Keys.F6 Then
            BtnUpdate_Click(Me, e)
        ElseIf e.KeyCode = Keys.F7 Then
            BtnSub_Click(Me, e)
        End If
    End Sub
    Private Sub QtyPlus()
    End Sub
    Private Sub QtyMinus()
    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

#Region "  SpRct LOAD  Load  Start  Starting  SpRct  "

    ''' <summary>
    ''' Startup sequence. The service URL and settings come first, because ClearFlex, the branch
    ''' block and the tax labels below all read Sysc.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DbService1.Url = m_URL
        ' Loads the system settings into Sysc, using the service whose URL was just set.
        syscFn.GET_SETTINGS(Sysc, DbService1)
        Mainform.ToolStripStatusLabel1.Text = "F5-Customer Last Rate"
        NoPort = False
        NoPoleDisp = False
        NoPort = True
        ClearAll()
        ClearFlex()
        ' Shows the firm name and a welcome message as two padded 20-character lines, as in
        ' FormClosing.
        PoleDisplay(Mid("     " & m_sFirm & StrDup(20, " "), 1, 20) & Mid("    WELCOMES YOU" & StrDup(20, " "), 1, 20), 0)
        Get_Rpt(Me.CmbCopyFormat)
        CmbCopyFormat.SelectedIndex = 0
        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        FraSub.BringToFront()
        ' With branch accounting on, the branch controls for entry, copy and cancel are shown.
        ' Without it, all three take the default branch.
        If m_Sysc.BranchAccounting = True Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            Lblcopybranchcaption.Visible = True
            Lblcapcancel.Visible = True
            TxtCopybranch.Visible = True
            Txtcancbrcod.Visible = True
            Lblcancelbrcod.Visible = True
            LblCopyBranch.Visible = True
            ' A fixed m_BranchCode locks all three branch boxes to that branch and fills each name
            ' label. m_Stockcheck comes from the entry branch's record.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False

                TxtCopybranch.ReadOnly = True
                TxtCopybranch.Text = m_BranchCode
                BRdataFn.GetBrmas(TxtCopybranch.Text, BRdata, DbService1)
                LblCopyBranch.Text = BRdata.Brnm
                TxtCopybranch.TabStop = False


                Txtcancbrcod.ReadOnly = True
                Txtcancbrcod.Text = m_BranchCode
                BRdataFn.GetBrmas(Txtcancbrcod.Text, BRdata, DbService1)
                Lblcancelbrcod.Text = BRdata.Brnm
                Txtcancbrcod.TabStop = False
            End If
            ' A user tied to a branch cannot change any of the three branch boxes.
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False

                TxtCopybranch.Enabled = False

                Txtcancbrcod.Enabled = False
            End If
        Else
            txtBranch.Text = m_DefaultBranch
            TxtCopybranch.Text = m_DefaultBranch
            Txtcancbrcod.Text = m_DefaultBranch
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        End If
        ' Runs the branch validation directly with Nothing as event args, so the branch details
        ' load without the user leaving the box.
        txtBranch_Validating(Me, Nothing)
        BtnCopy.Enabled = True
        If Sysc.Tax = 0 Then
            LblTaxCaption.Visible = False
            LblTax.Visible = False
        End If
        ' The order of these calls sets stacking: GrpCancel ends on top, then GrpCopy, then
        ' FraPending.
        FraPending.BringToFront()
        GrpCopy.BringToFront()
        GrpCancel.BringToFront()
    End Sub

#End Region

    ''' <summary>
    ''' The body is empty, so the pole-display calls in Load and FormClosing have no effect here.
    ''' </summary>
    Public Sub PoleDisplay(ByVal PolText As String, ByVal PolVal As Double)
    End Sub
    ''' <summary>
    ''' Like the display functions below, this has an empty body and returns the default Long value
    ''' 0.
    ''' </summary>
    Public Function mWritePD(ByVal mdata As String, ByVal mlength As Long) As Long

    End Function

    Public Function mWritePD80(ByVal mdataArr As Byte) As Long
    End Function

    Public Function mPdState() As Long
    End Function

    Public Function mOpenUSBpd() As Long

    End Function

    Public Function mCloseUSBpd() As Long
    End Function


End Class
End Namespace
