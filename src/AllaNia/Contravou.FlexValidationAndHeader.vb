' Validates cells of the voucher grid KtFlex1 and handles the form's header panel. When a cell in
' column 1, 3 or 9 is validated, its code is looked up through AcdataFn, BrdataFn or ProfitDataFn.
' A known code fills the dependent columns. An unknown non-empty code opens the matching search,
' and LblError carries the typed text into the search and the picked code back out. RowColChange
' stops the cursor from passing column 1 or 3 while they are empty. The header mouse handlers
' share drag, mousex and mousey to move the window.
Namespace allaNia
Partial Public Class Contravou
    Inherits System.Windows.Forms.Form

    Private Sub KtFlex1_KtValidate(sender As System.Object, e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim dtx As New DataTable
        Dim Str As String

        ' Any edit in column 5 recalculates totals through Calc_Total, and no further check below
        ' applies to column 5.
        If KtFlex1.Col = 5 Then Calc_Total()
        If KtFlex1.Col = 9 Then
            ' An empty column 9 is accepted as it is, with no lookup.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then
            Else
                ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
                If Profitdata.PrExists = False Then
                    If Not Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then
                        LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))
                        ' The code returned by m_SrchPROFIT is written to both the editor text and
                        ' the cell, so the two agree.
                        m_SrchPROFIT(LblError)
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.TextMatrix(KtFlex1.Row, 9) = LblError.Text
                        KtFlex1.Refresh()
                        If Not Len(Trim(LblError.Text)) = 0 Then
                            ' An Enter keystroke is queued to the grid only when the search
                            ' returned a code, while Valid = False marks the current entry as not
                            ' accepted.
                            SendKeys.Send("{Enter}")
                        End If
                        LblError.Text = ""
                        LblError.Text = ""
                        KtFlex1.Valid = False
                    Else
                        LblError.Text = ""
                        KtFlex1.Valid = False
                    End If
                Else
                    KtFlex1.Refresh()
                    ' A known code puts Profitdata.Prnm into column 10.
                    KtFlex1.TextMatrix(KtFlex1.Row, 10) = Profitdata.Prnm
                End If
            End If
        ElseIf KtFlex1.Col = 3 Then
            ' Unlike column 9, an empty column 3 is still looked up, and when nothing is found the
            ' empty entry is left standing.
            BrdataFn.GetBrmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), Brdata, DbService1)
            If Not Brdata.BrExists Then
                If Not Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) = 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))
                    m_SrchBranch(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 3) = LblError.Text
                    KtFlex1.Refresh()
                    If Not Len(Trim(LblError.Text)) = 0 Then
                        SendKeys.Send("{enter}")
                    End If
                    LblError.Text = ""
                    KtFlex1.Valid = False
                Else

                End If
            Else
                KtFlex1.Refresh()
                KtFlex1.TextMatrix(KtFlex1.Row, 15) = Brdata.Brid
                If ChkBalanc.Checked = True Then
                    ' The balance query runs only while ChkBalanc is checked. It uses the column 1
                    ' code, the dtpdt date formatted as yyyy-MM-dd, and the column 3 code.
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), "Kts_Kluster", "YOUR_PASSWORD")
                    AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                    ' The sign of Clb picks the suffix. For Clb = -500, TransformN formats 500
                    ' with m_IDecpos decimals and " Cr" follows, while 0 or any positive value
                    ' gets " Dr".
                    Lblgridbal.Text = Acdata.Acnm + " " + Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                End If

            End If
        ElseIf KtFlex1.Col = 1 Then
            ' A single "." in column 1 moves focus to TxtNar without any lookup.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
            Else
                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)

                If Acdata.AcExists = False Then
                    If Not Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
                        LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                        ' The search is limited to AC_UNTYP values CA and BA, the same two types
                        ' that the check below allows.
                        m_SrchAcmas(LblError, "AC_UNTYP IN ('CA','BA')")
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                        KtFlex1.Refresh()
                        If Not Len(Trim(LblError.Text)) = 0 Then
                            SendKeys.Send("{enter}")
                        End If
                        LblError.Text = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                Else
                    ' And binds tighter than Or, so the code is rejected when it equals TxtCode's
                    ' text, or when its AcUntyp is neither CA nor BA.
                    If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Or Acdata.AcUntyp <> "CA" And Acdata.AcUntyp <> "BA" Then
                        MsgBox("INVALID CODE")
                        KtFlex1.CtlText = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                    KtFlex1.Refresh()
                    If m_Sysc.BranchAccounting = False Then
                        ' Without branch accounting, column 3 takes TxtBc's text, so RowColChange
                        ' holds the cursor there only if TxtBc is empty.
                        KtFlex1.TextMatrix(KtFlex1.Row, 3) = Trim(TxtBc.Text)
                    End If
                    KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm + " " + Acdata.Acpl
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = Acdata.AcUntyp
                    KtFlex1.TextMatrix(KtFlex1.Row, 13) = Acdata.Acid
                End If
                KtFlex1.Tag = "10"
            End If
        Else
        End If
    End Sub

    Private Sub KtFlex1_RowColChange(sender As System.Object, e As System.EventArgs) Handles KtFlex1.RowColChange
        ' The column 1 check runs first. With column 1 empty, a move to column 4 ends at column 1
        ' and the column 3 check then does nothing. With column 1 filled and column 3 empty, a
        ' move to column 5 is pulled back to column 3.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
        If KtFlex1.Col >= 3 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) = 0 Then KtFlex1.Col = 3
    End Sub

    Private Sub BtnHeaderMin_Click(sender As System.Object, e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(sender As System.Object, e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnHeaderClose.Click
        ' Closing disposes the form rather than only hiding it.
        Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' The cursor's offset from the form's corner is stored so MouseMove keeps it fixed. With
        ' cursor X 300 and Left 250, mousex is 50, and a move to X 320 sets Left to 270.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        ' Clearing drag stops MouseMove from moving the form after the button is released.
        drag = False
    End Sub

    Private Sub ColGrid_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellContentClick

    End Sub

    Private Sub ChkBalanc_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' Both balance labels follow the check box, and Lblgridbal gets text only from column 3
        ' validation while the box is checked.
        If ChkBalanc.Checked Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub

    Private Sub Txtvou_TextChanged(sender As System.Object, e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub
End Class
End Namespace
