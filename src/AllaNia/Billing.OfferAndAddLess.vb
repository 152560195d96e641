' Handles branch entry, special-rate and offer evaluation, loading a pending order into the bill
' grid, pack-size selection, the add/less panel and dragging of the form by its header panel. The
' three branch boxes open a branch search on F3, and on Validating each looks the code up through
' BRdataFn.GetBrmas into the shared BRdata object, keeping focus while the code is empty or
' unknown. CheckOffer rewrites the rate and discount columns of KtFlex1 from special rates. It
' then sends SpDt as XML to GetBILLOFFER and turns each returned offer into a row of OfferDt3,
' shown in DgvOffer. Several handlers end by calling Calc_Total or Calc_Addlesstotal so totals
' follow grid changes, and errors are swallowed by empty Catch blocks or On Error Resume Next.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.IO
Imports QRCoder
Imports System.Data.SqlClient
Imports System.Media
Imports NOVAC
Imports MessagingToolkit.Barcode
Imports Newtonsoft.Json
Imports allaNia.allaNia.ProcConnect1
Imports System.ComponentModel
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Namespace allaNia
Partial Public Class Billing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F3 empties the box before opening the branch search on it; the cancel and copy branch boxes
    ''' open the same search without clearing their text first.
    ''' </summary>
    Private Sub txtBranch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                txtBranch.Text = ""
                m_SrchBranch(txtBranch, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus here while the code is blank or unknown. On success the name,
    ''' id (kept in Tag), stock-check flag and default payment type all come from the same BRdata
    ''' lookup.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try

            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If Not BRdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBranch.Text = BRdata.Brnm
            txtBranch.Tag = BRdata.Brid
            m_Stockcheck = BRdata.StockCheck
            ' If Defaulttyp is outside the combo's item range, the assignment throws and the empty
            ' Catch swallows it, so the label, Tag and stock flag are already set while the
            ' payment type stays unchanged.
            CmbPaytype.SelectedIndex = BRdata.Defaulttyp
        Catch
        End Try
    End Sub

    Private Sub Txtcancbrcod_KeyDown(sender As Object, e As KeyEventArgs) Handles Txtcancbrcod.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then

                m_SrchBranch(Txtcancbrcod, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtCopybranch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCopybranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then

                m_SrchBranch(TxtCopybranch, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same validation as the main branch box, but only the name label is filled; no id or stock
    ''' flag is kept for the cancel branch.
    ''' </summary>
    Private Sub Txtcancbrcod_Validating(sender As Object, e As CancelEventArgs) Handles Txtcancbrcod.Validating
        Try
            If Len(Trim(Txtcancbrcod.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(Txtcancbrcod.Text), BRdata, DbService1)
            If Not BRdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            Lblcancelbrcod.Text = BRdata.Brnm
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup for the copy branch; only its name label is filled, and BRdata is overwritten
    ''' with this branch's data.
    ''' </summary>
    Private Sub TxtCopybranch_Validating(sender As Object, e As CancelEventArgs) Handles TxtCopybranch.Validating
        Try
            If Len(Trim(TxtCopybranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(TxtCopybranch.Text), BRdata, DbService1)
            If Not BRdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblCopyBranch.Text = BRdata.Brnm
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A nonzero voucher number in lblDisvoucher means an existing bill is open, and the grid and
    ''' offer list are then left untouched. The function never assigns its return value.
    ''' </summary>
    Private Function CheckOffer() As Boolean
        If Val(lblDisvoucher.Text) <> 0 Then ' In edit mode
            Exit Function
        End If
        Dim OfAmtDt As New DataTable
        Dim SrDatas As New StringWriter
        Dim OPN As String = ""
        Dim OfferDesc As String = ""
        Dim Offerqty As Double = 0
        Dim offeramount As Double = 0
        Dim DisAmt As String = 0
        Dim Offercode As String = ""
        Dim SrateDt As New DataTable
        With Me
            Dim m_SRCode As DataRow
            ' Each line's discount (column 8) is reset to 0, and a nonzero value in column 21
            ' replaces the rate in column 6. The special rates for branch, product code and bill
            ' date then override them. Example: column 21 = 50, sr_rate = 45, sr_dis = 5 gives
            ' rate 45 and discount 5; with sr_rate = 0 the rate stays 50 and the discount is still
            ' 5. If several special-rate rows come back, the last one wins.
            For I = .KtFlex1.FixedRows To .KtFlex1.Rows - 1
                .KtFlex1.TextMatrix(I, 8) = 0
                If rnull(.KtFlex1.TextMatrix(I, 21)) <> 0 Then ''Next Call Rate
                    .KtFlex1.TextMatrix(I, 6) = rnull(.KtFlex1.TextMatrix(I, 21))
                End If
                ' SrateDt is reused for every grid line, so it is emptied before each lookup and
                ' only the current product's rows are looped.
                SrateDt.Clear()
                BilldataFn.Getsplratecode(SrateDt, Trim(txtBranch.Text), Trim(RnullS(.KtFlex1.TextMatrix(I, 1))), Format(m_Date, "yyyy-MM-dd"))
                For Each m_SRCode In SrateDt.Rows
                    If rnull(m_SRCode.Item("sr_rate")) <> 0 Then ''Next Call Rate
                        .KtFlex1.TextMatrix(I, 6) = rnull(m_SRCode.Item("sr_rate"))
                    End If
                    .KtFlex1.TextMatrix(I, 8) = rnull(m_SRCode.Item("sr_dis"))
                Next
            Next
            Dim m_OfferGrid As DataRow
            ' The table is named before WriteXml because WriteXml uses the table name as the
            ' element name of each row in the XML sent to GetBILLOFFER.
            SetGrid()
            SpDt.TableName = "Table"
            SpDt.WriteXml(SrDatas)
            BilldataFn.GetBILLOFFER(OfferDt2, SrDatas.ToString, Trim(txtBranch.Text))
            ' Rows are cleared on every call, but columns are added only when missing, so repeated
            ' calls keep one schema in the order the positional Rows.Add below relies on.
            OfferDt3.Rows.Clear()
            For Each C As String In New String() {"Description", "qty", "Amount", "OM_ID", "oe_pmcod", "om_name", "om_pmcod", "om_amt", "om_qty", "om_dis", "om_typ", "oe_qty", "oe_srt"}
                If Not OfferDt3.Columns.Contains(C) Then OfferDt3.Columns.Add(New DataColumn(C, GetType(String)))
            Next
            ' The per-offer values are reset at the top so one offer's description, quantity or
            ' amount cannot leak into the next row.
            For Each m_OfferGrid In OfferDt2.Rows
                OPN = ""
                OfferDesc = ""
                Offerqty = 0
                offeramount = 0
                ' Type 0 is a flat amount. om_amt is added to the running OfAmt, and the
                ' description uses the name of the first grid line whose code matches OE_PMCOD,
                ' compared case-insensitively after trimming.
                If rnull(m_OfferGrid.Item("om_typ")) = 0 Then 'Flat Amount 
                    OfferDesc = " Offer Amount"
                    Offerqty = 0
                    offeramount = rnull(m_OfferGrid.Item("om_amt"))
                    OfAmt = OfAmt + offeramount
                    For J = 1 To .KtFlex1.Rows - 1
                        If Len(Trim(RnullS(.KtFlex1.TextMatrix(J, 1)))) <> 0 Then
                            If UCase(Trim(RnullS(.KtFlex1.TextMatrix(J, 1)))) = UCase(Trim(RnullS(m_OfferGrid.Item("OE_PMCOD")))) Then
                                OPN = Trim(RnullS(.KtFlex1.TextMatrix(J, 2))) + " " + OfferDesc
                                Exit For
                            End If
                        End If
                    Next
                ElseIf rnull(m_OfferGrid.Item("om_typ")) = 1 Then 'Discount
                    ' Type 1 is a percentage of the line value. Example: oe_qty 4, oe_srt 25,
                    ' om_dis 10 gives 4 × 25 × 10 / 100 = 10. With no Exit For, every matching
                    ' grid line gets om_dis in column 7.
                    OfferDesc = " Offer Discount"
                    Offerqty = 0
                    offeramount = (rnull(m_OfferGrid.Item("oe_qty")) * rnull(m_OfferGrid.Item("oe_srt")) * rnull(m_OfferGrid.Item("om_dis"))) / 100
                    For J = 1 To .KtFlex1.Rows - 1
                        If Len(Trim(RnullS(.KtFlex1.TextMatrix(J, 1)))) <> 0 Then
                            If UCase(Trim(RnullS(.KtFlex1.TextMatrix(J, 1)))) = UCase(Trim(RnullS(m_OfferGrid.Item("OE_PMCOD")))) Then
                                .KtFlex1.TextMatrix(J, 7) = rnull(m_OfferGrid.Item("om_dis"))
                                OPN = Trim(RnullS(.KtFlex1.TextMatrix(J, 2))) + " " + OfferDesc
                            End If
                        End If
                    Next
                ElseIf rnull(m_OfferGrid.Item("om_typ")) = 2 Then 'Free Product
                    ' Type 2 is a free product. Its name and quantity come from om_pmcod; if that
                    ' product is not found, the row is still added with an empty description and
                    ' zero quantity.
                    ProDataFn.GetProMas(RnullS(m_OfferGrid.Item("om_pmcod")), ProData)
                    If ProData.CPM_EXIST Then
                        OPN = ProData.CPM_NM
                        Offerqty = rnull(m_OfferGrid.Item("om_qty"))
                        offeramount = 0
                    End If
                Else 'Free Rate
                    ' Any om_typ other than 0, 1 or 2 falls here: om_qty becomes the quantity, and
                    ' om_amt is written to column 7 of each matching grid line.
                    OfferDesc = " Offer Rate"
                    Offerqty = rnull(m_OfferGrid.Item("om_qty"))
                    offeramount = 0
                    For J = 1 To .KtFlex1.Rows - 1
                        If Len(Trim(RnullS(.KtFlex1.TextMatrix(J, 1)))) <> 0 Then
                            If UCase(Trim(RnullS(.KtFlex1.TextMatrix(J, 1)))) = UCase(Trim(RnullS(m_OfferGrid.Item("OE_PMCOD")))) Then
                                OPN = Trim(RnullS(.KtFlex1.TextMatrix(J, 2))) + " " + OfferDesc
                                .KtFlex1.TextMatrix(J, 7) = rnull(m_OfferGrid.Item("om_amt"))
                            End If
                        End If
                    Next
                End If
                ' Values go in by position and must follow OfferDt3's column order.
                OfferDt3.Rows.Add(OPN, TransformN(Offerqty, 10, 3, True, ""), TransformN(offeramount, 12, Decpos, True, ""),
                              rnull(m_OfferGrid.Item("om_id")), RnullS(m_OfferGrid.Item("oe_pmcod")), RnullS(m_OfferGrid.Item("om_name")), RnullS(m_OfferGrid.Item("om_pmcod")),
                              rnull(m_OfferGrid.Item("om_amt")), rnull(m_OfferGrid.Item("om_qty")), rnull(m_OfferGrid.Item("om_dis")), rnull(m_OfferGrid.Item("om_typ")),
                              rnull(m_OfferGrid.Item("oe_qty")), rnull(m_OfferGrid.Item("oe_srt")))
            Next
            ' Only Description, qty and Amount stay visible. The hidden columns keep the offer's
            ' raw fields in DgvOffer, and the names here must match the ones added to OfferDt3
            ' above.
            Me.DgvOffer.DataSource = OfferDt3
            DgvOffer.EnableHeadersVisualStyles = False
            DgvOffer.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvOffer.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            DgvOffer.ReadOnly = True
            With DgvOffer.Columns
                .Item("qty").Width = 60
                .Item("Amount").Width = 100
                .Item("Description").Width = 460
                .Item("OM_ID").Visible = False
                .Item("oe_pmcod").Visible = False
                .Item("om_name").Visible = False
                .Item("om_pmcod").Visible = False
                .Item("om_amt").Visible = False
                .Item("om_qty").Visible = False
                .Item("om_dis").Visible = False
                .Item("om_typ").Visible = False
                .Item("oe_qty").Visible = False
                .Item("oe_srt").Visible = False
            End With
        End With
    End Function

    Private Sub BtnPexit_Click(sender As Object, e As EventArgs) Handles BtnPexit.Click
        FraPending.Visible = False
    End Sub

    Private Sub DgvPend_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPend.CellContentClick

    End Sub

    ''' <summary>
    ''' On double-click the pending-order panel closes, and when the row has an order number, that
    ''' order's header goes into RctData and its lines into Dt.
    ''' </summary>
    Private Sub DgvPend_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPend.CellDoubleClick
        FraPending.Visible = False
        Dim M As Integer
        M = 0
        If Len(Trim(RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("OrderNo").Value))) <> 0 Then
            FraPending.Visible = False

            RctDataFn.Getreordforbilling(rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("vouno").Value),
                                  Trim(RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Code").Value)), RctData, Dt)
        End If

        ' Each line is written into the grid's last row, then one row is added, so lines go after
        ' any existing ones and the grid always ends with an empty row for entry.
        For Each m_POrdData As DataRow In Dt.Rows
            M = M + 1
            ' Values go in by position in the bill grid's columns (pack 4, free 5, rate 6, MRP 7,
            ' discount 8, tax 9), as the DataLoader fills them. M numbers the lines from 1 on every
            ' load.
            Dim V() As Object = {M, RnullS(m_POrdData.Item("co_pmcod")), RnullS(m_POrdData.Item("PM_NM")), rnull(m_POrdData.Item("co_IQTY")), rnull(m_POrdData.Item("PM_UN")), rnull(m_POrdData.Item("CO_FQTY")), _
            rnull(m_POrdData.Item("PM_SRT")), rnull(m_POrdData.Item("PM_MRP")), 0, rnull(m_POrdData.Item("PM_TPS")), 0, 0,
            rnull(m_POrdData.Item("PM_INV")), 0, 0, "", rnull(m_POrdData.Item("PM_NRT")), "", RnullS(m_POrdData.Item("CO_PMCOD")), 0, 0}
            For C As Integer = 0 To V.Length - 1
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, C) = CStr(V(C))
            Next
            KtFlex1.Rows = KtFlex1.Rows + 1
        Next

        ' The order's customer code, number, id (kept in Tag) and date are copied to the header.
        ' Calc_Total then recomputes the bill from the lines just loaded.
        TxtCrCode.Text = RctData.Trhsucod
        txtorderno.Text = RctData.TrhBillno
        txtorderno.Tag = RctData.TrhOhid
        DtpOrdt.Value = RctData.Trhbilldt
        TxtMob.Focus()
        Calc_Total()
    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The cursor's offset from the form's top-left corner is stored so the form moves with the
    ''' cursor. Example: Left 100 and cursor X 130 give mousex 30; moving the cursor to X 200 puts
    ''' Left at 170.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey

        End If

    End Sub

    ''' <summary>
    ''' Clearing the flag stops MouseMove from moving the form after the button is released.
    ''' </summary>
    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Enter takes the highlighted pack. When its size differs from column 4, the rate in column 6
    ''' is reset: from pack column 3 when ProData.Conprice is 0, from pack column 4 when the bill
    ''' type index is 1, and for export divided by the currency rate, e.g. 500 / 80 = 6.25 formatted
    ''' to Decpos places. On Error Resume Next lets the remaining steps run after any failure.
    ''' </summary>
    Private Sub DgvPack_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvPack.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then  ''Enter Pressed
            If DgvPack.CurrentRow Is Nothing Then Exit Sub
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4)) <> rnull(DgvPack(0, DgvPack.CurrentRow.Index).Value) Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull(DgvPack(0, DgvPack.CurrentRow.Index).Value) ''PACK SIZE
                If ProData.Conprice = 0 Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = rnull(DgvPack(3, DgvPack.CurrentRow.Index).Value) ''MRP
                End If
                If CmbBtyp.SelectedIndex = 1 Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = rnull(DgvPack(4, DgvPack.CurrentRow.Index).Value) ''transfer
                End If
                If ChkExport.Checked Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 6)) / Val(TxtCurrate.Text), 10, Decpos, True, ""))
                End If
            End If
            ' Column 26 is taken from the pack row even when the pack size did not change.
            KtFlex1.TextMatrix(KtFlex1.Row, 26) = RnullS(DgvPack(1, DgvPack.CurrentRow.Index).Value) 'Artid
            ' Needed stock is quantity × pack size, compared with column 32 only when
            ' ProData.CPm_Inv is 0. Example: 3 × 12 = 36 against 30 in stock shows the message.
            ' With Sysc.Adhoc 0 the quantity is cleared and the cursor returns to the quantity
            ' column; otherwise it is only a warning.
            Dim cstk As Double = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) * rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
            If cstk > rnull(KtFlex1.TextMatrix(KtFlex1.Row, 32)) And ProData.CPm_Inv = 0 Then  'Stock
                MsgBox("Insufficient Stock")
                If Sysc.Adhoc = 0 Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 3) = 0
                    KtFlex1.CtlText = ""
                    KtFlex1.Col = 3
                End If
            End If
            ' The pack list is hidden and totals recomputed before focus goes back to the bill
            ' grid, so the new rate and pack are reflected.
            DgvPack.Visible = False
            Calc_Total()
            KtFlex1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The main panel is disabled while the add/less panel is open, so only the add/less entries
    ''' take input until BtnAddclose enables it again.
    ''' </summary>
    Private Sub BtnAddLess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddLess.Click
        PanelAddLess.Visible = True
        PanelAddLess.BringToFront()
        PanelAddLess.Enabled = True
        PanelMain.Enabled = False
        DgvAddLess.Focus()
    End Sub

    Private Sub BtnAddclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddclose.Click
        PanelAddLess.SendToBack()
        PanelAddLess.Visible = False
        PanelMain.Enabled = True
    End Sub

    ''' <summary>
    ''' Keystrokes steer the cursor after an edit. In columns 1 and 2, Tab then Up moves right while
    ''' undoing the grid's move down to the next row. Column 3 returns to the row's first cell, and
    ''' column 0 goes up and two cells right, past the name column filled from the account.
    ''' </summary>
    Private Sub DgvAddLess_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvAddLess.CellEndEdit
        On Error Resume Next
        If e.ColumnIndex >= 1 And e.ColumnIndex < 3 Then
            SendKeys.Send("{TAB}")
            SendKeys.Send("{UP}")
        ElseIf e.ColumnIndex = 3 Then
            SendKeys.Send("{home}")
        ElseIf e.ColumnIndex = 0 Then
            SendKeys.Send("{Up}")
            SendKeys.Send("{RIGHT}")
            SendKeys.Send("{RIGHT}")
        End If
    End Sub

    ''' <summary>
    ''' For column 0 a blank code is accepted. An unknown code opens the account search, with
    ''' LblError carrying the typed text in and the choice out, and e.Cancel keeps the cell in edit.
    ''' A known code fills the name (column 1), 1 in column 4 and the account id (column 5).
    ''' </summary>
    Private Sub DgvAddLess_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvAddLess.CellValidating
        On Error Resume Next
        If e.ColumnIndex = 0 Then
            If Len(Trim(e.FormattedValue)) = 0 Then ''Blank do nothing
            Else
                CusdataFn.GetAcmas(RnullS(e.FormattedValue), Cusdata, DbService1)
                If Not Cusdata.AcExists Then '' check for Creditcard account
                    If Len(Trim(e.FormattedValue)) <> 0 Then
                        LblError.Text = CType(e.FormattedValue, String)
                        m_SrchAcmas(LblError, "")
                        DgvAddLess(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                        DgvAddLess.RefreshEdit()
                        If Len(Trim(LblError.Text)) <> 0 Then
                            ' Sending Enter after a choice commits the code the search put in the
                            ' cell, so validation runs again with it.
                            SendKeys.Send("{Enter}")

                        End If
                        LblError.Text = ""
                        e.Cancel = True
                    End If

                Else
                    DgvAddLess(0, e.RowIndex).Value = e.FormattedValue
                    DgvAddLess.RefreshEdit()
                    DgvAddLess(1, e.RowIndex).Value = Cusdata.Acnm
                    DgvAddLess(4, e.RowIndex).Value = 1
                    DgvAddLess(5, e.RowIndex).Value = Cusdata.Acid
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delete asks first, with Cancel as the default button, then removes the row and recomputes
    ''' the add/less total. F3 in the code column opens the account search seeded with the cell's
    ''' current value.
    ''' </summary>
    Private Sub DgvAddLess_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvAddLess.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Delete Row", MsgBoxStyle.OkCancel + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                DgvAddLess.Rows.Remove(DgvAddLess.CurrentRow)
                Calc_Addlesstotal()
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                LblError.Text = RnullS(DgvAddLess(0, DgvAddLess.CurrentRow.Index).Value)
                m_SrchAcmas(LblError, "")
                DgvAddLess(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{Enter}")
                End If
                LblError.Text = ""
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If DgvAddLess.CurrentCell.ColumnIndex > 0 And DgvAddLess.CurrentCell.ColumnIndex < 3 Then
                SendKeys.Send("{TAB}")
                If DgvAddLess.CurrentRow.Index + 1 < DgvAddLess.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If
            ElseIf DgvAddLess.CurrentCell.ColumnIndex = 3 Then
                SendKeys.Send("{HOME}")
            ElseIf DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                If DgvAddLess.CurrentRow.Index + 1 < DgvAddLess.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If
                SendKeys.Send("{RIGHT}")
                SendKeys.Send("{RIGHT}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The add/less total is recomputed each time a row is left, so edits made since the last move
    ''' are included.
    ''' </summary>
    Private Sub DgvAddLess_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvAddLess.RowValidating
        On Error Resume Next
        Calc_Addlesstotal()
    End Sub

End Class
End Namespace
