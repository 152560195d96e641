' Handles key presses in the bill grid. F2 starts editing the current cell: an empty cell is
' filled from the clipboard, and existing text is typed again through SendKeys. F5 fetches rate
' details, and F8 shows stock for the row's code in DgStock.
Namespace allaNia
Partial Public Class JOBBILL
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

    Private Sub KtFlex1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim line As Double
        line = KtFlex1.Row
        If e.keyCode = Keys.Control And e.keyCode = Keys.F1 Then
            If Val(LblNet.Text) <> 0 Then
                Call BtnPrint_Click(Me, Nothing) : Exit Sub
            End If
        End If
        If e.keyCode = Keys.F2 Then
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            Dim Sstr As String
            Sstr = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            If Trim(Sstr) = "" Then
                ' Carriage returns and line feeds are stripped so that text copied across several
                ' lines lands in one cell.
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, Chr(13), ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, Chr(10), ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                ' The grid's validation is run as if the user had typed the pasted value.
                Call KtFlex1_KtValidate(Me, Nothing)
            Else
                Dim i As Integer
                ' SendKeys reads % as the Alt key, so it is spelled out before sending.
                Sstr = Replace(Sstr, "%", " PERCENT")
                For i = 1 To Len(Sstr)
                    ' Characters SendKeys cannot send throw. A dash
                    ' goes in their place so the retyped text keeps its length.
                    Try
                        SendKeys.Send(SendKeysChar(Mid(Sstr, i, 1)))
                    Catch ex As Exception
                        SendKeys.Send("-")
                    End Try
                Next
            End If
            KtFlex1.Focus()
        ElseIf e.keyCode = Keys.F5 Then
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)) Then
                Call Get_RateDetails()
            End If
        ElseIf e.keyCode = Keys.F8 Then
            If Len(Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1))) Then
                If KtFlex1.Col = 4 Then
                    ' When the cursor is in column 4, the text still being edited is stored first,
                    ' so Qty reads the typed number.
                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = Val(KtFlex1.CtlText)
                End If
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
                ' The first argument is 1 for a quantity of zero or more and 0 for a negative one,
                ' so a quantity of -2 passes 0.
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                DgStock.Focus()
            End If
        End If

    End Sub

End Class
End Namespace
