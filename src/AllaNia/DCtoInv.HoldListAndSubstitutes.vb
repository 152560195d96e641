' Event handlers for an invoicing form: they keep the line grid's cursor and pack label in step,
' warn when an order number is already billed, reload a held bill from an XML file into the grid,
' look up substitute products, and apply discount entries. The notes, substitute and rate panels
' all follow one pattern: opening a panel disables PanelMain, and closing it re-enables PanelMain
' and moves focus back. Handlers that change a line or a discount call Calc_Total afterwards so
' the totals follow the edit.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel
Imports System.Xml
Imports Microsoft.Office.Interop

Namespace allaNia
Partial Public Class DCtoInv
    Inherits System.Windows.Forms.Form

    Private Sub KtFlex1_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        ' When the cursor reaches the item-name column or any later column on a row with no item
        ' name, it is sent back to the code column, so a row cannot be filled in before its code
        ' is entered.
        If (KtFlex1.Col >= grpcol.ItemName) And Len(Trim$(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, grpcol.ItemName)))) = 0 Then
            KtFlex1.Col = grpcol.ItemCode
        End If
        ' The pack label follows the current row. The text "NIL" shows in red and any other value
        ' shows in green.
        Me.LblPack1.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, grpcol.Pack)))
        If Trim(Me.LblPack1.Text) = "NIL" Then
            Me.LblPack1.ForeColor = Color.Red
        Else
            Me.LblPack1.ForeColor = Color.Green
        End If
    End Sub
    ''' <summary>
    ''' A blank order number is not checked. Otherwise it is stored in Billdata and checked for the
    ''' branch in txtBranch. The message is only a warning: e.Cancel is never set, so the user can
    ''' still leave the field.
    ''' </summary>
    Private Sub txtorderno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtorderno.Validating
        If Len(Trim(Me.txtorderno.Text)) <> 0 Then
            Billdata.Orderno = Trim(Me.txtorderno.Text)
            BilldataFn.CHECK_LPO(Billdata, txtBranch.Text)
            If Billdata.BillExists Then
                MsgBox("This order is billed under invoice No. " & Billdata.Billno)
            Else

            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' Hides the customer-rate group, enables the main panel again and puts focus back on the line
    ''' grid.
    ''' </summary>
    Private Sub BtnRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRate.Click
        Me.GrpCusrate.Visible = False
        Me.PanelMain.Enabled = True
        Me.KtFlex1.Focus()
    End Sub

    Private Sub DgvAddLess_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvAddLess.CellContentClick

    End Sub

    Private Sub TxtCrCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCrCode.TextChanged

    End Sub

    ''' <summary>
    ''' Pressing Enter in the hold list reloads the held bill whose file name is the list's current
    ''' text. The list is hidden before the file is read.
    ''' </summary>
    Private Sub ListHold_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListHold.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim Stid, Qty, Ntot, Discount, Tax, Tot, Srate As Double
            Hfil = Me.ListHold.Text
            Me.ListHold.Visible = False
            Dim xdoc As Xml.XmlDocument = New Xml.XmlDocument()
            Dim xnodes As XmlNodeList
            Dim xN As XmlNode
            Try
                ' A blank selection exits here, which leaves the list hidden and the grid
                ' unchanged.
                If Len(Trim(Hfil)) = 0 Then
                    Exit Sub
                End If
                ' The held bill is read from the hold folder under the program's start folder. If
                ' the load throws, control jumps to the Catch before the grid is cleared, so the
                ' current lines stay as they were.
                xdoc.Load(System.Windows.Forms.Application.StartupPath & "\hold\" & Hfil)

                ' The grid's last row acts as the empty entry row. Each line is written into row
                ' Rows-1 and then one row is added. For example, with Rows = 2 the first line goes
                ' into row 1 with Slno 1, Rows becomes 3, and the next line goes into row 2.
                ClearFlex()
                ' Each Table element under the root element holds one bill line.
                xnodes = xdoc.DocumentElement.SelectNodes("/DocumentElement/Table")

                For Each xN In xnodes

                    Discount = 0.0
                    Tax = 0.0
                    Qty = 0.0
                    Ntot = 0.0
                    Tot = 0.0
                    Srate = 0.0
                    Stid = 0.0
                    ' The product code is put in TxtPc and looked up in the product master, which
                    ' fills ProData. If the product is not found, that line is skipped without any
                    ' message.
                    Me.TxtPc.Text = Trim(RnullS(xN.SelectSingleNode("TRD_PC").InnerText))

                    ProDataFn.GetProMas(Me.TxtPc.Text, ProData)
                    If ProData.CPM_EXIST Then


                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.Slno) = KtFlex1.Rows - 1
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.ItemCode) = Me.TxtPc.Text
                        ' The item name comes from the product master and not from the held file.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.ItemName) = ProData.CPM_NM
                        ' If any of these elements is missing, SelectSingleNode returns Nothing
                        ' and reading InnerText throws. Rows added so far remain, but the rest of
                        ' the file is skipped and the error is shown.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.qty) = Trim(RnullS(xN.SelectSingleNode("TRD_QTY").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.bonus) = rnull(xN.SelectSingleNode("TRD_BUN").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.Free) = Trim(RnullS(xN.SelectSingleNode("TRD_FRQ").InnerText))
                        ' The rate, MRP, tax and amount columns use width 12 with Decpos decimals.
                        ' The discount column uses width 6 with 2 decimals.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.srate) = TransformN(rnull(xN.SelectSingleNode("TRD_SRT").InnerText), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.mrp) = TransformN(rnull(xN.SelectSingleNode("TRD_MRP").InnerText), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.disount) = TransformN(rnull(xN.SelectSingleNode("TRD_DIS").InnerText), 6, 2, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.Tax) = TransformN(rnull(xN.SelectSingleNode("TRD_TAX").InnerText), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.Total) = TransformN(rnull(xN.SelectSingleNode("TRD_TOT").InnerText), 12, Decpos, True, "")

                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.stid) = rnull(xN.SelectSingleNode("TRD_STID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.Batch) = rnull(xN.SelectSingleNode("TRD_INV").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.DisAmt) = TransformN(rnull(xN.SelectSingleNode("TRD_DISAMT").InnerText), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.Taxamt) = TransformN(rnull(xN.SelectSingleNode("TRD_TAXAMT").InnerText), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.Deprt) = RnullS(xN.SelectSingleNode("TRD_DEPT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.Netamnt) = TransformN(rnull(xN.SelectSingleNode("TRD_NRT").InnerText), 12, Decpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.Nar) = RnullS(xN.SelectSingleNode("TRD_DES").InnerText)
                        ' The product code is written to both the ItemCode column and the pc
                        ' column.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.pc) = Me.TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.cesspc) = rnull(xN.SelectSingleNode("TRD_CESS").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.cess2pc) = rnull(xN.SelectSingleNode("TRD_CESS2").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.art) = rnull(xN.SelectSingleNode("TRD_ART").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.cessamt) = rnull(xN.SelectSingleNode("TRD_CESSAMT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.pmid) = rnull(xN.SelectSingleNode("TRD_PMID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, grpcol.uom) = RnullS(xN.SelectSingleNode("TRD_UOM").InnerText)
                        KtFlex1.Rows = KtFlex1.Rows + 1
                    Else

                    End If


                Next

                ' Totals are worked out again from the reloaded lines, and focus moves to the
                ' customer code.
                Calc_Total()
                Me.TxtCrCode.Focus()
            Catch ex As Exception
                ' Any rows added before the error are still counted in the totals before the error
                ' message is shown.
                Calc_Total()
                MsgBox(ex.Message)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Selecting the whole text on entry means typing replaces the offer value instead of adding to
    ''' it.
    ''' </summary>
    Private Sub lblOffer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOffer.GotFocus
        lblOffer.SelectAll()
    End Sub

    Private Sub lblOffer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOffer.LostFocus

        ' Leaving the offer field recalculates the totals.
        Call Calc_Total()
    End Sub

    Private Sub lblOffer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOffer.TextChanged

    End Sub

    Private Sub PanelAddLess_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelAddLess.Paint

    End Sub

    Private Sub Billing_Validating(sender As Object, e As CancelEventArgs) Handles Me.Validating
        ' When the active form has a name other than "Billing", cancellation is cleared. Otherwise
        ' e.Cancel is left as it is.
        If Form.ActiveForm.Name <> "Billing" Then
            e.Cancel = False
        End If
    End Sub

    Private Sub TxtSod_TextChanged(sender As Object, e As EventArgs) Handles TxtSod.TextChanged

    End Sub

    Private Sub CmbBtyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBtyp.SelectedIndexChanged

    End Sub

    Private Sub CmbBtyp_TextChanged(sender As Object, e As EventArgs) Handles CmbBtyp.TextChanged
        ' A change to the bill-type text reloads the copy-format list through Get_Rpt and selects
        ' its first entry.
        Call Get_Rpt(Me.CmbCopyFormat)
        Me.CmbCopyFormat.SelectedIndex = 0
    End Sub
    Private Sub Btnsubexit_Click(sender As Object, e As EventArgs) Handles Btnsubexit.Click
        ' Closing the substitute frame enables the main panel again and returns focus to the
        ' customer code.
        Me.PanelMain.Enabled = True
        Me.FraSub.Visible = False
        TxtCrCode.Focus()
    End Sub

    Private Sub BtnSub_Click(sender As Object, e As EventArgs) Handles BtnSub.Click

        ' PanelMain is disabled while the substitute frame is open, so only the frame can be used.
        ' The search text and the old results are cleared each time it opens.
        Me.PanelMain.Enabled = False
        Me.FraSub.Visible = True
        Me.TxtSub.Text = ""
        Me.Dgvsub.DataSource = Nothing
        Me.TxtSub.Focus()
    End Sub
    Private Sub TxtSub_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSub.Validating

        Dim DTPendingB1 As New DataTable
        Dim Dspendingb As New DataSet
        DTPendingB1 = New DataTable()
        DTPendingB1.Clear()

        ' The grid is bound to an empty table first, so the previous results disappear even if the
        ' query below throws.
        Me.Dgvsub.DataSource = DTPendingB1

        ' The trimmed search text goes to the service together with the connection string. Only
        ' the first table of the returned DataSet is shown.
        Dspendingb = DbService1.fvGetSUBPRODUCTS(m_Constring, Trim(Me.TxtSub.Text), "YOUR_SQL_USER", "YOUR_SQL_PASSWORD")
        DTPendingB1 = Dspendingb.Tables(0)
        Me.Dgvsub.DataSource = DTPendingB1
        Me.Dgvsub.EnableHeadersVisualStyles = False
        Me.Dgvsub.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Me.Dgvsub.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' Every column named here must exist in the returned table; looking up a missing column
        ' name throws.
        With Me.Dgvsub.Columns
            .Item("PM_cod").HeaderText = "Code"
            .Item("PM_nm").HeaderText = "Item"
            .Item("brcod").HeaderText = "Branch"
            .Item("PM_NM").Width = 500
            .Item("PARTNO").Width = 200

        End With

    End Sub

    Private Sub txtBranch_TextChanged(sender As Object, e As EventArgs) Handles txtBranch.TextChanged

    End Sub

    Private Sub PnlHeader_Paint(sender As Object, e As PaintEventArgs) Handles PnlHeader.Paint

    End Sub

    Private Sub KtFlex1_KeyUpEvent(sender As Object, e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub

    Private Sub PanelMain_Paint(sender As Object, e As PaintEventArgs) Handles PanelMain.Paint

    End Sub
    Private Sub DgvPend_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvPend.MouseClick
        Try


            ' Clicking a pending row flips its Sel check box. Any error, such as there being no
            ' current row, is swallowed, and the click then has no effect.
            If Me.DgvPend.Rows(Me.DgvPend.CurrentRow.Index).Cells("Sel").Value = True Then
                Me.DgvPend.Rows(Me.DgvPend.CurrentRow.Index).Cells("Sel").Value = False
            Else
                Me.DgvPend.Rows(Me.DgvPend.CurrentRow.Index).Cells("Sel").Value = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtIdisamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtIdisamt.TextChanged

    End Sub

    Private Sub TxtIdisamt_Validating(sender As Object, e As CancelEventArgs) Handles TxtIdisamt.Validating
        ' The percentage is derived only when both the discount amount and the total are non-zero.
        ' For example, 50 off a total of 1000 gives 50 / 1000 * 100 = 5 percent in TxtDisper
        ' before the totals are recalculated.
        If Val(Me.TxtIdisamt.Text) <> 0 And Val(Me.Lbltot.Text) <> 0 Then
            Me.TxtDisper.Text = Val(Me.TxtIdisamt.Text) / Val(Me.Lbltot.Text) * 100
            Call Calc_Total()
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox1_Validating(sender As Object, e As CancelEventArgs) Handles TextBox1.Validating
        ' Leaving TextBox1 recalculates the totals whatever value was entered.
        Call Calc_Total()
    End Sub

    Private Sub BtnNotesClose_Click(sender As Object, e As EventArgs) Handles BtnNotesClose.Click
        ' Hides the notes panel, enables the main panel again and returns focus to the Notes
        ' button.
        Me.PanelNotes.Visible = False
        Me.PanelMain.Enabled = True
        Me.BtnNotes.Focus()
    End Sub

    Private Sub BtnNotes_Click(sender As Object, e As EventArgs) Handles BtnNotes.Click
        Me.PanelMain.Enabled = False
        ' The notes panel is brought to the front before it is shown so it covers the other
        ' controls, and PanelMain stays disabled until the panel is closed.
        Me.PanelNotes.BringToFront()
        Me.PanelNotes.Visible = True
        Me.TxtNotes.Focus()
    End Sub
End Class
End Namespace
