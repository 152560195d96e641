' Handles keys, validation and column navigation for the receipt voucher's entry grid (KtFlex1),
' plus the header buttons, header-panel dragging, the rep and narration boxes and the voucher
' number spinner. Grid column 1 holds an account code, which fills column 2 with its names, column
' 11 with its type and column 13 with its id. Column 9 holds a profit code that fills column 10,
' column 5 holds an amount and column 6 holds narration text. The search helpers read and write
' the text of LblError, so that label carries values between a search and the grid and is cleared
' afterwards. The drag handlers share the drag, mousex and mousey fields.
Imports System.Data.SqlClient

Namespace allaNia
Partial Public Class ReceiptVoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F3 opens the search for the current column (1, 9 or 6), and F2 either pastes into an empty
    ''' cell or retypes the cell's text. Any other key leaves the handler at once.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim iroww As Double = KtFlex1.Row

        If e.keyCode = Keys.F3 Then
            If KtFlex1.Col = 1 Then
                ' The search starts from the cell text. The chosen value is written back both to
                ' the edit text (CtlText) and to the stored cell (TextMatrix), so the two agree.
                LblError.Text = KtFlex1.CtlText
                m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                ' When a code was picked, validation runs directly so the name columns fill at
                ' once, and the exit skips the remaining column tests.
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                    Exit Sub
                Else
                    LblError.Text = ""
                End If
            End If

            ' Same pattern for the profit column, where validation then fills column 10 with the
            ' profit name.
            If KtFlex1.Col = 9 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchPROFIT(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                    Exit Sub
                Else
                    LblError.Text = ""
                End If
            End If

            If KtFlex1.Col = 6 Then
                ' Narration search starts blank rather than from the cell text, and no validation
                ' follows.
                LblError.Text = ""
                m_SrchNARMdes(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                LblError.Text = ""
            End If

        ElseIf e.keyCode = Keys.F2 Then
            ' On an empty cell, clipboard text is pasted with CR and LF stripped, so "AB12\r\n"
            ' becomes "AB12", and it is then validated like typed input.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col))) = "" Then
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, vbCr, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
            Else
                Dim S As String
                ' On a filled cell the grid enters edit mode and the lowercased text is replayed
                ' as keystrokes. "%" becomes " PERCENT" because SendKeys reads "%" as the Alt
                ' modifier.
                KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
                S = LCase(KtFlex1.CtlText)
                KtFlex1.Edit = True
                S = Replace(S, "%", " PERCENT")
                Dim jj As Integer = 1
                For i As Integer = jj To Len(S)
                    Try
                        ' A character that SendKeys rejects, such as an unmatched brace, is sent
                        ' as "-" instead.
                        SendKeys.Send(Mid(S, i, 1))
                    Catch ex As Exception
                        SendKeys.Send("-")
                    End Try
                Next
                ' Focus returns to the grid so the queued keystrokes land in its editor.
                KtFlex1.Focus()
                Exit Sub


            End If
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Validates the current cell by column, fills the dependent columns and sets Valid to False
    ''' when an entered code is not found.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim bal As Double
        Dim DtP As New DataTable
        bal = 0
        ' An amount on an "SD" row, with outstanding-bill tracking on, records Billrow and loads
        ' bills for that row's account code, branch TxtBc and account id. Every other amount only
        ' recomputes the totals.
        If KtFlex1.Col = 5 Then
            If m_Sysc.Boutstanding Then
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 11))) = "SD" Then
                    Billrow = KtFlex1.Row
                    LblCol.Text = TransformN(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 5)), 13, m_IDecpos, True, "")
                    Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Trim(TxtBc.Text), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 13)), Val(TxtBc.Tag))
                    Calc_Total()
                    Exit Sub
                End If
            End If
            Calc_Total()
        End If

        If KtFlex1.Col = 6 Then
            ' Proper casing is applied to both the edit text and the stored cell.
            KtFlex1.CtlText = Proper(KtFlex1.CtlText)
            KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = Proper(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col))

        ElseIf KtFlex1.Col = 9 Then
            ' A blank profit code is accepted without a lookup.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then
                Exit Sub
            End If
            ' Get_Profit fills Profitdata. An unknown code opens the search seeded with the typed
            ' text, writes back the choice and queues Enter so the grid validates the new value.
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            If Not Profitdata.PrExists Then
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))
                    m_SrchPROFIT(LblError)

                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                    LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                    LblError.Text = ""
                    KtFlex1.Valid = False
                End If
            Else
                KtFlex1.Refresh()
                ' A known code puts the profit name into column 10.
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = Profitdata.Prnm
            End If

        ElseIf KtFlex1.Col = 1 Then
            ' A "." in the account column ends entry and moves focus to the narration box.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
            ElseIf Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                LblError.Text = "Duplicate Code"
                MsgBox(LblError.Text)
                LblError.Text = ""
                KtFlex1.Valid = False
            Else
                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)

                ' A non-blank unknown code opens the account search and queues Enter to
                ' revalidate. A blank one falls through to the Tag assignment.
                If Not Acdata.AcExists Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                        LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                        m_SrchAcmas(LblError, "")
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                        KtFlex1.Refresh()
                        If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{enter}")
                        LblError.Text = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                Else
                    KtFlex1.Refresh()
                    ' Column 2 gets Acnm and Acpl joined by a space, column 11 the account type
                    ' and column 13 the account id that Get_Bills later reads.
                    KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm & " " & Acdata.Acpl
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = Acdata.AcUntyp
                    KtFlex1.TextMatrix(KtFlex1.Row, 13) = Acdata.Acid
                    ' The chart covers the period from the accounting start date to the voucher
                    ' date, with both dates passed as yyyy-MM-dd.
                    If Chkchart.Checked Then GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
                    If ChkBalanc.Checked Then
                        ' The balance is taken as of the voucher date. A negative result shows its
                        ' absolute value with " Cr", so -1500 shows as 1500 Cr, and zero or
                        ' positive values show " Dr".
                        bal = DbService1.fDGetbalance(m_Constring, Trim(Acdata.Accod), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "app_user", "<DB_PASSWORD>")
                        Lblgridbal.Text = Acdata.Acnm + " " + Trim(TransformN(Math.Abs(bal), 13, m_IDecpos, True, "")) + IIf(bal < 0, " Cr", " Dr")

                    End If
                End If
                KtFlex1.Tag = "10"
            End If
        Else
        End If
    End Sub
    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        ' While a row has no account code, any move lands back on column 1, so no other column can
        ' be filled first.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
    End Sub
    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' Stores the cursor's offset from the form corner: a cursor at X 500 with the form's Left
        ' at 420 gives mousex 80.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            ' The stored offset is kept, so the cursor moving to X 600 puts Left at 520.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged
    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then

            m_srchRepMas(TxtRc)
        End If
    End Sub

    ''' <summary>
    ''' A blank rep code passes. A code that is not found cancels validation, which keeps focus in
    ''' the box, and a found code shows its name in Lblrep.
    ''' </summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If Trim(TxtRc.Text) = "" Then
        Else

            Repdatafn.GetRepMas(TxtRc.Text, Repdata)

            If Repdata.CRM_EXIST Then
                Lblrep.Text = Repdata.CRM_NM

            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub TxtNar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNar.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchNARMdes(TxtNar)
        ElseIf e.Control = True AndAlso e.KeyCode = Keys.T Then
            ' Ctrl+T converts the narration with ToArabic using the language setting m_Sysc.SyLL.
            ' Commas become semicolons before the call and are restored after it.
            TxtNar.Text = Replace(ToArabic(Replace(TxtNar.Text, ",", ";"), m_Sysc.SyLL), ";", ",")
        End If
    End Sub

    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' The labels only show, and KtValidate only computes the grid balance, while ChkBalanc is
        ' checked.
        If ChkBalanc.Checked Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If

    End Sub
    Private Sub KtFlex1_KeyUpEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent
    End Sub


    Private Sub TxtNar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNar.TextChanged

    End Sub

    Private Sub TxtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub NumUpdown_ValueChanged(sender As Object, e As EventArgs) Handles NumUpdown.ValueChanged
        ' Clamps to LastVou. Setting Value raises this event again, so with LastVou 120, stepping
        ' to 121 sets 120, and the second pass loads voucher 120 through Txtvou_Validating, which
        ' gets Nothing for its event arguments.
        If Convert.ToDouble(NumUpdown.Value) > LastVou Then
            NumUpdown.Value = CDec(LastVou)
        Else
            Txtvou.Text = NumUpdown.Value
            Txtvou_Validating(Me, Nothing)
        End If

    End Sub

    Private Sub dtpdt_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpdt.ValueChanged

    End Sub
End Class
End Namespace
