' Handles committing cells in the voucher grid KtFlex1 and picking bills from the outstanding-bill
' grid DgvOut, plus dragging the form by its header panel and its header buttons. When a grid cell
' is committed, account, branch and profit codes are looked up and either filled in or replaced
' through search dialogs, and amount columns 5 and 6 are kept so that a row uses only one of them
' before totals are recomputed. With outstanding tracking on, an amount on an "SD" row opens bill
' selection through Get_Bills. Ticked bills in DgvOut carry the bill amount as adjamt, and
' CmdOok_Click copies each adjusted bill into grid rows and stores it through RctDataFn before
' closing the bill panel. Moving between cells sends the user back to column 1 or 3 until the
' account and branch are filled.
Imports DevExpress.Utils.Frames
Imports System.Data.OleDb

Namespace allaNia
Partial Public Class BRPDCinZENNOMEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Branches on the column being committed: 1 is the account code, 3 the branch, 5 and 6 the
    ''' amounts, and 10 the profit code. Setting KtFlex1.Valid = False keeps the edit from being
    ''' accepted.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim AcTable As New DataTable
        If KtFlex1.Col = 6 Then
            ' A non-zero amount in column 6 clears column 5. For example, typing 500 in column 6
            ' blanks an earlier 200 in column 5.
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)) <> 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 5) = ""
            End If
            ' With outstanding tracking on, an "SD" row opens bill selection instead of only
            ' totalling. Column 12 gets "SD" from the account's AcUntyp in the column 1 branch
            ' below.
            If m_Sysc.Boutstanding = True Then
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 12))) = "SD" Then
                    ' Billrow records which grid row the bill list belongs to, and LblCol shows
                    ' the entered amount formatted to m_IDecpos decimals. Get_Bills gets the row,
                    ' the account and branch codes, and the ids kept in columns 14 and 16.
                    Billrow = KtFlex1.Row
                    LblCol.Text = TransformN(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 6)), 13, m_IDecpos, True, "")
                    Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 14)), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)))
                    Calc_Total()
                    ' Leaving here skips the second Calc_Total below.
                    Exit Sub
                End If
            End If
            Calc_Total()
        End If
        If KtFlex1.Col = 5 Then
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)) <> 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 6) = ""
            End If
            Calc_Total()
        End If
        If KtFlex1.Col = 10 Then
            ' An empty profit code is accepted without any lookup.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)))) = 0 Then Exit Sub
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col))), Profitdata, DbService1)
            If Profitdata.PrExists = False Then
                ' For an unknown code, the text is passed through LblError to m_SrchPROFIT, and
                ' the result replaces the cell. A non-empty pick is followed by an Enter
                ' keystroke, while Valid = False holds the current edit.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)))
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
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
                ' For a known code, column 11 shows the profit name.
                KtFlex1.TextMatrix(KtFlex1.Row, 11) = Profitdata.Prnm
            End If
            Exit Sub
        End If
        If KtFlex1.Col = 3 Then
            ' When the branch lookup fails and the cell is empty, control falls through to Exit
            ' Sub without setting Valid = False, so the empty branch is accepted.
            BrdataFn.GetBrmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), Brdata, DbService1)
            If Brdata.BrExists = False Then
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))
                    m_SrchBranch(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 3) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{enter}")
                    LblError.Text = ""
                    KtFlex1.Valid = False
                    Exit Sub
                End If
            Else
                KtFlex1.Refresh()
                ' Column 16 keeps the branch id, which is later handed to Get_Bills.
                KtFlex1.TextMatrix(KtFlex1.Row, 16) = Brdata.Brid
                If ChkBalanc.Checked = True Then
                    ' When the balance box is ticked, the account's balance as of dtpdt for this
                    ' branch is fetched. A negative balance shows as its absolute value with " Cr"
                    ' and any other as " Dr", so -1500 displays as 1500 Cr in m_IDecpos format.
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Format(Me.dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), "Kts_Kluster", "<db-password>")
                    AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                    Me.Lblgridbal.Text = Acdata.Acnm + " " + Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                End If
            End If
            Exit Sub
        End If

        If KtFlex1.Col = 1 Then
            ' A "." in the account column ends row entry and moves focus to the narration box.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
                Exit Sub
            End If
            ' The row account may not be the same as the header account in TxtCode.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                LblError.Text = "Duplicate Code"
                KtFlex1.Valid = False
                Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
            If Acdata.AcExists = False Then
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
                ' Columns 2, 12 and 14 get the name plus place, the unit type that drives the "SD"
                ' check, and the account id. Column 4 defaults to TxtChn's text only when it is
                ' empty.
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm + " " + Acdata.Acpl
                KtFlex1.TextMatrix(KtFlex1.Row, 12) = Acdata.AcUntyp
                KtFlex1.TextMatrix(KtFlex1.Row, 14) = Acdata.Acid
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 4))) = "" Then KtFlex1.TextMatrix(KtFlex1.Row, 4) = Trim(TxtChn.Text)
            End If

            Me.KtFlex1.Tag = "10"
        End If
    End Sub

    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Keeps the cursor at column 1 while the account is empty and at column 3 while the branch
        ' is empty. Once the first check moves it to column 1, the second check no longer applies.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
        If KtFlex1.Col >= 3 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) = 0 Then
            KtFlex1.Col = 3
        End If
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
        ' Records the cursor's offset from the form's corner. MouseMove keeps that offset so the
        ' form follows the cursor until MouseUp clears drag.
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    Private Sub Txtvou_TextChanged(sender As System.Object, e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub


    Private Sub ChkBalanc_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' The two balance labels are visible only while the box is ticked.
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub



    Private Sub TxtRc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' An empty rep code passes. A code that is not found cancels validation, which keeps focus
        ' in TxtRc, and a found code shows its name in Lblrep.
        If Trim(TxtRc.Text) = "" Then
            Exit Sub
        Else
            Repdatafn.GetRepMas(TxtRc.Text, Repdata)
            If Repdata.CRM_EXIST = True Then
                Lblrep.Text = Repdata.CRM_NM
            Else
                e.Cancel = True
            End If
        End If
    End Sub


    Private Sub CmdOok_Click(sender As System.Object, e As System.EventArgs) Handles CmdOok.Click
        ' The name, account code and id all come from the grid's current row, so every row added
        ' below uses that account.
        Dim Nm As String = KtFlex1.TextMatrix(KtFlex1.Row, 2)
        Dim Ac As String = KtFlex1.TextMatrix(KtFlex1.Row, 1)
        AcdataFn.GetAcmas(Ac, Acdata, DbService1)
        Dim Acid As Double = Acdata.Acid
        Dim Mrowcount As Integer = KtFlex1.Rows - 1, No As Integer = 0, Mrows As Integer = Mrowcount, Mrowfill As Integer = 0
        For Each ROW As DataGridViewRow In Me.DgvOut.Rows
            If rnull(ROW.Cells("adjamt").Value) <> 0 Then
                No = No + 1
                Mrows = Mrows + 1
                If No = 1 Then Mrowfill = KtFlex1.Row Else Mrowfill = KtFlex1.Rows - 1
                KtFlex1.TextMatrix(Mrowfill, 1) = Ac
                KtFlex1.TextMatrix(Mrowfill, 2) = Nm
                KtFlex1.TextMatrix(Mrowfill, 3) = RnullS(ROW.Cells("bc").Value)
                KtFlex1.TextMatrix(Mrowfill, 4) = Trim(RnullS(ROW.Cells("Billno").Value))
                ' A negative adjamt goes to column 5 as its absolute value and a positive one to
                ' column 6. So -250 fills column 5 with 250 and 400 fills column 6, both formatted
                ' to m_IDecpos.
                KtFlex1.TextMatrix(Mrowfill, 5) = IIf(rnull(ROW.Cells("adjamt").Value) < 0, Trim(TransformN(Math.Abs(rnull(ROW.Cells("adjamt").Value)), 12, m_IDecpos, True, "")), "")
                KtFlex1.TextMatrix(Mrowfill, 6) = IIf(rnull(ROW.Cells("adjamt").Value) > 0, Trim(TransformN(rnull(ROW.Cells("adjamt").Value), 12, m_IDecpos, True, "")), "")
                KtFlex1.TextMatrix(Mrowfill, 7) = "Adjusted Bill No." + RnullS(ROW.Cells("Billno").Value)
                ' The "SD" mark makes later edits of this row's column 6 reopen bill selection.
                KtFlex1.TextMatrix(Mrowfill, 12) = "SD"
                KtFlex1.TextMatrix(Mrowfill, 14) = Acid
                BrdataFn.GetBrmas(Trim(RnullS(ROW.Cells("bc").Value)), Brdata, DbService1)
                KtFlex1.TextMatrix(Mrowfill, 16) = Brdata.Brid
                KtFlex1.TextMatrix(Mrowfill, 17) = Trim(TxtChn.Text)
                KtFlex1.TextMatrix(Mrowfill, 18) = Format(DtpChdt.Value, "yyyy-MM-dd")
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1))) <> "" Then KtFlex1.Rows = KtFlex1.Rows + 1
                ' DelHashcol runs for voucher type "65", this voucher number and the row before
                ' each possible add. The add runs only when the adjusted plus discount amount is
                ' non-zero.
                RctDataFn.DelHashcol("65", Val(Txtvou.Text), Mrowfill, DbService1)
                If rnull(ROW.Cells("adjamt").Value) + rnull(ROW.Cells("disamt").Value) <> 0 Then
                    Try
                        ' The bill date is parsed as dd/MM/yyyy. Any other format throws, the
                        ' error text is shown, that bill is not stored, and the loop carries on
                        ' with the next bill.
                        RctDataFn.AddMHashcolZENNOMEX("65", Val(Txtvou.Text), ComputerName(), Mrowfill, RnullS(ROW.Cells("billno").Value), DateTime.ParseExact(RnullS(ROW.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(ROW.Cells("adjamt").Value), rnull(ROW.Cells("disamt").Value), 0, 0, Ac, Trim(RnullS(ROW.Cells("bc").Value)), Acid, Brdata.Brid, RnullS(ROW.Cells("avtyp").Value), rnull(ROW.Cells("avno").Value), CInt(rnull(ROW.Cells("asn").Value)), DbService1)
                    Catch ex As Exception
                        MessageBox.Show(Err.Description)
                    End Try

                End If

            End If
        Next

        ' Closing the bill panel re-enables the main and save frames before totals are recomputed
        ' and focus returns to the grid.
        FraOut.Visible = False
        Framain.Enabled = True
        Frasave.Enabled = True
        Calc_Total()
        Me.KtFlex1.Focus()
    End Sub



    Private Sub DgvOut_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
            ' When column 6 changes, a "True" Select fills the current row's adjamt with its full
            ' bill amount, and anything else zeroes adjamt and disamt.
            If e.ColumnIndex = 6 Then
                If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                Else
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvOut.KeyDown
        ' Escape leaves the bill panel without copying any bills into the grid and also hides both
        ' balance labels. The Esc flag is set for use outside this file.
        If e.KeyCode = Keys.Escape Then
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            Lblgridbal.Visible = False
            LblCashbal.Visible = False
            Me.KtFlex1.Focus()
        End If
    End Sub



    Private Sub DgvOut_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick
        Try
            ' A click toggles the current row's Select. Deselecting zeroes the adjusted and
            ' discount amounts, and selecting adjusts the whole bill amount. Calc_Coltotal2 then
            ' refreshes the totals.
            If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            Calc_Coltotal2()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellContentClick

    End Sub

    ''' <summary>
    ''' A double-click applies the same toggle as a single click.
    ''' </summary>
    Private Sub DgvOut_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try
            If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            Calc_Coltotal2()
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
