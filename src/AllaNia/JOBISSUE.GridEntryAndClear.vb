' Runs the item grid on the job issue form: it handles shortcut keys, validates each edited cell,
' and rebuilds the item and payment grids. A code typed in column 1 is resolved through ProDataFn
' into the shared ProData record. That record fills the row's hidden columns (rate, MRP, tax,
' cess, pack, product id), and edits beyond column 2 then call Calc_Total. ClearFlex defines the
' 31-column layout, and every other method reads cells by those fixed indexes, so column positions
' must stay in step. Qty, Avgcost, TxtPc and LblError act as shared scratch values between these
' methods and Showstock.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting.Preview
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing
Imports System.Windows.Forms
Namespace allaNia
Partial Public Class JOBISSUE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F1 prints when there is a net amount, F2 re-enters or pastes the cell text, F3 searches
    ''' products in the code column, and F8 opens the stock panel for a row that has a code.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(sender As Object, e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim I As Integer
        Dim Str As String
        Dim SelCode As Double
        SelCode = KtFlex1.Row
        If e.keyCode = Keys.F1 Then
            ' Val gives 0 for empty or non-numeric text, so F1 only prints once the net label
            ' holds a nonzero amount.
            If Val(LblNet.Text) <> 0 Then
                Call BtnPrint_Click(Me, Nothing)
                Exit Sub
            End If
        End If
        If e.keyCode = Keys.F2 Then
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            Str = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            ' With an empty cell, F2 pastes the clipboard with CR and LF removed and validates it
            ' as if it were typed; for example "1234" followed by a line break becomes "1234".
            If Trim(Str) = "" Then
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), vbCr, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
            Else
                ' "%" is a modifier sign to SendKeys, so it is spelled out before the text is
                ' replayed; "10%" is sent as "10 PERCENT". A character that SendKeysChar or Send
                ' cannot handle is sent as "-" instead.
                Str = Replace(Str, "%", " PERCENT")
                For I = 1 To Len(Str)
                    Try
                        System.Windows.Forms.SendKeys.Send(SendKeysChar(Mid(Str, I, 1)))
                    Catch ex As Exception
                        System.Windows.Forms.SendKeys.Send("-")
                    End Try
                Next I
            End If
            KtFlex1.Focus()
            Exit Sub
        End If

        If e.keyCode = Keys.F3 Then
            ' LblError carries the text into m_srchpromasBILL, which writes the chosen code back
            ' into it; an empty result means nothing was picked.
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                Call m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
            Exit Sub
        End If
        If e.keyCode = Keys.F8 Then
            If Len(Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> 0 Then
                ' When editing the pack column, the typed value is committed first so that the
                ' stock view reads the current pack.
                If KtFlex1.Col = 4 Then KtFlex1.TextMatrix(KtFlex1.Row, 4) = Val(KtFlex1.CtlText)
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
                ' Showstock's first argument is 1 for a quantity of zero or more and 0 for a
                ' negative one; here the quantity is taken from the pack column 4.
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                FraStock.Visible = True
                DgStock.Focus()
            Else

            End If
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' In column 1 the code is resolved into a product and loads its defaults, in column 17 the
    ''' remark is proper-cased, and in other columns the rate is checked against cost before totals
    ''' are recalculated.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(sender As Object, e As EventArgs) Handles KtFlex1.KtValidate
        Dim Dt As New DataTable
        Dim Str As String
        If KtFlex1.Col = 1 Then
            ' The typed text goes through GetBarcode for this store and branch, then the price
            ' lookup for the customer code on m_Date fills ProData.
            TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")
            ProDataFn.GetProMasCONPRICE(Trim(TxtCrCode.Text), TxtPc.Text, Format(m_Date, "yyyy-MM-dd"), ProData)
            KtFlex1.CtlText = TxtPc.Text
            ' For an unknown product the search list opens; if a code is picked, Enter is sent so
            ' the grid validates it again. Valid = False keeps the current entry rejected.
            If Not ProData.CPM_EXIST Then
                LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                Call m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{enter}")
                End If
                LblError.Text = ""
                KtFlex1.Valid = False
            ElseIf ProData.CPm_Inv = 3 Then
                KtFlex1.Valid = False
            ElseIf ProData.Inactive = 1 Then
                MsgBox("Inactive product")
                KtFlex1.Valid = False
                KtFlex1.Focus()
            Else
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
                KtFlex1.Refresh()
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                KtFlex1.TextMatrix(KtFlex1.Row, 23) = ProData.CPM_ID
                ' Column 18 keeps the code last loaded into this row, so defaults are reloaded
                ' only when the code changes, and validating the same code again keeps any rate or
                ' pack the user edited.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 18))) Then
                    ' A nonzero contract price wins over CPM_SRT. Column 21 is assigned again
                    ' further down, so it ends up holding the unformatted CPM_SRT.
                    If ProData.Conprice <> 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(ProData.Conprice, 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(ProData.Conprice, 10, m_IDecpos, True, "")
                    Else
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(rnull(ProData.CPM_SRT), 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.CPM_SRT), 10, m_IDecpos, True, "")
                    End If
                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull(ProData.CPM_UN)
                    KtFlex1.TextMatrix(KtFlex1.Row, 16) = rnull((ProData.CPM_NRT))
                    KtFlex1.TextMatrix(KtFlex1.Row, 21) = rnull((ProData.CPM_SRT))
                    KtFlex1.TextMatrix(KtFlex1.Row, 7) = TransformN(rnull(ProData.CPM_MRP), 12, m_IDecpos, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 19) = TransformN(rnull(ProData.Cess), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 20) = TransformN(rnull(ProData.Cess2), 10, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = 0
                    KtFlex1.TextMatrix(KtFlex1.Row, 24) = rnull(ProData.CPM_UN)
                    KtFlex1.TextMatrix(KtFlex1.Row, 26) = RnullS(ProData.CPM_UNP)
                    KtFlex1.Refresh()
                End If
                KtFlex1.TextMatrix(KtFlex1.Row, 18) = Trim(RnullS(TxtPc.Text))
                KtFlex1.TextMatrix(KtFlex1.Row, 11) = (Stid)
                KtFlex1.TextMatrix(KtFlex1.Row, 12) = ProData.CPm_Inv
                ' Stock is looked up for quantity plus free quantity. A nonzero Avgcost left after
                ' Showstock replaces the cost in column 16, which is the cost used by the rate
                ' check.
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) + rnull(KtFlex1.TextMatrix(KtFlex1.Row, 5))
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                If Avgcost <> 0 Then KtFlex1.TextMatrix(KtFlex1.Row, 16) = Avgcost
                ' With Autoskip on, a new line with no quantity gets quantity 1. Totals are
                ' recalculated, the cursor moves to the remark column 17, and Enter is sent to
                ' move on.
                If BRdata.Autoskip Then
                    If Qty = 0 Then
                        Qty = 1
                        KtFlex1.TextMatrix(KtFlex1.Row, 3) = 1
                        Call Calc_Total()
                        KtFlex1.Col = 17
                        SendKeys.Send("{enter}")
                    End If
                End If
            End If
        ElseIf KtFlex1.Col = 17 Then
            KtFlex1.CtlText = Proper(KtFlex1.CtlText)
            KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = Proper(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col))
        Else
            If KtFlex1.Col = 6 Then
                ' The rate is scaled by column 24 over pack and rounded to 2 places before it is
                ' compared with cost. For example, rate 60, pack 6 and column 24 = 12 give 120,
                ' which is rejected against a cost of 130. The check runs only when quantity is
                ' above 0 and cost is nonzero.
                If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) > 0 And _
                    Math.Round(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 6)) / (rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))) * rnull(KtFlex1.TextMatrix(KtFlex1.Row, 24)), 2) < Math.Round(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)), 2) And _
                    rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)) <> 0 Then
                    MsgBox("Selling Rate less than Cost")
                    KtFlex1.CtlText = ""
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = ""
                    KtFlex1.Valid = False
                    Call Calc_Total()
                    KtFlex1.Focus()
                    Exit Sub
                End If
            End If
            ' Only columns after the product name can change amounts, so only they trigger
            ' Calc_Total.
            If KtFlex1.Col > 2 Then
                Call Calc_Total()
            End If
            ' After a quantity edit, pack details are shown for the row's code.
            If KtFlex1.Col = 3 Then
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Call Packdisplay()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Setting Rows to 0 before Clear drops old lines. Two rows with one fixed row leave a header
    ''' and one blank entry row. Only columns 0 to 4 get a visible width; the rest carry per-row
    ''' data for validation and totals.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 9
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &HAC7A3E
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 31
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 6000
        KtFlex1.ColWidth(3) = 1200
        KtFlex1.ColWidth(4) = 1200
        KtFlex1.ColWidth(5) = 0
        If Not Sysc.FreeinBilling Then KtFlex1.ColWidth(5) = 0
        KtFlex1.ColWidth(6) = 0
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        KtFlex1.ColWidth(9) = 0
        KtFlex1.ColWidth(10) = 0
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        If Not Sysc.Discountinbilling Then KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0
        KtFlex1.ColWidth(18) = 0
        KtFlex1.ColWidth(19) = 0
        KtFlex1.ColWidth(20) = 0
        KtFlex1.ColWidth(21) = 0
        KtFlex1.ColWidth(22) = 0
        KtFlex1.ColWidth(23) = 0
        KtFlex1.ColWidth(24) = 0
        KtFlex1.ColWidth(25) = 0
        KtFlex1.ColWidth(26) = 0
        KtFlex1.ColWidth(27) = 0
        KtFlex1.ColWidth(28) = 0
        KtFlex1.ColWidth(29) = 0
        KtFlex1.ColWidth(30) = 10

        ' The header order must match the indexes used throughout this form, for example 16 for
        ' cost, 18 for the last loaded code and 24 for the base pack.
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "Code"
        KtFlex1.TextMatrix(0, 2) = "Product                 "
        KtFlex1.TextMatrix(0, 3) = "Qty"
        KtFlex1.TextMatrix(0, 4) = "PACK"
        KtFlex1.TextMatrix(0, 5) = "Free"
        KtFlex1.TextMatrix(0, 6) = "Rate"
        KtFlex1.TextMatrix(0, 7) = "M.R.P"
        KtFlex1.TextMatrix(0, 8) = "Disc%"
        KtFlex1.TextMatrix(0, 9) = "Tax%"
        KtFlex1.TextMatrix(0, 10) = "Amount"
        KtFlex1.TextMatrix(0, 11) = "STID"
        KtFlex1.TextMatrix(0, 12) = "INV"
        KtFlex1.TextMatrix(0, 13) = "Dis.Amount"
        KtFlex1.TextMatrix(0, 14) = "Tax Amount"
        KtFlex1.TextMatrix(0, 15) = "Dept"
        KtFlex1.TextMatrix(0, 16) = "NRT"
        KtFlex1.TextMatrix(0, 17) = "Remark"
        KtFlex1.TextMatrix(0, 18) = "Ocod"
        KtFlex1.TextMatrix(0, 19) = "Cess"
        KtFlex1.TextMatrix(0, 20) = "Cess2"
        KtFlex1.TextMatrix(0, 21) = "Art"
        KtFlex1.TextMatrix(0, 22) = "Cessamt"
        KtFlex1.TextMatrix(0, 23) = "PMID"
        KtFlex1.TextMatrix(0, 24) = "PMUN"
        KtFlex1.TextMatrix(0, 25) = "STOCK"
        KtFlex1.TextMatrix(0, 26) = "SPACK"
        KtFlex1.TextMatrix(0, 27) = "DCQTY"
        KtFlex1.TextMatrix(0, 28) = "DCSTCOD"
        KtFlex1.TextMatrix(0, 29) = "DCSTID"
        KtFlex1.TextMatrix(0, 30) = "DUMMY"

        If Sysc.Tax = 0 Then
            KtFlex1.ColWidth(7) = 0
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(14) = 0
        End If

        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ValidChar = Valid_string


        ' The two-digit, comma-separated list names columns 0, 2, 4, 7, 9, 10 and 13.
        KtFlex1.SkipCol = "00,02,04,07,09,10,13"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 25, 0)
        ' Quantity and free columns use m_Iqtypos decimals and the rate column uses m_IDecpos.
        KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 6, 2)
        KtFlex1.ColFormat(17, Flexsg.sgFormat.General, 100, 0)
        ' Totals are recalculated over the empty grid. Tag is cleared here, while SaveData sets it
        ' to "Y".
        Call Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""

    End Sub
    ''' <summary>
    ''' Builds a fresh Paydt each time, so earlier payment lines are discarded. All six columns are
    ''' typed as String and bound to DgvPay.
    ''' </summary>
    Private Sub ClearPayFlex()
        Paydt = New DataTable
        Paydt.Clear()
        Paydt.Columns.Add(New DataColumn("PAY_COD", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_NM", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_RATE", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_QTY", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_AMT", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_CARDNO", GetType(String)))
        DgvPay.DataSource = Paydt
        DgvPay.EnableHeadersVisualStyles = False
        DgvPay.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPay.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvPay.Columns
            .Item("PAY_COD").Width = 70
            .Item("PAY_COD").HeaderText = "Code"
            .Item("PAY_COD").DisplayIndex = 0
            ' DataGridView looks up columns by name without regard to case, so "PAY_cod" finds
            ' PAY_COD.
            .Item("PAY_cod").ReadOnly = True

            .Item("PAY_NM").Width = 150
            .Item("PAY_NM").HeaderText = "Description"
            .Item("PAY_NM").DisplayIndex = 1
            .Item("PAY_NM").ReadOnly = True

            .Item("PAY_RATE").Width = 75
            .Item("PAY_RATE").HeaderText = "Rate"
            .Item("PAY_RATE").DisplayIndex = 2
            .Item("PAY_RATE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Str gives positive numbers a leading space, which LTrim removes; with m_IDecpos = 2
            ' the format is "N2".
            .Item("PAY_RATE").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

            .Item("PAY_QTY").Width = 45
            .Item("PAY_QTY").HeaderText = "Nos"
            .Item("PAY_QTY").DisplayIndex = 3
            .Item("PAY_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("PAY_QTY").DefaultCellStyle.Format = "N0"

            .Item("PAY_AMT").Width = 90
            .Item("PAY_AMT").HeaderText = "Amount"
            .Item("PAY_AMT").DisplayIndex = 4
            .Item("PAY_AMT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("PAY_AMT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            .Item("PAY_AMT").ReadOnly = True
            ' The card number stays in the bound table but is not shown.
            .Item("PAY_CARDNO").Visible = False
        End With
    End Sub


    Private Sub ClearItems()
        TxtPc.Text = ""
        LblStock.Text = ""
    End Sub
    ''' <summary>
    ''' Marks the grid Tag "Y", recalculates totals and calls Setdata; the returned value leads to
    ''' no further step here.
    ''' </summary>
    Private Sub SaveData()
        KtFlex1.Tag = "Y"
        Call Calc_Total()
        If Setdata() Then
        End If
    End Sub

End Class
End Namespace
