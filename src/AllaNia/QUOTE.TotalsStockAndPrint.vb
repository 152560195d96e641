' Builds the quotation form's pricing, stock and save steps over the item grid KtFlex1 and the
' product record ProData. When an item code is entered, Packdisplay loads ProData and offers its
' pack sizes, and Showstock lists batch stock and splits it into pack counts. Calc_Total
' recomputes every line and the footer labels from the grid. BtnPrint_Click reruns Calc_Total,
' checks the header fields, saves through BilldataFn and then resets the form. Both Packdisplay
' and Showstock read the shared ProData, so it must be loaded for the current item before
' Showstock runs.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Namespace allaNia
Partial Public Class QUOTE
    Inherits System.Windows.Forms.Form

    Private Sub Packdisplay()
        Dim DG As New DataTable
        DG = New DataTable
        ' Loads the product for the item code in column 1 of the current row into ProData; nothing
        ' else happens when no product matches.
        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST = True Then
            ' With no alternative packs there is nothing to choose, so the base quantity and
            ' packing go straight into columns 4 and 26 and totals are refreshed without showing
            ' the grid.
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = (ProData.CPM_UN)
                KtFlex1.TextMatrix(KtFlex1.Row, 26) = ProData.CPM_UNP
                Calc_Total()
                Exit Sub
            End If
            DgvPack.Visible = True
            DG.Clear()
            DG.Columns.Add(New DataColumn("p_qty", GetType(String)))
            DG.Columns.Add(New DataColumn("p_pac", GetType(String)))
            DG.Columns.Add(New DataColumn("P_prt", GetType(String)))
            DG.Columns.Add(New DataColumn("p_mrp", GetType(String)))
            ' The first row is the base pack at the stored selling rate, put in both the rate and
            ' the M.R.P column.
            DG.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_SRT), 9, Decpos), TransformN(rnull(ProData.CPM_SRT), 9, Decpos))
            If rnull(ProData.CPM_Q1) <> 0 Then
                ' A pack's rate scales with its size: SRT * Q1 / UN, with UN of zero read as 1 to
                ' avoid dividing by zero. For example SRT 120, UN 12 and Q1 6 give 60.
                DG.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5), RnullS(ProData.CPM_P1), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos))
            End If
            If rnull(ProData.CPM_Q2) <> 0 Then
                DG.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5), RnullS(ProData.CPM_P2), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos))
            End If
            DgvPack.DataSource = DG
            DgvPack.EnableHeadersVisualStyles = False
            DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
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
                .Item("p_prt").DefaultCellStyle.Format = "N" + LTrim(Str(Decpos))
                .Item("p_mrp").Width = 85
                .Item("p_mrp").HeaderText = "M.R.P"
                .Item("p_mrp").ReadOnly = True
                .Item("p_mrp").DisplayIndex = 3
                .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Format = "N" + LTrim(Str(Decpos))
            End With
            DgvPack.Visible = True
            DgvPack.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Recomputes each filled grid row and the footer totals from the grid and the header discount,
    ''' add and export settings.
    ''' </summary>
    Private Sub Calc_Total()
        Dim Ad, Cess1, TRate, TrateA, Tcess1, Prt, Un, TQty, Tpri, TDis As Double
        Dim I As Integer
        Try
            Un = 0
            Tcess1 = 0
            Tpri = 0
            Cess1 = 0
            TDis = 0
            Prt = 0
            TrateA = 0
            TRate = 0
            TQty = 0
            Ad = 0
            ' CheckOffer runs first, and OfAmt is read only after the loop, for the offer label
            ' and the net.
            CheckOffer()
            For I = 1 To KtFlex1.Rows - 1
                ' Rows with a blank item code are skipped, but column 0 still receives the grid
                ' row index, so numbering follows grid rows and not filled lines.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    ' When m_Incl is 1 the rate in column 6 includes tax and cess, so it is
                    ' reduced to its base: a rate of 118 with 18% tax and no cess becomes 118 /
                    ' 118 * 100 = 100.
                    Un = rnull(KtFlex1.TextMatrix(I, 6)) : If m_Incl = 1 Then Un = Math.Round(Un / (100 + rnull(KtFlex1.TextMatrix(I, 9)) + rnull(KtFlex1.TextMatrix(I, 19))) * 100, Decpos)
                    TQty = rnull(KtFlex1.TextMatrix(I, 3)) * Un
                    ' The line discount percent in column 8 and the header percent in TxtDisper
                    ' are added before being applied. For example, quantity 2 at rate 100 with 5%
                    ' + 5% gives gross 200 and discount 20.
                    Ad = TQty * (rnull(KtFlex1.TextMatrix(I, 8)) + Val(TxtDisper.Text)) / 100
                    Tpri = TQty - Ad
                    ' Tax (column 9 percent) and cess (column 19 percent) are charged on the value
                    ' after discount. For example, 180 at 18% gives 32.4.
                    TrateA = Math.Round(Tpri * rnull(KtFlex1.TextMatrix(I, 9)) / 100, Decpos)
                    Cess1 = Math.Round(Tpri * rnull(KtFlex1.TextMatrix(I, 19)) / 100, Decpos)
                    ' On the single-line If both assignments are conditional, so export lines
                    ' carry neither cess nor tax.
                    If Export = True Then Cess1 = 0 : TrateA = 0
                    Tcess1 = Tcess1 + Cess1
                    TRate = TRate + TrateA
                    TDis = TDis + Ad
                    Prt = Prt + TQty
                    KtFlex1.TextMatrix(I, 0) = I
                    KtFlex1.TextMatrix(I, 10) = Trim(TransformN(TQty, 12, Decpos, True))
                    KtFlex1.TextMatrix(I, 13) = Trim(TransformN(Ad, 12, Decpos, True))
                    KtFlex1.TextMatrix(I, 14) = Trim(TransformN(TrateA, 12, Decpos, True))
                    KtFlex1.TextMatrix(I, 22) = Trim(TransformN(Cess1, 12, Decpos, True))
                End If
            Next
            lblOffer.Text = TransformN(OfAmt, 12, Decpos, True)
            Lbltot.Text = TransformN(Prt, 12, Decpos, True)
            ' Setting lblDis fires LblDis_TextChanged, which writes a provisional net of total
            ' minus discount. The next statement overwrites it with the full net.
            lblDis.Text = TransformN(TDis, 12, Decpos, True)
            LblTax.Text = TransformN(TRate, 12, Decpos, True)
            ' Net = gross + TxtAdd - discounts + tax + cess + Tcess2 - offer, rounded to Decpos.
            ' Tcess2 is not computed here and is added as it stands.
            LblNet.Text = TransformN(Math.Round(Prt + Val(TxtAdd.Text) - TDis + TRate + Tcess1 + Tcess2 - OfAmt, Decpos), 12, Decpos, True)
            KtFlex1.Tag = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills DgStock with batch rows for the product in TxtPc, totals the stock quantity and writes
    ''' a pack breakdown into column 25 of the current grid row.
    ''' </summary>
    Private Sub Showstock(ByVal Opt As Object, ByVal Id As Object)
        Dim STQ As New DataTable
        Dim STdis As DataTable = New DataTable
        Dim Sr, QUn, Q1, Q2 As Double
        Dim dw As DataRow
        Dim PF As String
        DgStock.Refresh()
        STdis = New DataTable
        ' Tstock, TUstock and Multirate are form fields, reset here so they describe only this
        ' product.
        Tstock = 0
        TUstock = 0
        Multirate = False
        BilldataFn.GetStockshow(TxtPc.Text, Opt, STQ, Id, Trim(txtBranch.Text))
        STdis.Columns.Add(New DataColumn("ST_BN", GetType(String)))
        STdis.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
        STdis.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        STdis.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
        STdis.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
        STdis.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        STdis.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
        STdis.Columns.Add(New DataColumn("ST_DT", GetType(String)))
        DgStock.DataSource = STdis
        Sr = 0
        For Each dw In STQ.Rows
            If Sr = 0 Then Sr = rnull(dw.Item("ST_SRT"))
            ' Multirate turns true when a row's rate differs from the previous row's. A zero rate
            ' resets the comparison, because the next row then seeds Sr afresh.
            If Sr <> rnull(dw.Item("st_srt")) Then
                Multirate = True
            End If
            Sr = rnull(dw.Item("ST_SRT"))
            TUstock = TUstock + rnull(dw.Item("ST_QTY"))
            ' Every column is stored as text, with quantity at 3 decimals and rates at Decpos, and
            ' the date as dd/MM/yyyy.
            STdis.Rows.Add(RnullS(dw.Item("ST_BN")), RnullS(dw.Item("ST_EXP")), TransformN(rnull(dw.Item("ST_QTY")), 10, 3), TransformN(rnull(dw.Item("ST_SRT")), 10, Decpos), TransformN(rnull(dw.Item("ST_mrp")), 10, Decpos), rnull(dw.Item("ST_ID")), RnullS(dw.Item("ST_BARCODE")), Format(Rnulld(dw.Item("ST_DT")), "dd/MM/yyyy"))
        Next
        LblStock.Text = TransformN(TUstock, 8, 0, True)
        ' The raw total is kept in the Tag as well as the formatted text.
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
            .Item("ST_SRT").DefaultCellStyle.Format = "N" + Trim(Str(Decpos))
            .Item("ST_MRP").Width = 100
            .Item("ST_MRP").HeaderText = "M.R.P"
            .Item("ST_MRP").DisplayIndex = 4
            .Item("ST_MRP").ReadOnly = True
            .Item("ST_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Format = "N" + Trim(Str(Decpos))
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
        ' Splits TUstock greedily into pack counts, largest pack size first. Each smaller size
        ' takes what is left after the larger ones. A size of zero is skipped.
        QUn = 0 : Q1 = 0 : Q2 = 0
        ' Only one of the three blocks can run, since each needs its pack size to be strictly the
        ' largest. If two sizes tie for largest, no block runs, all counts stay zero and the
        ' result becomes NIL.
        If ProData.CPM_UN > ProData.CPM_Q1 And ProData.CPM_UN > ProData.CPM_Q2 Then
            ' If ConInt drops the fraction, 27 units with UN 10, Q1 5 and Q2 1 give QUn 2, then Q1
            ' = (27 - 20) / 5 = 1, then Q2 = (27 - 25) / 1 = 2.
            QUn = ConInt(TUstock / ProData.CPM_UN)
            If ProData.CPM_Q1 > ProData.CPM_Q2 Then
                Q1 = QUn * ProData.CPM_UN
                Q1 = TUstock - Q1
                Q1 = ConInt(Q1 / ProData.CPM_Q1)
                If ProData.CPM_Q2 <> 0 Then
                    Q2 = QUn * ProData.CPM_UN
                    Q2 = Q2 + (Q1 * ProData.CPM_Q1)
                    Q2 = TUstock - Q2
                    Q2 = ConInt(Q2 / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    Q2 = QUn * ProData.CPM_UN
                    Q2 = TUstock - Q2
                    Q2 = ConInt(Q2 / ProData.CPM_Q2)
                End If
                If ProData.CPM_Q1 <> 0 Then
                    Q1 = QUn * ProData.CPM_UN
                    Q1 = Q1 + (Q2 * ProData.CPM_Q2)
                    Q1 = TUstock - Q1
                    Q1 = ConInt(Q1 / ProData.CPM_Q1)
                End If
            End If
        End If
        ' Same split with Q1 as the largest pack.
        If ProData.CPM_Q1 > ProData.CPM_UN And ProData.CPM_Q1 > ProData.CPM_Q2 Then
            Q1 = ConInt(TUstock / ProData.CPM_Q1)
            If ProData.CPM_UN > ProData.CPM_Q2 Then
                QUn = Q1 * ProData.CPM_Q1
                QUn = TUstock - QUn
                QUn = ConInt(QUn / ProData.CPM_UN)
                If ProData.CPM_Q2 <> 0 Then
                    Q2 = QUn * ProData.CPM_UN
                    Q2 = Q2 + (Q1 * ProData.CPM_Q1)
                    Q2 = TUstock - Q2
                    Q2 = ConInt(Q2 / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    Q2 = Q1 * ProData.CPM_Q1
                    Q2 = TUstock - Q2
                    Q2 = ConInt(Q2 / ProData.CPM_Q2)
                End If
                If ProData.CPM_UN <> 0 Then
                    QUn = Q2 * ProData.CPM_Q2
                    QUn = QUn + (Q1 * ProData.CPM_Q1)
                    QUn = TUstock - QUn
                    QUn = ConInt(QUn / ProData.CPM_UN)
                End If
            End If
        End If
        ' Same split with Q2 as the largest pack.
        If ProData.CPM_Q2 > ProData.CPM_UN And ProData.CPM_Q2 > ProData.CPM_Q1 Then
            Q2 = ConInt(TUstock / ProData.CPM_Q2)
            If ProData.CPM_UN > ProData.CPM_Q1 Then
                QUn = Q2 * ProData.CPM_Q2
                QUn = TUstock - QUn
                QUn = ConInt(QUn / ProData.CPM_UN)
                If ProData.CPM_Q1 <> 0 Then
                    Q1 = QUn * ProData.CPM_UN
                    Q1 = Q1 + (Q2 * ProData.CPM_Q2)
                    Q1 = TUstock - Q1
                    Q1 = ConInt(Q1 / ProData.CPM_Q1)
                End If
            Else
                If ProData.CPM_Q1 <> 0 Then
                    Q1 = Q2 * ProData.CPM_Q2
                    Q1 = TUstock - Q1
                    Q1 = ConInt(Q1 / ProData.CPM_Q1)
                End If
                If ProData.CPM_UN <> 0 Then
                    QUn = Q2 * ProData.CPM_Q2
                    QUn = QUn + (Q1 * ProData.CPM_Q1)
                    QUn = TUstock - QUn
                    QUn = ConInt(QUn / ProData.CPM_UN)
                End If
            End If
        End If
        PF = ""
        ' Builds a label such as "2 <packing>(10) - 1 <packing>(5) - ...". Only nonzero counts
        ' appear, and zero stock gives NIL.
        If TUstock <> 0 Then
            If QUn <> 0 Then PF = Trim(Str(QUn)) + " " + ProData.CPM_UNP + "(" + Trim(Str(ProData.CPM_UN)) + ") - "
            If Q1 <> 0 Then PF = PF + " " + Trim(Str(Q1)) + " " + ProData.CPM_P1 + "(" + Trim(Str(ProData.CPM_Q1)) + ") - "
            If Q2 <> 0 Then PF = PF + " " + Trim(Str(Q2)) + " " + ProData.CPM_P2 + "(" + Trim(Str(ProData.CPM_Q2)) + ")  "
        Else
            PF = "NIL"
        End If
        ' Covers stock that produced no nonzero pack count, for example when pack sizes tie.
        If Len(Trim(PF)) = 0 Then PF = "NIL"
        KtFlex1.TextMatrix(KtFlex1.Row, 25) = PF
    End Sub
    ''' <summary>
    ''' Saves the quotation and prints it, then clears the form for the next customer.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim Tbl As String
        ' A zero net means there is nothing to save. The totals are then refreshed so the saved
        ' values match the grid.
        If Val(LblNet.Text) = 0 Then Exit Sub
        Calc_Total()
        If Len(Trim(TxtRc.Text)) = 0 Then MsgBox("Sales Man Not Entered") : TxtRc.Focus() : Exit Sub
        If Len(Trim(TxtCrCode.Text)) = 0 Then MsgBox("Customer Code Not Entered") : TxtCrCode.Focus() : Exit Sub
        ' Export quotes require a currency code; others skip this check.
        If ChkExport.Checked = True Then
            If Trim(TxtCurcod.Text) = "" Then
                MsgBox("Currency Not entered")
                TxtCurcod.Focus() : Exit Sub
            End If
        End If
        Tbl = ""
        ' Takes the name from the validated customer label; when that is blank, the user is asked
        ' for one.
        Cunm = LblCrcode.Text
        If Len(Trim(Cunm)) = 0 Then Cunm = InputBox("Customer Name")
        TxtPc.Enabled = True
        ' The button is disabled before saving so a second click cannot save the same quotation
        ' twice.
        BtnPrint.Enabled = False
        If Setdata() Then
            ' UpdateQUOTE fills Billdata.Billno on success. Tbl receives the text shown to the
            ' user when no bill number comes back.
            BilldataFn.UpdateQUOTE(Billdata, Tbl)
            If Len(LTrim(RTrim(Billdata.Billno))) = 0 Then
                MsgBox(Tbl)
                Exit Sub
            End If

            ' A held quotation file named by Hfil is deleted once saved. Any delete error is
            ' ignored so printing still goes ahead.
            If Len(Trim(Hfil)) <> 0 Then
                Try
                    Kill(Application.StartupPath & "\hold\" & Hfil)
                Catch ex As Exception
                End Try
            End If
            View_Bill(Billdata.Billno, Trim(txtBranch.Text), 1, "BILL", Hd)
            ClearAll()
            ClearFlex()
            ClearItems()
            ' A quotation opened for an order closes the form after saving. Otherwise the form is
            ' reset for a new entry.
            If txtorderno.Text <> "" Then
                Me.Close() : Exit Sub
            End If
            txtorderno.Text = ""
            txtorderno.Tag = ""
            TxtCrCode.Focus()
            ' Sends two 20-character halves, each padded with spaces and cut to 20, to the pole
            ' display as one 40-character message.
            PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) + Mid("  CUSTOMER PLEASE" + StrDup(20, " "), 1, 20), 0)
        End If
    End Sub
    Private Sub TxtCashPaid_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtcancbrcod.Validating
        If Me.ActiveControl?.Name = "CmbCurrency" Then Exit Sub
    End Sub

    Private Sub TxtCrCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCrCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the account search limited to types CA, BA and SD. Validation below also
            ' accepts SC.
            m_SrchAcmas(TxtCrCode, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If
    End Sub

    Private Sub TxtCrCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrCode.Validating
        ' Checks are skipped when focus is moving to these buttons or to txtBranch, so the user
        ' can leave without a valid customer.
        If ActiveControl Is BtnCancel Or ActiveControl Is btnexit Or ActiveControl Is BtnCopy Or ActiveControl Is BtnUpdate Then Exit Sub
        If ActiveControl Is BtnSub Or ActiveControl Is txtBranch Then Exit Sub
        CusdataFn.GetAcmas(TxtCrCode.Text, Cusdata, DbService1)
        If Cusdata.AcExists Then
            ' Only accounts with Actyp "1" and one of the four listed sub-types are accepted.
            ' Otherwise e.Cancel keeps focus in the box.
            If Cusdata.Actyp <> "1" Then
                e.Cancel = True : Exit Sub
            End If
            If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" And Cusdata.AcUntyp <> "SC" Then
                e.Cancel = True : Exit Sub
            End If
            ' The account's salesman fills TxtRc only if the user has not entered one.
            If Trim(TxtRc.Text) = "" Then TxtRc.Text = Cusdata.Adrc
            LblCrcode.Text = Cusdata.Acnm
            TxtCrCode.Tag = Cusdata.Acid
            ' An Adftyp of 2 marks an export customer. This sets Export, which Calc_Total uses to
            ' drop tax and cess.
            If Cusdata.Adftyp = 2 Then
                Export = True : ChkExport.Checked = True
            Else
                Export = False : ChkExport.Checked = False
            End If
            CmbRtyp.SelectedIndex = 0
        Else
            ' An unknown code may be left only when the branch's Brcashier setting is 1. Otherwise
            ' focus stays in the box.
            If BRdata.Brcashier = 1 Then Exit Sub
            e.Cancel = True : Exit Sub
        End If
    End Sub

    Private Sub LblDis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDis.TextChanged
        ' Writes a provisional net of total minus discount. During Calc_Total this is overwritten
        ' straight after by the full net.
        LblNet.Text = TransformN(Val(Lbltot.Text) - Val(lblDis.Text), 12, Decpos, True)
    End Sub
End Class
End Namespace
