' Part of the quote form that works out offers, picks packs and keeps the add/less account lines.
' CheckOffer first resets each item row of KtFlex1 to its base or special rate. It then turns
' every OfferDt2 row into a display row of OfferDt3, writing offer discounts or rates back into
' grid column 7 and binding the result to DgvOffer. AddLess_Scatter binds a new empty table to
' DgvAddLess. Its key and validation handlers look up account codes, steer the cursor with
' SendKeys and call Calc_Addlesstotal, which refreshes TxtAdd and the net total. The header
' panel's mouse handlers share drag, mousex and mousey to move the form.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Math
Imports System.Runtime.InteropServices
Namespace allaNia
Partial Public Class QUOTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes: rates and discounts per grid row first, then one OfferDt3 row per
    ''' offer, so offer writes to column 7 are applied over freshly reset rates.
    ''' </summary>
    Private Function CheckOffer() As Boolean
        Dim Desc As String
        Dim sw As New StringWriter
        Dim OFerDt1 As New DataTable
        Dim OfferSw As New StringWriter
        Dim OfferQty As Double = 0
        Dim OfferAmount As Double = 0
        Desc = ""
        Dim Offertyp As String = ""
        Dim specrate As New DataTable
        ' Starts at row 1, so row 0 is never touched; column 8 is zeroed before any special-rate
        ' lookup can set it again.
        For CntRow As Int32 = 1 To KtFlex1.Rows - 1
            KtFlex1.TextMatrix(CntRow, 8) = 0
            ' A non-zero column 21 value replaces the rate in column 6, so a rate left by an
            ' earlier offer pass does not carry over.
            If Module1.rnull(KtFlex1.TextMatrix(CntRow, 21)) <> 0 Then KtFlex1.TextMatrix(CntRow, 6) = Module1.rnull(KtFlex1.TextMatrix(CntRow, 21))
            specrate.Clear()
            ' Special rates are looked up by branch, product code from column 1 and the current
            ' date as yyyy-MM-dd. When several rows come back, each one overwrites, so the last
            ' row's discount wins, and a zero sr_rate keeps the existing rate.
            BilldataFn.Getsplratecode(specrate, Trim(txtBranch.Text), Trim(Module1.RnullS(KtFlex1.TextMatrix(CntRow, 1))), Microsoft.VisualBasic.Format(Module1.m_Date, "yyyy-MM-dd"))
            For Each dr As DataRow In specrate.Rows
                If Module1.rnull(dr("sr_rate")) <> 0 Then KtFlex1.TextMatrix(CntRow, 6) = Module1.rnull(dr("sr_rate"))
                KtFlex1.TextMatrix(CntRow, 8) = Module1.rnull(dr("sr_dis"))
            Next
        Next
        ' Columns are added only when missing, so OfferDt3 can be built again on later calls
        ' without duplicate-column errors.
        For Each C As String In New String() {"Description", "qty", "Amount", "OM_ID", "oe_pmcod", "om_name", "om_pmcod", "om_amt", "om_qty", "om_dis", "om_typ", "oe_qty", "oe_srt"}
            If Not OfferDt3.Columns.Contains(C) Then OfferDt3.Columns.Add(New DataColumn(C, GetType(String)))
        Next

        For Each dr1 As DataRow In OfferDt2.Rows
            Desc = ""
            Offertyp = ""
            OfferQty = 0
            ' om_typ picks the offer kind: 0 is a fixed amount, 1 is a percentage discount, 2 is a
            ' free pack, and any other value is an offer rate.
            OfferAmount = 0
            'Offer Amount
            If Module1.rnull(dr1("om_typ")) = 0 Then 'Offer Amount
                Offertyp = " Offer Amount"
                OfferQty = 0
                OfferAmount = Module1.rnull(dr1("om_amt"))
                ' OfAmt adds up each fixed offer amount and is not reset in this method, so its
                ' starting value comes from the caller.
                OfAmt = OfAmt + OfferAmount
                For row = 1 To KtFlex1.Rows - 1
                    If Len(Trim(Module1.RnullS(KtFlex1.TextMatrix(row, 1)))) <> 0 Then
                        ' Product codes are matched trimmed and case-insensitively against
                        ' OE_PMCOD, and only the first matching grid row names the offer.
                        If UCase(Trim(Module1.RnullS(KtFlex1.TextMatrix(row, 1)))) = UCase(Trim(Module1.RnullS(dr1("OE_PMCOD")))) Then
                            Desc = Trim(Module1.RnullS(KtFlex1.TextMatrix(row, 2))) & " " & Offertyp
                            Exit For
                        End If
                    End If
                Next
            ElseIf Module1.rnull(dr1("om_typ")) = 1 Then ' Offer Discount
                Offertyp = " Offer Discount"
                OfferQty = 0
                ' Discount worth is quantity times rate times percent over 100, for example 10 x
                ' 50 x 5 / 100 = 25. With no Exit For, every matching row gets the percent in
                ' column 7, and the last match sets Desc.
                OfferAmount = (Module1.rnull(dr1("oe_qty")) * Module1.rnull(dr1("oe_srt")) * Module1.rnull(dr1("om_dis"))) / 100
                For row = 1 To KtFlex1.Rows - 1
                    If Len(Trim(Module1.RnullS(KtFlex1.TextMatrix(row, 1)))) <> 0 Then
                        If UCase(Trim(Module1.RnullS(KtFlex1.TextMatrix(row, 1)))) = UCase(Trim(Module1.RnullS(dr1("OE_PMCOD")))) Then
                            KtFlex1.TextMatrix(row, 7) = Module1.rnull(dr1("om_dis"))
                            Desc = Trim(Module1.RnullS(KtFlex1.TextMatrix(row, 2))) & " " & Offertyp
                        End If
                    End If
                Next

            ElseIf Module1.rnull(dr1("om_typ")) = 2 Then ' Offer pack
                ' When om_pmcod is not found in the product master, Desc stays empty and the offer
                ' row is still added with zero quantity and amount.
                ProDataFn.GetProMas(Module1.RnullS(dr1("om_pmcod")), ProData)
                If ProData.CPM_EXIST Then
                    Desc = ProData.CPM_NM
                    OfferQty = Module1.rnull(dr1("om_qty"))
                    OfferAmount = 0
                End If
            Else
                ' Offer Rate
                Offertyp = " Offer Rate"
                OfferQty = Module1.rnull(dr1("om_qty"))
                OfferAmount = 0

                ' Only the first matching row receives om_amt as its offer rate in column 7.
                For row = 1 To KtFlex1.Rows - 1
                    If Len(Trim(Module1.RnullS(KtFlex1.TextMatrix(row, 1)))) <> 0 Then
                        If UCase(Trim(Module1.RnullS(KtFlex1.TextMatrix(row, 1)))) = UCase(Trim(Module1.RnullS(dr1("OE_PMCOD")))) Then
                            Desc = Trim(Module1.RnullS(KtFlex1.TextMatrix(row, 2))) & " " & Offertyp
                            KtFlex1.TextMatrix(row, 7) = Module1.rnull(dr1("om_amt"))
                            Exit For
                        End If
                    End If
                Next
            End If

            ' Quantity is formatted to 3 decimals and amount to Decpos decimals for display. The
            ' raw offer fields follow in the hidden columns so each display row keeps its source
            ' values.
            OfferDt3.Rows.Add(Desc, Module1.TransformN(OfferQty, 10, 3, True, ""), Module1.TransformN(OfferAmount, 12, Decpos, True, ""), Module1.rnull(dr1("om_id")), RnullS(dr1("oe_pmcod")), RnullS(dr1("om_name")), RnullS(dr1("om_pmcod")), Module1.rnull(dr1("om_amt")), Module1.rnull(dr1("om_qty")), Module1.rnull(dr1("om_dis")), Module1.rnull(dr1("om_typ")), Module1.rnull(dr1("oe_qty")), Module1.rnull(dr1("oe_srt")))

        Next
        DgvOffer.DataSource = OfferDt3

        DgvOffer.EnableHeadersVisualStyles = False
        DgvOffer.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvOffer.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvOffer.ReadOnly = True

        With DgvOffer.Columns
            ' Only Description, qty and Amount stay visible, so only those are sized.
            .Item("qty").Width = 60 : .Item("Amount").Width = 100 : .Item("Description").Width = 460
            .Item("OM_ID").Visible = False : .Item("oe_pmcod").Visible = False : .Item("om_name").Visible = False : .Item("om_pmcod").Visible = False : .Item("om_amt").Visible = False : .Item("om_qty").Visible = False : .Item("om_dis").Visible = False : .Item("om_typ").Visible = False : .Item("oe_qty").Visible = False : .Item("oe_srt").Visible = False

        End With
    End Function
    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' The form is disposed straight after closing, so it cannot be shown again.
    ''' </summary>
    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner. For example, with the cursor at
    ''' X 500 and the form's Left at 300, mousex is 200; moving the cursor to 550 then puts Left at
    ''' 350.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Moves the form only while the button held down on the header has not been released.
    ''' </summary>
    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub


    Private Sub txtBranch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBranch.TextChanged

    End Sub

    ''' <summary>
    ''' Enter copies the chosen pack into the current item row: pack column 0 to grid column 4,
    ''' column 3 to the rate in column 6, and column 1 to column 26.
    ''' </summary>
    Private Sub DgvPack_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvPack.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            KtFlex1.TextMatrix(KtFlex1.Row, 4) = Module1.rnull(DgvPack.Item(0, DgvPack.CurrentRow.Index).Value)
            KtFlex1.TextMatrix(KtFlex1.Row, 6) = Module1.rnull(DgvPack.Item(3, DgvPack.CurrentRow.Index).Value)
            KtFlex1.TextMatrix(KtFlex1.Row, 26) = Module1.RnullS(DgvPack.Item(1, DgvPack.CurrentRow.Index).Value)
            ' For export quotes the rate is divided by the currency rate, for example 100 / 4 = 25
            ' at Decpos places. This runs after the copy, so the converted rate replaces the local
            ' one.
            If ChkExport.Checked Then Me.KtFlex1.TextMatrix(Me.KtFlex1.Row, 6) = Trim(Module1.TransformN((Module1.rnull(Me.KtFlex1.TextMatrix(Me.KtFlex1.Row, 6)) / Val(Me.TxtCurrate.Text)), 10, Decpos, True, ""))
            DgvPack.Visible = False
            ' Totals are recalculated before focus returns, so the new rate shows at once.
            Calc_Total()
            KtFlex1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Disabling PanelMain keeps input on the add/less lines until BtnAddclose enables it again.
    ''' </summary>
    Private Sub BtnAddLess_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddLess.Click
        Me.PanelAddLess.Visible = True
        Me.PanelAddLess.BringToFront()
        Me.PanelAddLess.Enabled = True
        Me.PanelMain.Enabled = False
        DgvAddLess.Focus()
    End Sub

    Private Sub BtnAddclose_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddclose.Click
        Me.PanelAddLess.SendToBack()
        Me.PanelAddLess.Visible = False
        Me.PanelMain.Enabled = True
    End Sub

    ''' <summary>
    ''' After an edit commits, the keys keep the caret on the same row. Columns 1 and 2 move right,
    ''' column 3 returns to the first column, and column 0 jumps two columns to the amount, past the
    ''' read-only description.
    ''' </summary>
    Private Sub DgvAddLess_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvAddLess.CellEndEdit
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
    ''' A blank code is accepted as it is. An unknown code opens the account search, with LblError
    ''' carrying the typed text in and the chosen code out.
    ''' </summary>
    Private Sub DgvAddLess_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvAddLess.CellValidating
        On Error Resume Next
        If e.ColumnIndex = 0 Then
            If Len(Trim(e.FormattedValue)) = 0 Then Exit Sub
            CusdataFn.GetAcmas(Module1.RnullS(e.FormattedValue), Cusdata, DbService1)

            If Not Cusdata.AcExists Then
                If Len(Trim(e.FormattedValue)) <> 0 Then
                    LblError.Text = e.FormattedValue
                    m_SrchAcmas(LblError, "")

                    DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                    DgvAddLess.RefreshEdit()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                    ' Cancelling keeps the cell in edit with the chosen code, and the Enter sent
                    ' above commits it, so validation runs again with a known account.
                    e.Cancel = True
                End If
            Else
                ' A found account fills its name in column 1, the type flag 1 in column 4 and the
                ' account id in column 5; these hidden columns are bound to ac_typ and ac_acid.
                DgvAddLess.Item(0, e.RowIndex).Value = e.FormattedValue
                DgvAddLess.RefreshEdit()
                DgvAddLess.Item(1, e.RowIndex).Value = Cusdata.Acnm
                DgvAddLess.Item(4, e.RowIndex).Value = 1
                DgvAddLess.Item(5, e.RowIndex).Value = Cusdata.Acid
            End If
        End If
    End Sub

    Private Sub DgvAddLess_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvAddLess.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Delete Then
            ' The default button is Cancel, so Enter alone does not delete; after removal the
            ' add/less total is recomputed.
            If MsgBox("Delete Row", vbOKCancel + vbInformation + vbDefaultButton2) = vbOK Then
                DgvAddLess.Rows.Remove(DgvAddLess.CurrentRow)
                Calc_Addlesstotal()
                Exit Sub
            End If
        End If
        ' F3 opens the same account search as failed validation, but only from the code column.
        If e.KeyCode = Keys.F3 Then
            If DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                LblError.Text = Module1.RnullS(DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value)
                m_SrchAcmas(LblError, "")
                DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                LblError.Text = ""
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter steps like CellEndEdit, but sends Up only when a row lies below, so it does
            ' not move off the first row.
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

    Private Sub DgvAddLess_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvAddLess.RowValidating
        On Error Resume Next
        Calc_Addlesstotal()
    End Sub

    ''' <summary>
    ''' Adds column 2 only for rows with a non-zero amount and a non-blank account code, but
    ''' reformats every row's amount to Decpos places.
    ''' </summary>
    Private Sub Calc_Addlesstotal()
        On Error Resume Next
        Dim CntRow As Integer
        Dim AddTot As Double = 0
        For CntRow = 0 To DgvAddLess.Rows.Count - 1
            If Module1.rnull(DgvAddLess.Item(2, CntRow).Value) <> 0 And Len(Trim(Module1.RnullS(DgvAddLess.Item(0, CntRow).Value))) <> 0 Then
                AddTot = AddTot + Module1.rnull(DgvAddLess.Item(2, CntRow).Value)
            End If
            DgvAddLess.Item(2, CntRow).Value = Module1.TransformN(Module1.rnull(DgvAddLess.Item(2, CntRow).Value), 12, Decpos, True, "")
        Next
        TxtAdd.Text = Module1.TransformN(AddTot, 12, Decpos, True, "")
        ' Net is add/less plus total, minus discount, plus tax. For example 50 + 1000 - 100 + 90 =
        ' 1040.
        LblNet.Text = Module1.TransformN((Val(TxtAdd.Text) + Val(Lbltot.Text)) - Val(lblDis.Text) + Val(LblTax.Text), 12, Decpos, True, "")
    End Sub
    ''' <summary>
    ''' Builds a new AddLessDt on each call, so any earlier lines are dropped and the totals are
    ''' refreshed from an empty grid.
    ''' </summary>
    Private Sub AddLess_Scatter()
        On Error Resume Next
        Dim Tmp As New DataTable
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
            .Item("ac_cod").Width = 120 : .Item("ac_cod").HeaderText = "A/c Code" : .Item("ac_cod").DisplayIndex = 0 : CType(DgvAddLess.Columns.Item("ac_cod"), DataGridViewTextBoxColumn).MaxInputLength = 15
            .Item("ac_nm").Width = 300 : .Item("ac_nm").HeaderText = "Description" : .Item("ac_nm").ReadOnly = True : .Item("ac_nm").DisplayIndex = 1
            ' The display format is built from Decpos, so Decpos 2 gives "N2".
            .Item("ac_amt").Width = 100 : .Item("ac_amt").HeaderText = "Amount" : .Item("ac_amt").DisplayIndex = 2 : .Item("ac_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight : .Item("ac_amt").DefaultCellStyle.Format = "N" & LTrim(Str(Decpos))
            .Item("ac_rem").Width = 200 : .Item("ac_rem").HeaderText = "Remark" : .Item("ac_rem").DisplayIndex = 3 : CType(DgvAddLess.Columns.Item("ac_rem"), DataGridViewTextBoxColumn).MaxInputLength = 25
            .Item("ac_typ").Visible = False
            .Item("ac_acid").Visible = False

        End With
        Calc_Addlesstotal()

    End Sub

    Private Sub KtFlex1_RowColChange(sender As System.Object, e As System.EventArgs) Handles KtFlex1.RowColChange
        ' Keeps the caret in column 1 while the current row has no product code, so other cells
        ' cannot be reached first.
        If KtFlex1.Col >= 1 And Len(Trim(Module1.RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
        LblPack1.Text = Trim(Module1.RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 25)))
        ' The text from column 25 shows in red only when it is exactly "NIL" after trimming, and
        ' in green otherwise.
        If Trim(LblPack1.Text) = "NIL" Then
            LblPack1.ForeColor = Color.Red
        Else
            LblPack1.ForeColor = Color.Green
        End If
    End Sub

    Private Sub TxtLno_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtLno.TextChanged

    End Sub

    Private Sub TxtCno_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtCno.TextChanged

    End Sub
End Class
End Namespace
