' Reloads a held bill from an XML file in the application's hold folder into the KtFlex1 grid,
' writing one row per saved line whose product code exists in the product master, and then
' recalculates the totals. It also runs a sub-product lookup panel (FraSub), which queries the
' service with the typed text and formats the result grid. A supplier-selection panel (FraSel)
' copies its checked list items into the form-level Dt table before calling Update_BIll. Opening a
' panel disables PanelMain, and closing it re-enables PanelMain. The form fields Hfil, Dt,
' ProData, Qty and Stid are shared with the rest of the form.
Imports AxProject1
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Xml
Imports allaNia.DBService
Imports allaNia.BarCode
Namespace allaNia
Partial Public Class RFP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Enter acts, and the file name comes from the list's current text.
    ''' </summary>
    Private Sub ListHold_KeyDown(sender As Object, e As KeyEventArgs) Handles ListHold.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim xd As Double
            Dim xf As Double
            Dim xT As Double
            Dim xR As Double
            Dim XMRP As Double
            '-------------------------
            'XmlDocument to hold out xml Data
            Dim doc As New System.Xml.XmlDocument()
            'Select nodes
            Dim NodeList As XmlNodeList
            Dim Node As XmlNode
            ' The list is hidden before the load starts, so it closes even when the selection is
            ' blank or the load fails.
            Hfil = ListHold.Text
            ListHold.Visible = False
            Try
                ' A blank selection leaves before ClearFlex, so the grid keeps its current rows.
                If Len(Trim(Hfil)) = 0 Then Exit Sub
                ' A missing file or malformed XML throws here, before ClearFlex, so the handler
                ' below re-totals the grid as it was.
                doc.Load(Application.StartupPath & "\hold\" & Hfil)
                ClearFlex()
                '/////////////////////////////////////////////////////////
                NodeList = doc.DocumentElement.SelectNodes("/DocumentElement/Table")
                For Each Node In NodeList
                    xR = 0
                    xf = 0
                    ' The form-level Qty and Stid are zeroed for every saved line.
                    Qty = 0
                    XMRP = 0
                    xT = 0
                    xd = 0
                    Stid = 0
                    ' The code goes through the TxtPc text box, so after the loop the box shows
                    ' the last line's code.
                    TxtPc.Text = Trim(RnullS(Node.SelectSingleNode("TRD_PC").InnerText))
                    ProDataFn.GetProMas(TxtPc.Text, ProData)
                    ' Lines whose code is not in the product master are skipped, so the serial
                    ' numbers in column 0 stay contiguous.
                    If ProData.CPM_EXIST Then
                        ' Each line fills the grid's last row and then adds one more, so a blank
                        ' row always stays at the end. For example, with Rows = 3 the item goes
                        ' into row 2 with serial 2, and Rows becomes 4.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Trim(RnullS(Node.SelectSingleNode("TRD_QTY").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(Node.SelectSingleNode("TRD_BUN").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(RnullS(Node.SelectSingleNode("TRD_FRQ").InnerText))
                        ' Amount columns are formatted through TransformN with 12 and m_IDecpos,
                        ' while the discount in column 8 uses 6 and 2.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(Node.SelectSingleNode("TRD_SRT").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(Node.SelectSingleNode("TRD_MRP").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(Rnull(Node.SelectSingleNode("TRD_DIS").InnerText), 6, 2, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(Rnull(Node.SelectSingleNode("TRD_TAX").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(Rnull(Node.SelectSingleNode("TRD_TOT").InnerText), 12, m_IDecpos, True, "")
                        ' Columns 11, 12 and 19 to 23 keep the rnull value unformatted.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = rnull(Node.SelectSingleNode("TRD_STID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = rnull(Node.SelectSingleNode("TRD_INV").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(Rnull(Node.SelectSingleNode("TRD_DISAMT").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(Rnull(Node.SelectSingleNode("TRD_TAXAMT").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = RnullS(Node.SelectSingleNode("TRD_DEPT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(Rnull(Node.SelectSingleNode("TRD_NRT").InnerText), 12, m_IDecpos, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(Node.SelectSingleNode("TRD_DES").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(Node.SelectSingleNode("TRD_CESS").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(Node.SelectSingleNode("TRD_CESS2").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(Node.SelectSingleNode("TRD_ART").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(Node.SelectSingleNode("TRD_CESSAMT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(Node.SelectSingleNode("TRD_PMID").InnerText)
                        KtFlex1.Rows += 1
                    End If
                Next
                ' Totals are recalculated here when every node was read; an element missing
                ' part-way ends the reload with the rows added so far, which the handler below
                ' totals before reporting the error.
                Calc_Total()
            Catch ex As Exception
                Calc_Total()
                ' The message appears after the partial rows have been totalled.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub PanelMain_Paint(sender As Object, e As PaintEventArgs) Handles PanelMain.Paint

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles Txtnar.TextChanged

    End Sub

    Private Sub KtFlex1_KeyUpEvent(sender As Object, e As __KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub
    ''' <summary>
    ''' Closes the customer-rate group and returns the user to the grid.
    ''' </summary>
    Private Sub BtnRate_Click(sender As Object, e As EventArgs) Handles BtnRate.Click
        GrpCusrate.Visible = False
        PanelMain.Enabled = True
        KtFlex1.Focus()
    End Sub

    ''' <summary>
    ''' Disabling PanelMain keeps the user in the sub panel until Btnsubexit. The previous search
    ''' text and results are cleared, but LblSub is not.
    ''' </summary>
    Private Sub BtnSub_Click(sender As Object, e As EventArgs) Handles BtnSub.Click

        PanelMain.Enabled = False
        FraSub.Visible = True
        FraSub.BringToFront()
        TxtSub.Text = ""
        Dgvsub.DataSource = Nothing
        TxtSub.Focus()
    End Sub

    ''' <summary>
    ''' The lookup runs when focus leaves TxtSub, and e.Cancel is never set, so focus always moves
    ''' on.
    ''' </summary>
    Private Sub TxtSub_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtSub.Validating
        Dim Dt As New DataTable
        Dim Ds As New DataSet
        Dt = New DataTable
        Dt.Clear()
        ' The grid is first bound to an empty table, so it shows nothing if the service call
        ' throws.
        Dgvsub.DataSource = Dt
        Ds = DbService1.fvGetSUBPRODUCTS(m_Constring, Trim(TxtSub.Text), "<service-user>", "<service-password>")
        Dt = Ds.Tables(0)
        Dgvsub.DataSource = Dt
        ' The label shows the first row's SC_cod and SC_NM only when rows come back. Otherwise it
        ' keeps its earlier text.
        If Ds.Tables(0).Rows.Count > 0 Then
            LblSub.Text = RnullS(Ds.Tables(0).Rows(0)("SC_cod")) & " " & RnullS(Ds.Tables(0).Rows(0)("SC_NM"))
        End If
        Dgvsub.EnableHeadersVisualStyles = False
        Dgvsub.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgvsub.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' Every column named below must exist in the returned table, or this block throws. Name
        ' lookups are case-insensitive, so PM_nm and PM_NM address the same column.
        With Dgvsub.Columns
            .Item("PM_cod").HeaderText = "Code"
            .Item("PM_nm").HeaderText = "Item"
            .Item("brcod").HeaderText = "Branch"
            .Item("PM_NM").Width = 500
            .Item("PARTNO").Width = 200
            .Item("SC_COD").Visible = False
            .Item("SC_NM").Visible = False
            .Item("Stock").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str puts a leading space before a positive number, which Trim removes. For example,
            ' m_Iqtypos = 3 gives "N3", which shows 1234.5 as 1,234.500.
            .Item("stock").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))

            .Item("Rate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Rate").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

            .Item("C_Price").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("C_Price").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("C_Price").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
        End With

    End Sub

    ''' <summary>
    ''' Clears LblSub here because opening the panel does not.
    ''' </summary>
    Private Sub Btnsubexit_Click(sender As Object, e As EventArgs) Handles Btnsubexit.Click
        PanelMain.Enabled = True
        FraSub.Visible = False
        LblSub.Text = ""


    End Sub

    Private Sub TxtCrCode_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TxtDisper_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnSupOk_Click(sender As Object, e As EventArgs) Handles BtnSupOk.Click
        ' DefaultButton2 makes No the default, and choosing No leaves the panel open with nothing
        ' changed.
        If (MsgBox("Confirm", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question +
        MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
            Exit Sub
        End If
        FraSel.Visible = False
        ' Dt is rebuilt on each confirmation with the columns Sel, CODE and NAME.
        Dt = New DataTable
        Dt.Clear()
        Dt.Columns.Add(New DataColumn("Sel", GetType(String)))
        Dt.Columns.Add(New DataColumn("CODE", GetType(String)))
        Dt.Columns.Add(New DataColumn("NAME", GetType(String)))
        '-------
        For I = 0 To ListCom.Items.Count - 1
            If ListCom.Items(I).Checked = True Then
                ' CODE is taken from SubItems(1) and NAME from SubItems(0). Unchecked items are
                ' left out, so Dt has no rows when nothing is checked.
                Dt.Rows.Add("true", RnullS(ListCom.Items(I).SubItems(1).Text), RnullS(ListCom.Items(I).SubItems(0).Text))
            End If
        Next
        Update_BIll()
    End Sub

    Private Sub ChkSel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSel.CheckedChanged
        ' The caption is set inside the loop, so with an empty list the check box text does not
        ' change.
        For I = 0 To ListCom.Items.Count - 1
            If ChkSel.Checked = True Then
                ListCom.Items(I).Checked = True
                ChkSel.Text = "Deselect All"
            Else
                ListCom.Items(I).Checked = False
                ChkSel.Text = "Select All"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes without building Dt or calling Update_BIll.
    ''' </summary>
    Private Sub BtnSupclose_Click(sender As Object, e As EventArgs) Handles BtnSupclose.Click
        FraSel.Visible = False
        KtFlex1.Focus()
    End Sub
End Class
End Namespace
