' Works out the add/less total and the net bill amount, and restores held bills from XML files
' into the item grid, rebuilding each line's available stock as it goes. The add/less grid is
' bound to a fresh string table and recalculated, then a separate net figure is derived from the
' label totals. Calc_Addlesstotal, AddLess_Scatter and the held-bill loader share the Decpos
' field, which sets how many decimals every amount is formatted to. Helper panels for sub-products
' and pending sales orders disable or overlay the main panel until closed, and a cash-offer limit
' is enforced before totals are recalculated.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BpcBrCssm
Imports TlppTaxCssm
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Xml
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Math
Imports System.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json
Imports allaNia.GetPrintSetting
Namespace allaNia
Partial Public Class Billing
    Inherits System.Windows.Forms.Form

#Region "Caclculate Total"

    ''' <summary>
    ''' Sums the add/less grid into TxtAdd and then rebuilds LblNet from the label totals; because
    ''' of On Error Resume Next, a failing row or conversion is skipped and the rest still runs.
    ''' </summary>
    Private Sub Calc_Addlesstotal()
        On Error Resume Next
        Dim i As Integer
        Dim mTotAdd As Double = 0
        For i = 0 To DgvAddLess.Rows.Count - 1
            ' A row counts toward the total only when its amount is nonzero and its account code
            ' is not blank, but every row's amount is reformatted below regardless.
            If rnull(DgvAddLess.Item(2, i).Value) <> 0 And Len(Trim(RnullS(DgvAddLess.Item(0, i).Value))) <> 0 Then
                mTotAdd = mTotAdd + rnull(DgvAddLess.Item(2, i).Value)
            End If
            DgvAddLess.Item(2, i).Value = TransformN(rnull(DgvAddLess.Item(2, i).Value), 12, Decpos)
        Next
        TxtAdd.Text = TransformN(mTotAdd, 12, Decpos)
        ' Net is add plus total minus discount plus tax, for example 2 + 100 - 10 + 5 = 97.
        LblNet.Text = TransformN(Val(TxtAdd.Text) + Val(Lbltot.Text) - Val(lblDis.Text) + Val(LblTax.Text), 12, Decpos)
        ' With the rounding setting at 100 the net is rounded to a whole number and Tag keeps the
        ' rounding difference, for example 97.40 becomes 97 with Tag -0.40; Math.Round rounds
        ' halves to the even number, so 96.5 becomes 96.
        If m_Sysc.Syrouoff = 100 Then
            LblNet.Tag = LblNet.Text
            LblNet.Text = TransformN(Math.Round(Val(LblNet.Text), 0), 12, Decpos)
            LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
        End If
    End Sub
#End Region


#Region "Addless scatter"
    ''' <summary>
    ''' Replaces the add/less data with an empty six-column string table, binds and styles the grid,
    ''' then recalculates so TxtAdd drops to zero and the net is rebuilt without add/less amounts.
    ''' </summary>
    Private Sub AddLess_Scatter()
        On Error Resume Next
        Dim DtTemp As New DataTable
        AddLessDt = New DataTable
        AddLessDt.Clear()
        AddLessDt.Columns.Add(New DataColumn("ac_cod", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_amt", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_rem", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_typ", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_acid", GetType(String)))

        DgvAddLess.DataSource = AddLessDt
        DgvAddLess.EnableHeadersVisualStyles = False
        DgvAddLess.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvAddLess.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgvAddLess.Columns
            .Item("ac_cod").Width = 120
            .Item("ac_cod").HeaderText = "A/c Code"
            .Item("ac_cod").DisplayIndex = 0
            CType(DgvAddLess.Columns("ac_cod"), DataGridViewTextBoxColumn).MaxInputLength = 15
            .Item("ac_nm").Width = 300
            .Item("ac_nm").HeaderText = "Description"
            .Item("ac_nm").ReadOnly = True
            .Item("ac_nm").DisplayIndex = 1
            .Item("ac_amt").Width = 100
            .Item("ac_amt").HeaderText = "Amount"
            .Item("ac_amt").DisplayIndex = 2
            .Item("ac_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str puts a leading space before positive numbers, so LTrim is needed to give a
            ' format such as "N3" when Decpos is 3.
            .Item("ac_amt").DefaultCellStyle.Format = "N" + LTrim(Str(Decpos))
            .Item("ac_rem").Width = 200
            .Item("ac_rem").HeaderText = "Remark"
            .Item("ac_rem").DisplayIndex = 3
            CType(DgvAddLess.Columns("ac_rem"), DataGridViewTextBoxColumn).MaxInputLength = 25
            ' The type and account id columns stay bound for the rest of the code to read, but are
            ' hidden from the user.
            .Item("ac_typ").Visible = False
            .Item("ac_acid").Visible = False
        End With
        Calc_Addlesstotal()
    End Sub
#End Region


    ''' <summary>
    ''' Keeps the cursor on the code column while the current row has no product code, and remembers
    ''' the last non-blank code in m_globalPmcod.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(sender As System.Object, e As System.EventArgs) Handles KtFlex1.RowColChange
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
        If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then m_globalPmcod = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
        If KtFlex1.Col = 1 Then LblWar.Visible = False
        ' Column 25 holds the pack text; the value "NIL" is shown in red, anything else in green.
        LblPack1.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 25)))
        If Trim(LblPack1.Text) = "NIL" Then LblPack1.ForeColor = Color.Red Else LblPack1.ForeColor = Color.Green
    End Sub

    ''' <summary>
    ''' Checks a typed order number against existing bills and only warns with the invoice number;
    ''' validation is never cancelled, so the user can still leave the box.
    ''' </summary>
    Private Sub txtorderno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtorderno.Validating
        If Len(Trim(txtorderno.Text)) <> 0 Then
            Billdata.Orderno = Trim(txtorderno.Text)
            BilldataFn.CHECK_LPO(Billdata, txtBranch.Text)
            If Billdata.BillExists = True Then
                MsgBox("This order is billed under invoice No. " & Billdata.Billno)
            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Closes the customer rate group and gives focus back to the item grid.
    ''' </summary>
    Private Sub BtnRate_Click(sender As System.Object, e As System.EventArgs) Handles BtnRate.Click
        GrpCusrate.Visible = False
        PanelMain.Enabled = True
        KtFlex1.Focus()
    End Sub

    Private Sub DgvAddLess_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvAddLess.CellContentClick

    End Sub

    Private Sub TxtCrCode_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtCrCode.TextChanged

    End Sub
    ''' <summary>
    ''' On Enter, loads the held bill chosen in ListHold from the hold folder under the startup path
    ''' and rebuilds the bill from it.
    ''' </summary>
    Private Sub ListHold_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListHold.KeyDown
        Dim mDiscount, mUnit, mModDis, mTotdis, Tax As Double
        If e.KeyCode = Keys.Enter Then
            Hfil = ListHold.Text
            ListHold.Visible = False
            Try
                ' An empty selection leaves the form untouched, because nothing is cleared or
                ' loaded.
                If Len(Trim(Hfil)) = 0 Then Exit Try
                Dim XMLdoc As New XmlDocument
                ' With no resolver, the loader does not fetch external DTDs or entities named in
                ' the file.
                XMLdoc.XmlResolver = Nothing
                XMLdoc.Load(Application.StartupPath & "\hold\" & Hfil)
                ' The grid is cleared before any node is read, so a held bill replaces the current
                ' lines rather than adding to them.
                ClearFlex()
                Dim xmlorditems As XmlNodeList = XMLdoc.DocumentElement.SelectNodes("/DocumentElement/Table")
                For Each xitm As XmlNode In xmlorditems
                    mDiscount = 0
                    mUnit = 0
                    Qty = 0
                    mModDis = 0
                    mTotdis = 0
                    Tax = 0
                    Stid = 0
                    TxtPc.Text = Trim(RnullS(xitm.SelectSingleNode("TRD_PC").InnerText))
                    ProDataFn.GetProMas(TxtPc.Text, ProData)
                    ' Nodes whose product code is no longer in the product master are dropped
                    ' entirely, including their header fields.
                    If ProData.CPM_EXIST = True Then
                        ' Header fields are repeated on every node and overwritten each time, so
                        ' the values from the last accepted node are the ones left on the form.
                        TxtDisper.Text = rnull(xitm.SelectSingleNode("TRH_DISPER").InnerText)
                        CmbBtyp.SelectedIndex = rnull(xitm.SelectSingleNode("TRH_BILLTYPE").InnerText)
                        CmbPaytype.SelectedIndex = rnull(xitm.SelectSingleNode("TRH_PATYPE").InnerText)
                        TxtMob.Text = RnullS(xitm.SelectSingleNode("TRH_MOBILE").InnerText)
                        TxtCrCode.Text = RnullS(xitm.SelectSingleNode("TRH_CUCOD").InnerText)
                        TxtRemark.Text = RnullS(xitm.SelectSingleNode("TRH_REM").InnerText)
                        TxtRc.Text = RnullS(xitm.SelectSingleNode("TRH_RC").InnerText)
                        TxtShip1.Text = RnullS(xitm.SelectSingleNode("TRH_SHIP1").InnerText)
                        TxtShip2.Text = RnullS(xitm.SelectSingleNode("TRH_SHIP2").InnerText)
                        TxtShip3.Text = RnullS(xitm.SelectSingleNode("TRH_SHIP3").InnerText)
                        txtorderno.Text = RnullS(xitm.SelectSingleNode("TRH_ORNO").InnerText)
                        DtpOrdt.Value = Rnulld(xitm.SelectSingleNode("TRH_ORDT").InnerText)
                        txtorderno.Tag = rnull(xitm.SelectSingleNode("TRH_OHID").InnerText)
                        CmbRtyp.SelectedIndex = rnull(xitm.SelectSingleNode("TRH_RTYP").InnerText)
                        TxtNotes.Text = RnullS(xitm.SelectSingleNode("TRH_NOTES").InnerText)
                        TxtSoNo.Text = RnullS(xitm.SelectSingleNode("TRH_SONO").InnerText)
                        TxtCurrate.Text = rnull(xitm.SelectSingleNode("TRH_CURRATE").InnerText)
                        TxtCurcod.Text = RnullS(xitm.SelectSingleNode("TRH_CURCOD").InnerText)
                        LblCurrency.Text = RnullS(xitm.SelectSingleNode("TRH_CURNAME").InnerText)
                        ChkExport.Checked = IIf(rnull(xitm.SelectSingleNode("TRH_EXPORT").InnerText) = 1, True, False)
                        ChkTax.Checked = IIf(rnull(xitm.SelectSingleNode("TRH_TAX").InnerText) = 1, True, False)
                        If ChkExport.Checked = True Then
                            ' For export bills, the decimal places saved with the hold replace
                            ' Decpos before this node's amounts are formatted below.
                            Decpos = rnull(xitm.SelectSingleNode("TRH_DECPOS").InnerText)
                            PnlCurrency.Visible = True
                        End If

                        ' Each node is written into the grid's last row and a new empty row is
                        ' added at the end, so the grid always ends with one blank row for entry.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Trim(RnullS(xitm.SelectSingleNode("TRD_QTY").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(xitm.SelectSingleNode("TRD_BUN").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(RnullS(xitm.SelectSingleNode("TRD_FRQ").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(xitm.SelectSingleNode("TRD_SRT").InnerText), 12, Decpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(xitm.SelectSingleNode("TRD_MRP").InnerText), 12, Decpos)
                        ' The discount percentage is always shown with two decimals, unlike the
                        ' amount columns, which follow Decpos.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(xitm.SelectSingleNode("TRD_DIS").InnerText), 6, 2)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(xitm.SelectSingleNode("TRD_TAX").InnerText), 12, Decpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(xitm.SelectSingleNode("TRD_TOT").InnerText), 12, Decpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = 0
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = rnull(xitm.SelectSingleNode("TRD_INV").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(rnull(xitm.SelectSingleNode("TRD_DISAMT").InnerText), 12, Decpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(rnull(xitm.SelectSingleNode("TRD_TAXAMT").InnerText), 12, Decpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = RnullS(xitm.SelectSingleNode("TRD_DEPT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(xitm.SelectSingleNode("TRD_NRT").InnerText), 12, Decpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(xitm.SelectSingleNode("TRD_DES").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(xitm.SelectSingleNode("TRD_CESS").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(xitm.SelectSingleNode("TRD_CESS2").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(xitm.SelectSingleNode("TRD_ART").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(xitm.SelectSingleNode("TRD_CESSAMT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(xitm.SelectSingleNode("TRD_PMID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = rnull(ProData.CPM_UN)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = RnullS(xitm.SelectSingleNode("TRD_UOM").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = rnull(xitm.SelectSingleNode("TRD_SHID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = rnull(xitm.SelectSingleNode("TRD_SDID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 29) = rnull(xitm.SelectSingleNode("TRD_JOBID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 30) = RnullS(xitm.SelectSingleNode("TRD_REM2").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 31) = RnullS(xitm.SelectSingleNode("TRD_REM3").InnerText)
                        ' Rebuilds the available stock for column 32 from current batches instead
                        ' of trusting any quantity in the file.
                        Dim Sdt As New DataTable
                        TUstock = 0
                        BilldataFn.GetStockshow(TxtPc.Text, 1, Sdt, 0, Trim(txtBranch.Text))

                        For Each ddr As DataRow In Sdt.Rows
                            ' Expiry values of 1900-01-01 or 1899-12-31 mean no expiry; any other
                            ' batch expiring on or before m_Date is skipped, and comparing
                            ' yyyy-MM-dd strings orders them as dates.
                            If Format(Rnulld(ddr("ST_EXP")), "yyyy-MM-dd") <> "1900-01-01" And Format(Rnulld(ddr("ST_EXP")), "yyyy-MM-dd") <> "1899-12-31" Then
                                If Format(ddr("ST_EXP"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then GoTo y3
                            End If
                            TUstock = TUstock + rnull(ddr("ST_QTY"))
y3:
                        Next
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 32) = TUstock
                        TUstock = 0
                        KtFlex1.Rows = KtFlex1.Rows + 1
                    End If
                Next
                ' After all lines are in, the customer and RC code are revalidated with no event
                ' arguments so their dependent fields are refreshed, then totals are recalculated.
                TxtCrCode_Validating(Me, Nothing)
                TxtRc_Validating(Me, Nothing)
                Calc_Total()
                TxtMob.Focus()

            Catch ex As Exception
                ' Totals are recalculated even on failure so that any lines already loaded show
                ' consistent figures.
                Calc_Total()
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub lblOffer_GotFocus(sender As Object, e As System.EventArgs) Handles lblOffer.GotFocus
        lblOffer.SelectAll()
    End Sub
    ''' <summary>
    ''' Clears the cash offer when it breaks a limit, but only when both the percentage and the
    ''' amount limits are nonzero; every path ends by recalculating totals.
    ''' </summary>
    Private Sub lblOffer_LostFocus(sender As Object, e As System.EventArgs) Handles lblOffer.LostFocus
        Dim MDisamt As Double = 0
        If Val(lblOffer.Text) <> 0 Then
            If Sysc.MaxCashDisper <> 0 And Sysc.MaxCashDisAmt <> 0 Then
                ' The percentage limit is taken from the bill total, for example 1000 at 5 percent
                ' caps the offer at 50, so 60 is cleared; if the amount limit is 40, an offer of
                ' 45 is cleared by the second test.
                MDisamt = Val(Lbltot.Text) * Sysc.MaxCashDisper / 100
                If Val(lblOffer.Text) > MDisamt Then
                    lblOffer.Text = ""
                    Calc_Total()
                    Exit Sub
                ElseIf Val(lblOffer.Text) > Sysc.MaxCashDisAmt Then
                    lblOffer.Text = ""
                    Calc_Total()
                    Exit Sub
                End If
            End If
        End If
        Calc_Total()
    End Sub

    Private Sub lblOffer_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblOffer.TextChanged

    End Sub

    Private Sub PanelAddLess_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelAddLess.Paint

    End Sub

    ''' <summary>
    ''' Allows validation to finish whenever another form is active, so switching away from billing
    ''' is not blocked.
    ''' </summary>
    Private Sub Billing_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        If Form.ActiveForm.Name <> "Billing" Then
            e.Cancel = False
        End If
    End Sub

    Private Sub TxtSod_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtSod.TextChanged

    End Sub

    Private Sub CmbBtyp_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbBtyp.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Changing the bill type reloads the list of copy formats and selects the first one.
    ''' </summary>
    Private Sub CmbBtyp_TextChanged(sender As System.Object, e As System.EventArgs) Handles CmbBtyp.TextChanged
        Call Get_Rpt(CmbCopyFormat)
        CmbCopyFormat.SelectedIndex = 0
    End Sub

    Private Sub Btnsubexit_Click(sender As System.Object, e As System.EventArgs) Handles Btnsubexit.Click
        PanelMain.Enabled = True
        FraSub.Visible = False
        LblSub.Text = ""
        TxtMob.Focus()
    End Sub

    ''' <summary>
    ''' Opens the sub-product search and disables the main panel until Btnsubexit restores it.
    ''' </summary>
    Private Sub BtnSub_Click(sender As System.Object, e As System.EventArgs) Handles BtnSub.Click
        PanelMain.Enabled = False
        FraSub.Visible = True
        TxtSub.Text = ""
        Dgvsub.DataSource = Nothing
        TxtSub.Focus()
    End Sub

    ''' <summary>
    ''' Looks up sub-products for the typed text and shows the first result's SC code and name in
    ''' LblSub; the grid is bound to an empty table first so old results are gone before the new
    ''' ones arrive.
    ''' </summary>
    Private Sub TxtSub_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtSub.Validating
        Dim ldt As New DataTable
        Dim ds As New DataSet
        ldt = New DataTable
        ldt.Clear()
        Dgvsub.DataSource = ldt
        ds = DbService1.fvGetSUBPRODUCTS(m_Constring, Trim(TxtSub.Text), "SERVICE_USER", "SERVICE_PASSWORD")

        ldt = ds.Tables(0)
        Dgvsub.DataSource = ldt
        If ds.Tables(0).Rows.Count > 0 Then
            LblSub.Text = RnullS(ds.Tables(0).Rows(0).Item("SC_cod")) + " " + RnullS(ds.Tables(0).Rows(0).Item("SC_NM"))
        End If
        Dgvsub.EnableHeadersVisualStyles = False
        Dgvsub.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgvsub.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With Dgvsub.Columns
            .Item("PM_cod").HeaderText = "Code"
            .Item("PM_nm").HeaderText = "Item"
            .Item("brcod").HeaderText = "Branch"
            .Item("PM_NM").Width = 400
            .Item("PARTNO").Width = 200
            .Item("SC_COD").Visible = False
            .Item("SC_NM").Visible = False
            .Item("Stock").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Stock uses the item quantity decimals (m_Iqtypos), while rate and price use the
            ' currency decimals (Decpos).
            .Item("stock").DefaultCellStyle.Format = "N" + Trim(Str(m_Iqtypos))
            .Item("Rate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Rate").DefaultCellStyle.Format = "N" + Trim(Str(Decpos))
            .Item("C_Price").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("C_Price").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("C_Price").DefaultCellStyle.Format = "N" + Trim(Str(Decpos))
        End With
    End Sub

    Private Sub txtBranch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBranch.TextChanged

    End Sub

    Private Sub PnlHeader_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PnlHeader.Paint

    End Sub

    Private Sub KtFlex1_KeyUpEvent(sender As System.Object, e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub

    Private Sub BtnpordExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnpordExit.Click
        FraOrdPending.Visible = False
    End Sub


    Private Sub DgvPord_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPord.CellContentClick

    End Sub

    ''' <summary>
    ''' Shows the lines of the double-clicked pending order, passing its id and sales order number.
    ''' </summary>
    Private Sub DgvPord_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPord.CellDoubleClick
        Call Get_PendingQtnDetail(rnull(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("iD").Value), RnullS(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("SalesOrdNo").Value))
    End Sub

    ''' <summary>
    ''' Fills the shared Dt with the pending order's lines and copies them into a display table for
    ''' DgvPordDet.
    ''' </summary>
    Private Sub Get_PendingQtnDetail(ByVal Id As Double, ByVal WONO As String)
        Dim ldt As New DataTable
        ldt = New DataTable
        ldt.Clear()
        ldt.Columns.Add(New DataColumn("Code", GetType(String)))
        ldt.Columns.Add(New DataColumn("BarCode", GetType(String)))
        ldt.Columns.Add(New DataColumn("Product", GetType(String)))
        ldt.Columns.Add(New DataColumn("Qty", GetType(String)))
        ldt.Columns.Add(New DataColumn("Pack", GetType(String)))
        RctDataFn.GetQtnPendingDetailforbilling(Dt, Id, WONO)
        For Each ddr As DataRow In Dt.Rows
            ' Quantity is shown in packs, stored quantity divided by pack size, for example 24
            ' with a pack of 12 shows as 2.
            ldt.Rows.Add(RnullS(ddr("SD_PC")), RnullS(ddr("PM_BARCODE")), RnullS(ddr("PM_NM")), TransformN((rnull(ddr("SD_QTY")) / rnull(ddr("SD_BUN"))), 12, m_Iqtypos), rnull(ddr("SD_BUN")))
        Next
        DgvPordDet.DataSource = ldt
        DgvPordDet.EnableHeadersVisualStyles = False
        DgvPordDet.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSeaGreen
        DgvPordDet.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgvPordDet.Columns
            .Item("Product").Width = 300
        End With
    End Sub
End Class
End Namespace
