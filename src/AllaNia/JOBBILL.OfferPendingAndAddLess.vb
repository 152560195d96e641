' Applies special rates and offers to the bill grid KtFlex1, loads the checked rows of the pending
' delivery list into that grid, and runs the add/less account entry panel. The grid is the shared
' state. Column 1 holds the product code, 2 the name, 3 the quantity, 4 the unit multiplier, 6 the
' rate and 7 the discount. CheckOffer reads offer rows from OfferDt2 and writes grid rates and
' discounts. It appends display rows to OfferDt3, which is bound to DgvOffer, and adds amount
' offers to the form-level OfAmt. Every handler that changes grid quantities or rates ends by
' calling Calc_Total, and removing an add/less row calls Calc_Addlesstotal, so the totals follow
' each edit.
Imports allaNia.Ktdatagrid
Imports allaNia.Module1
Imports System.IO
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Namespace allaNia
Partial Public Class JOBBILL
    Inherits System.Windows.Forms.Form

    Private Function CheckOffer() As Boolean
        ' When lblDisvoucher holds a nonzero value, no rate, discount or offer is applied at all.
        If Val(lblDisvoucher.Text) <> 0 Then Exit Function
        Dim objOutputStream As New StringWriter()
        Dim DtOffer As New DataTable
        Dim objOutputStreamOffer As New StringWriter
        Dim TotalQty As Double = 0
        Dim TotalAmt As Double = 0
        Dim ProName As String = ""
        Dim ProType As String = ""
        Dim OfDt As New DataTable
        ' First pass over every grid row: clear column 8, put back the rate saved in column 21
        ' when it is nonzero, then apply the special rate rows for this branch, product code and
        ' bill date. When several special rows come back, each one overwrites the last, so the
        ' final row wins. A zero sr_rate keeps the current rate, but sr_dis is always written to
        ' column 8.
        For R As Integer = 1 To KtFlex1.Rows - 1
            KtFlex1.set_TextMatrix(R, 8, CStr(0))
            If rnull(KtFlex1.get_TextMatrix(R, 21)) <> 0 Then KtFlex1.set_TextMatrix(R, 6, CStr(rnull(KtFlex1.get_TextMatrix(R, 21))))
            OfDt.Clear()
            BilldataFn.Getsplratecode(OfDt, Trim(txtBranch.Text), Trim(RnullS(KtFlex1.get_TextMatrix(R, 1))), Format(m_Date, "yyyy-MM-dd"))
            For Each drOffer As DataRow In OfDt.Rows
                If rnull(drOffer.Item("sr_rate")) <> 0 Then KtFlex1.set_TextMatrix(R, 6, CStr(rnull(drOffer.Item("sr_rate"))))
                KtFlex1.set_TextMatrix(R, 8, CStr(rnull(drOffer.Item("sr_dis"))))
            Next
        Next
        ' The Contains check lets the 13 string columns be created on the first call only, so
        ' later calls do not fail on a duplicate column name.
        For Each C As String In New String() {"Description", "qty", "Amount", "OM_ID", "oe_pmcod", "om_name", "om_pmcod", "om_amt", "om_qty", "om_dis", "om_typ", "oe_qty", "oe_srt"}
            If Not OfferDt3.Columns.Contains(C) Then OfferDt3.Columns.Add(New DataColumn(C, GetType(String)))
        Next
        ' Rows are appended to whatever OfferDt3 already holds. Each offer row makes exactly one
        ' display row, even when no grid product matches and ProName stays empty.
        For Each dr As DataRow In OfferDt2.Rows
            ProName = ""
            ProType = ""
            TotalQty = 0
            TotalAmt = 0

            ' Type 0 is a fixed amount offer. Its om_amt is shown as the amount and is also added
            ' to the running OfAmt, which this method never resets. The description comes from the
            ' first grid row with a matching code.
            If rnull(dr.Item("om_typ")) = 0 Then
                ProType = " Offer Amount"
                TotalQty = 0
                TotalAmt = rnull(dr.Item("om_amt"))
                OfAmt = OfAmt + TotalAmt
                For R As Integer = 1 To KtFlex1.Rows - 1
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(R, 1)))) <> 0 Then
                        ' Product codes are matched trimmed and case-insensitively, and grid rows
                        ' with a blank code are skipped.
                        If UCase(Trim(RnullS(KtFlex1.get_TextMatrix(R, 1)))) = UCase(Trim(RnullS(dr.Item("OE_PMCOD")))) Then
                            ProName = Trim(RnullS(KtFlex1.get_TextMatrix(R, 2))) & " " & ProType
                            Exit For
                        End If
                    End If
                Next R

            ElseIf rnull(dr.Item("om_typ")) = 1 Then
                ProType = " Offer Discount"
                TotalQty = 0
                ' Type 1 is a percentage discount on the offer line's value. For example, oe_qty
                ' 2, oe_srt 50 and om_dis 10 give 2 * 50 * 10 / 100 = 10. There is no Exit For, so
                ' every matching grid row gets the percentage in column 7, and the description
                ' comes from the last match.
                TotalAmt = (rnull(dr.Item("oe_qty")) * rnull(dr.Item("oe_srt")) * rnull(dr.Item("om_dis"))) / 100
                For R As Integer = 1 To KtFlex1.Rows - 1
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(R, 1)))) <> 0 Then
                        If UCase(Trim(RnullS(KtFlex1.get_TextMatrix(R, 1)))) = UCase(Trim(RnullS(dr.Item("OE_PMCOD")))) Then
                            KtFlex1.set_TextMatrix(R, 7, CStr(rnull(dr.Item("om_dis"))))
                            ProName = Trim(RnullS(KtFlex1.get_TextMatrix(R, 2))) & " " & ProType
                        End If

                    End If
                Next R
            ElseIf rnull(dr.Item("om_typ")) = 2 Then
                ' Type 2 describes a separate product, om_pmcod, from the product master with
                ' quantity om_qty. If that product is not found, the row is added with an empty
                ' description and zero quantity.
                Call ProDataFn.GetProMas(RnullS(dr.Item("om_pmcod")), ProData)
                If ProData.CPM_EXIST = True Then
                    ProName = ProData.CPM_NM
                    TotalQty = rnull(dr.Item("om_qty"))
                    TotalAmt = 0
                End If
            Else
                ' Every other om_typ value is treated as a rate offer: om_amt overwrites the rate
                ' in column 6 of every matching row, and om_qty is shown as the quantity.
                ProType = " Offer Rate"
                TotalQty = rnull(dr.Item("om_qty"))
                TotalAmt = 0
                For R As Integer = 1 To KtFlex1.Rows - 1
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(R, 1)))) <> 0 Then
                        If UCase(Trim(RnullS(KtFlex1.get_TextMatrix(R, 1)))) = UCase(Trim(RnullS(dr.Item("OE_PMCOD")))) Then
                            ProName = Trim(RnullS(KtFlex1.get_TextMatrix(R, 2))) & " " & ProType
                            KtFlex1.set_TextMatrix(R, 6, CStr(rnull(dr.Item("om_amt"))))
                        End If
                    End If
                Next R

            End If

            ' Values are listed in the same order as the columns created above. Only quantity and
            ' amount go through TransformN for display, while the raw offer fields follow for
            ' later use.
            OfferDt3.Rows.Add(New Object() {ProName, TransformN(TotalQty, 10, 3, True), TransformN(TotalAmt, 12, m_IDecpos, True), rnull(dr.Item("om_id")), RnullS(dr.Item("oe_pmcod")), RnullS(dr.Item("om_name")), RnullS(dr.Item("om_pmcod")), rnull(dr.Item("om_amt")), rnull(dr.Item("om_qty")), rnull(dr.Item("om_dis")), rnull(dr.Item("om_typ")), rnull(dr.Item("oe_qty")), rnull(dr.Item("oe_srt"))})
        Next
        DgvOffer.DataSource = OfferDt3
        DgvOffer.EnableHeadersVisualStyles = False
        DgvOffer.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvOffer.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvOffer.ReadOnly = True
        ' Only Description, qty and Amount stay visible. The hidden columns carry the offer fields
        ' that the grid rows were built from.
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
    End Function

    ''' <summary>
    ''' Replaces the grid contents with one line per checked pending row. Order number and date come
    ''' from each checked row in turn, so the last one wins.
    ''' </summary>
    Private Sub BtnPexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPexit.Click
        FraPending.Visible = False
        Dim TotalDcValue, TotalOrgCost As Double
        TotalDcValue = 0
        TotalOrgCost = 0

        Dim Rc As Integer
        Rc = 0
        ClearFlex()
        For R As Integer = 0 To DgvPend.Rows.Count - 1
            If DgvPend.Rows(R).Cells("Sel").Value = True Then
                txtorderno.Text = RnullS(DgvPend.Rows(R).Cells("LpoNo").Value)
                DtpOrdt.Value = Rnulld(DgvPend.Rows(R).Cells("LpoDate").Value)
                ' RC is overwritten only by a nonblank value, so an earlier row's RC survives a
                ' later blank one.
                If Trim(RnullS(DgvPend.Rows(R).Cells("RC").Value)) <> "" Then
                    TxtRc.Text = RnullS(DgvPend.Rows(R).Cells("RC").Value)
                End If
                TotalDcValue = 0
                TotalOrgCost = 0
                ' Dt is refilled with the delivery detail lines for this row's SHID. Both totals
                ' are reset beforehand so nothing carries over from the previous selected row.
                RctDataFn.GetDcPendingDetailforbilling(Dt, rnull(DgvPend.Rows(R).Cells("SHID").Value))
                For Each DR1 As DataRow In Dt.Rows
                    TotalDcValue = TotalDcValue + rnull(DR1.Item("sd_amt"))
                    ' Landed cost is taken per base unit and scaled by quantity. For example,
                    ' sd_lcost 120, sd_un 12 and sd_qty 5 give 120 / 12 * 5 = 50.
                    TotalOrgCost = TotalOrgCost + ((rnull(DR1.Item("sd_lcost")) / rnull(DR1.Item("sd_un"))) * rnull(DR1.Item("sd_qty")))
                Next
                Call ProDataFn.GetProMas(RnullS(DgvPend.Rows(R).Cells("PMCOD").Value), ProData)
                Rc += 1
                ' Each line is written into the current last grid row, and the grid then grows by
                ' one, so an empty row always follows the loaded lines.
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, CStr(KtFlex1.Rows - 1))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(DgvPend.Rows(R).Cells("PMCOD").Value)) 'pmcode
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(DgvPend.Rows(R).Cells("Description").Value)) 'pmnm
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, CStr(rnull(DgvPend.Rows(R).Cells("QTY").Value))) 'qty
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 4, CStr(1)) 'unit
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, CStr(0)) 'packing
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, TransformN(rnull(DgvPend.Rows(R).Cells("RATE").Value), 12, m_IDecpos, True))
                'rate
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, CStr(0)) 'discount
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, TransformN(0, 6, 2, True))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, TransformN(ProData.Cpm_Tps, 12, m_IDecpos, True))
                ' The line's basic amount is the summed delivery amount, not qty * rate.
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, TransformN(TotalDcValue, 12, m_IDecpos, True)) '"Basic Amt"
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, CStr(0)) 'tax
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, CStr(rnull(ProData.CPm_Inv))) 'cpm_inv
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, TransformN(0, 12, m_IDecpos, True))  'cpm_exc
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, TransformN(0, 12, m_IDecpos, True)) 'cpm_edu
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 15, "") 'cpm_her
                ' Cost per unit of the line: the total original cost divided by QTY, where a zero
                ' quantity divides by 1 instead. For example, 500 / 10 gives 50.
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 16, TransformN(TotalOrgCost / IIf(rnull(DgvPend.Rows(R).Cells("QTY").Value) = 0, 1, rnull(DgvPend.Rows(R).Cells("QTY").Value)), 12, m_IDecpos, True))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 17, "")
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 18, RnullS(DgvPend.Rows(R).Cells("PMCOD").Value))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 19, CStr(ProData.Cess)) 'Cess
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 20, CStr(ProData.Cess2)) 'Cess2
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 21, CStr(ProData.CPM_SRT)) 'rate mrp
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 22, CStr(0)) ' kit detail id
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 23, CStr(ProData.CPM_ID)) 'CPM_ID
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 24, CStr(ProData.CPM_UN)) 'CPM_UN
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 26, ProData.CPM_UNP) 'CPM_UNP
                ' Columns 27 and 29 keep the delivery header id and the detail id, which tie the
                ' bill line back to its pending delivery.
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 27, CStr(rnull(DgvPend.Rows(R).Cells("SHID").Value))) 'IH sdh_id passing through shid field
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 28, CStr(0)) 'manual Entry
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 29, CStr(rnull(DgvPend.Rows(R).Cells("Id").Value))) 'Dc detail id
                KtFlex1.Rows = KtFlex1.Rows + 1
            End If
        Next
        ' Totals are recomputed once after all selected rows are loaded.
        Call Calc_Total()
        KtFlex1.Focus()
    End Sub

    Private Sub DgvPend_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPend.CellContentClick

    End Sub

    Private Sub DgvPend_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPend.CellDoubleClick
        ' Shows the detail lines of the pending delivery under the current row, looked up by its
        ' SHID.
        Get_PendingdcDetail(rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("SHID").Value))
    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub BtnHeaderMax_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Dispose follows Close so the form's resources are released as soon as it is closed.
    ''' </summary>
    Private Sub BtnHeaderClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHeaderClose.Click
        Me.Close()
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner. Dragging the header keeps that
    ''' offset fixed, so the form moves with the cursor.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseDown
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

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub


    ''' <summary>
    ''' Errors are ignored line by line here. A missing current pack row, for example, does not stop
    ''' the remaining steps.
    ''' </summary>
    Private Sub DgvPack_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvPack.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            ' Pack column 0 becomes the unit multiplier in column 4 of the active grid row.
            KtFlex1.set_TextMatrix(KtFlex1.Row, 4, CStr(rnull(DgvPack.Item(0, DgvPack.CurrentRow.Index).Value))) 'Packing
            ' The pack rate in column 3 is used only when the product's Conprice is 0. When
            ' CmbBtyp is on index 1, the pack's column 4 rate replaces it in either case.
            If ProData.Conprice = 0 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 6, CStr(rnull(DgvPack.Item(3, DgvPack.CurrentRow.Index).Value))) 'rate
            End If
            If CmbBtyp.SelectedIndex = 1 Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 6, CStr(rnull(DgvPack.Item(4, DgvPack.CurrentRow.Index).Value))) 'rate
            End If
            KtFlex1.set_TextMatrix(KtFlex1.Row, 26, RnullS(DgvPack.Item(1, DgvPack.CurrentRow.Index).Value)) 'Packing
            Dim TempQty As Double
            ' Quantity in base units, for example 3 packs * 12 = 36. It is checked against TUstock
            ' only for products whose CPm_Inv is 0.
            TempQty = rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 3)) * rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 4))
            If TempQty > TUstock And ProData.CPm_Inv = 0 Then
                MsgBox("Insufficient Stock")
                ' When Sysc.Adhoc is 0 the shortfall is not allowed: the quantity is zeroed and
                ' the cursor returns to the quantity column. Otherwise only the warning is shown.
                If Sysc.Adhoc = 0 Then
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 3, CStr(0))
                    KtFlex1.Col = 3
                End If
            End If
            DgvPack.Visible = False
            Call Calc_Total()
            KtFlex1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Disabling PanelMain keeps input on the add/less panel until it is closed, and closing it
    ''' enables PanelMain again.
    ''' </summary>
    Private Sub BtnAddLess_Click(sender As Object, e As EventArgs) Handles BtnAddLess.Click
        PanelAddLess.Visible = True
        PanelAddLess.BringToFront()
        PanelAddLess.Enabled = True
        PanelMain.Enabled = False
        DgvAddLess.Focus()
    End Sub

    Private Sub BtnAddclose_Click(sender As Object, e As EventArgs) Handles BtnAddclose.Click
        PanelAddLess.SendToBack()
        PanelAddLess.Visible = False
        PanelMain.Enabled = True
    End Sub

    ''' <summary>
    ''' Moves the cursor after an edit is committed. Tab followed by Up undoes the grid's move to
    ''' the next row, so the cursor goes right on the same row; Home returns from column 3 to column
    ''' 0.
    ''' </summary>
    Private Sub DgvAddLess_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvAddLess.CellEndEdit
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
    ''' Column 0 holds an account code. A blank code passes without a lookup.
    ''' </summary>
    Private Sub DgvAddLess_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvAddLess.CellValidating
        On Error Resume Next
        If e.ColumnIndex = 0 Then
            If Len(Trim(e.FormattedValue)) = 0 Then Exit Sub
            Call CusdataFn.GetAcmas(RnullS(e.FormattedValue), Cusdata, DbService1)
            ' For an unknown code, LblError carries the typed text into m_SrchAcmas and brings
            ' back the chosen code. Cancelling validation keeps the cell in edit so the chosen
            ' code can be validated again. When a code was chosen, Enter commits it.
            If Cusdata.AcExists = False Then
                If Len(Trim(e.FormattedValue)) <> 0 Then
                    LblError.Text = e.FormattedValue
                    m_SrchAcmas(LblError)
                    DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                    DgvAddLess.RefreshEdit()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{Enter}")
                    End If
                    LblError.Text = ""
                    e.Cancel = True
                End If
            Else

                ' A known account fills its name into column 1, the value 1 into column 4 and the
                ' account id into column 5.
                DgvAddLess.Item(0, e.RowIndex).Value = e.FormattedValue
                DgvAddLess.RefreshEdit()
                DgvAddLess.Item(1, e.RowIndex).Value = Cusdata.Acnm
                DgvAddLess.Item(4, e.RowIndex).Value = 1
                DgvAddLess.Item(5, e.RowIndex).Value = Cusdata.Acid
            End If
        End If
    End Sub

    Private Sub DgvAddLess_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvAddLess.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Delete Then
            ' The default button is Cancel, so pressing Enter on the prompt keeps the row. After a
            ' removal, the add/less totals are recomputed.
            If MsgBox("Delete Row", vbOKCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Information) = MsgBoxResult.Ok Then
                DgvAddLess.Rows.Remove(DgvAddLess.CurrentRow)
                Call Calc_Addlesstotal()
                Exit Sub
            End If
        End If
        ' F3 opens the account search from the code column, using LblError the same way validation
        ' does.
        If e.KeyCode = Keys.F3 Then
            If DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                LblError.Text = RnullS(DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value)
                m_SrchAcmas(LblError)
                DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{Enter}")
                End If
                LblError.Text = ""
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' The same moves as after an edit. Up is sent only when a row exists below the current
            ' one, which stops the cursor from jumping up from the last row.
            If DgvAddLess.CurrentCell.ColumnIndex > 0 And DgvAddLess.CurrentCell.ColumnIndex < 3 Then
                SendKeys.Send("{TAB}")
                If DgvAddLess.CurrentRow.Index + 1 < DgvAddLess.Rows.Count Then SendKeys.Send("{UP}")
            ElseIf DgvAddLess.CurrentCell.ColumnIndex = 3 Then
                SendKeys.Send("{HOME}")
            ElseIf DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                If DgvAddLess.CurrentRow.Index + 1 < DgvAddLess.Rows.Count Then SendKeys.Send("{UP}")
                SendKeys.Send("{RIGHT}")
                SendKeys.Send("{RIGHT}")
            End If
        End If
    End Sub



End Class
End Namespace
