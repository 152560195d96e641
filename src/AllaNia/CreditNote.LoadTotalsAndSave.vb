' Runs a credit-note (sales return) form: loading settings and branch, building pack and batch
' pickers for the current grid row, recomputing line and grand totals, and validating then saving
' and printing the return. SpRct_Load must run first, because it points DbService1 at m_URL and
' fills Sysc, BRdata and Userdata, which the other methods read. Packdisplay and Showstock both
' act on KtFlex1.Row and the product record ProData, and Packdisplay falls through to Showstock
' and Calc_Total when a product has no alternate packs. Calc_Total writes derived amounts back
' into grid columns 0, 10, 13, 14 and 22 and into the total labels. BtnPrint_Click reruns
' Calc_Total before validating and saving, so it always works on fresh figures.
#Region "Imports"

Imports System
Imports System.Data
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json

#End Region
Namespace allaNia
Partial Public Class CreditNote
    Inherits System.Windows.Forms.Form

    Private Sub SpRct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The service URL is set before any lookup, because GET_SETTINGS and every later GetBrmas
        ' call go through DbService1.
        DbService1.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, DbService1)

        NoPort = False
        NoPoleDisp = False
        NoPort = True
        ClearAll()
        ClearFlex()
        GrpCancel.BringToFront()
        GrpCopy.BringToFront()
        ' Each half is padded with 20 spaces and cut to 20 characters, giving two fixed-width
        ' 20-character lines; "    WELCOMES YOU" is 16 characters, so it gains 4 trailing spaces.
        Call PoleDisplay(Mid("     " & m_sFirm & StrDup(20, " "), 1, 20) & Mid("    WELCOMES YOU" & StrDup(20, " "), 1, 20), 0)
        Call Get_Rpt(CmbCopyFormat)
        ' Selecting index 0 needs Get_Rpt to have added at least one entry; on an empty ComboBox
        ' this assignment raises ArgumentOutOfRangeException.
        CmbCopyFormat.SelectedIndex = 0
        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        ' With branch accounting on, the branch fields on the main, copy and cancel panels are all
        ' shown.
        If m_Sysc.BranchAccounting Then
            LblBranch.Visible = True : txtBranch.Visible = True : LblBranchCap.Visible = True
            Lblcopybranchcaption.Visible = True : Lblcapcancel.Visible = True
            TxtCopybranch.Visible = True
            Txtcancbrcod.Visible = True : Lblcancelbrcod.Visible = True
            LblCopyBranch.Visible = True

            ' Len(Trim(...)) is used as a Boolean, so any non-blank m_BranchCode counts as true.
            ' All three branch boxes are then locked to that code and named from GetBrmas. BRdata
            ' is overwritten by each call and ends holding the cancel branch's record, which here
            ' is the same code.
            If Len(Trim(m_BranchCode)) Then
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

            ' A non-blank m_UserBranch disables all three branch boxes, whether or not they were
            ' filled above.
            If Len(Trim(m_UserBranch)) Then
                txtBranch.Enabled = False : TxtCopybranch.Enabled = False : Txtcancbrcod.Enabled = False
            End If

        Else
            ' Without branch accounting, all three boxes take the default branch, and BRdata is
            ' loaded once so later checks such as BRdata.Brcashier in BtnPrint_Click have a record
            ' to read.
            txtBranch.Text = m_DefaultBranch : TxtCopybranch.Text = m_DefaultBranch : Txtcancbrcod.Text = m_DefaultBranch
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)

        End If
        ' A Tax setting of 0 hides the tax caption and amount. Calc_Total still computes tax from
        ' the grid.
        If Sysc.Tax = 0 Then

            LblTaxCaption.Visible = False : LblTax.Visible = False
        End If
        ' User type 0 receives all four rights; any other type loads them from the privilege store
        ' for this screen.
        If m_UserTyp = 0 Then
            Userdata.Add = True : Userdata.Edit = True : Userdata.delete = True : Userdata.View = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Sales Return", "INVTRN", Userdata)
        End If

        ' The Add right gates BtnCancel and the delete right gates BtnCopy, exactly as coded.
        If Userdata.Add = False Then BtnCancel.Enabled = False
        If Userdata.delete = False Then BtnCopy.Enabled = False

    End Sub
    Public Sub PoleDisplay(ByVal PolText As String, ByVal PolVal As Double)


    End Sub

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

    ''' <summary>
    ''' Works on the product code in column 1 of the current row. Products whose two alternate pack
    ''' quantities are both zero skip the picker. For those, the base unit goes to column 4 and its
    ''' packing to column 26, and the stock picker opens only when columns 12 and 25 are both zero.
    ''' Totals are then recomputed and the method exits.
    ''' </summary>
    Private Sub Packdisplay()

        Dim Dt As New DataTable
        Dt = New DataTable

        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST = True Then
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = ProData.CPM_UN
                KtFlex1.TextMatrix(KtFlex1.Row, 26) = ProData.CPM_UNP
                If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 12)) = 0 And rnull(KtFlex1.TextMatrix(KtFlex1.Row, 25)) = 0 Then Call Showstock(0, 0)
                Call Calc_Total()
                Exit Sub
            Else
                DgvPack.Visible = True
            End If
            Dt.Clear()
            Dt.Columns.Add(New DataColumn("p_qty", GetType(String)))
            Dt.Columns.Add(New DataColumn("p_pac", GetType(String)))
            Dt.Columns.Add(New DataColumn("P_prt", GetType(String)))
            Dt.Columns.Add(New DataColumn("p_mrp", GetType(String)))

            ' The first row is always the base unit at the plain selling rate, used for both the
            ' rate and the M.R.P. column.
            Dt.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0, True), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True))

            If rnull(ProData.CPM_Q1) <> 0 Then

                ' An alternate pack's rate scales the base rate by pack size over base unit. For
                ' example, rate 100, base unit 1 and pack 12 give 100 * 12 / 1 = 1200. A base unit
                ' of 0 is replaced by 1 so the division cannot fail.
                Dt.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0, True), RnullS(ProData.CPM_P1), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True))
            End If

            If rnull(ProData.CPM_Q2) <> 0 Then

                Dt.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0, True), RnullS(ProData.CPM_P2), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True))
            End If


            ' Binding the table generates the grid columns, which the With block below then names,
            ' sizes and aligns.
            DgvPack.DataSource = Dt
            DgvPack.EnableHeadersVisualStyles = False
            DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.Teal
            DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With DgvPack.Columns

                .Item("p_qty").Width = 50
                .Item("p_qty").HeaderText = "Qty"
                .Item("p_qty").DisplayIndex = 0
                .Item("p_qty").ReadOnly = True
                .Item("p_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_qty").DefaultCellStyle.Format = "N0"

                .Item("p_pac").Width = 50
                .Item("p_pac").HeaderText = "Packing"
                .Item("p_pac").DisplayIndex = 1
                .Item("p_pac").ReadOnly = True

                .Item("p_prt").Width = 85
                .Item("p_prt").HeaderText = "Se.Rate"
                .Item("p_prt").ReadOnly = True
                .Item("p_prt").DisplayIndex = 2
                .Item("p_prt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_prt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ' The format is "N" plus the decimal count. Str(2) yields " 2" with a leading sign
                ' space, and LTrim removes it to give "N2".
                .Item("p_prt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                .Item("p_mrp").Width = 85
                .Item("p_mrp").HeaderText = "M.R.P"
                .Item("p_mrp").ReadOnly = True
                .Item("p_mrp").DisplayIndex = 3
                .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            End With
            DgvPack.Visible = True
            DgvPack.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Recomputes every line with a code in column 1, then the footer labels. Note that TaxPC
    ''' accumulates cess and TaxAmt accumulates discounts, despite their names.
    ''' </summary>
    Private Sub Calc_Total()
        Dim TaxPC As Double, TaxAmt As Double
        Try
            Dim r As Integer
            Dim Amt As Double
            Dim AddAmt As Double
            Dim DisAmt As Double
            Dim cessAmt As Double
            Dim VatAmt As Double
            Dim TotalTax As Double
            Dim ToTaxable As Double
            Dim TaxableAmt As Double

            ' Everything is reset on each call, including the class-level Loydis and Tloydis, so
            ' repeated calls never add onto earlier totals.
            AddAmt = 0 : TaxPC = 0 : Amt = 0 : cessAmt = 0 : Loydis = 0 : Tloydis = 0 : TaxAmt = 0 : TaxableAmt = 0 : VatAmt = 0 : TotalTax = 0 : ToTaxable = 0 : DisAmt = 0
            For r = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(r, 1)))) Then
                    AddAmt = rnull(KtFlex1.TextMatrix(r, 6))
                    ' With inclusive pricing, the rate has columns 9 and 19 percentages stripped
                    ' out. For example, rate 118 with 18 and 0 gives 118 / 118 * 100 = 100.
                    If m_Incl = 1 Then AddAmt = Math.Round((AddAmt / (100 + rnull(KtFlex1.TextMatrix(r, 9)) + rnull(KtFlex1.TextMatrix(r, 19)))) * 100, m_IDecpos)
                    ToTaxable = rnull(KtFlex1.TextMatrix(r, 3)) * AddAmt
                    ' Example: qty 2 at rate 100 gives 200. Line discount 5 plus header discount 0
                    ' gives 10, and column 27 at 2 adds 4, so the discount is 14. Amt is then 186,
                    ' and VAT at 18 is 33.48.
                    DisAmt = (ToTaxable * (rnull(KtFlex1.TextMatrix(r, 8)) + Val(TxtDisper.Text))) / 100
                    Loydis = Math.Round(ToTaxable * rnull(KtFlex1.TextMatrix(r, 27)) / 100, m_IDecpos)
                    DisAmt = DisAmt + Loydis
                    Tloydis = Tloydis + Loydis
                    Amt = ToTaxable - DisAmt
                    VatAmt = Math.Round(Amt * rnull(KtFlex1.TextMatrix(r, 9)) / 100, m_IDecpos)
                    cessAmt = Math.Round(Amt * rnull(KtFlex1.TextMatrix(r, 19)) / 100, m_IDecpos)
                    ' In a single-line If, both colon-separated assignments belong to Then, so an
                    ' export line carries neither VAT nor cess.
                    If Export Then cessAmt = 0 : VatAmt = 0
                    TaxPC = TaxPC + cessAmt
                    TotalTax = TotalTax + VatAmt
                    TaxAmt = TaxAmt + DisAmt
                    TaxableAmt = TaxableAmt + ToTaxable
                    KtFlex1.TextMatrix(r, 0) = r
                    KtFlex1.TextMatrix(r, 10) = Trim(TransformN(ToTaxable, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(r, 13) = Trim(TransformN(DisAmt, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(r, 14) = Trim(TransformN(VatAmt, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(r, 22) = Trim(TransformN(cessAmt, 12, m_IDecpos, True))
                End If
            Next

            lblOffer.Text = TransformN(OfAmt, 12, m_IDecpos, True)
            ' A Tax setting of 2 makes total VAT divisible into two equal halves. With 0 decimals,
            ' 35 becomes 17.5, which rounds to 18 and doubles to 36.
            If Sysc.Tax = 2 Then TotalTax = Math.Round(TotalTax / 2, m_IDecpos) * 2
            Lbltot.Text = TransformN(TaxableAmt, 12, m_IDecpos, True)
            lblDis.Text = TransformN(TaxAmt, 12, m_IDecpos, True)
            LblTax.Text = TransformN(TotalTax, 12, m_IDecpos, True)
            ' Net is gross plus TxtAdd, minus discounts, plus VAT, cess and Tcess2, minus the
            ' offer amount OfAmt.
            LblNet.Text = TransformN(Math.Round(TaxableAmt + Val(TxtAdd.Text) - TaxAmt + TotalTax + TaxPC + Tcess2 - OfAmt, m_IDecpos), 12, m_IDecpos, True)
            If m_Sysc.Syrouoff = 100 Then
                LblNet.Tag = LblNet.Text
                ' With round-off setting 100, net is rounded to a whole number, and Tag ends up
                ' holding the difference. For example, 1234.56 becomes 1235 and Tag becomes 0.44.
                LblNet.Text = TransformN(Math.Round(TaxableAmt + Val(TxtAdd.Text) - TaxAmt + TotalTax + TaxPC + Tcess2 - OfAmt, 0), 12, m_IDecpos, True)
                LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
            End If

            KtFlex1.Tag = ""
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Skips products whose CPm_Inv is nonzero. Otherwise it loads the batches of the current row's
    ''' product for the entered branch, passing Opt and Id through to GetStockshow.
    ''' </summary>
    Private Sub Showstock(ByVal Opt, ByVal Id)

        If ProData.CPm_Inv <> 0 Then Exit Sub
        Dim Dt As New DataTable, adt As DataTable
        Dim dr As DataRow
        Dim srt As Double
        Dt = New DataTable
        adt = New DataTable
        DgStock.Refresh()
        adt = New DataTable
        Tstock = 0
        TUstock = 0
        Multirate = False
        BilldataFn.GetStockshow(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Opt, Dt, Id, Trim(txtBranch.Text))
        adt.Columns.Add(New DataColumn("ST_BN", GetType(String)))
        adt.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
        adt.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        adt.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
        adt.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
        adt.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        adt.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
        adt.Columns.Add(New DataColumn("ST_DT", GetType(String)))

        DgStock.DataSource = adt
        srt = 0
        ' With no batches, the row's product code is cleared and focus returns to column 1, so the
        ' line cannot be completed without stock.
        If Dt.Rows.Count <= 0 Then
            MsgBox("No batch available for sales return")
            KtFlex1.TextMatrix(KtFlex1.Row, 1) = ""
            KtFlex1.Col = 1
            KtFlex1.Focus()
            Exit Sub
        Else
            For Each dr In Dt.Rows
                ' Multirate is set when a batch rate differs from the previous one. For example,
                ' rates 50, 50 and 55 set it at the third row. A zero rate reseeds the comparison.
                If srt = 0 Then srt = rnull(dr("ST_SRT"))
                If srt <> rnull(dr("st_srt")) Then Multirate = True
                srt = rnull(dr("ST_SRT"))
                TUstock = TUstock + rnull(dr("ST_QTY"))

                ' Quantity is shown with 3 decimals and the batch date as dd/MM/yyyy, and ST_ID
                ' travels in a hidden column.
                adt.Rows.Add(RnullS(dr("ST_BN")), RnullS(dr("ST_EXP")), TransformN(rnull(dr("ST_QTY")), 10, 3, True), TransformN(rnull(dr("ST_SRT")), 10, m_IDecpos, True), TransformN(rnull(dr("ST_mrp")), 10, m_IDecpos, True), rnull(dr("ST_ID")), RnullS(dr("ST_BARCODE")), Format(Rnulld(dr("ST_DT")), "dd/MM/yyyy"))
            Next
        End If

        LblStock.Text = TransformN(TUstock, 8, 0, True)
        ' The label text shows the total rounded to whole units, while Tag keeps the unrounded
        ' TUstock for later use.
        LblStock.Tag = TUstock
        DgStock.EnableHeadersVisualStyles = False
        DgStock.ColumnHeadersDefaultCellStyle.BackColor = Color.Teal
        DgStock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgStock.Columns
            .Item("ST_BN").Width = 70
            .Item("ST_BN").HeaderText = "Batch"
            .Item("ST_BN").DisplayIndex = 0
            .Item("ST_BN").ReadOnly = True

            .Item("ST_EXP").Width = 100
            .Item("ST_EXP").HeaderText = "Ex.Dt"
            .Item("ST_EXP").DisplayIndex = 1
            .Item("ST_EXP").ReadOnly = True


            .Item("ST_QTY").Width = 100
            .Item("ST_QTY").HeaderText = ".Qty"
            .Item("ST_QTY").DisplayIndex = 2
            .Item("ST_QTY").ReadOnly = True
            .Item("ST_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Format = "N3"

            .Item("ST_SRT").Width = 100
            .Item("ST_SRT").HeaderText = "Se.Rate"
            .Item("ST_SRT").DisplayIndex = 3
            .Item("ST_SRT").ReadOnly = True
            .Item("ST_SRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_SRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_SRT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

            .Item("ST_MRP").Width = 100
            .Item("ST_MRP").HeaderText = "M.R.P"
            .Item("ST_MRP").DisplayIndex = 4
            .Item("ST_MRP").ReadOnly = True
            .Item("ST_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

            .Item("ST_ID").Width = 100
            .Item("ST_ID").HeaderText = "Pack"
            .Item("ST_ID").DisplayIndex = 5
            .Item("ST_ID").ReadOnly = True
            .Item("ST_ID").Visible = False

            .Item("ST_BARCODE").Width = 70
            .Item("ST_BARCODE").HeaderText = "Batch"
            .Item("ST_BARCODE").DisplayIndex = 0
            .Item("ST_BARCODE").Visible = False

            .Item("ST_DT").HeaderText = "Date"
        End With
        FraStock.Visible = True
        DgStock.Focus()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim TaxPC As Double

        ' A zero net means there is nothing to save, and Calc_Total is rerun so the checks and
        ' Setdata see current figures.
        If Val(LblNet.Text) = 0 Then Exit Sub
        Call Calc_Total()
        TaxPC = 0
        If Len(Trim(TxtRc.Text)) = 0 Then MsgBox("Salesman Code blank") : TxtRc.Focus() : Exit Sub
        ' A blank customer code is accepted only when the loaded branch record has a nonzero
        ' Brcashier.
        If Len(Trim(TxtCrCode.Text)) = 0 And BRdata.Brcashier = 0 Then MsgBox("Customer Code Not Entered") : TxtCrCode.Focus() : Exit Sub
        If Len(Trim(Txtaccod.Text)) = 0 Then MsgBox("Credit A/c Code is not entered") : Txtaccod.Focus() : Exit Sub
        If Sysc.RefMand = 1 And Trim(txtorderno.Text) = "" Then MsgBox("Bill reference is mandatory") : txtorderno.Focus() : Exit Sub
        Dim mSr As Integer
        For mSr = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(mSr, 1)))) Then
                ' The returned quantity, (column 3 + column 5) × column 4, may not exceed column
                ' 25 when references are mandatory or column 25 is set. For example, (2 + 1) × 12
                ' = 36 against 24 blocks the save.
                If Sysc.RefMand = 1 Or rnull(KtFlex1.TextMatrix(mSr, 25)) <> 0 Then

                    TaxPC = (rnull(KtFlex1.TextMatrix(mSr, 3)) + rnull(KtFlex1.TextMatrix(mSr, 5))) * rnull(KtFlex1.TextMatrix(mSr, 4))

                    If TaxPC > rnull(KtFlex1.TextMatrix(mSr, 25)) Then
                        MsgBox("Qty is more than sales qty for " & RnullS(KtFlex1.TextMatrix(mSr, 2)))
                        KtFlex1.Focus()
                        Exit Sub
                    End If
                End If
                ' Each line needs a nonzero value in column 12 or column 11 before saving.
                If rnull(KtFlex1.TextMatrix(mSr, 12)) = 0 And rnull(KtFlex1.TextMatrix(mSr, 11)) = 0 Then
                    MsgBox("No Batch selected for " & RnullS(KtFlex1.TextMatrix(mSr, 2)))
                    KtFlex1.Focus()
                    Exit Sub
                End If
            End If
        Next

        ' The button is disabled before saving so another click cannot start a second save while
        ' this one is running.
        BtnPrint.Enabled = False
        Dim Bill As String = ""

        Cunm = LblCrcode.Text
        TxtPc.Enabled = True
        ' Setdata fills Billdata, and UpdateSalesreturn writes a message into Bill. An empty
        ' Billno afterwards means the save failed, and Bill is shown instead.
        If Setdata() Then
            BilldataFn.UpdateSalesreturn(Billdata, Bill)
            If Len(LTrim(RTrim(Billdata.Billno))) = 0 Then
                MsgBox(Bill)
                Exit Sub
            Else

                If Len(Trim(Hfil)) <> 0 Then
                    Try
                        ' The held-bill file in the hold folder is deleted, and any error is
                        ' ignored so a saved return still prints.
                        Kill(Application.StartupPath & "\hold\" & Hfil)
                    Catch ex As Exception

                    End Try
                End If

                View_Bill(Trim(Billdata.Billno), Trim(txtBranch.Text), 1, "", "")

                ' After printing, the form is reset for the next return and focus goes to the
                ' customer code.
                ClearAll() : ClearFlex() : ClearItems() : TxtCrCode.Focus()
                Call PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) & Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0)
            End If
        End If

    End Sub
End Class
End Namespace
