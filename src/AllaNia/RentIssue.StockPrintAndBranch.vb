' Shows the batch-wise stock of the current item in DgStock and writes a pack-size breakdown of
' the usable quantity into column 16 of the KtFlex1 grid. Also saves and prints a rental issue,
' lists report and hold files, and validates the branch and location fields. Form-level state
' links these handlers: TxtLoc.Tag holds the location id that BtnPrint_Click passes to AddRental,
' and txtBranch feeds both the stock lookup and the save. After printing, focus returns to
' txtorderno, whose GotFocus handler clears the form.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors
Namespace allaNia
Partial Public Class RentIssue
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"

#End Region

    ''' <summary>
    ''' Builds a fresh string-typed grid table from the rows BilldataFn.GetStockshow puts in Sdt,
    ''' totals stock into Tstock and TUstock, sets Multirate, then turns TUstock into a pack
    ''' breakdown using the ProData quantities.
    ''' </summary>
    Private Sub Showstock(ByVal Opt As Object, ByVal Id As Object)
        Dim Tq As String
        Dim Dt As DataTable
        Dim Sdt As New DataTable
        Dt = New DataTable
        DgStock.Refresh()
        Dt = New DataTable
        ' These form fields are reset on every call, so their values always reflect only the item
        ' last shown.
        Tstock = 0
        TUstock = 0
        Multirate = False
        BilldataFn.GetStockshow(TxtPc.Text, Opt, Sdt, Id, Trim(txtBranch.Text))
        Dt.Columns.Add(New DataColumn("ST_BN", GetType(String)))
        Dt.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
        Dt.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        Dt.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
        Dt.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
        Dt.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        Dt.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
        Dt.Columns.Add(New DataColumn("ST_DT", GetType(String)))
        ' Binding before the loop creates the grid columns the With block configures below; rows
        ' added to Dt afterwards appear in the grid.
        DgStock.DataSource = Dt
        Dim rate As Double
        rate = 0
        For Each Rdr As DataRow In Sdt.Rows
            ' Tstock counts every row, including the expired ones skipped below, so LblStock shows
            ' all stock while TUstock holds only the usable part.
            Tstock = Tstock + rnull(Rdr("ST_QTY"))
            ' Expiry dates formatting to 1900-01-01 or 1899-12-31 mean no expiry and are never
            ' skipped. Other rows expiring on or before m_Date are left out of the grid and of
            ' TUstock. The yyyy-MM-dd strings compare correctly as text.
            If Format(Rnulld(Rdr("ST_EXP")), "yyyy-MM-dd") <> "1900-01-01" And Format(Rnulld(Rdr("ST_EXP")), "yyyy-MM-dd") <> "1899-12-31" Then
                If Format(Rdr("ST_EXP"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then Continue For
            End If
            ' rate carries the previous usable row's selling rate; when any usable row differs
            ' from the one before it, Multirate becomes True. A zero rate reseeds the comparison
            ' from the current row.
            If rate = 0 Then rate = rnull(Rdr("ST_SRT"))
            If rate <> rnull(Rdr("st_srt")) Then Multirate = True
            rate = rnull(Rdr("ST_SRT"))
            TUstock = TUstock + rnull(Rdr("ST_QTY"))
            Dt.Rows.Add(RnullS(Rdr("ST_BN")), RnullS(Rdr("ST_EXP")), TransformN(rnull(Rdr("ST_QTY")), 10, 3, True), TransformN(rnull(Rdr("ST_SRT")), 10, m_IDecpos, True), TransformN(rnull(Rdr("ST_mrp")), 10, m_IDecpos, True), rnull(Rdr("ST_ID")), RnullS(Rdr("ST_BARCODE")), Format(Rnulld(Rdr("ST_DT")), "dd/MM/yyyy"))
        Next

        LblStock.Text = TransformN(Tstock, 8, 0, True)
        ' The label text shows the full total, while the Tag keeps the usable quantity for other
        ' code to read.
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
        Dim Cfun As Double
        Dim CIn As Double
        Dim CPi As Double
        Dim Tq1 As String
        Cfun = 0
        CIn = 0
        CPi = 0
        ' The branch whose value is largest of CPM_UN, CPM_Q1 and CPM_Q2 divides TUstock first;
        ' each smaller size then divides what remains after subtracting the units already
        ' allocated. For example, with CPM_UN=12, CPM_Q1=6, CPM_Q2=1 and TUstock=24, Cfun=2 and
        ' both remainders are 0. If two sizes tie for largest, no branch runs and all three counts
        ' stay 0.
        If ProData.CPM_UN > ProData.CPM_Q1 And ProData.CPM_UN > ProData.CPM_Q2 Then
            Cfun = ConInt(TUstock / ProData.CPM_UN)
            If ProData.CPM_Q1 > ProData.CPM_Q2 Then
                ' Subtracts the units covered by Cfun whole CPM_UN packs and divides the rest by
                ' CPM_Q1.
                CIn = Cfun * ProData.CPM_UN
                CIn = TUstock - CIn
                CIn = ConInt(CIn / ProData.CPM_Q1)
                If ProData.CPM_Q2 <> 0 Then
                    CPi = Cfun * ProData.CPM_UN
                    CPi = CPi + (CIn * ProData.CPM_Q1)
                    CPi = TUstock - CPi
                    CPi = ConInt(CPi / ProData.CPM_Q2)
                End If
            Else
                ' When CPM_Q2 is at least CPM_Q1, the remainder goes to CPM_Q2 first. CIn then
                ' takes whatever is left after both.
                If ProData.CPM_Q2 <> 0 Then
                    CPi = Cfun * ProData.CPM_UN
                    CPi = TUstock - CPi
                    CPi = ConInt(CPi / ProData.CPM_Q2)
                End If
                If ProData.CPM_Q1 <> 0 Then
                    CIn = Cfun * ProData.CPM_UN
                    CIn = CIn + (CPi * ProData.CPM_Q2)
                    CIn = TUstock - CIn
                    CIn = ConInt(CIn / ProData.CPM_Q1)
                End If
            End If
        End If
        ' Same scheme with CPM_Q1 as the largest size, dividing first.
        If ProData.CPM_Q1 > ProData.CPM_UN And ProData.CPM_Q1 > ProData.CPM_Q2 Then
            CIn = ConInt(TUstock / ProData.CPM_Q1)
            If ProData.CPM_UN > ProData.CPM_Q2 Then
                Cfun = CIn * ProData.CPM_Q1
                Cfun = TUstock - Cfun
                Cfun = ConInt(Cfun / ProData.CPM_UN)
                If ProData.CPM_Q2 <> 0 Then
                    CPi = Cfun * ProData.CPM_UN
                    CPi = CPi + (CIn * ProData.CPM_Q1)
                    CPi = TUstock - CPi
                    CPi = ConInt(CPi / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    CPi = CIn * ProData.CPM_Q1
                    CPi = TUstock - CPi
                    CPi = ConInt(CPi / ProData.CPM_Q2)
                End If
                If ProData.CPM_UN <> 0 Then
                    Cfun = CPi * ProData.CPM_Q2
                    Cfun = Cfun + (CIn * ProData.CPM_Q1)
                    Cfun = TUstock - Cfun
                    Cfun = ConInt(Cfun / ProData.CPM_UN)
                End If
            End If
        End If
        ' Same scheme with CPM_Q2 as the largest size, dividing first.
        If ProData.CPM_Q2 > ProData.CPM_UN And ProData.CPM_Q2 > ProData.CPM_Q1 Then
            CPi = ConInt(TUstock / ProData.CPM_Q2)
            If ProData.CPM_UN > ProData.CPM_Q1 Then
                Cfun = CPi * ProData.CPM_Q2
                Cfun = TUstock - Cfun
                Cfun = ConInt(Cfun / ProData.CPM_UN)
                If ProData.CPM_Q1 <> 0 Then
                    CIn = Cfun * ProData.CPM_UN
                    CIn = CIn + (CPi * ProData.CPM_Q2)
                    CIn = TUstock - CIn
                    CIn = ConInt(CIn / ProData.CPM_Q1)
                End If
            Else
                If ProData.CPM_Q1 <> 0 Then
                    CIn = CPi * ProData.CPM_Q2
                    CIn = TUstock - CIn
                    CIn = ConInt(CIn / ProData.CPM_Q1)
                End If
                If ProData.CPM_UN <> 0 Then
                    Cfun = CPi * ProData.CPM_Q2
                    Cfun = Cfun + (CIn * ProData.CPM_Q1)
                    Cfun = TUstock - Cfun
                    Cfun = ConInt(Cfun / ProData.CPM_UN)
                End If
            End If
        End If
        ' Only non-zero counts are added, each as count, pack name and size in brackets. Zero
        ' usable stock, or a case where every count stays 0, gives "NIL".
        Tq = ""
        If TUstock <> 0 Then
            If Cfun <> 0 Then
                Tq = Trim(Str(Cfun)) + " " + ProData.CPM_UNP + "(" + Trim(Str(ProData.CPM_UN)) + ") - "
            End If
            If CIn <> 0 Then
                Tq = Tq + " " + Trim(Str(CIn)) + " " + ProData.CPM_P1 + "(" + Trim(Str(ProData.CPM_Q1)) + ") - "
            End If
            If CPi <> 0 Then
                Tq = Tq + " " + Trim(Str(CPi)) + " " + ProData.CPM_P2 + "(" + Trim(Str(ProData.CPM_Q2)) + ")  "
            End If
        Else
            Tq = "NIL"
        End If
        If Len(Trim(Tq)) = 0 Then Tq = "NIL"
        ' Column 16 (SPACK) of the current KtFlex1 row holds the pack text. KtFlex1_RowColChange reads it
        ' back into LblPack1.
        KtFlex1.TextMatrix(KtFlex1.Row, 16) = Tq
    End Sub
    ''' <summary>
    ''' The checks run in order and the first failure returns with focus on the field to fix.
    ''' Calc_Total runs before the save, and Setdata must succeed before AddRental is called.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrint.Click
        If Val(Lbltot.Text) = 0 Then KtFlex1.Focus() : Return
        Call Calc_Total()
        If Len(Trim(TxtLoc.Text)) = 0 Then MsgBox("Location Not Entered") : TxtLoc.Focus() : Return
        If Len(Trim(TxtMob.Text)) = 0 Then MsgBox("Mobile No. Not Entered") : TxtMob.Focus() : Return
        If Editing = True Then
            ' An edited record whose CRH_FLG is non-zero is refused.
            If Rentdata.CRH_FLG <> 0 Then MsgBox("This is already Returned Cannot Save ") : Return
        End If
        If Val(TxtAdvance.Text) <> 0 And Len(Trim(TxtAccod.Text)) = 0 Then MsgBox("A/C Code not entere3d for Advance") : TxtAccod.Focus() : Return
        If Setdata() = False Then Return

        ' The last flag tells AddRental whether this is an edit (1) or a new record (0).
        ' Val(TxtLoc.Tag) is the location id stored by TxtRc_Validating.
        RentdataFn.AddRental(Rentdata, Rentdata.CRH_ORDDET, Trim(txtBranch.Text), Rentdata.CRH_ID, Trim(txtorderno.Text), Rentdata.CRH_VN, Val(TxtLoc.Tag), IIf(Editing = True, 1, 0), DbService1)
        View_Bill(Trim(txtorderno.Text), txtBranch.Text, "O")
        ' Focusing txtorderno fires its GotFocus handler, which clears the form for the next
        ' entry.
        txtorderno.Focus()
    End Sub

    Private Sub TxtMob_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMob.ForeColorChanged

    End Sub

    ''' <summary>
    ''' F3 opens an account search for TxtMob. The first CmbRtyp option restricts it to ac_untyp CA,
    ''' BA or SD; any other option searches ac_typ 1.
    ''' </summary>
    Private Sub TxtCrCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMob.KeyDown
        If e.KeyCode = Keys.F3 Then
            If CmbRtyp.SelectedIndex = 0 Then
                m_SrchAcmas(TxtMob, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
            Else
                m_SrchAcmas(TxtMob, "ac_typ='1'")
            End If

        End If
    End Sub

    Private Sub TxtCrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtMob.Validating
    End Sub

    Private Sub LblDis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAdvance.TextChanged
        ' LblNet is the total less the advance, recalculated on every edit; Val treats non-numeric
        ' text as 0.
        LblNet.Text = TransformN(Val(Lbltot.Text) - Val(TxtAdvance.Text), 12, m_IDecpos, True)
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets any failing step, such as a missing rent.rpt, be passed over so
    ''' the viewer may still open. Opt and Hd go into the report parameters cpy and HD.
    ''' </summary>
    Private Sub View_TFRBill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next

        Dim Rd As Rpt_Viewer = New Rpt_Viewer()
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim CrTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim Rdt As New DataTable
        Dim Vouch As New DataTable
        Dim Brnm1 As New DataTable
        Rdt = BilldataFn.RPT_TFRBILL(Billno, Brcod, Typ)
        cryRpt.Load(Application.StartupPath + "\Reports\rent.rpt")
        cryRpt.SetDataSource(Rdt)
        cryRpt.SetParameterValue("cpy", Trim(Opt))
        cryRpt.SetParameterValue("HD", Trim(Hd))
        Rd.CrptV.ReportSource = cryRpt
        Rd.Show()
    End Sub
    ''' <summary>
    ''' Loads rentISSUE.rpt from the Reports folder with the rows from RPT_RENTISSUE for this order
    ''' and branch, and passes m_sFirm as FIRM.
    ''' </summary>
    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Opt As String)
        On Error Resume Next
        Dim Rd As Rpt_Viewer = New Rpt_Viewer()
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim CrTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim Rdt As New DataTable
        Dim Vouch As New DataTable
        Dim Brnm1 As New DataTable
        Rdt = RentdataFn.RPT_RENTISSUE(Billno, Brcod, DbService1)
        cryRpt.Load(Application.StartupPath + "\Reports\rentISSUE.rpt")
        cryRpt.SetDataSource(Rdt)
        cryRpt.SetParameterValue("FIRM", Trim(m_sFirm))
        Rd.CrptV.ReportSource = cryRpt
        Rd.Show()
    End Sub
    ''' <summary>
    ''' Fills the combo with the file names of BILL*.RPT reports, removing the folder prefix. For
    ''' example, a startup path of C:\App gives the prefix C:\App\Reports\ (15 characters), so
    ''' C:\App\Reports\BILL1.RPT (24 characters) becomes Mid(..., 16, 9) = "BILL1.RPT".
    ''' Directory.GetFiles throws if the folder does not exist.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox)
        Dim FileName As String
        Dim Path As String
        Dim I As Integer
        Dim Len1 As Integer
        Dim F() As String
        F = Directory.GetFiles(Application.StartupPath & "\Reports", "BILL*.RPT")
        Ctl.Items.Clear()
        For Each RptFile As String In F
            If File.Exists(RptFile) Then
                Len1 = Len(RptFile)
                I = Len(Application.StartupPath + "\Reports\")
                Ctl.Items.Add(Mid(RptFile, I + 1, Len1 - I))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same prefix-stripping as Get_Rpt, listing the xml files in the hold folder into a ListBox.
    ''' </summary>
    Private Sub Get_hold(ByRef Ctl As ListBox)
        Dim FileName As String
        Dim Path As String
        Dim I As Integer
        Dim Len1 As Integer
        Dim F() As String
        F = Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")
        Ctl.Items.Clear()
        For Each HoldFile As String In F
            If File.Exists(HoldFile) Then
                Len1 = Len(HoldFile)
                I = Len(Application.StartupPath + "\hold\")
                Ctl.Items.Add(Mid(HoldFile, I + 1, Len1 - I))
            End If
        Next

    End Sub

    ''' <summary>
    ''' F12 takes the st_id of the highlighted batch into Stid and hides the stock panel.
    ''' </summary>
    Private Sub DgStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgStock.KeyDown
        If e.KeyCode = Keys.F12 Then
            Stid = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
            FraStock.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens a product search dialog seeded with Pctrl's current text, passing Pctrl as RtnControl.
    ''' The six ColNames match the SELECT aliases and the Header segments in the same order; pm_cod
    ''' is passed as a further argument.
    ''' </summary>
    Public Sub m_srchpromasBILL(ByVal Pctrl As Control)
        Dim ColNames(6) As String
        Dim Header As String
        Dim fform As Search_FrmNew

        Dim Str2 As String
        Str2 = "SELECT max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) "
        Header = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "

        ColNames(0) = "pm_nm"
        ColNames(1) = "cm_nm"
        ColNames(2) = "pm_srt"
        ColNames(3) = "pm_mrp"
        ColNames(4) = "pm_mbcod"
        ColNames(5) = "pm_cod"

        fform = New Search_FrmNew
        fform.RtnControl = Pctrl
        fform.SearchData(Str2, "pm_nm", "pm_nm", Pctrl.Text, 5, Header, ColNames, "D", "pm_cod", 0)


        fform.ShowDialog()

    End Sub
    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtLoc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchLocation(TxtLoc)
        End If
    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtLoc.Validating
        ' Moving to the exit or close button skips validation, so the user can leave with an
        ' invalid location.
        If ActiveControl Is btnexit Or ActiveControl Is BtnHeaderClose Then Return
        Locdatafn.GetLOCATION(TxtLoc.Text, Locdata)
        ' An unknown location keeps focus in the box. If text was typed, a location search opens
        ' and a Tab is sent to move on after the pick, which runs this validation again.
        If Locdata.Locexist = False Then
            e.Cancel = True
            If Len(Trim(TxtLoc.Text)) <> 0 Then m_srchLocation(TxtLoc) : SendKeys.Send("{tab}")
        Else
            LblLoc.Text = Locdata.Locnm
            ' The location id stored here is what BtnPrint_Click saves.
            TxtLoc.Tag = Locdata.LocId
        End If
    End Sub

    Private Sub txtBranch_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback

    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBranch, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A blank or unknown branch keeps focus in the box. A valid one shows its name and sets
    ''' m_Stockcheck from the branch record. Any exception is swallowed, so focus may still leave.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try
            If Len(Trim(txtBranch.Text)) = 0 Then e.Cancel = True : Return
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then e.Cancel = True : Return Else LblBranch.Text = BRdata.Brnm
            m_Stockcheck = BRdata.StockCheck
        Catch
        End Try
    End Sub


    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Records the cursor's offset from the form's corner so that MouseMove can keep it fixed while
    ''' dragging by the header panel.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' If the current row has nothing in column 1, any move to a later column is sent back to
    ''' column 1. The row's pack text from column 16 is then shown, in red when it is "NIL" and in
    ''' green otherwise.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
        LblPack1.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 16)))
        If Trim(LblPack1.Text) = "NIL" Then LblPack1.ForeColor = Color.Red Else LblPack1.ForeColor = Color.Green
    End Sub

    ''' <summary>
    ''' Any focus on the order number clears the whole form, including after a print.
    ''' </summary>
    Private Sub txtorderno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtorderno.GotFocus
        ClearAll()
    End Sub

End Class
End Namespace
