' Drives an item-entry form whose main grid, KtFlex1, holds one item per row: code, quantity,
' rate, discount and tax percentages, and computed amounts in fixed columns. Load sets up the
' service URL, settings, branch fields and user rights, then clears the grid. Packdisplay looks up
' the product in TxtPc into the shared ProData record and either fills the current row's unit or
' shows a pack picker. Calc_Total recomputes every row and the footer labels. Showstock reads
' ProData as the last lookup left it, so that lookup must run first for the pack breakdown to
' match TxtPc.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Data
Imports allaNia.ClsMain.Temp
Imports allaNia.modMain
Imports allaNia.Cls_Report
Imports System.Drawing.Printing
Imports allaNia.modDirectTax
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices

Namespace allaNia
Partial Public Class RFP
    Inherits System.Windows.Forms.Form


    Private Sub SpRct_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Maps keys to the same handlers the buttons use, so each shortcut runs exactly the click
    ''' code; the key event args are passed where click args would be.
    ''' </summary>
    Private Sub SpRct_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' The prompt's default button is No (vbDefaultButton2), so pressing Enter at the
            ' prompt keeps the form open.
            If MsgBox("Do You Want to Exit", vbQuestion + vbDefaultButton2 + vbYesNo) = vbYes Then
                Me.Close()
                Me.Dispose()
            Else
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus like Tab, except on buttons and grids, where Enter keeps its own
            ' meaning (click, or grid navigation).
            If TypeOf Me.ActiveControl Is Button _
            Or TypeOf Me.ActiveControl Is DataGridView Then
            Else
                System.Windows.Forms.SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F1 Then
            ' Printing needs a nonzero net; Val of a blank or zero label gives 0, so an empty bill
            ' is not printed.
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 wipes the grid only after confirmation, again defaulting to No.
            If MsgBox("Do You Want to Clear", vbQuestion + vbDefaultButton2 + vbYesNo) = vbYes Then
                ClearFlex()
            End If
        ElseIf e.KeyCode = Keys.F7 Then
            ' F7, F4 and F6 forward to the sub, save and update handlers.
            BtnSub_Click(Me, e)
        ElseIf e.KeyCode = Keys.F4 Then
            Btnsave_Click(Me, e)
        ElseIf e.KeyCode = Keys.F6 Then
            BtnUpdate_Click(Me, e)
        ElseIf e.KeyData = (Keys.Alt Or Keys.C) Then
            Btnsave_Click(Me, e)
        End If
    End Sub

    Private Sub QtyPlus()

    End Sub
    Private Sub QtyMinus()

    End Sub

    Private Sub SpRct_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The service URL and settings must be in place before any lookup below uses DbService1 or
        ' Sysc.
        DbService1.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, DbService1)

        NoPort = False ' Port Opening
        NoPoleDisp = False 'Display Opening
        NoPort = True

        ClearFlex()
        Get_Rpt(CmbCopyFormat)

        ' Setting index 0 needs Get_Rpt to have added at least one item; on an empty list this
        ' throws ArgumentOutOfRangeException.
        CmbCopyFormat.SelectedIndex = 0
        txtBranch.Text = m_DefaultBranch : LblBranch.Text = ""

        ' With branch accounting on, the entry, copy and cancel branch fields are shown; otherwise
        ' they keep their designer visibility and all take the default branch.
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
            ' Len returns a number, so any non-blank code counts as True and a blank one as False.
            If Len(Trim(m_BranchCode)) Then
                ' BRdata is one shared record: each GetBrmas call below overwrites it, and
                ' StockCheck is read right after this first lookup so it comes from the entry
                ' branch.
                txtBranch.ReadOnly = True : txtBranch.Text = m_BranchCode : BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1) : LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False

                TxtCopybranch.ReadOnly = True : TxtCopybranch.Text = m_BranchCode : BRdataFn.GetBrmas(TxtCopybranch.Text, BRdata, DbService1) : LblCopyBranch.Text = BRdata.Brnm
                TxtCopybranch.TabStop = False

                Txtcancbrcod.ReadOnly = True : Txtcancbrcod.Text = m_BranchCode : BRdataFn.GetBrmas(Txtcancbrcod.Text, BRdata, DbService1) : Lblcancelbrcod.Text = BRdata.Brnm
                Txtcancbrcod.TabStop = False
            End If
            ' A user bound to a branch gets the three branch fields disabled outright, not just
            ' read-only, so they cannot be focused or changed.
            If Len(Trim(m_UserBranch)) Then
                txtBranch.Enabled = False
                TxtCopybranch.Enabled = False
                Txtcancbrcod.Enabled = False
            End If
        Else
            txtBranch.Text = m_DefaultBranch
            TxtCopybranch.Text = m_DefaultBranch
            Txtcancbrcod.Text = m_DefaultBranch
            ' Only the entry branch is looked up here, so BRdata holds the default branch's record
            ' and the branch name labels keep the empty text set above.
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        End If
        ' A zero tax setting only hides the tax caption and amount; Calc_Total still writes
        ' LblTax.
        If Sysc.Tax = 0 Then
            LblTaxCaption.Visible = False
            LblTax.Visible = False
        End If
        ' Each call moves a panel to the top, so where they overlap the later one wins and DgvPack
        ' ends uppermost.
        FraSub.BringToFront()
        GrpCancel.BringToFront()
        GrpCopy.BringToFront()
        FraStock.BringToFront()
        DgvPack.BringToFront()

        ' User type 0 gets every right; other users load theirs for this screen's name under the
        ' INVTRN group.
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Request For Proposal", "INVTRN", Userdata)
        End If

        ' The Cancel button follows the Add right and the Edit button follows the Edit right.
        If Userdata.Add = True Then
            BtnCancel.Enabled = True
        Else
            BtnCancel.Enabled = False
        End If

        BtnEdit.Enabled = Userdata.Edit
    End Sub

    Public Sub PoleDisplay(ByVal PolText As String, ByVal PolVal As Double)

    End Sub

    '-- Pole Diaplay Port Procedures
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
    ''' Fetches the product whose trimmed code is in TxtPc into ProData. A product with no alternate
    ''' packs (Q1 and Q2 both zero) has its unit quantity and pack name written into columns 4 and
    ''' 26 of the current row and the totals redone. Otherwise a pick list of packs is shown in
    ''' DgvPack and takes focus.
    ''' </summary>
    Private Sub Packdisplay()
        Dim dttable As New DataTable, DrRow() As DataRow
        Dttable = New DataTable
        Call ProDataFn.GetProMas(Trim(TxtPc.Text), ProData)

        If ProData.CPM_EXIST = True Then
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = ProData.CPM_UN
                KtFlex1.TextMatrix(KtFlex1.Row, 26) = ProData.CPM_UNP
                Calc_Total()
            End If
        End If

        If ProData.CPM_EXIST = True Then
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
            Else
                DgvPack.Visible = True

                ' All four columns hold text, so the grid's N formats do not reformat them; the
                ' values show as TransformN produced them.
                Dttable.Clear()
                Dttable.Columns.Add(New DataColumn("p_qty", GetType(String)))
                Dttable.Columns.Add(New DataColumn("p_pac", GetType(String)))
                Dttable.Columns.Add(New DataColumn("P_prt", GetType(String)))
                Dttable.Columns.Add(New DataColumn("p_mrp", GetType(String)))

                ' The first row is the base pack, its rate and M.R.P. cells both showing the
                ' selling rate CPM_SRT.
                Dttable.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0, True), RnullS(ProData.CPM_UNP), _
                TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True))

                ' An alternate pack's rate scales the base rate by pack size over base size.
                ' Example: SRT 120, UN 12, Q1 6 gives 120 * 6 / 12 = 60. A base size of zero
                ' divides by 1, giving SRT * Q1.
                If rnull(ProData.CPM_Q1) <> 0 Then
                    Dttable.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0, True), RnullS(ProData.CPM_P1),
                    TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), _
                    TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True))
                End If
                If rnull(ProData.CPM_Q2) <> 0 Then
                    Dttable.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0, True), RnullS(ProData.CPM_P2), _
                    TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), _
                    TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True))
                End If

                ' Clearing DataSource first makes the grid drop its old columns and rebind to the
                ' new table.
                DgvPack.DataSource = Nothing
                DgvPack.DataSource = Dttable

                DgvPack.EnableHeadersVisualStyles = False
                DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

                ' Column settings must follow binding because the columns are generated from the
                ' table only when it is bound.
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
                    .Item("p_prt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                    .Item("p_mrp").Width = 85
                    .Item("p_mrp").HeaderText = "M.R.P"
                    .Item("p_mrp").ReadOnly = True
                    .Item("p_mrp").DisplayIndex = 3
                    .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_mrp").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                End With
                DgvPack.Visible = True
                DgvPack.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rows with a blank code in column 1 are skipped and keep their old amounts. Column 6 is rate,
    ''' 3 quantity, 9 discount percent and 19 tax percent. Discount and tax are rounded per row to
    ''' m_IDecpos before summing, so footer totals are sums of rounded amounts.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim r As Integer, Dis As Double = 0, Tax As Double = 0, PTax As Double = 0, RDis As Double = 0, NO As Double = 0, ocash As Double = 0, Ttax As Double = 0
            Dim rs As Double = 0, Tq As Double = 0, nt As Double = 0, gr As Double = 0, Ac As Double = 0, Pc As Double = 0, Prodis As Double = 0, sGrs As Double = 0, SRPTAX As Double = 0


            'CHECK FOR THE OFFER
            Call CheckOffer()

            Dim i As Integer = 1
            For r = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(r, 1)))) Then
                    gr = rnull(KtFlex1.TextMatrix(r, 6))
                    ' In inclusive mode the rate is taken to contain both percentages and is
                    ' brought back to a base rate. Example: rate 118, discount 0, tax 18 gives 118
                    ' / 118 * 100 = 100.
                    If m_Incl = 1 Then
                        gr = Math.Round((gr / (100.0 + rnull(KtFlex1.TextMatrix(r, 9)) + rnull(KtFlex1.TextMatrix(r, 19)))) * 100, m_IDecpos)
                    End If
                    ' Gross is quantity times rate; discount comes off gross and tax is charged on
                    ' what remains. Example: qty 2, rate 100, discount 10%, tax 5% gives gross
                    ' 200, discount 20, tax (200 - 20) * 5% = 9.
                    gr = rnull(KtFlex1.TextMatrix(r, 3)) * gr
                    Prodis = Math.Round(((gr) * rnull(KtFlex1.TextMatrix(r, 9)) / 100), m_IDecpos)
                    SRPTAX = Math.Round(((gr - Prodis) * rnull(KtFlex1.TextMatrix(r, 19)) / 100), m_IDecpos)
                    ' Export bills carry no discount or tax, so both are zeroed before they reach
                    ' the totals and the grid.
                    If Export = True Then : SRPTAX = 0 : Prodis = 0 : End If
                    Ttax = Ttax + SRPTAX
                    Dis = Dis + Prodis
                    RDis = RDis + gr
                    NO = NO + rnull(KtFlex1.TextMatrix(r, 6))
                    ' Column 0 is renumbered with the grid row index, so blank rows leave gaps in
                    ' the numbering.
                    KtFlex1.TextMatrix(r, 0) = r
                    KtFlex1.TextMatrix(r, 10) = Trim(TransformN(gr, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(r, 13) = Trim(TransformN(Prodis, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(r, 14) = Trim(TransformN(SRPTAX, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(r, 22) = Trim(TransformN(SRPTAX, 12, m_IDecpos, True))
                End If

            Next

            lblOffer.Text = TransformN(OfAmt, 12, m_IDecpos, True)
            Lbltot.Text = TransformN(RDis, 12, m_IDecpos, True)
            lblDis.Text = TransformN(Dis, 12, m_IDecpos, True)
            LblTax.Text = TransformN(Ttax, 12, m_IDecpos, True)
            ' Net is gross plus the extra amount in TxtAdd, minus discount, plus tax and Tcess2,
            ' minus the offer. Continuing the example with no extras: 200 - 20 + 9 = 189.
            LblNet.Text = TransformN(Math.Round(RDis + Val(TxtAdd.Text) - Dis + Ttax + PTax + Tcess2 - OfAmt, m_IDecpos), 12, m_IDecpos, True)

            ' Reached only when every step above succeeded; an exception skips clearing the Tag.
            KtFlex1.Tag = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads stock rows for the product in TxtPc, filtered by Opt, Id and the entry branch, and
    ''' copies them as formatted text into a grid. TUstock gets the total quantity, and Multirate is
    ''' set if consecutive rows differ in selling rate. The total is then split into counts of the
    ''' product's three pack sizes, and the counts go to the current grid row as text.
    ''' </summary>
    Private Sub Showstock(ByVal Opt As Object, ByVal Id As Object)

        Dim Period As Integer = 0, OldRate As Double, dtStockinfo As New DataTable, Stno As Double = 0

        Dim Table1 As New DataTable, Table2 As New DataTable
        Dim NewRow As DataRow
        Dim strStockMsg As String
        Dim FQty As Double
        Dim FUQty As Double
        Dim FQ1 As Integer
        Dim Pcqty As Double
        Dim Uqty As Double
        Dim Npcqty As Double
        Dim nt2 As Double

        DgStock.Refresh()
        Table2 = New DataTable
        ' These totals are reset on each call, so they describe only the product shown last.
        Tstock = 0 : TUstock = 0 : Multirate = False
        Call BilldataFn.GetStockshow(TxtPc.Text, Opt, Table1, Id, Trim(txtBranch.Text))

        Table2.Columns.Add(New DataColumn("ST_BN", GetType(String)))
        Table2.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
        Table2.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        Table2.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
        Table2.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
        Table2.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        Table2.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
        Table2.Columns.Add(New DataColumn("ST_DT", GetType(String)))
        DgStock.DataSource = Table2


        OldRate = 0
        For Each dr As DataRow In Table1.Rows
            ' The comparison rate starts at the first nonzero rate; a zero-rate row re-seeds it.
            ' Example: rates 10, 10, 12 set Multirate at the third row.
            If OldRate = 0 Then OldRate = rnull(dr.Item("ST_SRT"))
            If OldRate <> rnull(dr.Item("st_srt")) Then Multirate = True
            OldRate = rnull(dr.Item("ST_SRT"))
            TUstock = TUstock + rnull(dr.Item("ST_QTY"))
            Table2.Rows.Add(RnullS(dr.Item("ST_BN")), RnullS(dr.Item("ST_EXP")), _
            TransformN(rnull(dr.Item("ST_QTY")), 10, 3, True), TransformN(rnull(dr.Item("ST_SRT")), 10, m_IDecpos, True), TransformN(rnull(dr.Item("ST_mrp")), 10, m_IDecpos, True), _
             rnull(dr.Item("ST_ID")), RnullS(dr.Item("ST_BARCODE")), Format(Rnulld(dr.Item("ST_DT")), "dd/MM/yyyy"))
        Next

        ' The label shows the total with no decimals, while Tag keeps the exact value for later
        ' use.
        LblStock.Text = TransformN(TUstock, 8, 0, True)
        LblStock.Tag = TUstock
        DgStock.EnableHeadersVisualStyles = False
        DgStock.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgStock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgStock.Columns
            .Item("ST_BN").Width = 70
            .Item("ST_BN").HeaderText = "Batch"
            .Item("ST_BN").DisplayIndex = 0
            .Item("ST_BN").ReadOnly = True


            .Item("ST_EXP").Width = 60
            .Item("ST_EXP").HeaderText = "Ex.Dt"
            .Item("ST_EXP").DisplayIndex = 1
            .Item("ST_EXP").ReadOnly = True

            .Item("ST_EXP").Visible = False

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
            .Item("ST_SRT").DefaultCellStyle.Format = "N" + Trim(Str(m_IDecpos))

            .Item("ST_MRP").Width = 100
            .Item("ST_MRP").HeaderText = "M.R.P"
            .Item("ST_MRP").DisplayIndex = 4
            .Item("ST_MRP").ReadOnly = True
            .Item("ST_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Format = "N" + Trim(Str(m_IDecpos))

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

        FQty = 0 : Pcqty = 0 : Npcqty = 0 : nt2 = 0

        ' The pack sizes are used from the strictly largest down: the largest takes as many packs
        ' as ConInt gives for the total, and each smaller size takes from what is left. Example:
        ' stock 24, UN 12, Q1 6, Q2 0 gives 24 / 12 = 2 base packs and a remainder of 0. If two
        ' sizes tie for largest, none of the three branches runs and every count stays 0.
        If ProData.CPM_UN > ProData.CPM_Q1 And ProData.CPM_UN > ProData.CPM_Q2 Then
            Pcqty = ConInt(TUstock / ProData.CPM_UN)
            If ProData.CPM_Q1 > ProData.CPM_Q2 Then
                Npcqty = Pcqty * ProData.CPM_UN : Npcqty = TUstock - Npcqty
                Npcqty = ConInt(Npcqty / ProData.CPM_Q1)
                If ProData.CPM_Q2 <> 0 Then
                    nt2 = Pcqty * ProData.CPM_UN : nt2 = nt2 + (Npcqty * ProData.CPM_Q1) : nt2 = TUstock - nt2
                    nt2 = ConInt(nt2 / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    nt2 = Pcqty * ProData.CPM_UN : nt2 = TUstock - nt2
                    nt2 = ConInt(nt2 / ProData.CPM_Q2)
                End If
                If ProData.CPM_Q1 <> 0 Then
                    Npcqty = Pcqty * ProData.CPM_UN
                    Npcqty = Npcqty + nt2 * ProData.CPM_Q2
                    Npcqty = TUstock - Npcqty
                    Npcqty = ConInt(Npcqty / ProData.CPM_Q1)
                End If
            End If
        End If

        ' Same split when Q1 is the largest size; a zero smaller size is skipped so it is never
        ' divided by.
        If ProData.CPM_Q1 > ProData.CPM_UN And ProData.CPM_Q1 > ProData.CPM_Q2 Then
            Npcqty = ConInt(TUstock / ProData.CPM_Q1)
            If ProData.CPM_UN > ProData.CPM_Q2 Then
                Pcqty = Npcqty * ProData.CPM_Q1 : Pcqty = TUstock - Pcqty
                Pcqty = ConInt(Pcqty / ProData.CPM_UN)
                If ProData.CPM_Q2 <> 0 Then
                    nt2 = Pcqty * ProData.CPM_UN : nt2 = nt2 + (Npcqty * ProData.CPM_Q1) : nt2 = TUstock - nt2
                    nt2 = ConInt(nt2 / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    nt2 = Npcqty * ProData.CPM_Q1 : nt2 = TUstock - nt2
                    nt2 = ConInt(nt2 / ProData.CPM_Q2)
                End If
                If ProData.CPM_UN <> 0 Then
                    Pcqty = nt2 * ProData.CPM_Q2
                    Pcqty = Pcqty + Npcqty * ProData.CPM_Q1
                    Pcqty = TUstock - Pcqty
                    Pcqty = ConInt(Pcqty / ProData.CPM_UN)
                End If
            End If
        End If

        ' Same split when Q2 is the largest size.
        If ProData.CPM_Q2 > ProData.CPM_UN And ProData.CPM_Q2 > ProData.CPM_Q1 Then
            nt2 = ConInt(TUstock / ProData.CPM_Q2)
            If ProData.CPM_UN > ProData.CPM_Q1 Then
                Pcqty = nt2 * ProData.CPM_Q2 : Pcqty = TUstock - Pcqty
                Pcqty = ConInt(Pcqty / ProData.CPM_UN)
                If ProData.CPM_Q1 <> 0 Then
                    Npcqty = Pcqty * ProData.CPM_UN : Npcqty = Npcqty + (nt2 * ProData.CPM_Q2) : Npcqty = TUstock - Npcqty
                    Npcqty = ConInt(Npcqty / ProData.CPM_Q1)
                End If
            Else
                If ProData.CPM_Q1 <> 0 Then
                    Npcqty = nt2 * ProData.CPM_Q2 : Npcqty = TUstock - Npcqty
                    Npcqty = ConInt(Npcqty / ProData.CPM_Q1)
                End If
                If ProData.CPM_UN <> 0 Then
                    Pcqty = nt2 * ProData.CPM_Q2
                    Pcqty = Pcqty + Npcqty * ProData.CPM_Q1
                    Pcqty = TUstock - Pcqty
                    Pcqty = ConInt(Pcqty / ProData.CPM_UN)
                End If
            End If
        End If

        strStockMsg = ""
        ' Each nonzero count is written as count, pack name and size in brackets; zero counts are
        ' left out. No stock, or all counts zero, gives "NIL".
        If TUstock <> 0 Then
            If Pcqty <> 0 Then
                strStockMsg = Trim(Str(Pcqty)) + " " + ProData.CPM_UNP + "(" + Trim(Str(ProData.CPM_UN)) + ") - "
            End If
            If Npcqty <> 0 Then
                strStockMsg = strStockMsg + " " + Trim(Str(Npcqty)) + " " + ProData.CPM_P1 + "(" + Trim(Str(ProData.CPM_Q1)) + ") - "
            End If
            If nt2 <> 0 Then
                strStockMsg = strStockMsg + " " + Trim(Str(nt2)) + " " + ProData.CPM_P2 + "(" + Trim(Str(ProData.CPM_Q2)) + ")  "
            End If
        Else
            strStockMsg = "NIL"
        End If
        If Len(Trim(strStockMsg)) = 0 Then strStockMsg = "NIL"
        ' The pack-wise stock text goes into column 25 of the current row. For example, it
        ' reads "2 BOX(12) - ".
        KtFlex1.TextMatrix(KtFlex1.Row, 25) = strStockMsg

    End Sub

End Class
End Namespace
