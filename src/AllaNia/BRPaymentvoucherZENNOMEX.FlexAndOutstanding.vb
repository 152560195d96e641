' Handles entry in the voucher grid KtFlex1 and the outstanding-bills grid DgvOut, plus dragging
' the borderless window by its header. KtFlex1_KtValidate acts on the cell just edited, chosen by
' column: amounts in columns 5 and 6 exclude each other, and codes in columns 1, 3 and 10 are
' looked up through AcdataFn, BrdataFn and ProfitDataFn. An unknown code goes to a search dialog
' that uses LblError as its input and output. When m_Sysc.BPayment is set and the row's column 12
' holds SC, a column 5 amount is passed to Get_Bills with Billrow marking that row. In DgvOut the
' user selects bills, and CmdOok_Click writes each bill with a nonzero adjusted amount into
' KtFlex1 and records it through RctDataFn.
Namespace allaNia
Partial Public Class BRPaymentvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run by the current column, so an edit in column 5 or 6 never reaches the code
    ''' lookups for columns 10, 3 and 1 below.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(sender As Object, e As EventArgs)
        Dim dtb As New DataTable
        If KtFlex1.Col = 5 Then
            ' A nonzero amount in column 5 clears column 6, so a row keeps an amount in only one
            ' of the two columns. A zero entry leaves column 6 as it was.
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)) <> 0 Then KtFlex1.TextMatrix(KtFlex1.Row, 6) = ""
            If m_Sysc.BPayment = True Then
                ' Column 12 holds the account's unit type, set during column 1 validation from
                ' Acdata.AcUntyp or set to SC by CmdOok_Click.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 12))) = "SC" Then
                    ' Billrow keeps the row these bills belong to, and LblCol shows the entered
                    ' amount formatted by TransformN with m_IDecpos decimals.
                    Billrow = KtFlex1.Row
                    LblCol.Text = TransformN(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 5)), 13, m_IDecpos, True)
                    ' The call takes the row, the account code from column 1, the branch code from
                    ' column 3, the account id from column 14 and the branch id from column 16.
                    ' The Exit Sub skips the second Calc_Total below.
                    Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 14)), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)))
                    Calc_Total()
                    Exit Sub
                End If
            End If
            Calc_Total()
        End If
        If KtFlex1.Col = 6 Then
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)) <> 0 Then KtFlex1.TextMatrix(KtFlex1.Row, 5) = ""
            Calc_Total()
        End If
        If KtFlex1.Col = 10 Then
            ' An empty profit code is accepted without a lookup.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)))) = 0 Then
                Exit Sub
            End If
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col))), Profitdata, DbService1)
            If Profitdata.PrExists = False Then
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)))
                    ' The typed code goes in through LblError, and m_SrchPROFIT leaves its pick
                    ' there. The pick is copied into both the cell editor and the cell, and Enter
                    ' is sent only when a pick was made. Valid is set False for this pass either
                    ' way.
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
                ' Column 11 shows the name of the profit code that was found.
                KtFlex1.TextMatrix(KtFlex1.Row, 11) = Profitdata.Prnm
            End If
        ElseIf KtFlex1.Col = 3 Then

            BrdataFn.GetBrmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), Brdata, DbService1)

            If Brdata.BrExists = False Then
                ' A blank branch code that fails the lookup is let through without a search. A
                ' nonblank one goes through m_SrchBranch in the same way as the profit search.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))
                    m_SrchBranch(LblError)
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
                ' Column 16 keeps the branch id, which Get_Bills later receives.
                KtFlex1.TextMatrix(KtFlex1.Row, 16) = Brdata.Brid
                If ChkBalanc.Checked = True Then
                    ' Clb is the balance of the row's account and branch as at the voucher date in
                    ' dtpdt. It is fetched only while ChkBalanc is ticked.
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                    ' The row's account is read again so the name shown belongs to this row. A
                    ' negative balance shows as its absolute value with " Cr", and
                    ' zero or more shows " Dr". For example, -1500 shows as 1500 Cr.
                    AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                    Lblgridbal.Text = Acdata.Acnm & " " & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True)) & IIf(Clb < 0, " Cr", " Dr")
                End If
            End If
        ElseIf KtFlex1.Col = 1 Then
            ' A lone period in the account column ends grid entry and moves focus to TxtNar.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
            ElseIf Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                LblError.Text = "Duplicate Code"
                MessageBox.Show(LblError.Text)
                LblError.Text = ""
                KtFlex1.Valid = False
            Else
                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                If Acdata.AcExists = False Then
                    ' A nonblank unknown account goes through m_SrchAcmas, and the Exit Sub skips
                    ' setting Tag. A blank unknown account falls through to the Tag assignment.
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                        LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                        m_SrchAcmas(LblError)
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
                    ' Column 2 gets the name followed by Acpl, column 12 the unit type that drives
                    ' the SC bill path, and column 14 the account id. Column 4 takes TxtChn only
                    ' when it is empty.
                    KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm & " " & Acdata.Acpl
                    KtFlex1.TextMatrix(KtFlex1.Row, 12) = Acdata.AcUntyp

                    KtFlex1.TextMatrix(KtFlex1.Row, 14) = Acdata.Acid
                    If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 4))) = "" Then KtFlex1.TextMatrix(KtFlex1.Row, 4) = Trim(TxtChn.Text)
                End If
                KtFlex1.Tag = "10"
            End If

        End If

    End Sub
    ''' <summary>
    ''' Keeps the cursor from passing an empty account or branch cell on the current row. A row
    ''' without an account sends the cursor back to column 1, and a row with an account but no
    ''' branch sends it back to column 3 from any later column.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(sender As Object, e As EventArgs)
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
        If KtFlex1.Col >= 3 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) = 0 Then KtFlex1.Col = 3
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
    ''' <summary>
    ''' mousex and mousey hold the cursor's offset from the form's top-left corner, and MouseMove
    ''' keeps that offset while drag is True. For example, a form at 100,50 with the cursor at
    ''' 130,60 gives an offset of 30,10, and moving the cursor to 200,90 puts the form at 170,80.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag = True Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    Private Sub Txtvou_TextChanged(sender As Object, e As EventArgs) Handles Txtvou.TextChanged

    End Sub


    ''' <summary>
    ''' The balance labels are visible only while ChkBalanc is ticked, the same condition that
    ''' controls the balance fetch in column 3 validation.
    ''' </summary>
    Private Sub ChkBalanc_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBalanc.CheckedChanged
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub

    Private Sub TxtRc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub

    ''' <summary>
    ''' A blank code is accepted. A nonblank code must be found by Repdatafn.GetRepMas, or e.Cancel
    ''' keeps focus in TxtRc.
    ''' </summary>
    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If Trim(TxtRc.Text) = "" Then
        Else
            Repdatafn.GetRepMas(TxtRc.Text, Repdata)
            If Repdata.CRM_EXIST = True Then
                Lblrep.Text = Repdata.CRM_NM
            Else
                e.Cancel = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies the selected bills into KtFlex1 for the account on the current row. The first bill
    ''' with a nonzero adjamt overwrites the current row, and each later one goes into the last row.
    ''' A new empty row is added whenever the last row has an account. A positive adjamt goes to
    ''' column 5 and a negative one to column 6 as its absolute value, so 250 fills column 5 with
    ''' 250 and -80 fills column 6 with 80.
    ''' </summary>
    Private Sub CmdOok_Click(sender As Object, e As EventArgs) Handles CmdOok.Click
        Dim ANm As String = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 2))

        Dim Acid As Double
        Dim Acc As String = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
        AcdataFn.GetAcmas(Acc, Acdata, DbService1)
        Acid = Acdata.Acid
        Dim cnt = KtFlex1.Rows - 1
        Dim cntr = 0
        Dim y As Integer = cnt
        Dim x As Integer = 0
        Dim row As Integer
        For Each r As DataGridViewRow In DgvOut.Rows
            If rnull(r.Cells("adjamt").Value) <> 0 Then
                cntr += 1
                y += 1
                If cntr = 1 Then
                    row = KtFlex1.Row
                Else
                    row = KtFlex1.Rows - 1
                End If
                KtFlex1.TextMatrix(row, 1) = Acc
                KtFlex1.TextMatrix(row, 2) = ANm
                KtFlex1.TextMatrix(row, 3) = RnullS(r.Cells("bc").Value) 'bcode
                KtFlex1.TextMatrix(row, 4) = Trim(RnullS(r.Cells("Billno").Value))
                KtFlex1.TextMatrix(row, 5) = IIf(rnull(r.Cells("adjamt").Value) > 0, Trim(TransformN(rnull(r.Cells("adjamt").Value), 12, m_IDecpos, True)), "")
                KtFlex1.TextMatrix(row, 6) = IIf(rnull(r.Cells("adjamt").Value) < 0, Trim(TransformN(Math.Abs(rnull(r.Cells("adjamt").Value)), 12, m_IDecpos, True)), "")
                KtFlex1.TextMatrix(row, 7) = "Adjusted Bill No." & RnullS(r.Cells("Billno").Value)
                KtFlex1.TextMatrix(row, 12) = "SC"
                KtFlex1.TextMatrix(row, 14) = Acid
                BrdataFn.GetBrmas(Trim(RnullS(r.Cells("bc").Value)), Brdata, DbService1)
                KtFlex1.TextMatrix(row, 16) = Brdata.Brid
                KtFlex1.TextMatrix(row, 17) = Trim(TxtChn.Text)
                KtFlex1.TextMatrix(row, 18) = Format(DtpChdt.Value, "yyyy-MM-dd")
                If Not Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1))) = "" Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                End If
                ' The entry for code 55, this voucher number and this row is deleted first. A new
                ' entry is added only when adjamt plus disamt is nonzero.
                RctDataFn.DelHashcol("55", Val(Txtvou.Text), row, DbService1)
                If Not rnull(r.Cells("adjamt").Value) + rnull(r.Cells("disamt").Value) = 0 Then
                    Try
                        ' billdt must parse as dd/MM/yyyy. A failure is shown in a message box,
                        ' and the loop moves on to the next bill.
                        RctDataFn.AddMHashcolZENNOMEX("55", Val(Txtvou.Text), ComputerName(), row, RnullS(r.Cells("billno").Value), Date.ParseExact(Trim(RnullS(r.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(r.Cells("adjamt").Value), rnull(r.Cells("disamt").Value), 0, 0, Acc, RnullS(r.Cells("bc").Value), Acid, Brdata.Brid, RnullS(r.Cells("avtyp").Value), rnull(r.Cells("avno").Value), rnull(r.Cells("asn").Value), DbService1)
                    Catch ex As Exception
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            End If
        Next
        FraOut.Visible = False
        Framain.Enabled = True
        Frasave.Enabled = True
        Call Calc_Total()

        KtFlex1.Focus()
    End Sub

    Private Sub DgvOut_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try
        Catch ex As Exception
            Dim Errs As Exception = ex
        End Try
    End Sub
    ''' <summary>
    ''' When column 6 changes, the Select cell of the changed row decides the result. A ticked row
    ''' gets the full billamt as adjamt, and an unticked row gets zero adjamt and disamt. Both
    ''' values are written to CurrentRow.
    ''' </summary>
    Private Sub DgvOut_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
            If e.ColumnIndex = 6 Then
                If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True)

                Else
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                End If
            End If
        Catch ex As Exception
            Dim Errs As Exception = ex
        End Try
    End Sub

    Private Sub DgvOut_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try

        Catch ex As Exception
            Dim Errs As Exception = ex
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the bill panel without copying any bills and sets Esc.
    ''' </summary>
    Private Sub DgvOut_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvOut.KeyDown
        If e.KeyCode = Keys.Escape Then
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            KtFlex1.Focus()
        End If

    End Sub

    Private Sub DgvOut_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvOut.MouseClick
        Try
            ' A click on the Select column toggles the selection itself and then re-totals.
            ' Exceptions are ignored, including the one raised when there is no current row.
            If DgvOut.HitTest(e.X, e.Y).ColumnIndex <> DgvOut.Columns("Select").Index Then Exit Sub
            ' A selected bill is cleared by zeroing both amounts, and an unselected bill gets its
            ' full billamt. Calc_Coltotal2 then updates the panel totals.
            If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True)
            End If
            Call Calc_Coltotal2()
        Catch ex As Exception
            Dim Errs As Exception = ex
        End Try
    End Sub

    ''' <summary>
    ''' A double-click outside the Select column toggles the row in the same way as a single click
    ''' on Select does.
    ''' </summary>
    Private Sub DgvOut_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try
            If DgvOut.HitTest(e.X, e.Y).ColumnIndex = DgvOut.Columns("Select").Index Then Exit Sub
            If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True)
            End If
            Call Calc_Coltotal2()
        Catch ex As Exception
            Dim Errs As Exception = ex
        End Try
    End Sub

End Class
End Namespace
