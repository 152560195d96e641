' The form's header panel works as a drag handle, and its buttons minimise, maximise or dispose
' the window. The grid handlers check voucher rows as the user leaves each cell. Dragging shares
' the drag, mousex and mousey fields: MouseDown records the cursor's offset from the form's
' corner, MouseMove keeps that offset while drag is set, and MouseUp clears the flag.
' KtFlex1_KtValidate looks up the code typed in column 1, 3 or 9. On a match it fills that row's
' dependent columns; on a miss it runs a search through LblError and marks the cell invalid.
' RowColChange stops the cursor from moving past a blank column 1 or column 3 cell.
Namespace allaNia
Partial Public Class BRJvouCedit
    Inherits System.Windows.Forms.Form

#Region " Move Form "

    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        WindowState = FormWindowState.Maximized
    End Sub


    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' The offset keeps the grab point under the pointer. For example, with the cursor at X=500
        ' and Left=400, mousex is 100, so moving the cursor to 650 sets Left to 550.
        mousex = Windows.Forms.Cursor.Position.X - Left
        mousey = Windows.Forms.Cursor.Position.Y - Top

    End Sub
    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        ' The form moves only between a MouseDown and a MouseUp on the header, so the pointer just
        ' passing over the panel leaves it where it is.
        If drag Then
            Left = Windows.Forms.Cursor.Position.X - mousex
            Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub
    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub ColGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellContentClick

    End Sub
#End Region

#Region "Classes"
#End Region

    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim dtData As New DataTable
        ' Editing column 5 re-runs Calc_Total, and any column this chain does not list exits
        ' through the final Else without checks.
        If KtFlex1.Col = 5 Then

            Calc_Total()

        ElseIf KtFlex1.Col = 9 Then
            ' A blank profit cell is accepted as it is, with no lookup.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then
                Exit Sub
            End If
            ' Get_Profit fills Profitdata for the trimmed code, and its PrExists flag then decides
            ' between the search path and the name fill.
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)

            If Profitdata.PrExists = False Then

                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) <> 0 Then

                    Me.LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))
                    ' LblError carries the typed code into m_SrchPROFIT and brings the chosen
                    ' value back. That value goes into both the editor text and the cell, and the
                    ' label is then cleared. Setting Valid to False keeps the cursor on the cell,
                    ' and when a value came back, the queued Enter key submits it.
                    m_SrchPROFIT(Me.LblError)
                    KtFlex1.CtlText = Me.LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = Me.LblError.Text
                    KtFlex1.Refresh()

                    If Len(Trim(Me.LblError.Text)) <> 0 Then
                        SendKeys.Send("{Enter}")
                    End If
                    Me.LblError.Text = ""
                    Me.LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                    Me.LblError.Text = ""
                    KtFlex1.Valid = False
                End If
            Else
                KtFlex1.Refresh()
                ' On a match, column 10 of the row gets the profit name.
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = Profitdata.Prnm

                Exit Sub
            End If


        ElseIf KtFlex1.Col = 3 Then
            BrdataFn.GetBrmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), Brdata, DbService1)
            ' A branch code equal to the one in TxtBc is refused and its cell cleared. This check
            ' runs after the GetBrmas lookup.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))) = Trim(TxtBc.Text) Then
                MsgBox("Invalid Branch code")
                KtFlex1.Valid = False
                KtFlex1.TextMatrix(KtFlex1.Row, 3) = ""
                Exit Sub
            End If
            If Brdata.BrExists = False Then
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) <> 0 Then
                    Me.LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))
                    m_SrchBranch(Me.LblError, "")

                    KtFlex1.CtlText = Me.LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 3) = Me.LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(Me.LblError.Text)) <> 0 Then

                        SendKeys.Send("{enter}")
                    End If
                    Me.LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                    Exit Sub
                End If
            Else
                KtFlex1.Refresh()
                ' Column 15 stores the branch id of the matched branch.
                KtFlex1.TextMatrix(KtFlex1.Row, 15) = Brdata.Brid
                If ChkBalanc.Checked = True Then
                    ' The balance is fetched only while ChkBalanc is ticked. It uses the row's
                    ' account in column 1, the dtpdt date formatted as yyyy-MM-dd, and the row's
                    ' branch in column 3.
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), "<db-user>", "<db-password>")
                    ' The name comes from Acdata, loaded here for this row's account in column
                    ' 1. For example, Clb = -1500 shows 1500 with " Cr", and zero shows " Dr".
                    AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                    Me.Lblgridbal.Text = (Acdata.Acnm & " " & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, ""))) + IIf(Clb < 0, " Cr", " Dr")
                End If
            End If

        ElseIf KtFlex1.Col = 1 Then
            ' Typing "." as the account moves focus to TxtNar and skips the account lookup.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                Me.TxtNar.Focus()
                Exit Sub
            End If

            AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
            If Acdata.AcExists = False Then

                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                    Me.LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    m_SrchAcmas(Me.LblError, "")

                    KtFlex1.CtlText = Me.LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = Me.LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(Me.LblError.Text)) <> 0 Then

                        SendKeys.Send("{enter}")
                    End If
                    Me.LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                    Exit Sub
                End If
            Else
                KtFlex1.Refresh()
                ' On a match, column 2 gets the account name followed by Acpl, column 11 gets
                ' AcUntyp and column 13 gets Acid.
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm & " " & Acdata.Acpl
                KtFlex1.TextMatrix(KtFlex1.Row, 11) = Acdata.AcUntyp
                KtFlex1.TextMatrix(KtFlex1.Row, 13) = Acdata.Acid


                KtFlex1.Tag = "10"
            End If
        Else

            Exit Sub
        End If
    End Sub

    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange

        ' The two checks run in order. Entering column 5 with column 1 blank sends the cursor to
        ' column 1, and the second test then fails because Col is 1. With column 1 filled but
        ' column 3 blank, the cursor goes to column 3.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If

        If KtFlex1.Col >= 3 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) = 0 Then
            KtFlex1.Col = 3
        End If
    End Sub
    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' Both balance labels show only while the box is ticked, which is the same condition under
        ' which the branch check fetches a balance.
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False

        End If
    End Sub

End Class
End Namespace
