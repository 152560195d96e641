' Supports the RFP form: it prices the lines in the KtFlex1 grid, builds an offer summary grid,
' keeps a grid of account add/less amounts, and loads a saved RFP back into KtFlex1 for editing.
' CheckOffer first resets and re-rates each KtFlex1 row. It then turns every OfferDt2 row into one
' OfferDt3 row, shown in DgvOffer, and writes offer values back into column 7 of matching grid
' rows. AddLess_Scatter binds a fresh AddLessDt to DgvAddLess, and the cell, key and row handlers
' keep it filled and totalled through Calc_Addlesstotal. Calc_Addlesstotal combines that total
' with Lbltot, lblDis and LblTax in LblNet. The PnlHeader mouse handlers share the drag, mousex
' and mousey fields so the header panel can drag the form.
Imports System.Data.SqlClient 'for using sqlserver Data provider
Imports System.Data.OleDb
Imports System.IO
Imports System.ComponentModel
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop

Namespace allaNia
Partial Public Class RFP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in two passes. The first pass goes over KtFlex1 rows 1 to Rows-1: it clears column 8
    ''' and copies a nonzero column 21 into the rate column 6, then applies special rates from
    ''' Getsplratecode for the branch, the column-1 code and m_Date as yyyy-MM-dd. The second pass
    ''' reads OfferDt2.
    ''' </summary>
    Private Function CheckOffer() As Boolean
        Dim sr As New System.IO.StringWriter()
        Dim dtOf As New DataTable
        Dim sruc As New System.IO.StringWriter()
        Dim of_amt As Double = 0
        Dim offdqty As Double = 0
        Dim offerdes As String = ""
        Dim offertitle As String = ""
        Dim dtsp As New Data.DataTable
        For i% = 1 To KtFlex1.Rows - 1
            KtFlex1.TextMatrix(i%, 8) = 0
            If rnull(KtFlex1.TextMatrix(i%, 21)) <> 0 Then
                KtFlex1.TextMatrix(i%, 6) = rnull(KtFlex1.TextMatrix(i%, 21))
            End If

            ' dtsp is reused for every grid row, so it is emptied first; otherwise rows fetched
            ' for an earlier line could be applied again.
            dtsp.Clear()
            BilldataFn.Getsplratecode(dtsp, Trim(txtBranch.Text), Trim(RnullS(KtFlex1.TextMatrix(i%, 1))), Format(m_Date, "yyyy-MM-dd"))
            For Each rw As System.Data.DataRow In dtsp.Rows
                ' When several special-rate rows come back, the last row's values stand. A zero
                ' sr_rate keeps the current rate, but sr_dis overwrites column 8 even when it is
                ' zero.
                If rnull(rw.Item("sr_rate")) <> 0 Then KtFlex1.TextMatrix(i%, 6) = rnull(rw.Item("sr_rate"))
                KtFlex1.TextMatrix(i%, 8) = rnull(rw.Item("sr_dis"))
            Next


        Next

        ' Columns are added only if missing, so repeated calls keep one schema. Every column is
        ' String, so numbers are stored as text.
        For Each C As String In New String() {"Description", "qty", "Amount", "OM_ID", "oe_pmcod", "om_name", "om_pmcod", "om_amt", "om_qty", "om_dis", "om_typ", "oe_qty", "oe_srt"}
            If Not OfferDt3.Columns.Contains(C) Then OfferDt3.Columns.Add(New DataColumn(C, GetType(String)))
        Next

        ' om_typ picks the branch: 0 is a fixed offer amount, 1 a percentage discount, 2 the
        ' product in om_pmcod with om_qty, and any other value an offer rate. Whatever the branch,
        ' exactly one OfferDt3 row is added.
        For Each roc As System.Data.DataRow In OfferDt2.Rows
            offerdes = ""
            offertitle = ""
            offdqty = 0
            of_amt = 0
            ' Type 0 adds om_amt to the form-level OfAmt. The description uses the name in column
            ' 2 of the first grid row whose code matches OE_PMCOD, ignoring case and surrounding
            ' spaces; Exit For stops at that match.
            If rnull(roc.Item("om_typ")) = 0 Then
                offertitle = " Offer Amount"
                offdqty = 0
                of_amt = rnull(roc.Item("om_amt"))
                OfAmt += of_amt
                For jg% = 1 To KtFlex1.Rows - 1
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(jg, 1)))) <> 0 Then
                        If UCase(Trim(RnullS(KtFlex1.TextMatrix(jg, 1)))) = UCase(Trim(RnullS(roc.Item("OE_PMCOD")))) Then
                            offerdes = Trim(RnullS(KtFlex1.TextMatrix(jg, 2))) + " " + offertitle
                            Exit For
                        End If
                    End If
                Next jg
            ElseIf rnull(roc.Item("om_typ")) = 1 Then
                offertitle = " Offer Discount"
                offdqty = 0
                ' Example: oe_qty 4, oe_srt 25 and om_dis 10 give 4 * 25 * 10 / 100 = 10. The loop
                ' below has no Exit For, so every matching row gets om_dis in column 7, and the
                ' description comes from the last match.
                of_amt = rnull(roc.Item("oe_qty")) * rnull(roc.Item("oe_srt")) * rnull(roc.Item("om_dis")) / 100
                For jg% = 1 To KtFlex1.Rows - 1
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(jg, 1)))) <> 0 Then
                        If UCase(Trim(RnullS(KtFlex1.TextMatrix(jg, 1)))) = UCase(Trim(RnullS(roc.Item("OE_PMCOD")))) Then
                            KtFlex1.TextMatrix(jg, 7) = rnull(roc.Item("om_dis"))
                            offerdes = Trim(RnullS(KtFlex1.TextMatrix(jg, 2))) + " " + offertitle
                        End If
                    End If
                Next jg
            ElseIf rnull(roc.Item("om_typ")) = 2 Then
                ' If the om_pmcod product is not found, the row is still added, with an empty
                ' description, qty 0 and amount 0.
                ProDataFn.GetProMas(RnullS(roc.Item("om_pmcod")), ProData)
                If ProData.CPM_EXIST Then
                    offerdes = ProData.CPM_NM
                    offdqty = rnull(roc.Item("om_qty"))
                    of_amt = 0
                End If
            Else
                ' Covers every om_typ other than 0, 1 and 2. om_amt goes into column 7 of each
                ' matching row, and the summary shows om_qty with amount 0.
                offertitle = " Offer Rate"
                offdqty = rnull(roc.Item("om_qty"))
                of_amt = 0
                For jg% = 1 To KtFlex1.Rows - 1
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(jg, 1)))) <> 0 Then
                        If UCase(Trim(RnullS(KtFlex1.TextMatrix(jg, 1)))) = UCase(Trim(RnullS(roc.Item("OE_PMCOD")))) Then
                            offerdes = Trim(RnullS(KtFlex1.TextMatrix(jg, 2))) + " " + offertitle
                            KtFlex1.TextMatrix(jg, 7) = rnull(roc.Item("om_amt"))
                        End If
                    End If
                Next jg
            End If

            ' Rows.Add maps values by position, so this order must match the column list built
            ' above. The raw offer fields are kept in the hidden columns.
            OfferDt3.Rows.Add(offerdes, TransformN(offdqty, 10, 3), TransformN(of_amt, 12, m_IDecpos), rnull(roc.Item("om_id")), RnullS(roc.Item("oe_pmcod")), RnullS(roc.Item("om_name")), RnullS(roc.Item("om_pmcod")), rnull(roc.Item("om_amt")), rnull(roc.Item("om_qty")), rnull(roc.Item("om_dis")), rnull(roc.Item("om_typ")), rnull(roc.Item("oe_qty")), rnull(roc.Item("oe_srt")))
        Next
        ' Only Description, qty and Amount stay visible. The With block needs every listed column
        ' to exist, which the column loop above guarantees.
        DgvOffer.DataSource = OfferDt3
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
    End Function
    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        WindowState = FormWindowState.Minimized
    End Sub
    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Close is followed by an explicit Dispose of the form.
    ''' </summary>
    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        Close()
        Dispose()

    End Sub
    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner. Example: cursor X 500 and Left
    ''' 400 give mousex 100; a later cursor X of 650 moves Left to 550.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        ' The form moves only between a MouseDown and a MouseUp on PnlHeader, because drag is set
        ' and cleared there.
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub txtBranch_TextChanged(sender As Object, e As EventArgs) Handles txtBranch.TextChanged

    End Sub

    ''' <summary>
    ''' Enter copies the chosen pack row into the current KtFlex1 row: pack column 0 goes to column
    ''' 4, column 3 to the rate column 6, and column 1 to column 26. It then hides the list and
    ''' retotals with Calc_Total. Under On Error Resume Next, a statement that fails, such as one
    ''' with no current pack row, is skipped and the rest still run.
    ''' </summary>
    Private Sub DgvPack_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvPack.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull(DgvPack.Item(0, DgvPack.CurrentRow.Index).Value)
            KtFlex1.TextMatrix(KtFlex1.Row, 6) = rnull(DgvPack.Item(3, DgvPack.CurrentRow.Index).Value)
            KtFlex1.TextMatrix(KtFlex1.Row, 26) = RnullS(DgvPack.Item(1, DgvPack.CurrentRow.Index).Value)

            DgvPack.Visible = False

            Calc_Total()
            KtFlex1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Disabling PanelMain leaves the add/less grid as the only input; BtnAddclose_Click restores
    ''' it.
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
    ''' Moves the current cell after an edit. Enter commits the cell and moves down, so the Up key
    ''' returns to the edited row. After Amount (column 2), Tab moves to Remark; after Remark
    ''' (column 3), Home returns to A/c Code. After A/c Code (column 0), two Right keys skip the
    ''' read-only Description and reach Amount.
    ''' </summary>
    Private Sub DgvAddLess_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgvAddLess.CellEndEdit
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
    ''' Checks column 0 only, and a blank code is accepted. An unknown code opens m_SrchAcmas, with
    ''' LblError carrying the text in and the chosen code out. The chosen code is written into the
    ''' cell, Enter is sent so it is validated again, and e.Cancel keeps the cell in edit.
    ''' </summary>
    Private Sub DgvAddLess_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DgvAddLess.CellValidating
        On Error Resume Next
        If e.ColumnIndex = 0 Then
            If Len(Trim(e.FormattedValue)) = 0 Then Exit Sub
            CusdataFn.GetAcmas(RnullS(e.FormattedValue), Cusdata, DbService1)
            If Cusdata.AcExists = False Then
                If Len(Trim(e.FormattedValue)) <> 0 Then

                    LblError.Text = e.FormattedValue
                    m_SrchAcmas(LblError, "")
                    DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                    DgvAddLess.RefreshEdit()

                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{Enter}")

                    End If
                    LblError.Text = ""
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                ' For a known code, the account name fills column 1, ac_typ (column 4) is set to
                ' 1, and the account id fills column 5.
                DgvAddLess.Item(0, e.RowIndex).Value = e.FormattedValue
                DgvAddLess.RefreshEdit()
                DgvAddLess.Item(1, e.RowIndex).Value = Cusdata.Acnm
                DgvAddLess.Item(4, e.RowIndex).Value = 1
                DgvAddLess.Item(5, e.RowIndex).Value = Cusdata.Acid
            End If
        End If
    End Sub
    Private Sub DgvAddLess_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvAddLess.KeyDown
        On Error Resume Next

        ' The confirmation defaults to Cancel. The total is recomputed only after a row is
        ' actually removed.
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Delete Row", MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                DgvAddLess.Rows.Remove(DgvAddLess.CurrentRow)
                Calc_Addlesstotal()
                Exit Sub
            End If
        End If

        ' F3 opens the same account search by hand from the code column, reusing LblError to pass
        ' the text in and out.
        If e.KeyCode = Keys.F3 Then
            If DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                LblError.Text = RnullS(DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value)
                m_SrchAcmas(LblError, "")

                DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text

                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{Enter}")
                End If
                LblError.Text = ""

            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Follows the same movement as CellEndEdit, but Up is sent only when a row exists
            ' below the current one.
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
    Private Sub DgvAddLess_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DgvAddLess.RowValidating
        On Error Resume Next
        ' Recomputes the totals each time the user leaves a row.
        Calc_Addlesstotal()
    End Sub
    ''' <summary>
    ''' Sums column 2 only for rows that have both a nonzero amount and a nonblank code. Every row's
    ''' amount is rewritten through TransformN, counted or not. Net = add total + Lbltot - lblDis +
    ''' LblTax; for example 50 + 1000 - 100 + 60 = 1010. Val reads only the leading number in each
    ''' label.
    ''' </summary>
    Private Sub Calc_Addlesstotal()
        On Error Resume Next
        Dim i As Integer
        Dim total As Double
        total = 0

        For i = 0 To DgvAddLess.Rows.Count - 1
            If rnull(DgvAddLess.Item(2, i).Value) <> 0 And Len(Trim(RnullS(DgvAddLess.Item(0, i).Value))) <> 0 Then
                total = total + rnull(DgvAddLess.Item(2, i).Value)
            End If
            DgvAddLess.Item(2, i).Value = TransformN(rnull(DgvAddLess.Item(2, i).Value), 12, m_IDecpos)
        Next i

        TxtAdd.Text = TransformN(total, 12, m_IDecpos)

        LblNet.Text = TransformN((Val(TxtAdd.Text) + Val(Lbltot.Text)) - Val(lblDis.Text) + Val(LblTax.Text), 12, m_IDecpos)

    End Sub
    Private Sub AddLess_Scatter()
        On Error Resume Next
        Dim Rs As New DataTable

        ' Each call replaces AddLessDt with a new, empty table, so earlier add/less rows are
        ' dropped.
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
            ' Str puts a leading space before a positive number, and LTrim removes it; m_IDecpos 2
            ' gives "N2".
            .Item("ac_amt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

            .Item("ac_rem").Width = 200
            .Item("ac_rem").HeaderText = "Remark"
            .Item("ac_rem").DisplayIndex = 3
            CType(DgvAddLess.Columns("ac_rem"), DataGridViewTextBoxColumn).MaxInputLength = 25

            ' ac_typ and ac_acid stay hidden and are filled by CellValidating when a code is
            ' accepted.
            .Item("ac_typ").Visible = False
            .Item("ac_acid").Visible = False
        End With

        ' With no rows, this sets TxtAdd to zero and LblNet to the current label totals.
        Calc_Addlesstotal()
    End Sub

    Private Sub KtFlex1_RowColChange(sender As Object, e As EventArgs) Handles KtFlex1.RowColChange
        ' While the row's code column is blank, the cursor is sent back to column 1, so no other
        ' column can be filled first.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
        ' Column 25 of the current row is shown, red when it reads NIL and green otherwise.
        LblPack1.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 25)))

        If Trim(LblPack1.Text) = "NIL" Then
            LblPack1.ForeColor = Color.Red
        Else
            LblPack1.ForeColor = Color.Green
        End If

    End Sub

    Private Sub TxtLno_TextChanged(sender As Object, e As EventArgs) Handles TxtLno.TextChanged

    End Sub

    Private Sub TxtCno_TextChanged(sender As Object, e As EventArgs) Handles TxtCno.TextChanged

    End Sub

    ''' <summary>
    ''' Loads each returned row as one line. The header fields are set again on every row, and a
    ''' cancelled flag "*" ends the load with a message.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Dim rst As New DataTable, ds As New DataSet
        Ebillno = ""
        Ebillno = InputBox("RFP No.")
        DbService1.Url = m_URL
        ds = DbService1.fvRptRFP(m_InvConstring, Ebillno, Trim(txtBranch.Text), "<service-user>", "<service-password>")
        rst = ds.Tables(0)
        For Each dr As DataRow In rst.Rows

            If RnullS(dr.Item("RH_FLG")) = "*" Then
                MsgBox("This RFP is cancelled ! Cannot Edit")
                Exit Sub
            End If
            TxtRc.Text = RnullS(dr.Item("RH_RC"))
            ' The handler is called with Nothing for its event arguments.
            TxtRc_Validating(Me, Nothing)

            TxtPc.Text = Trim(RnullS(dr.Item("RD_PMCOD")))
            DtpVldt.Value = Rnulld(dr.Item("RH_VDT"))
            Billdata.BillDate = Rnulld(dr.Item("RH_DT"))
            ProDataFn.GetProMas(TxtPc.Text, ProData)
            ' A row is loaded only if its product exists. It goes into the last grid row, and a
            ' fresh row is then added, so an empty row stays at the end. Quantity is RD_QTY /
            ' RD_BUN, for example 24 / 12 = 2, and the rate comes from the product master, not the
            ' saved row.
            If ProData.CPM_EXIST Then
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = TxtPc.Text
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM + " " + ProData.CPM_BARCODE
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(dr.Item("RD_QTY")) / rnull(dr.Item("RD_BUN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(dr.Item("RD_BUN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(ProData.CPM_PRT), 12, m_IDecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(dr.Item("RD_REM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = TxtPc.Text

                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(dr.Item("RD_PMID"))
                Billdata.Crcode = RnullS(dr.Item("RH_SUCOD"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            End If
            ' Set for every returned row, whether or not its product was found.
            BtnEdit.Tag = "Y"
        Next
        Calc_Total()
        KtFlex1.Focus()
    End Sub
End Class
End Namespace
