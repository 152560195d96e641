' Validates cells of the voucher grid KtFlex1 as they are edited, and runs the window's header:
' minimise, maximise, close and dragging by the header panel. Validation looks up the entered code
' in the account, branch or profit master and fills the row's name and id columns on a match. On
' no match it runs the matching search, using LblError to carry the typed text, writes the result
' back and marks the cell invalid. RowColChange keeps the user from skipping the account and
' branch columns of a row. The drag handlers share drag, mousex and mousey, and MouseDown must run
' before MouseMove.
Namespace allaNia
Partial Public Class BRanchJvDebitVoucher
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents Lblgridbal As System.Windows.Forms.Label
    Friend WithEvents ChkBalanc As System.Windows.Forms.CheckBox
    Friend WithEvents LblCashbal As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Set only between MouseDown and MouseUp on the header panel; while true, MouseMove moves the
    ''' form.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' Cursor offset from the form's left edge, taken at MouseDown so the form keeps the same grip
    ''' point while dragged.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Last balance read for a row's account and branch; its sign picks Cr or Dr in Lblgridbal.
    ''' </summary>
    Private Clb As Double
    ''' <summary>
    ''' These lookup records are reused by every validation, so each Get call overwrites what the
    ''' previous lookup left.
    ''' </summary>
    Private Acdata As New ClassAcmas
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private AcdataFn As New ClassAcmasFn
    Private Profitdata As New ClassPrmas
    Private ProfitDataFn As New ClassPrmasFn

    Private Sub KtFlex1_KtValidate(sender As Object, e As EventArgs) Handles KtFlex1.KtValidate
        Dim dtbl As New DataTable
        If KtFlex1.Col = 5 Then Calc_Total()

        If KtFlex1.Col = 9 Then
            ' An empty profit cell is accepted without a lookup.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then Exit Sub
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            If Not Profitdata.PrExists Then
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))
                    ' LblError carries the typed code into the search, and its text is read back
                    ' afterwards as the chosen code; a non-empty result is confirmed by sending
                    ' Enter.
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                    LblError.Text = ""
                    ' The cell is marked invalid whether or not the search returned a code.
                    KtFlex1.Valid = False
                Else
                    LblError.Text = ""
                    KtFlex1.Valid = False
                End If
            Else
                KtFlex1.Refresh()
                ' Column 10 shows the profit name for the code in column 9.
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = Profitdata.Prnm
            End If
        ElseIf KtFlex1.Col = 3 Then ' Branch
            ' A row may not name the voucher's own branch held in TxtBc; the cell is cleared and
            ' refused.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))) = Trim(TxtBc.Text) Then
                MsgBox("INVALID BRANCH CODE")
                KtFlex1.Valid = False
                KtFlex1.TextMatrix(KtFlex1.Row, 3) = ""
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), Brdata, DbService1)
            If Not Brdata.BrExists Then
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))
                    m_SrchBranch(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 3) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{enter}")
                    LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                End If

            Else
                KtFlex1.Refresh()
                ' Column 15 keeps the branch record id beside the code typed in column 3.
                KtFlex1.TextMatrix(KtFlex1.Row, 15) = Brdata.Brid 'brmas id
                If ChkBalanc.Checked = True Then
                    ' The balance is fetched only while ChkBalanc is ticked, for the row's account
                    ' in column 1 and branch in column 3, as of the voucher date in dtpdt.
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), "DB_USER_PLACEHOLDER", "DB_PASSWORD_PLACEHOLDER")
                    ' The name comes from this row's account in column 1. A negative
                    ' balance shows as Cr and zero or positive as Dr. For example, -250 shows as
                    ' 250 Cr.
                    AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                    Lblgridbal.Text = Acdata.Acnm & " " & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True)) & IIf(Clb < 0, " Cr", " Dr")
                End If
            End If

        ElseIf KtFlex1.Col = 1 Then
            ' A single dot in the account column moves to the narration box instead of looking up
            ' an account.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
            Else
                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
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
                    Else
                    End If
                Else
                    KtFlex1.Refresh()
                    ' On a match, column 2 shows the name plus Acpl, column 11 the AcUntyp value
                    ' and column 13 the account id.
                    KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm & " " & Acdata.Acpl
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = Acdata.AcUntyp
                    KtFlex1.TextMatrix(KtFlex1.Row, 13) = Acdata.Acid
                End If
                ' Reached after a match and for an empty account cell; a code that is not found
                ' exits before this.
                KtFlex1.Tag = "10"

            End If
        Else

        End If
    End Sub
    Private Sub KtFlex1_RowColChange(sender As Object, e As EventArgs) Handles KtFlex1.RowColChange
        ' Sends the cursor back to column 1 while the row has no account, then to column 3 while
        ' it has no branch. For example, moving to column 5 with an account but no branch lands on
        ' column 3; with neither, column 1 wins because it fails the second test.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
        If KtFlex1.Col >= 3 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) = 0 Then
            KtFlex1.Col = 3
        End If
    End Sub
    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag = True Then
            ' Example: cursor X 500 with the form at 420 gives mousex 80; moving the cursor to 600
            ' puts the form's left edge at 520.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub


    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' Both balance displays show only while the box is ticked, matching validation, which
        ' fetches a balance only then.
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
