' Runs an entry grid (KtFlex1) where each row takes a product code, along with a stock picker
' (FraStock holding DgStock) that lists stock lines for the product in TxtFromCode. Validating
' column 1 resolves the typed value through ProDataFn into the shared ProData record and fills the
' name, rate and ID columns. Validating column 3 opens the picker through Showstock. Pressing
' Enter in the picker stores the chosen line's ST_ID in Stid and in grid column 9. ProData is
' shared form state: whichever GetProMas call ran last, from the grid or from TxtFromCode, decides
' the product that later steps use.
Namespace allaNia
Partial Public Class JOBCONVERSION
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DgStock with the stock lines returned for the from code, supplier, branch and the
    ''' given Id, and adds their quantities into TUstock. It shows that total in LblStock, with the
    ''' raw number kept in its Tag, then shows the picker with focus on the grid so DgStock_KeyDown
    ''' can take the choice.
    ''' </summary>
    Private Sub Showstock(ByVal Id As Object)
        Dim dt1 As New DataTable
        Dim dtpack As New DataTable
        Dim sstr As String
        Dim qty As Double
        DgStock.Refresh()
        dtpack = New DataTable
        Tstock = 0 : TUstock = 0

        ' The call fills dt1, and every row must carry ST_VN, ST_DT, ST_QTY, ST_rn, ST_bdt and
        ' ST_ID, or the loop below throws.
        BilldataFn.GetStockshowFORPRODUCTION(Trim(TxtFromCode.Text), Trim(txtSupCode.Text), dt1, Id, Trim(txtBranch.Text))

        ' All picker columns are strings, because the loop below preformats the dates and the
        ' quantity before adding them.
        dtpack.Columns.Add(New DataColumn("ST_VN", GetType(String)))
        dtpack.Columns.Add(New DataColumn("ST_DT", GetType(String)))
        dtpack.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        dtpack.Columns.Add(New DataColumn("ST_RN", GetType(String)))
        dtpack.Columns.Add(New DataColumn("ST_BDT", GetType(String)))
        dtpack.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        qty = 0
        For Each Roww As DataRow In dt1.Rows

            ' TUstock adds up the raw quantities before they are formatted, and it drives both the
            ' total label and the pack breakdown below.
            TUstock += rnull(Roww.Item("ST_QTY"))
            dtpack.Rows.Add(RnullS(Roww.Item("ST_VN")), Format(Roww.Item("ST_DT"), "dd-MM-yyyy"),
                            TransformN(rnull(Roww.Item("ST_QTY")), 10, m_Iqtypos, True, ""), RnullS(Roww.Item("ST_rn")), Format(Roww.Item("ST_bdt"), "dd-MM-yyyy"),
                             rnull(Roww.Item("ST_ID")))

        Next
        ' The grid is bound once its rows are in (Mono leaves a grid filled after binding without a
        ' current row, which Enter reads); the binding creates the columns that the With block
        ' below looks up by name, so the With block must stay after this line.
        DgStock.DataSource = dtpack
        LblStock.Text = TransformN(TUstock, 8, 0, True, "")
        LblStock.Tag = TUstock
        Dim W, X, Z As Double
        DgStock.EnableHeadersVisualStyles = False

        DgStock.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgStock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgStock.Columns
            .Item("ST_VN").Width = 100
            .Item("ST_VN").HeaderText = "GRN"
            .Item("ST_VN").DisplayIndex = 0
            .Item("ST_VN").ReadOnly = True

            .Item("ST_DT").Width = 80
            .Item("ST_DT").HeaderText = "Date"
            .Item("ST_DT").DisplayIndex = 1
            .Item("ST_DT").ReadOnly = True

            .Item("ST_QTY").Width = 100
            .Item("ST_QTY").HeaderText = ".Qty"
            .Item("ST_QTY").DisplayIndex = 2
            .Item("ST_QTY").ReadOnly = True
            .Item("ST_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))

            .Item("ST_RN").Width = 100
            .Item("ST_RN").HeaderText = "DC No."
            .Item("ST_RN").DisplayIndex = 3
            .Item("ST_RN").ReadOnly = True


            .Item("ST_ID").Width = 100
            .Item("ST_ID").HeaderText = "Pack"
            .Item("ST_ID").DisplayIndex = 5
            .Item("ST_ID").ReadOnly = True


            ' ST_ID stays hidden, but its cell is the one DgStock_KeyDown reads when Enter picks a
            ' line.
            .Item("ST_ID").Visible = False
            .Item("ST_BDT").HeaderText = "Date"
            .Item("ST_BDT").Width = 100

        End With
        ' Splits TUstock into counts of the three pack sizes in ProData: W of CPM_UN, X of CPM_Q1
        ' and Z of CPM_Q2. It divides by the strictly largest size first, then by the next largest
        ' on what remains, passing each count through ConInt. If two sizes tie for largest, none
        ' of the three blocks below runs and all three counts stay 0.
        W = 0 : X = 0 : Z = 0

        If ProData.CPM_UN > ProData.CPM_Q1 And ProData.CPM_UN > ProData.CPM_Q2 Then
            W = ConInt(TUstock / ProData.CPM_UN)
            ' When Q1 is greater than Q2, X comes from what W's packs leave, then Z from what both
            ' leave, and a zero Q2 skips Z so nothing is divided by zero.
            If ProData.CPM_Q1 > ProData.CPM_Q2 Then
                X = rnull(W) * ProData.CPM_UN
                X = TUstock - X
                X = ConInt(X / ProData.CPM_Q1)
                If ProData.CPM_Q2 <> 0 Then
                    Z = W * ProData.CPM_UN
                    Z = Z + (X * ProData.CPM_Q1)
                    Z = TUstock - Z
                    Z = ConInt(Z / ProData.CPM_Q2)
                End If
            Else
                ' Here Q2 is at least Q1, so Z is taken before X, and each division is guarded
                ' against a zero size.
                If ProData.CPM_Q2 <> 0 Then
                    Z = W * ProData.CPM_UN
                    Z = TUstock - Z
                    Z = ConInt(Z / ProData.CPM_Q2)
                End If
                If ProData.CPM_Q1 <> 0 Then
                    X = W * ProData.CPM_UN
                    X = X + (Z * ProData.CPM_Q2)
                    X = TUstock - X
                    X = ConInt(X / ProData.CPM_Q1)
                End If
            End If
        End If
        ' Uses the same scheme with CPM_Q1 as the largest size, so X is counted first.
        If ProData.CPM_Q1 > ProData.CPM_UN And ProData.CPM_Q1 > ProData.CPM_Q2 Then
            X = ConInt(TUstock / ProData.CPM_Q1)
            If ProData.CPM_UN > ProData.CPM_Q2 Then
                W = X * ProData.CPM_Q1
                W = TUstock - W
                W = ConInt(W / ProData.CPM_UN)
                If ProData.CPM_Q2 <> 0 Then
                    Z = W * ProData.CPM_UN
                    Z = Z + (X * ProData.CPM_Q1)
                    Z = TUstock - Z
                    Z = ConInt(Z / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    Z = X * ProData.CPM_Q1
                    Z = TUstock - Z
                    Z = ConInt(Z / ProData.CPM_Q2)
                End If
                If ProData.CPM_UN <> 0 Then
                    W = Z * ProData.CPM_Q2
                    W = W + (X * ProData.CPM_Q1)
                    W = TUstock - W
                    W = ConInt(W / ProData.CPM_UN)
                End If
            End If
        End If
        ' Uses the same scheme with CPM_Q2 as the largest size, so Z is counted first.
        If ProData.CPM_Q2 > ProData.CPM_UN And ProData.CPM_Q2 > ProData.CPM_Q1 Then
            Z = ConInt(TUstock / ProData.CPM_Q2)
            If ProData.CPM_UN > ProData.CPM_Q1 Then
                W = Z * ProData.CPM_Q2
                W = TUstock - W
                W = ConInt(W / ProData.CPM_UN)
                If ProData.CPM_Q1 <> 0 Then
                    X = W * ProData.CPM_UN
                    X = X + (Z * ProData.CPM_Q2)
                    X = TUstock - X
                    X = ConInt(X / ProData.CPM_Q1)
                End If
            Else
                If ProData.CPM_Q1 <> 0 Then
                    X = Z * ProData.CPM_Q2
                    X = TUstock - X
                    X = ConInt(X / ProData.CPM_Q1)
                End If
                If ProData.CPM_UN <> 0 Then
                    W = Z * ProData.CPM_Q2
                    W = W + (X * ProData.CPM_Q1)
                    W = TUstock - W
                    W = ConInt(W / ProData.CPM_UN)
                End If
            End If
        End If
        ' Lists each nonzero count with its pack name and size, and gives NIL for a zero total or
        ' all-zero counts. Example: sizes 12, 12 and 1 tie at the top, so W, X and Z stay 0, and a
        ' total of 30 still yields NIL through the length check.
        sstr = ""
        If Not TUstock = 0 Then
            If Not W = 0 Then sstr = Trim(Str(W)) & " " & ProData.CPM_UNP & "(" & Trim(Str(ProData.CPM_UN)) & ") - "
            If Not X = 0 Then sstr = sstr & " " & Trim(Str(X)) & " " & ProData.CPM_P1 & "(" & Trim(Str(ProData.CPM_Q1)) & ") - "
            If Not Z = 0 Then sstr = sstr & " " & Trim(Str(Z)) & " " & ProData.CPM_P2 & "(" & Trim(Str(ProData.CPM_Q2)) & ")  "
        Else
            sstr = "NIL"
        End If
        If Len(Trim(sstr)) = 0 Then sstr = "NIL"
        FraStock.Visible = True
        DgStock.Focus()
    End Sub
    ''' <summary>
    ''' Setting Valid to False rejects the cell. Column 1 resolves a product, column 3 opens the
    ''' stock picker, and columns 3 and 4 recompute totals through Calc_Total.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim dt As New DataTable
        Dim RSS As String

        If KtFlex1.Col = 1 Then
            ' A lone "." in the code column ends entry and moves focus to the save button.
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = "." Then
                Btnsave.Focus()
                Exit Sub
            End If
            ' Resolves the typed value through GetBarcode with the current Stid and branch, then
            ' loads the result from the product master, overwriting the shared ProData.
            TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")
            ProDataFn.GetProMas(TxtPc.Text, ProData)
            If Not ProData.CPM_EXIST Then

                ' For an unknown non-empty code, the typed text seeds the m_srchpromas search
                ' through LblError. A non-empty pick is written back and Enter is sent so the cell
                ' validates again with it, while this attempt is still rejected.
                If Not Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))
                    m_srchpromas(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 1, LblError.Text)
                    KtFlex1.Refresh()
                    If Not Len(Trim(LblError.Text)) = 0 Then
                        SendKeys.Send("{enter}")
                    End If

                    LblError.Text = ""

                End If
                KtFlex1.Valid = False
            Else
                ' Only products with CPm_Inv equal to 3 are accepted, matching the PM_INV filter
                ' on the F3 search of TxtFromCode.
                If Not ProData.CPm_Inv = 3 Then
                    KtFlex1.Valid = False : Exit Sub
                End If
                KtFlex1.CtlText = TxtPc.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, 1, TxtPc.Text)
                KtFlex1.Refresh()
                KtFlex1.set_TextMatrix(KtFlex1.Row, 2, ProData.CPM_NM)
                ' Column 7 holds the code last accepted for this row. The rate (column 4) and ID
                ' (column 6) reload only when the code changes, so validating the same code again
                ' keeps an edited rate.
                If Trim(RnullS(KtFlex1.get_TextMatrix(CInt(KtFlex1.Row), 1))) <> Trim(RnullS(KtFlex1.get_TextMatrix(CInt(KtFlex1.Row), 7))) Then
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 4, TransformN(rnull(ProData.CPM_PRT), 12, 2, True, ""))
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 6, CStr(ProData.CPM_ID))
                End If

                KtFlex1.set_TextMatrix(KtFlex1.Row, 7, Trim(RnullS(TxtPc.Text)))
                Exit Sub
            End If


        End If
        KtFlex1.Tag = "10"
        ' Column 3 opens the stock picker, and the chosen line comes back through DgStock_KeyDown
        ' into Stid and column 9.
        If KtFlex1.Col = 3 Then
            Showstock(Stid)

        End If
        If KtFlex1.Col = 3 Or KtFlex1.Col = 4 Then
            Calc_Total()
        End If

    End Sub

    Private Sub KtFlex1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.LostFocus
        On Error Resume Next

    End Sub

    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange

        ' Column 0 is rewritten with the row number on every cursor move.
        KtFlex1.set_TextMatrix(KtFlex1.Row, 0, CStr(KtFlex1.Row))

        ' A row cannot be edited past column 1 until it has a product code, so the cursor is sent
        ' back there.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub txtBillNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtVouNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVouNo.TextChanged

    End Sub

    Private Sub DgStock_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgStock.KeyDown
        ' Enter copies the selected line's hidden ST_ID into Stid and grid column 9 and returns
        ' focus to KtFlex1. Escape closes the picker with 0 in column 9 but leaves Stid unchanged.
        If e.KeyCode = Keys.Enter Then
            Stid = rnull(Me.DgStock.Rows(DgStock.CurrentRow.Index).Cells("ST_ID").Value)
            KtFlex1.set_TextMatrix(KtFlex1.Row, 9, CStr(Stid))

            FraStock.Visible = False
            KtFlex1.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            FraStock.Visible = False

            KtFlex1.set_TextMatrix(KtFlex1.Row, 9, CStr(0))

        End If
    End Sub

    Private Sub TxtFromCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFromCode.KeyDown
        ' F3 opens the product search limited to PM_INV = 3.
        If e.KeyCode = Keys.F3 Then m_srchpromas(TxtFromCode, "ISNULL(PM_INV,0)=3")

    End Sub

    Private Sub TxtFromCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromCode.TextChanged

    End Sub

    Private Sub FraStock_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FraStock.Enter

    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus in TxtFromCode until it names an existing product with CPM_Inv
    ''' equal to 3. On success, the product's name goes to LblFromcode and its ID to the Tag.
    ''' </summary>
    Private Sub TxtFromCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtFromCode.Validating
        ProDataFn.GetProMas(Trim(TxtFromCode.Text), ProData)

        If ProData.CPM_Exist Then
            If Not ProData.CPM_Inv = 3 Then
                e.Cancel = True
                Exit Sub
            End If
            LblFromcode.Text = ProData.CPM_NM
            TxtFromCode.Tag = ProData.CPM_ID

        Else
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub LblFromcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblFromcode.TextChanged

    End Sub
End Class
End Namespace
