' Sets up and fills the purchase entry grid KtFlex1 and the pack chooser grid DgvPack on the
' Purchase form. ClearFlex resets KtFlex1 to a header row plus one entry row across 39 columns,
' hiding columns by giving them zero width according to check boxes, system settings and user
' rights. Packdisplay reads the product code from column 1 of the current KtFlex1 row and looks it
' up through ProDataFn.GetProMas into the shared ProData. It then either writes unit, pack and buy
' rate straight into columns 37, 5 and 10, or lists the pack options in DgvPack. Both methods rely
' on the same column numbering, so a layout change in ClearFlex must be matched in Packdisplay.
#Region "Imports"
Imports System.Web
Imports System.Web.Mail
Imports System.Web.UI.WebControls
Imports System.Drawing.Font
Imports System.Drawing.Brush
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
#End Region
Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

#Region "Method"

    ''' <summary>
    ''' Shows the chosen product's pack sizes with buy rate and MRP in DgvPack so the user can pick
    ''' one. A product with no alternate packs fills the row directly instead. A failed product master
    ''' lookup leaves CPM_EXIST False, so no pack data from an earlier product is shown. With On
    ''' Error Resume Next, a failing statement is skipped and the next one runs.
    ''' </summary>
    Private Sub Packdisplay()
        Dim dbo As DataTable
        On Error Resume Next
        'check for pack qty and mrp rate from product master
        dbo = New DataTable
        Dbo = New DataTable
        ' The code comes from column 1 (Code) of the row the cursor is on, trimmed, and the lookup
        ' writes its result into ProData, which every later step reads.
        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST Then
            ' With both alternate pack quantities zero, only the base unit exists. The unit goes
            ' to column 37, the packing to column 5 (Pack) and the buy rate to column 10
            ' (Buy.Rate), then totals are recalculated and DgvPack is never shown.
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 37) = ProData.CPM_UN
                KtFlex1.TextMatrix(KtFlex1.Row, 5) = ProData.CPM_UNP
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = ProData.CPM_PRT
                Call Calc_Total()
                ' With ChkSkipFields checked, the cursor jumps straight to column 9 (ST%).
                If ChkSkipFields.Checked = True Then KtFlex1.Col = 9
                Exit Sub
            End If
            DgvPack.Visible = True
            dbo.Clear()
            dbo.Columns.Add(New DataColumn("p_qty", GetType(String)))
            dbo.Columns.Add(New DataColumn("p_pac", GetType(String)))
            dbo.Columns.Add(New DataColumn("P_prt", GetType(String)))
            dbo.Columns.Add(New DataColumn("p_mrp", GetType(String)))
            ' The first row is the base unit, showing CPM_PRT as the buy rate and CPM_SRT under
            ' M.R.P, both unscaled.
            dbo.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0, True), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_PRT), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True))
            ' Each alternate pack row scales both rates by pack quantity over base quantity. For
            ' CPM_PRT 10, CPM_UN 1 and CPM_Q1 12, the buy rate shown is 10 * 12 / 1 = 120. When
            ' the base quantity is zero the divisor becomes 1, so the rate is only multiplied by
            ' the pack quantity.
            If Not rnull(ProData.CPM_Q1) = 0 Then
                dbo.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0, True), RnullS(ProData.CPM_P1), TransformN((rnull(ProData.CPM_PRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True))
            End If
            ' The second pack follows the same rule with CPM_Q2 and CPM_P2, so the table holds the
            ' base row plus one row for each nonzero pack quantity.
            If Not rnull(ProData.CPM_Q2) = 0 Then
                dbo.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0, True), RnullS(ProData.CPM_P2), TransformN((rnull(ProData.CPM_PRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True))
            End If
            ' Binding with automatic column generation creates grid columns named after the
            ' table's columns, which the With block below looks up by name.
            DgvPack.DataSource = dbo
            ' Header visual styles must be off, or the SteelBlue and White header colours set next
            ' are not drawn.
            DgvPack.EnableHeadersVisualStyles = False
            DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With DgvPack.Columns
                .Item("p_qty").Width = 50
                .Item("p_qty").HeaderText = "Qty"
                ' The display indexes fix the order as Qty, Packing, Buy.Rate, M.R.P, and every
                ' column is read-only, so DgvPack serves only for picking a row.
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
                .Item("p_prt").HeaderText = "Buy.Rate"
                .Item("p_prt").ReadOnly = True
                .Item("p_prt").DisplayIndex = 2
                .Item("p_prt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_prt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ' Str puts a leading space before a positive number and LTrim removes it, so with
                ' m_IDecpos 2 the format becomes "N2".
                .Item("p_prt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
                .Item("p_mrp").Width = 85
                .Item("p_mrp").HeaderText = "M.R.P"
                .Item("p_mrp").ReadOnly = True
                .Item("p_mrp").DisplayIndex = 3
                .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
            End With
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds KtFlex1 from scratch for a new entry, so any rows already typed are discarded.
    ''' Everything runs inside a Try whose Catch is empty, so an exception stops the setup part way
    ''' with no message.
    ''' </summary>
    Private Sub ClearFlex()
        Try
            With KtFlex1
                ' The grid width follows Panel1, kept 15 units narrower.
                KtFlex1.Width = Panel1.Width - 15
                .CellFontSize = 9
                .BackColorFixed = RGB(62, 122, 172)
                ' Fixed rows drop to zero before the row count does, so the count never falls
                ' below the fixed rows while clearing. Afterwards two rows come back: one fixed
                ' header row and one entry row.
                .FixedRows = 0
                .Rows = 0
                .Clear()
                .Rows = 2
                .FixedRows = 1
                .Cols = 39
                .ColWidth(0) = 500
                .ColWidth(1) = 1500
                .ColWidth(2) = 5300
                .ColWidth(3) = 1500
                ' A width of zero hides a column while keeping its index. Barcode, batch, expiry,
                ' free, replacement and short columns appear only when their check boxes are
                ' ticked.
                If ChkBarcode.Checked = False Then .ColWidth(3) = 0
                .ColWidth(4) = 1200
                .ColWidth(5) = 1000
                .ColWidth(6) = 1500
                If ChkBatch.Checked = False Then .ColWidth(6) = 0
                .ColWidth(7) = 1000
                If Chkexp.Checked = False Then .ColWidth(7) = 0
                .ColWidth(8) = 800
                ' With the third entry selected in CmbType, the P.Tax% column is hidden.
                If CmbType.SelectedIndex = 2 Then .ColWidth(8) = 0
                .ColWidth(9) = 800
                .ColWidth(10) = 1200
                .ColWidth(11) = 1200
                .ColWidth(12) = 0
                .ColWidth(13) = 1200
                .ColWidth(14) = 0
                .ColWidth(15) = 1200
                .ColWidth(16) = 1200
                ' The Godown column shows only when the Godown setting is nonzero.
                If Sysc.Godown = 0 Then .ColWidth(16) = 0
                .ColWidth(17) = 1200
                If ChkFree.Checked = False Then .ColWidth(17) = 0
                .ColWidth(18) = 1200
                If ChkRepl.Checked = False Then .ColWidth(18) = 0
                .ColWidth(19) = 800
                .ColWidth(20) = 1000
                .ColWidth(21) = 1000
                .ColWidth(22) = 1200
                If ChkShort.Checked = False Then .ColWidth(22) = 0
                .ColWidth(23) = 0
                .ColWidth(24) = 1000
                .ColWidth(25) = 1200
                .ColWidth(26) = 1200
                ' Columns 27, 28 and 30 to 38 start hidden. Packdisplay writes the unit into
                ' column 37.
                .ColWidth(27) = 0
                .ColWidth(28) = 0
                .ColWidth(29) = 1000
                .ColWidth(30) = 0
                .ColWidth(31) = 0
                .ColWidth(32) = 0
                .ColWidth(33) = 0
                .ColWidth(34) = 0
                .ColWidth(35) = 0
                .ColWidth(36) = 0
                .ColWidth(37) = 0
                .ColWidth(38) = 0
                ' When the Tax setting is zero, the tax-rate, M.R.P, tax-amount and Hsn columns
                ' are hidden, overriding the widths set above.
                If Sysc.Tax = 0 Then
                    .ColWidth(8) = 0
                    .ColWidth(9) = 0
                    .ColWidth(13) = 0
                    .ColWidth(25) = 0
                    .ColWidth(29) = 0
                End If
                ' Header texts match the column numbers used elsewhere, for example 5 Pack, 10
                ' Buy.Rate and 37 RDBUN.
                .TextMatrix(0, 0) = "Sn"
                .TextMatrix(0, 1) = "Code"
                .TextMatrix(0, 2) = "Product"
                .TextMatrix(0, 3) = "Barcode"
                .TextMatrix(0, 4) = "Qty"
                .TextMatrix(0, 5) = "Pack"
                .TextMatrix(0, 6) = "Batch No."
                .TextMatrix(0, 7) = "Exp.Dt"
                .TextMatrix(0, 8) = "P.Tax%"
                .TextMatrix(0, 9) = "ST%"
                .TextMatrix(0, 10) = "Buy.Rate"
                .TextMatrix(0, 11) = "Amount"
                .TextMatrix(0, 12) = "Mrp Margin"
                .TextMatrix(0, 13) = "M.R.P"
                .TextMatrix(0, 14) = "Se.Rate Margin"
                .TextMatrix(0, 15) = "Se.Rate"
                .TextMatrix(0, 16) = "Godown"
                .TextMatrix(0, 17) = "Free"
                .TextMatrix(0, 18) = "Repl"
                .TextMatrix(0, 19) = "Disc%"
                .TextMatrix(0, 20) = "Dis.Amount"
                .TextMatrix(0, 21) = "Add.Disc"
                .TextMatrix(0, 22) = "Short"
                .TextMatrix(0, 23) = "Ocod"
                .TextMatrix(0, 24) = "Dis.Amount"
                .TextMatrix(0, 25) = "Tax Amount"
                .TextMatrix(0, 26) = "Net"
                .TextMatrix(0, 27) = "Cess"
                .TextMatrix(0, 28) = "Cess2"
                .TextMatrix(0, 29) = "Hsn"
                .TextMatrix(0, 30) = "Cess Amount"
                .TextMatrix(0, 31) = "Cess Amount2"
                .TextMatrix(0, 32) = "Sgstamt"
                .TextMatrix(0, 33) = "Cgstamt"
                .TextMatrix(0, 34) = "IGSTamt"
                .TextMatrix(0, 35) = "Taxable"
                .TextMatrix(0, 36) = "PMID"
                .TextMatrix(0, 37) = "RDBUN"
                .TextMatrix(0, 38) = "stock"
                .ColAlignment(1) = 0
                .ColAlignment(6) = 0
                ' Column 1 is set twice and the later value 1 is the one kept.
                .ColAlignment(1) = 1
                .ColAlignment(2) = 1
                .ColAlignment(29) = 0
                .ValidChar = Valid_string
                ' SkipCol takes comma-separated two-digit column numbers. When CmbRtyp's first
                ' entry is selected, column 11 (Amount) is added to the list.
                .SkipCol = "00,02,05,24,25,26"

                If CmbRtyp.SelectedIndex = 0 Then .SkipCol = "00,02,05,11,24,25,26"
                ' If m_ShowCost is 0 and m_UsrTyp is not 1, the rate, amount, discount, tax and
                ' net columns are hidden along with every total and GST summary label. So for such
                ' users, what is hidden depends on both settings, not on the check boxes.
                If m_ShowCost = 0 And Not m_UsrTyp = 1 Then
                    .ColWidth(10) = 0
                    .ColWidth(11) = 0
                    .ColWidth(20) = 0
                    .ColWidth(24) = 0
                    .ColWidth(25) = 0
                    .ColWidth(26) = 0
                    .ColWidth(30) = 0
                    .ColWidth(31) = 0
                    .ColWidth(32) = 0
                    .ColWidth(33) = 0
                    .ColWidth(34) = 0
                    .ColWidth(35) = 0
                    LblNet.Visible = False
                    LblCgst0.Visible = False
                    LblCgst1.Visible = False
                    LblCgst2.Visible = False
                    LblCgst3.Visible = False
                    LblCgst4.Visible = False
                    LblSgst0.Visible = False
                    LblSgst1.Visible = False
                    LblSgst2.Visible = False
                    LblSgst3.Visible = False
                    LblSgst4.Visible = False
                    LblTax.Visible = False
                    LblDis.Visible = False
                    Lbligst1.Visible = False
                    Lbligst2.Visible = False
                    Lbligst3.Visible = False
                    Lbligst4.Visible = False
                    LblTot.Visible = False
                    LblTotCess.Visible = False
                    LblTotcess2.Visible = False
                    LblTotCgst.Visible = False
                    LblTotIgst.Visible = False
                    LblTotSgst.Visible = False
                    LblTotTxble.Visible = False
                    LblTxble0.Visible = False
                    LblTxble1.Visible = False
                    LblTxble2.Visible = False
                    LblTxble3.Visible = False
                    LblTxble4.Visible = False
                End If
                .Refresh()
                ' ColFormat receives the format kind, the field width and the decimal places.
                ' Quantity columns 4, 17 and 18 use m_Iqtypos, and most money columns use
                ' m_IDecpos.
                .ColFormat(1, Flexsg.sgFormat.General, 25, 0)
                .ColFormat(3, Flexsg.sgFormat.General, 25, 0)
                .ColFormat(4, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
                .ColFormat(6, Flexsg.sgFormat.General, 15, 0)
                .ColFormat(7, Flexsg.sgFormat.dd_mm_yyyy)
                .ColFormat(8, Flexsg.sgFormat.Numeric, 7, m_IDecpos)
                .ColFormat(9, Flexsg.sgFormat.Numeric, 7, m_IDecpos)
                ' The buy rate is kept to a fixed 4 decimals whatever m_IDecpos is.
                .ColFormat(10, Flexsg.sgFormat.Numeric, 11, 4)
                .ColFormat(11, Flexsg.sgFormat.Numeric, 11, m_IDecpos)
                .ColFormat(12, Flexsg.sgFormat.Numeric, 7, m_IDecpos)
                .ColFormat(13, Flexsg.sgFormat.Numeric, 11, m_IDecpos)
                .ColFormat(14, Flexsg.sgFormat.Numeric, 7, m_IDecpos)
                .ColFormat(15, Flexsg.sgFormat.Numeric, 11, m_IDecpos)
                .ColFormat(17, Flexsg.sgFormat.Numeric, 11, m_Iqtypos)
                .ColFormat(18, Flexsg.sgFormat.Numeric, 11, m_Iqtypos)
                .ColFormat(19, Flexsg.sgFormat.Numeric, 11, m_IDecpos)
                .ColFormat(20, Flexsg.sgFormat.Numeric, 11, m_IDecpos)
                .ColFormat(21, Flexsg.sgFormat.Numeric, 11, m_IDecpos)
                .ColFormat(22, Flexsg.sgFormat.Numeric, 11, m_IDecpos)
                .ColFormat(29, Flexsg.sgFormat.General, 15, 0)
                ' The cursor is placed on the single entry row below the header.
                .Row = 1

            End With
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
End Namespace
