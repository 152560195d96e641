' Holds the item grid of a rent issue form: keys and validation in the grid KtFlex1 turn typed
' codes into product rows, and the grid is laid out and later copied into a table. The key handler
' and the validate handler share TxtPc, LblError, Qty and ProData as scratch state, and both fill
' the same fixed column positions. ClearFlex sets the 17-column layout that every other method
' here indexes by number. SetGrid reads that layout back into SpDt, while KtFlex1.Tag is emptied
' by ClearFlex and set to "Y" by SaveData before totals are recalculated.
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Namespace allaNia
Partial Public Class RentIssue
    Inherits System.Windows.Forms.Form

    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        ' The current row is captured before any row change, so the row removed by Delete is the
        ' one the cursor was on.
        Dim I As Double
        I = KtFlex1.Row
        If e.keyCode = Keys.Alt And e.keyCode = Keys.F1 Then
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, Nothing)
                Exit Sub
            End If
        ElseIf e.keyCode = Keys.Delete Then
            If MsgBox("Delete Row", MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Information) = MsgBoxResult.Ok Then
                ' With only the header and one data row left, a spare row is added first, so
                ' removing the chosen row still leaves one blank entry row (Rows 2 becomes 3, then
                ' back to 2).
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                    KtFlex1.Row = KtFlex1.Rows - 1
                End If
                KtFlex1.RemoveItem(I)
                ' After removal, an otherwise empty grid puts the cursor back on row 1 in the code
                ' column, and otherwise the cursor moves down one row when a row exists below it.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Col = 2
                    KtFlex1.Col = 1
                    KtFlex1.Row = 1
                ElseIf KtFlex1.Rows > KtFlex1.Row + 1 Then
                    KtFlex1.Row = KtFlex1.Row + 1
                End If
                ' Row 0 is the header, so the cursor is kept on a data row.
                If KtFlex1.Row = 0 Then KtFlex1.Row = 1
                Calc_Total()
                Exit Sub
            End If
        ElseIf e.keyCode = Keys.F3 Then
            ' F3 in the code column runs the product search with LblError as an in/out buffer: its
            ' text seeds the search and receives the chosen code.
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                ' A non-blank pick is validated as if it had been typed, which fills the name and
                ' the hidden columns.
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        ElseIf e.keyCode = Keys.F8 Then
            If Len(Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1))) Then
                ' On column 3, the text being edited is written to the cell before the quantity is
                ' read.
                If KtFlex1.Col = 3 Then KtFlex1.TextMatrix(KtFlex1.Row, 3) = Val(KtFlex1.CtlText)
                ' F8 copies the row's code and quantity into TxtPc and Qty, then shows stock with
                ' a first argument of 1 for a quantity of zero or more and 0 otherwise (a quantity
                ' of -2 passes 0).
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3))
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                DgStock.Focus()
            Else

            End If
        Else
        End If
    End Sub

    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate

        Dim mdv As New DataTable
        If KtFlex1.Col = 1 Then
            ' A lone "." in the code column ends entry and moves focus to the print button.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                BtnPrint.Focus()
            Else

                ' The typed text is resolved to a product code through GetBarcode with the store
                ' id and branch, and that code is then looked up into ProData.
                TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")
                ProDataFn.GetProMas(TxtPc.Text, ProData)
                KtFlex1.CtlText = TxtPc.Text
                ' For an unknown code, the search opens seeded with the typed text, and a
                ' non-blank pick sends Enter to run validation again. Valid = False keeps the
                ' cursor in the cell.
                If ProData.CPM_EXIST = False Then

                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    m_srchpromasBILL(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{enter}")
                    End If
                    LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
                    KtFlex1.Refresh()

                    KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM
                    KtFlex1.TextMatrix(KtFlex1.Row, 13) = ProData.CPM_ID
                    ' Column 12 holds the code last validated on this row, so pack (4 and 14) and
                    ' tax (6) are only overwritten when the code changes, and re-validating the
                    ' same code keeps the values already there.
                    If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 12))) Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull(ProData.CPM_UN)
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, "")
                        KtFlex1.TextMatrix(KtFlex1.Row, 14) = (rnull(ProData.CPM_UN))
                        KtFlex1.Refresh()
                    End If
                    ' The validated code is recorded here, which is what the column 12 comparison
                    ' above relies on next time.
                    KtFlex1.TextMatrix(KtFlex1.Row, 12) = Trim(RnullS(TxtPc.Text))
                    ' The store id and ProData.CPm_Inv go into the hidden columns 8 and 9, which
                    ' SetGrid later copies to CRD_STID and CRD_INV.
                    KtFlex1.TextMatrix(KtFlex1.Row, 8) = Stid
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = ProData.CPm_Inv

                    Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3))
                End If
            End If
        ElseIf KtFlex1.Col > 4 Then
            Calc_Total()
        ElseIf KtFlex1.Col = 3 Then
            TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))

        End If
    End Sub
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 9
        ' Fixed rows are dropped first so the row count can go to zero and the grid can be
        ' cleared. Rows = 2 then leaves the header plus one blank entry row.
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = RGB(62, 122, 172)
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1

        KtFlex1.Cols = 17
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 6000
        KtFlex1.ColWidth(3) = 1200
        ' A width of zero hides a column; 4, 8, 9 and 11 to 16 are hidden here, and 6 and 10 are
        ' hidden below.
        KtFlex1.ColWidth(4) = 0
        KtFlex1.ColWidth(5) = 1200
        KtFlex1.ColWidth(6) = 1200
        KtFlex1.ColWidth(7) = 1200
        KtFlex1.ColWidth(8) = 0
        KtFlex1.ColWidth(9) = 0
        KtFlex1.ColWidth(10) = 1200
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0

        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "Code"
        KtFlex1.TextMatrix(0, 2) = "Product                 "
        KtFlex1.TextMatrix(0, 3) = "Qty"
        KtFlex1.TextMatrix(0, 4) = "PACK"
        KtFlex1.TextMatrix(0, 5) = "Rate"
        KtFlex1.TextMatrix(0, 6) = "Tax%"
        KtFlex1.TextMatrix(0, 7) = "Amount"
        KtFlex1.TextMatrix(0, 8) = "STID"
        KtFlex1.TextMatrix(0, 9) = "INV"
        KtFlex1.TextMatrix(0, 10) = "Tax Amount"
        KtFlex1.TextMatrix(0, 11) = "Remark"
        KtFlex1.TextMatrix(0, 12) = "Ocod"
        KtFlex1.TextMatrix(0, 13) = "PMID"
        KtFlex1.TextMatrix(0, 14) = "PMUN"
        KtFlex1.TextMatrix(0, 15) = "STOCK"
        KtFlex1.TextMatrix(0, 16) = "SPACK"
        KtFlex1.ColWidth(6) = 0
        KtFlex1.ColWidth(10) = 0
        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ValidChar = Valid_string
        ' The cursor passes over these columns, so of the visible columns only Code, Qty and Rate
        ' take input.
        KtFlex1.SkipCol = "00,02,04,06,07,09,10"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        ' Qty and Rate use m_Iqtypos decimal places, and Tax% uses m_IDecpos.
        KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(11, Flexsg.sgFormat.General, 25, 0)

        Calc_Total()
        KtFlex1.Row = 1
        ' An empty Tag marks a fresh grid, while SaveData sets it to "Y" before its own Calc_Total
        ' call.
        KtFlex1.Tag = ""
    End Sub
    Private Sub ClearItems()
        TxtPc.Text = ""

        LblStock.Text = ""
    End Sub
    Private Sub SaveData()
        KtFlex1.Tag = "Y"
        Calc_Total()
        ' Calc_Total runs before Setdata so the saved figures reflect the grid as it stands.
        If Setdata() = True Then
        Else
        End If
    End Sub
    Private Sub SetGrid()
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "Code"
        KtFlex1.TextMatrix(0, 2) = "Product                 "
        KtFlex1.TextMatrix(0, 3) = "Qty"
        KtFlex1.TextMatrix(0, 4) = "PACK"
        KtFlex1.TextMatrix(0, 5) = "Rate"
        KtFlex1.TextMatrix(0, 6) = "Tax%"
        KtFlex1.TextMatrix(0, 7) = "Amount"
        KtFlex1.TextMatrix(0, 8) = "STID"
        KtFlex1.TextMatrix(0, 9) = "INV"
        KtFlex1.TextMatrix(0, 10) = "Tax Amount"
        KtFlex1.TextMatrix(0, 11) = "Remark"
        KtFlex1.TextMatrix(0, 12) = "Ocod"
        KtFlex1.TextMatrix(0, 13) = "PMID"
        KtFlex1.TextMatrix(0, 14) = "PMUN"
        KtFlex1.TextMatrix(0, 15) = "STOCK"
        KtFlex1.TextMatrix(0, 16) = "SPACK"
        ' Grid columns 0 to 13 map in order onto the 14 CRD_ columns. Columns 14 to 16 (PMUN,
        ' STOCK, SPACK) are not copied.
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_SNO", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_PMCOD", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("PM_NM", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_QTY", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_BUN", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_RATE", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_TAX", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_TOT", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_STID", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_INV", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_TAXAMT", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_DES", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_OCOD", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CRD_PMID", GetType(String)))

        ' Rows with a blank code are skipped, and CRD_SNO takes the grid row index, so with rows 1
        ' and 3 filled the serials are 1 and 3.
        For I As Integer = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) Then
                ' Numeric columns pass through rnull and text columns (code, name, remark, old
                ' code) through RnullS before being stored as strings.
                SpDt.Rows.Add(I, RnullS(KtFlex1.TextMatrix(I, 1)), RnullS(KtFlex1.TextMatrix(I, 2)), rnull(KtFlex1.TextMatrix(I, 3)), rnull(KtFlex1.TextMatrix(I, 4)), rnull(KtFlex1.TextMatrix(I, 5)), rnull(KtFlex1.TextMatrix(I, 6)), rnull(KtFlex1.TextMatrix(I, 7)), rnull(KtFlex1.TextMatrix(I, 8)), rnull(KtFlex1.TextMatrix(I, 9)), rnull(KtFlex1.TextMatrix(I, 10)), RnullS(KtFlex1.TextMatrix(I, 11)), RnullS(KtFlex1.TextMatrix(I, 12)), rnull(KtFlex1.TextMatrix(I, 13)))
            End If
        Next
    End Sub
End Class
End Namespace
