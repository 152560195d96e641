' Handles keys pressed in the bill's item grid (KtFlex1). F2 puts the grid into edit mode: an
' empty cell is filled from the clipboard and validated, and a filled cell's text is replayed as
' keystrokes. F5 loads rate details, Delete removes the current row and re-totals, F8 shows stock
' for the row's product and quantity, and F3 runs a product search. Each branch shares form state
' with other methods, such as TxtPc, TxtCrCode, ProData, Qty, m_Date and LblError, which F3 uses
' to carry the search text in and the result back out.
Namespace allaNia
Partial Public Class BillEdit
    Inherits System.Windows.Forms.Form

    Friend WithEvents Mscomm1 As System.IO.Ports.SerialPort
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents CmdCust As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnWeight As System.Windows.Forms.Button
    Friend WithEvents BtnRecall As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents DgvPack As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAddLess As System.Windows.Forms.Button
    Friend WithEvents PanelAddLess As System.Windows.Forms.Panel
    Friend WithEvents BtnAddclose As System.Windows.Forms.Button
    Friend WithEvents DgvAddLess As System.Windows.Forms.DataGridView
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblPack1 As System.Windows.Forms.Label
    Friend WithEvents GrpCusrate As System.Windows.Forms.GroupBox
    Friend WithEvents BtnRate As System.Windows.Forms.Button
    Friend WithEvents DgvRate As System.Windows.Forms.DataGridView
    Friend WithEvents Lblcusrate As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CmbBtyp As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnSub As System.Windows.Forms.Button
    Friend WithEvents FraSub As System.Windows.Forms.GroupBox
    Friend WithEvents Dgvsub As System.Windows.Forms.DataGridView
    Friend WithEvents Btnsubexit As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtSub As System.Windows.Forms.TextBox
    Friend WithEvents BtnArabic As System.Windows.Forms.Button
    Friend WithEvents DgvDcDet As System.Windows.Forms.DataGridView
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtMob As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtIdisamt As System.Windows.Forms.TextBox

    Private Sub KtFlex1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        ' The row is captured before any change so that RemoveItem deletes the row that had focus,
        ' even after Row is moved to a new blank row.
        Dim CurRow As Double
        Dim key As Integer
        CurRow = KtFlex1.Row
        key = IIf(e.keyCode = Keys.Alt And e.keyCode = Keys.F1, 1, 0)
        Dim value As String
        If key = 1 Then
            ' Printing goes ahead only when the net total label parses to a nonzero number.
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, Nothing)
            End If
        ElseIf e.keyCode = 113 Then    '  Edit Product       ' F2
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            value = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            If Trim(value) = "" Then
                ' Carriage returns and line feeds are stripped so a copied spreadsheet cell pastes
                ' as a single value, which KtValidate then processes as if typed.
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), Chr(13), ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, Chr(10), ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
            Else
                ' SendKeys reads "%" as the Alt modifier, so the percent sign is spelled out
                ' before each character is sent.
                value = Replace(value, "%", " PERCENT")
                For k As Integer = 1 To Len(value)
                    Try
                        SendKeys.Send(SendKeysChar(Mid(value, k, 1)))
                    Catch ex As Exception
                        ' A character that cannot be sent is replaced by a dash, so the replayed
                        ' text keeps its length.
                        SendKeys.Send("-")
                    End Try
                Next
            End If
            KtFlex1.Focus()
        ElseIf e.keyCode = 116 Then    ''    '' F5 
            ' Rate details are fetched only when column 23 of the current row holds a nonzero
            ' value.
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)) <> 0 Then
                Get_RateDetails()
            End If
        ElseIf e.keyCode = 46 Then     '' Delete Row
            If MsgBox("Delete Row", MsgBoxStyle.OkCancel + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                ' With Rows = 2, meaning the header plus one data row, a blank row is added first.
                ' Removing the current row then still leaves one editable data row.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                    KtFlex1.Row = KtFlex1.Rows - 1
                End If
                KtFlex1.RemoveItem(CurRow)
                If KtFlex1.Rows = 2 Then
                    ' Moving to column 2 and back to 1 resets the grid to the first column of the
                    ' remaining row.
                    KtFlex1.Col = 2
                    KtFlex1.Col = 1
                    KtFlex1.Row = 1
                Else
                    ' The cursor moves down one row only when a row exists below it.
                    If KtFlex1.Rows > KtFlex1.Row + 1 Then
                        KtFlex1.Row = KtFlex1.Row + 1
                    End If
                End If
                If KtFlex1.Row = 0 Then KtFlex1.Row = 1
                ' Totals are recalculated after every confirmed deletion, so the net amount no
                ' longer includes the removed line.
                Calc_Total()
            End If
        ElseIf e.keyCode = 119 Then    ''F8 show stock
            If Len(Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> 0 Then
                ' When the quantity column is being edited, the typed text is written to the cell
                ' as a number before it is read. For example, typing "5" makes Qty 5.
                If KtFlex1.Col = 4 Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = Val(KtFlex1.CtlText)
                End If
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                ProDataFn.GetProMasCONPRICE(Trim(TxtCrCode.Text), TxtPc.Text, Format(m_Date, "yyyy-MM-dd"), ProData)
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
                ' Non-negative quantities pass 1 and negative ones pass 0. For example, Qty -2
                ' gives 0.
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                DgStock.Focus()
            End If
        ElseIf e.keyCode = 114 Then '  key F3 ( search for Item)
            ' The search runs only from the product-code column. A non-empty result is written to
            ' the cell and validated like a typed code, and an empty one just clears LblError.
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        End If
    End Sub
End Class
End Namespace
