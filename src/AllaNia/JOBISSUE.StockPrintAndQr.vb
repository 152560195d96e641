' Implements the stock, payment, printing and QR parts of the job issue form, all sharing
' form-level state such as Billdata, ProData, TUstock and the KtFlex1 entry grid. Showstock loads
' the live, unexpired batches of the current product into DgStock and writes a pack-wise stock
' summary back into the current KtFlex1 row. Printing saves the job through BtnCashOk_Click first,
' and it reads only the resulting bill number to decide whether to go on to View_Bill and clear
' the form. QRstring builds a tag-length-value hex string from branch and bill data, packs it into
' bytes with HexToByte and returns it as Base64.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports System.text
Imports System.Drawing.Printing


Namespace allaNia
Partial Public Class JOBISSUE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opt and Id are passed through unchanged to BilldataFn.GetStockshow, along with the product
    ''' code and branch. The method resets the shared totals (Tstock, TUstock, Multirate, Avgcost)
    ''' before refilling them, so they always describe only the last product shown.
    ''' </summary>
    Private Sub Showstock(ByVal Opt, ByVal Id)

        Dim Tstockdt As New DataTable
        Dim Stockdt As New DataTable
        Dim CS As Double = 0

        DgStock.Refresh()
        ' All display columns are strings, so quantities and rates are formatted with TransformN
        ' before they are added.
        Stockdt = New DataTable

        Tstock = 0
        CS = 0
        TUstock = 0
        Multirate = False

        Avgcost = 0
        BilldataFn.GetStockshow(TxtPc.Text, Opt, Tstockdt, Id, Trim(txtBranch.Text))

        Stockdt.Columns.Add(New System.Data.DataColumn("ST_BN", System.Type.GetType("System.String")))
        Stockdt.Columns.Add(New System.Data.DataColumn("ST_EXP", System.Type.GetType("System.String")))
        Stockdt.Columns.Add(New System.Data.DataColumn("ST_QTY", System.Type.GetType("System.String")))
        Stockdt.Columns.Add(New System.Data.DataColumn("ST_SRT", System.Type.GetType("System.String")))
        Stockdt.Columns.Add(New System.Data.DataColumn("ST_MRP", System.Type.GetType("System.String")))
        Stockdt.Columns.Add(New System.Data.DataColumn("ST_ID", System.Type.GetType("System.String")))
        Stockdt.Columns.Add(New System.Data.DataColumn("ST_BARCODE", System.Type.GetType("System.String")))
        Stockdt.Columns.Add(New System.Data.DataColumn("ST_DT", System.Type.GetType("System.String")))
        Stockdt.Columns.Add(New System.Data.DataColumn("ST_NRT", System.Type.GetType("System.String")))

        DgStock.DataSource = Stockdt


        Dim Fcs As Double = 0

        ' A batch is skipped when its expiry is on or before m_Date. Expiry dates of 1900-01-01 or
        ' 1899-12-31 are treated as "no expiry", so those batches are always kept.
        For Each Rw As DataRow In Tstockdt.Rows
            If (Format(Rnulld(Rw("ST_EXP")), "yyyy-MM-dd") <> "1900-01-01" And Format(Rnulld(Rw("ST_EXP")), "yyyy-MM-dd") <> "1899-12-31") Then
                If Format(Rw("ST_EXP"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then Continue For
            End If

            ' Multirate is set when a row's net rate differs from the previous kept row's. Fcs is
            ' seeded from the first row, and it is reseeded whenever it is zero.
            If Fcs = 0 Then Fcs = rnull(Rw("ST_NRT"))
            If Fcs <> rnull(Rw("st_Nrt")) Then Multirate = True
            Fcs = rnull(Rw("ST_NRT"))

            TUstock = TUstock + rnull(Rw("ST_QTY"))

            ' CS ends as the lowest net rate among kept rows, with zero treated as "not yet set".
            ' For rates 12, 10 and 15 it ends at 10, and it becomes Avgcost.
            If CS = 0 Or CS > rnull(Rw("ST_NRT")) Then CS = rnull(Rw("ST_NRT"))
            Stockdt.Rows.Add(RnullS(Rw("ST_BN")), RnullS(Rw("ST_EXP")), TransformN(rnull(Rw("ST_QTY")), 10, 3, True), TransformN(rnull(Rw("ST_SRT")), 10, m_IDecpos, True), TransformN(rnull(Rw("ST_mrp")), 10, m_IDecpos, True), rnull(Rw("ST_ID")), RnullS(Rw("ST_BARCODE")), Format(Rnulld(Rw("ST_DT")), "dd/MM/yyyy"), rnull(Rw("ST_NRT")))

        Next

        ' The label shows the batch total before the adjustment below. Only LblStock.Tag carries
        ' the adjusted figure.
        LblStock.Text = TransformN(TUstock, 8, 0, True)

        ' When columns 1 and 28 of the current entry row match, the quantity in column 27 of that
        ' row is added back into TUstock.
        If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 28))) Then
            TUstock = TUstock + rnull(KtFlex1.TextMatrix(KtFlex1.Row, 27))
        End If


        LblStock.Tag = TUstock
        Avgcost = CS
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
            ' The grid columns are strings. The N formats are therefore only a style, and the
            ' displayed digits come from TransformN.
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
            ' ST_SRT is configured above but hidden here. ST_NRT takes display slot 3 and is
            ' headed "Cost".
            .Item("ST_SRT").Visible = False
            .Item("ST_NRT").Width = 100
            .Item("ST_NRT").HeaderText = "Cost"
            .Item("ST_NRT").DisplayIndex = 3
            .Item("ST_NRT").ReadOnly = True
            .Item("ST_NRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_NRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_NRT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))



        End With

        Dim Astock As String


        Dim Chok, Chrk, Chsk As Double
        Chok = 00
        Chrk = 00
        Chsk = 00

        ' Splits TUstock into counts of the three pack sizes CPM_UN, CPM_Q1 and CPM_Q2, starting
        ' with the largest one. Each smaller size is then taken from what remains. Only the block
        ' whose size is strictly largest runs, so if two sizes tie for largest all counts stay 0.
        ' A size of zero is guarded before dividing by it.
        If (ProData.CPM_UN > ProData.CPM_Q1 And ProData.CPM_UN > ProData.CPM_Q2) Then
            Chok = ConInt(TUstock / ProData.CPM_UN)

            If ProData.CPM_Q1 > ProData.CPM_Q2 Then

                Chrk = Chok * ProData.CPM_UN
                Chrk = TUstock - Chrk
                Chrk = ConInt(Chrk / ProData.CPM_Q1)

                If ProData.CPM_Q2 <> 0 Then
                    Chsk = Chok * ProData.CPM_UN
                    Chsk = Chsk + Chrk * ProData.CPM_Q1
                    Chsk = TUstock - Chsk
                    Chsk = ConInt(Chsk / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    Chsk = Chok * ProData.CPM_UN
                    Chsk = TUstock - Chsk
                    Chsk = ConInt(Chsk / ProData.CPM_Q2)
                End If
                If ProData.CPM_Q1 <> 0 Then
                    Chrk = Chok * ProData.CPM_UN
                    Chrk = Chrk + Chsk * ProData.CPM_Q2
                    Chrk = TUstock - Chrk
                    Chrk = ConInt(Chrk / ProData.CPM_Q1)
                End If
            End If
        End If


        ' Same breakdown for the case where CPM_Q1 is the largest pack size.
        If (ProData.CPM_Q1 > ProData.CPM_UN And ProData.CPM_Q1 > ProData.CPM_Q2) Then


            Chrk = ConInt(TUstock / ProData.CPM_Q1)


            If ProData.CPM_UN > ProData.CPM_Q2 Then

                Chok = Chrk * ProData.CPM_Q1
                Chok = TUstock - Chok
                Chok = ConInt(Chok / ProData.CPM_UN)

                If ProData.CPM_Q2 <> 0 Then
                    Chsk = Chok * ProData.CPM_UN
                    Chsk = Chsk + Chrk * ProData.CPM_Q1
                    Chsk = TUstock - Chsk
                    Chsk = ConInt(Chsk / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    Chsk = Chrk * ProData.CPM_Q1
                    Chsk = TUstock - Chsk
                    Chsk = ConInt(Chsk / ProData.CPM_Q2)
                End If
                If ProData.CPM_UN <> 0 Then
                    Chok = Chsk * ProData.CPM_Q2
                    Chok = Chok + Chrk * ProData.CPM_Q1
                    Chok = TUstock - Chok
                    Chok = ConInt(Chok / ProData.CPM_UN)
                End If
            End If
        End If

        ' Same breakdown for the case where CPM_Q2 is the largest pack size.
        If (ProData.CPM_Q2 > ProData.CPM_UN And ProData.CPM_Q2 > ProData.CPM_Q1) Then
            Chsk = ConInt(TUstock / ProData.CPM_Q2)

            If ProData.CPM_UN > ProData.CPM_Q1 Then
                Chok = Chsk * ProData.CPM_Q2
                Chok = TUstock - Chok
                Chok = ConInt(Chok / ProData.CPM_UN)

                If ProData.CPM_Q1 <> 0 Then
                    Chrk = Chok * ProData.CPM_UN
                    Chrk = Chrk + Chsk * ProData.CPM_Q2
                    Chrk = TUstock - Chrk
                    Chrk = ConInt(Chrk / ProData.CPM_Q1)
                End If
            Else
                If ProData.CPM_Q1 <> 0 Then
                    Chrk = Chsk * ProData.CPM_Q2
                    Chrk = TUstock - Chrk
                    Chrk = ConInt(Chrk / ProData.CPM_Q1)
                End If
                If ProData.CPM_UN <> 0 Then
                    Chok = Chsk * ProData.CPM_Q2
                    Chok = Chok + Chrk * ProData.CPM_Q1
                    Chok = TUstock - Chok
                    Chok = ConInt(Chok / ProData.CPM_UN)
                End If
            End If
        End If
        Astock = ""
        ' Builds text like "3 <UNP>(12) -  1 <P1>(6) - ", leaving out zero counts. Str pads
        ' positive numbers with a leading space, which Trim removes.
        If TUstock <> 0 Then
            If Chok <> 0 Then
                Astock = Trim(Str(Chok)) & " " & ProData.CPM_UNP & "(" & Trim(Str(ProData.CPM_UN)) & ")" & " - "
            End If
            If Chrk <> 0 Then
                Astock = Astock & " " & Trim(Str(Chrk)) & " " & ProData.CPM_P1 & "(" & Trim(Str(ProData.CPM_Q1)) & ")" & " - "
            End If
            If Chsk <> 0 Then
                Astock = Astock & " " & Trim(Str(Chsk)) & " " & ProData.CPM_P2 & "(" & Trim(Str(ProData.CPM_Q2)) & ")  "
            End If
        Else
            Astock = "NIL"
        End If
        ' This catches a nonzero stock where every count stayed 0, such as tied pack sizes, so the
        ' cell never stays blank.
        If Len(Trim(Astock)) = 0 Then Astock = "NIL"
        ' Column 25 of the current entry row receives the pack-wise stock text.
        KtFlex1.TextMatrix(KtFlex1.Row, 25) = Astock
        If Multirate Then
            LblWar.Text = "Multiple Cost Exists ! Press F8 to select Batch if Required"
            LblWar.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Closes the cash panel without saving. It clears the payment fields and re-enables product
    ''' entry.
    ''' </summary>
    Private Sub BtnCashExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCashExit.Click
        TxtCashPaid.Text = ""
        Lblredeemed.Text = ""
        LblRtn.Text = ""
        TxtPc.Enabled = True
        AltCash.Visible = False
        KtFlex1.Focus()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Nothing is printed for an empty job. Focus simply returns to the entry grid.
        If Totqty = 0 Then
            KtFlex1.Focus() : Exit Sub
        End If
        Calc_Total()


        If Len(Trim(TxtRc.Text)) = 0 Then
            MsgBox("Salesman Code blank")
            TxtRc.Focus()
            Exit Sub
        End If
        If Len(Trim(TxtCrCode.Text)) = 0 Then
            MsgBox("Customer Code Not Entered")
            TxtCrCode.Focus()
            Exit Sub
        End If
        BtnPrint.Enabled = False
        ' The job is saved through the cash OK path before it is printed. A failed save leaves the
        ' bill number blank, and the entry then stays on the screen. The form is cleared only
        ' after View_Bill returns.
        BtnCashOk_Click(Me, Nothing)
        ' A blank start to Billdata.Billno means the save failed, so the button is re-enabled for
        ' another attempt.
        If Len(Trim(Mid(Billdata.Billno, 1, 2))) = 0 Then BtnPrint.Enabled = True : Exit Sub
        View_Bill(TxtJob.Text, txtBranch.Text)

        ClearAll()
        ClearFlex()
        ClearItems()
        TxtJob.Focus()
    End Sub

    Private Sub TxtCashPaid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid.LostFocus
        Calc_PayTotal()
    End Sub

    ''' <summary>
    ''' Totals are recomputed both while typing and on leaving the field, so the paid and return
    ''' figures stay current either way.
    ''' </summary>
    Private Sub TxtCashPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid.TextChanged
        Calc_PayTotal()
    End Sub

    Private Sub TxtCashPaid_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCashPaid.Validating
        If Me.ActiveControl?.Name = "CmbCurrency" Then
        End If

    End Sub

    Private Sub TxtCrCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCrCode.KeyDown
        ' F3 opens the account search, filtered to the unit types CA, BA and SD that validation
        ' accepts.
        If (e.KeyCode = Keys.F3) Then
            m_SrchAcmas(TxtCrCode, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If
    End Sub

    Private Sub TxtCrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrCode.Validating
        ' Leaving through the exit or close buttons skips the lookup. A blank code is also allowed
        ' when the branch cashier flag is 1.
        If ActiveControl Is btnexit Or ActiveControl Is BtnHeaderClose Then Exit Sub
        If Len(Trim(TxtCrCode.Text)) = 0 And BRdata.Brcashier = 1 Then Exit Sub
        If Me.ActiveControl?.Name = "BtnPayexit" Then Exit Sub
        CusdataFn.GetAcmas(TxtCrCode.Text, Cusdata, DbService1)

        If Cusdata.AcExists Then
            ' Only accounts of type "1" with unit type CA, BA or SD are accepted. Otherwise focus
            ' stays in the field.
            If Cusdata.Actyp <> "1" Then
                e.Cancel = True
                Exit Sub
            End If
            If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
                e.Cancel = True
                Exit Sub
            End If


            ' An account default type of 2 marks the job as export.
            If Cusdata.Adftyp = 2 Then
                Export = True
            Else
                Export = False
            End If
            If Cusdata.AcUntyp = "SD" Then
                LblCrcode.ReadOnly = True
            Else
                LblCrcode.ReadOnly = False
            End If
            lblDisvoucher.Text = 0


            ' And binds tighter than Or here. SD accounts therefore always overwrite the name,
            ' while CA and BA accounts fill it only when it is blank, which keeps any typed
            ' walk-in name.
            If (Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" Or Trim(LblCrcode.Text) = "") Then
                LblCrcode.Text = Cusdata.Acnm
            End If
            TxtCrCode.Tag = Cusdata.Acid
            ' The account's default salesman fills the salesman code only when none is entered.
            If Trim(TxtRc.Text) = "" Then TxtRc.Text = Cusdata.Adrc
        Else
            ' For an unknown code the search list opens. If the user picks an account, the
            ' simulated Enter moves on, and the cancel keeps focus here until it validates.
            m_SrchAcmas(TxtCrCode, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")

            If Len(Trim(TxtCrCode.Text)) <> 0 Then
                SendKeys.Send("{enter}")
            End If

            e.Cancel = True
        End If
    End Sub


    Private Sub LblDis_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDis.TextChanged

        ' Net equals total minus discount. When the rounding setting is 100, net is rounded to a
        ' whole amount and the tag keeps the difference. For example, 105.40 becomes 105.00 with
        ' the tag holding -0.4.
        LblNet.Text = TransformN(Val(Lbltot.Text) - Val(lblDis.Text), 12, m_IDecpos, True)
        If m_Sysc.Syrouoff = 100 Then
            LblNet.Tag = LblNet.Text
            LblNet.Text = TransformN(Math.Round(Val(LblNet.Text), 0), 12, m_IDecpos, True)
            LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)

        End If
    End Sub

    Private Sub btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Setdata must succeed before anything is saved. UpdateJOBISSUE fills Stk with a message that
    ''' is shown when no bill number comes back.
    ''' </summary>
    Private Sub BtnCashOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCashOk.Click
        Dim Stk As String = ""
        TxtPc.Enabled = True
        If Setdata() Then

            BilldataFn.UpdateJOBISSUE(Billdata, Stk)
            AltCash.Visible = False

            If Len(Trim(Mid(Billdata.Billno, 1, 2))) = 0 Then
                MsgBox(Stk)
                Exit Sub
            End If

            ' After a successful save the held-entry file named in Hfil is deleted from the hold
            ' folder. A failed delete is ignored.
            If Len(Trim(Hfil)) <> 0 Then
                Try
                    Kill(Application.StartupPath & "\hold\" & Hfil)
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' On Error Resume Next makes every failing step be skipped silently, including the report load
    ''' and the printing.
    ''' </summary>
    Private Sub View_TFRBill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next
        Dim rptv As New Rpt_Viewer
        Dim Rd As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dt, Dtb, dt1 As DataTable
        dt = New DataTable
        dt1 = New DataTable
        Dtb = New DataTable

        dt = BilldataFn.RPT_TFRBILL(Billno, Brcod, Typ)
        Rd.Load(Application.StartupPath & "\Reports\TRANSFER.RPT")
        Rd.SetDataSource(dt)
        Rd.SetParameterValue("cpy", Trim(Opt))
        Rd.SetParameterValue("HD", Trim(Hd))
        ' Direct printing repeats once per copy. The copy count is Sysc.TopMargin, or 1 when that
        ' is zero, and each copy covers pages 1 to 999.
        If ChkPrint.Checked Then
            For i As Object = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin) Step 1
                Rd.PrintToPrinter(1, False, 1, 999)
            Next
        Else
            rptv.CrptV.ReportSource = Rd
            rptv.Show()
        End If
    End Sub
    ''' <summary>
    ''' Returns the Base64 QR payload. On any exception it shows the message and returns an empty
    ''' string.
    ''' </summary>
    Private Function QRstring() As String


        Dim QRstr, ShStr As String
        QRstr = ""
        ShStr = ""
        Try
            Dim Bcd As String
            Dim Bnt, Butax, Netax, Actax As String
            ' Creating  TLV code

            Bcd = getTLV(1, BRdata.Brnm)
            Bnt = getTLV(2, BRdata.Gstn)
            Butax = getTLV(3, Format(Billdata.BillDate, "yyyy-MM-dd") & " " & Billdata.Billtime)
            ' The date is formatted yyyy-MM-dd followed by the bill time. The amounts are
            ' formatted to m_IDecpos decimals and trimmed.
            Netax = getTLV(4, Trim(TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")))
            Actax = getTLV(5, Trim(TransformN(Billdata.Taxamt, 12, m_IDecpos)))

            QRstr = "01" & Bcd & "02" & Bnt & "03" & Butax & "04" & Netax & "05" & Actax

            Dim QRByte0123 As Byte()
            QRByte0123 = HexToByte(QRstr)

            ShStr = Convert.ToBase64String(QRByte0123)
            ShStr = ShStr

        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try
        Return ShStr

    End Function
    ''' <summary>
    ''' Encodes Data as a two-digit hex length followed by the hex of each character's Asc code,
    ''' then lowercases the result. For example, "AB" gives "024142".
    ''' </summary>
    Private Function getTLV(ByVal tag As Integer, ByVal Data As String) As String
        Dim lenth As String
        Dim TLVstr As String = ""

        '  Calculate total length
        lenth = Trim(Str(Data.Length))
        Dim HexD As String
        ' The length text is converted back to a number by Hex. A single-digit result is padded
        ' with a leading zero.
        HexD = Hex(lenth)

        If (Len(Trim(HexD)) = 1) Then
            HexD = "0" + HexD
        End If
        TLVstr = TLVstr + HexD
        While (Data.Length > 0)
            HexD = Hex(Asc(Data.Substring(0, 1).ToString()))
            Data = Data.Substring(1, Data.Length - 1)
            TLVstr = TLVstr + HexD
        End While
        TLVstr = LCase(TLVstr)

        Return TLVstr
    End Function
    ''' <summary>
    ''' Converts each pair of hex digits into one byte, so "0141" gives bytes 1 and 0x41. Input
    ''' shorter than two characters returns Nothing.
    ''' </summary>
    Private Function HexToByte(ByVal HexStr As String) As Byte()
        Dim Lxn, X As Long
        Dim B(), C() As Byte
        Dim RetVal() As Byte = Nothing
        C = Nothing
        B = Nothing
        If Len(HexStr) > 1 Then

            Lxn = Len(HexStr) / 2
            ReDim B(Lxn - 1)

            For X = 0 To UBound(B)
                B(X) = Val("&H" & Mid(HexStr, X * 2 + 1, 2))
            Next

            C = B
        Else
            B = RetVal
        End If

        Return C
    End Function
    Private Sub BtnCancelClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelClose.Click
        ' Hides the cancel panel and returns focus to the job number.
        GrpCancel.Visible = False
        TxtJob.Focus()

    End Sub

    Private Sub TxtLno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtLno.Validating
        ' The bill check runs only while the cancel panel is open, and it is skipped when leaving
        ' through its close button.
        If Me.ActiveControl?.Name = "BtnCancelClose" Or GrpCancel.Visible = False Then Exit Sub
        Try
            Billdata.Billno = Trim(TxtLno.Text)
            ' The bill type is the combo position plus one, as text.
            Billdata.Billtype = Trim(Str(CmbCtype.SelectedIndex + 1))
            BilldataFn.GetBillHead(Billdata, Txtcancbrcod.Text)
            ' For a found bill the amount and date are shown for confirmation. Otherwise focus
            ' stays in the field. Any exception is swallowed.
            If Billdata.BillExists Then

                LblCancelAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True)
                LblCancelBdate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
