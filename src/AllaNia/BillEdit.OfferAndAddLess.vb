' Applies special rates and offers to the bill lines in KtFlex1 and shows the resulting offer
' lines in DgvOffer. It also fills KtFlex1 from delivery lines ticked in the pending grid, applies
' a chosen pack to the current bill line, and drives keyboard entry in the add/less account grid.
' KtFlex1 is the shared state: CheckOffer resets each line's rate from column 21 and discount in
' column 8, then writes offer values into column 7. CheckOffer reads OfferDt2, which must already
' hold offer rows, and appends to OfferDt3. Pending loading and pack selection end with
' Calc_Total, and add/less row changes end with Calc_Addlesstotal.
#Region " Imports "
Imports System.Data.SqlClient
Imports System.Security

Imports System.IO
#End Region

Namespace allaNia
Partial Public Class BillEdit
    Inherits System.Windows.Forms.Form

#Region "Form Move"
    ''' <summary>
    ''' Drag state for moving the borderless form: the cursor offset from the form's top-left corner
    ''' is captured on mouse down and kept while the button is held.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
#End Region


    ''' <summary>
    ''' Stock quantity the pack check compares the line's total units against.
    ''' </summary>
    Dim TUstock As Double

    ''' <summary>
    ''' OfferDt2 supplies one row per offer to apply; OfferDt3 is the display table bound to
    ''' DgvOffer, its columns created on first use.
    ''' </summary>
    Dim OfferDt3, OfferDt2 As New DataTable

    ''' <summary>
    ''' Running sum of the amounts of type-0 offers, added to on every call of CheckOffer.
    ''' </summary>
    Dim OfAmt As Double

    ''' <summary>
    ''' Recalculates special rates and offers only while no discount voucher value is shown. It
    ''' first restores each line's rate and special discount, then turns each OfferDt2 row into one
    ''' OfferDt3 row, marking matching bill lines on the way.
    ''' </summary>
    Private Function CheckOffer() As Boolean

        If Val(lblDisvoucher.Text) = 0 Then
            Dim JoinCond, Ofdesc As String

            Dim ofqty, ofsrt As Double

            Dim sw As New IO.StringWriter
            '==== GET REWARDS ===
            Dim Rewards As New DataTable
            Dim swr As New IO.StringWriter

            ofqty = 0 : ofsrt = 0 : Ofdesc = "" : JoinCond = ""

            Dim Sdt As New DataTable
            ' Row 0 is skipped; bill lines start at row 1.
            For k = 1 To KtFlex1.Rows - 1

                ' The special discount is cleared first so a line with no special-rate row ends
                ' with zero.
                KtFlex1.TextMatrix(k, 8) = 0

                ' Column 21 holds the line's original selling rate, so a rate overwritten by an
                ' earlier run is put back before new rates are applied.
                If Module1.rnull(KtFlex1.TextMatrix(k, 21)) <> 0 Then
                    KtFlex1.TextMatrix(k, 6) = Module1.rnull(KtFlex1.TextMatrix(k, 21))
                End If

                ' Special-rate rows are looked up per branch, product code and the working date as
                ' yyyy-MM-dd; a nonzero sr_rate replaces the rate, and sr_dis always replaces the
                ' discount.
                Sdt.Clear()
                BilldataFn.Getsplratecode(Sdt, Trim(txtBranch.Text), Trim(Module1.RnullS(KtFlex1.TextMatrix(k, 1))), Format(Module1.m_Date, "yyyy-MM-dd"))

                For Each Srow As DataRow In Sdt.Rows
                    If Module1.rnull(Srow("sr_rate")) <> 0 Then
                        KtFlex1.TextMatrix(k, 6) = Module1.rnull(Srow("sr_rate"))
                    End If
                    KtFlex1.TextMatrix(k, 8) = Module1.rnull(Srow("sr_dis"))
                Next

            Next
            '==================================================
            For Each C As String In New String() {"Description", "qty", "Amount", "OM_ID", "oe_pmcod", "om_name", "om_pmcod", "om_amt", "om_qty", "om_dis", "om_typ", "oe_qty", "oe_srt"}
                ' Adds only the columns missing, so repeated calls reuse the same table layout.
                If Not OfferDt3.Columns.Contains(C) Then OfferDt3.Columns.Add(New DataColumn(C, GetType(String)))
            Next
            ' Locals are reset per offer row so a row that matches no bill line gets an empty
            ' description and zero quantity and amount.
            For Each row As DataRow In OfferDt2.Rows
                Ofdesc = ""
                JoinCond = ""
                ofqty = 0
                ofsrt = 0
                ' Type 0 is a fixed offer amount taken from om_amt; the description uses the first
                ' bill line whose code equals OE_PMCOD, ignoring case and spaces.
                If Module1.rnull(row("om_typ")) = 0 Then
                    JoinCond = " Offer Amount"
                    ofqty = 0
                    ofsrt = Module1.rnull(row("om_amt"))
                    OfAmt += ofsrt
                    For i = 1 To KtFlex1.Rows - 1
                        If Len(Trim(Module1.RnullS(KtFlex1.TextMatrix(i, 1)))) Then
                            If UCase(Trim(Module1.RnullS(KtFlex1.TextMatrix(i, 1)))) = UCase(Trim(Module1.RnullS(row("OE_PMCOD")))) Then
                                Ofdesc = Trim(Module1.RnullS(KtFlex1.TextMatrix(i, 2))) & " " & JoinCond
                                Exit For
                            End If
                        End If
                    Next
                ElseIf Module1.rnull(row("om_typ")) = 1 Then
                    ' Type 1 is a percentage discount on the offer quantity times rate, e.g.
                    ' oe_qty 4, oe_srt 25, om_dis 10 gives 4*25*10/100 = 10. Every matching line,
                    ' not just the first, gets om_dis in column 7.
                    JoinCond = " Offer Discount"
                    ofqty = 0
                    ofsrt = (Module1.rnull(row("oe_qty")) * Module1.rnull(row("oe_srt"))) * Module1.rnull(row("om_dis")) / 100

                    For i = 1 To KtFlex1.Rows - 1
                        If Len(Trim(Module1.RnullS(KtFlex1.TextMatrix(i, 1)))) Then
                            If UCase(Trim(Module1.RnullS(KtFlex1.TextMatrix(i, 1)))) = UCase(Trim(Module1.RnullS(row("OE_PMCOD")))) Then
                                KtFlex1.TextMatrix(i, 7) = Module1.rnull(row("om_dis"))
                                Ofdesc = Trim(Module1.RnullS(KtFlex1.TextMatrix(i, 2))) & " " & JoinCond
                            End If
                        End If
                    Next
                ElseIf Module1.rnull(row("om_typ")) = 2 Then
                    ' Type 2 is a free product: om_pmcod is looked up and, if it exists, its name
                    ' and om_qty form the row with zero amount; otherwise the row is added with an
                    ' empty description and zero quantity.
                    ProDataFn.GetProMas(Module1.RnullS(row("om_pmcod")), ProData)
                    If ProData.CPM_EXIST = True Then
                        Ofdesc = ProData.CPM_NM
                        ofqty = Module1.rnull(row("om_qty"))
                        ofsrt = 0
                    End If

                Else
                    ' Any other type gives an offer rate: om_qty is shown as the quantity and
                    ' om_amt is written into column 7 of each matching line.
                    JoinCond = " Offer Rate"
                    ofqty = Module1.rnull(row("om_qty"))
                    ofsrt = 0
                    For i = 1 To KtFlex1.Rows - 1
                        If Len(Trim(Module1.RnullS(KtFlex1.TextMatrix(i, 1)))) Then
                            If UCase(Trim(Module1.RnullS(KtFlex1.TextMatrix(i, 1)))) = UCase(Trim(Module1.RnullS(row("OE_PMCOD")))) Then
                                Ofdesc = Trim(Module1.RnullS(KtFlex1.TextMatrix(i, 2))) & " " & JoinCond
                                KtFlex1.TextMatrix(i, 7) = Module1.rnull(row("om_amt"))
                            End If
                        End If
                    Next
                End If


                ' Quantity is formatted to 3 decimals and amount to the system decimal places; the
                ' raw offer fields follow in the same order as the columns added above.
                OfferDt3.Rows.Add(Ofdesc, Module1.TransformN(ofqty, 10, 3), Module1.TransformN(ofsrt, 12, m_IDecpos), Module1.rnull(row("om_id")), Module1.RnullS(row("oe_pmcod")), Module1.RnullS(row("om_name")), Module1.RnullS(row("om_pmcod")), Module1.rnull(row("om_amt")), Module1.rnull(row("om_qty")), Module1.rnull(row("om_dis")), Module1.rnull(row("om_typ")), Module1.rnull(row("oe_qty")), Module1.rnull(row("oe_srt")))

            Next


            DgvOffer.DataSource = OfferDt3
            DgvOffer.EnableHeadersVisualStyles = False
            DgvOffer.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvOffer.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            DgvOffer.ReadOnly = True
            ' Only description, quantity and amount stay visible; the remaining columns carry the
            ' offer's source values for later use.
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

        End If

    End Function


    ''' <summary>
    ''' Closes the pending panel and rebuilds the bill grid from every ticked pending row, one bill
    ''' line per delivery detail.
    ''' </summary>
    Private Sub BtnPexit_Click(sender As System.Object, e As System.EventArgs) Handles BtnPexit.Click
        FraPending.Visible = False
        Dim i As Integer = 0

        ClearFlex()

        For k = 0 To DgvPend.Rows.Count - 1
            If DgvPend.Rows(k).Cells("Sel").Value = True Then

                ' Dt is refilled for each ticked row, so its rows belong only to that pending
                ' entry.
                RctDataFn.GetDcPendingDetailforbilling(Dt, Module1.rnull(DgvPend.Rows(k).Cells("ID").Value))

                For Each Rw As DataRow In Dt.Rows

                    ' The order number and date are rewritten for every detail, so the last ticked
                    ' entry's values are the ones left.
                    txtorderno.Text = Module1.RnullS(DgvPend.Rows(k).Cells("LPO").Value)
                    DtpOrdt.Text = Module1.Rnulld(DgvPend.Rows(k).Cells("LPODATE").Value)
                    i = i + 1

                    ' Each detail is written into the grid's last row, then a new row is added, so
                    ' the next detail lands on a fresh row; column 0 gets the row number as a
                    ' serial.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = CStr(KtFlex1.Rows - 1)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = Module1.RnullS(Rw("SD_PC"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = Module1.RnullS(Rw("PM_NM"))
                    ' Quantities are stored in units and shown per pack, e.g. SD_QTY 24 with
                    ' SD_BUN 12 gives 2 in column 3; free quantity in column 5 is divided the same
                    ' way.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Module1.rnull(Rw("SD_QTY")) / Module1.rnull(Rw("SD_BUN"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Module1.rnull(Rw("SD_BUN"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Module1.rnull(Rw("SD_FRQ")) / Module1.rnull(Rw("SD_BUN"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = Module1.TransformN(Module1.rnull(Rw("SD_SRT")), 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Module1.TransformN(Module1.rnull(Rw("SD_MRP")), 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Module1.TransformN(0, 6, 2)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = Module1.TransformN(Module1.rnull(Rw("PM_TPS")), 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = Module1.TransformN(Module1.rnull(Rw("SD_AMT")), 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = Module1.rnull(Rw("SD_STID"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = Module1.rnull(Rw("PM_INV"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Module1.TransformN(0, 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = Module1.TransformN(0, 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = ""
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = Module1.TransformN(Module1.rnull(Rw("SD_LCOST")), 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = ""
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = Module1.RnullS(Rw("SD_PC"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = CStr(Module1.rnull(Rw("PM_CESS")))

                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = CStr(Module1.rnull(Rw("PM_CESS2")))
                    ' Column 21 keeps the unformatted selling rate that CheckOffer restores into
                    ' column 6.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = CStr(Module1.rnull(Rw("SD_SRT")))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = CStr(0)

                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = CStr(Module1.rnull(Rw("PM_ID")))

                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = CStr(Module1.rnull(Rw("SD_UN")))

                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = Module1.RnullS(Rw("SD_UOM"))

                    ' Columns 27 and 28 keep the pending entry ID and the detail's SD_ID for each
                    ' line.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = CStr(Module1.rnull(DgvPend.Rows(k).Cells("ID").Value))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = CStr(Module1.rnull(Rw("SD_ID")))

                    KtFlex1.Rows = KtFlex1.Rows + 1
                Next
            End If
        Next
        ' Totals are recomputed once, after all lines are loaded.
        Calc_Total()
        KtFlex1.Focus()
    End Sub

    Private Sub DgvPend_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPend.CellContentClick

    End Sub

    Private Sub DgvPend_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPend.CellDoubleClick
        ' Double-click shows the details of the pending entry under the current row.
        Get_PendingdcDetail(Module1.rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("iD").Value))
    End Sub

    Private Sub BtnHeaderMin_Click(sender As System.Object, e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(sender As System.Object, e As System.EventArgs)
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the cursor offset so the form keeps the same grab point while moving.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        drag = False
    End Sub

    ''' <summary>
    ''' Enter on a pack row copies its pack size, rate and unit of measure to the current bill line,
    ''' checks stock, hides the pack grid and recalculates.
    ''' </summary>
    Private Sub DgvPack_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPack.KeyDown

        ' Pack values are read before the line is changed, so an error leaves the line as it
        ' was.
        On Error GoTo PackErr

        If e.KeyCode = Keys.Enter Then
            If DgvPack.CurrentRow Is Nothing Then Exit Sub
            Dim PackRow As Integer = DgvPack.CurrentRow.Index
            Dim PackBun As Double = Module1.rnull(DgvPack.Item(0, PackRow).Value)
            Dim PackRate As Double = 0
            ' The pack's column 3 rate is used only when ProData.Conprice is 0; with bill type
            ' index 1 the column 4 rate is taken and overrides it below.
            If ProData.Conprice = 0 Then PackRate = Module1.rnull(DgvPack.Item(3, PackRow).Value)
            Dim PackRate2 As Double = 0
            If CmbBtyp.SelectedIndex = 1 Then PackRate2 = Module1.rnull(DgvPack.Item(4, PackRow).Value)
            Dim PackUom As String = Module1.RnullS(DgvPack.Item(1, PackRow).Value)

            KtFlex1.TextMatrix(KtFlex1.Row, 4) = PackBun

            If ProData.Conprice = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 6) = PackRate

            End If


            If CmbBtyp.SelectedIndex = 1 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 6) = PackRate2

            End If

            KtFlex1.TextMatrix(KtFlex1.Row, 26) = PackUom
            ' Total units are packs times pack size, e.g. 3 packs of 12 gives 36, compared with
            ' TUstock.
            Dim TotalQty As Double = Module1.rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) * Module1.rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))

            ' The stock warning applies only when ProData.CPm_Inv is 0; with Sysc.Adhoc 0 the
            ' quantity is also zeroed and the cursor moved to column 3 for re-entry.
            If TotalQty > TUstock And ProData.CPm_Inv = 0 Then
                MsgBox("Insufficient Stock")

                If Sysc.Adhoc = 0 Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 3) = CStr(0)
                    KtFlex1.Col = 3
                End If
            End If

            DgvPack.Visible = False
            Calc_Total()
            KtFlex1.Focus()

        End If
        Exit Sub
' Any runtime error in the handler ends here with its message and no further changes.
PackErr:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' The add/less panel is shown modally by disabling the main panel until it is closed.
    ''' </summary>
    Private Sub BtnAddLess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddLess.Click
        PanelAddLess.Visible = True
        PanelAddLess.BringToFront()
        PanelAddLess.Enabled = True
        PanelMain.Enabled = False
        DgvAddLess.Focus()
    End Sub

    Private Sub BtnAddclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddclose.Click
        PanelAddLess.SendToBack()
        PanelAddLess.Visible = False
        PanelMain.Enabled = True
    End Sub

    ''' <summary>
    ''' After editing, SendKeys moves the cursor: Tab then Up keeps the same row for columns 1 and
    ''' 2, column 3 returns to the row start, and column 0 moves up then two cells right.
    ''' </summary>
    Private Sub DgvAddLess_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvAddLess.CellEndEdit


        On Error Resume Next
        If e.ColumnIndex >= 1 And e.ColumnIndex < 3 Then
            SendKeys.Send("{TAB}")
            SendKeys.Send("{UP}")

        ElseIf (e.ColumnIndex = 3) Then
            SendKeys.Send("{home}")
        ElseIf (e.ColumnIndex = 0) Then
            SendKeys.Send("{Up}")
            SendKeys.Send("{RIGHT}")
            SendKeys.Send("{RIGHT}")
        End If

    End Sub


    ''' <summary>
    ''' Column 0 holds an account code. An unknown code opens the account search, writes the chosen
    ''' code back and cancels validation so the cell stays in edit. A known code fills the name in
    ''' column 1, 1 in column 4 and the account ID in column 5.
    ''' </summary>
    Private Sub DgvAddLess_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvAddLess.CellValidating


        On Error Resume Next

        If e.ColumnIndex = 0 Then
            If Len(Trim(e.FormattedValue)) = 0 Then Return

            CusdataFn.GetAcmas(Module1.RnullS(e.FormattedValue), Cusdata, DbService1)

            If Cusdata.AcExists = False Then
                If Len(Trim(e.FormattedValue)) Then
                    LblError.Text = e.FormattedValue
                    ModuleSrch.m_SrchAcmas(LblError, "")
                    DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                    DgvAddLess.RefreshEdit()

                    If Len(Trim(LblError.Text)) Then
                        ' Enter is sent only when the search returned a code, to commit the
                        ' replaced value.
                        SendKeys.Send("{Enter}")
                    End If
                    LblError.Text = ""
                    e.Cancel = True
                End If
            Else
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
            ' Deletion needs confirmation, and Cancel is the default button, so a stray Enter
            ' keeps the row.
            If MsgBox("Delete Row", MsgBoxStyle.Information + vbOKCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                DgvAddLess.Rows.Remove(DgvAddLess.CurrentRow)
                Calc_Addlesstotal()
            End If
        End If

        ' F3 in the code column opens the account search seeded with the current cell's code.
        If e.KeyCode = Keys.F3 Then
            If DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                LblError.Text = Module1.RnullS(DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value)


                ModuleSrch.m_SrchAcmas(LblError, "")
                DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text

                If Len(Trim(LblError.Text)) Then
                    SendKeys.Send("{Enter}")
                End If
                LblError.Text = ""

            End If

        ElseIf e.KeyCode = Keys.Enter Then
            ' Up is sent only when a row exists below, so Enter on a middle row stays on the same
            ' row instead of dropping to the next one.
            If DgvAddLess.CurrentCell.ColumnIndex > 0 And DgvAddLess.CurrentCell.ColumnIndex < 3 Then
                SendKeys.Send("{TAB}")
                If DgvAddLess.CurrentRow.Index + 1 < DgvAddLess.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If

            ElseIf (DgvAddLess.CurrentCell.ColumnIndex = 3) Then
                SendKeys.Send("{HOME}")
            ElseIf (DgvAddLess.CurrentCell.ColumnIndex = 0) Then
                If DgvAddLess.CurrentRow.Index + 1 < DgvAddLess.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If

                SendKeys.Send("{RIGHT}")
                SendKeys.Send("{RIGHT}")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The add/less total is recomputed whenever the user leaves a row.
    ''' </summary>
    Private Sub DgvAddLess_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvAddLess.RowValidating
        On Error Resume Next

        Calc_Addlesstotal()
    End Sub

End Class
End Namespace
