' Validates the voucher entry grid KtFlex1 column by column. It looks up account, branch and
' profit codes, fills the columns that depend on them, keeps the two amount columns 5 and 6 from
' both holding a value, and recomputes totals. When outstanding tracking is on and column 6 is
' confirmed on an "SD" row, it opens the bill picker DgvOut through Get_Bills. CmdOok_Click copies
' the picked bills back into grid rows and records each adjustment through RctDataFn under voucher
' type "50" and the voucher number. Lookup results in Acdata, Brdata and Profitdata are shared
' across handlers, and the rest of the file handles header dragging, window buttons, balance
' display and the representative field.
Imports Newtonsoft
Imports Newtonsoft.Json
Namespace allaNia
Partial Public Class BRReceiptvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts on KtFlex1.Col as the column just edited: 6 and 5 are the amount columns, 10 the profit
    ''' code, 3 the branch and 1 the account; setting KtFlex1.Valid to False refuses the edit.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs)


        Dim Tdt As New DataTable
        If KtFlex1.Col = 6 Then
            ' A nonzero amount in column 6 clears column 5; for example, typing 200 in column 6
            ' while column 5 holds 50 leaves column 5 empty.
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)) <> 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 5) = ""
            End If
            'Batch select option: show bills for SD accounts when outstanding is enabled
            If m_Sysc.Boutstanding Then '
                ' Column 12 holds the account type copied from Acdata.AcUntyp during column 1
                ' validation.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 12))) = "SD" Then

                    ' Billrow records which grid row the picker was opened for.
                    Billrow = KtFlex1.Row
                    LblCol.Text = TransformN(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 6)), 13, m_IDecpos, True, "")
                    ' Get_Bills receives the row, account code (column 1), branch code (column 3),
                    ' account id (column 14) and branch id (column 16), all filled by earlier
                    ' validation; the Exit Sub below skips the remaining column checks.
                    Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 14)), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)))
                    Calc_Total()

                    Exit Sub
                End If

            End If

            Calc_Total()

        End If
        If KtFlex1.Col = 5 Then
            ' Mirrors the column 6 rule: a nonzero amount here clears column 6.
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
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    ' The search dialog writes its pick back into LblError, which is then copied
                    ' into both the cell editor and the cell; the queued Enter key only fires if
                    ' something was picked.
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{Enter}")
                    End If

                    LblError.Text = ""
                    LblError.Text = ""
                    ' The cell is refused either way, so an unknown code never passes on this
                    ' call.
                    KtFlex1.Valid = False
                Else
                    LblError.Text = ""
                    KtFlex1.Valid = False
                End If
            Else
                KtFlex1.Refresh()
                ' Column 11 shows the profit name once the code is found.
                KtFlex1.TextMatrix(KtFlex1.Row, 11) = Profitdata.Prnm
            End If
        ElseIf KtFlex1.Col = 3 Then '----- To Validate BrCode For KtFlex1----------------------
            BrdataFn.GetBrmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), Brdata, DbService1)
            If Brdata.BrExists = False Then
                ' An unknown but empty branch code gets no search and is not refused.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))
                    m_SrchBranch(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 3) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{enter}")
                    End If

                    LblError.Text = ""
                    KtFlex1.Valid = False

                End If
            Else

                KtFlex1.Refresh()
                ' Column 16 keeps the branch id that Get_Bills and the bill rows depend on.
                KtFlex1.TextMatrix(KtFlex1.Row, 16) = Brdata.Brid

                ' The balance lookup runs only while ChkBalanc is ticked.
                If ChkBalanc.Checked = True Then
                    ' Balance is read for the account in column 1 and the branch in column 3 as of
                    ' the dtpdt date, sent as yyyy-MM-dd text.
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), "Galnerel_Kluster", "YOUR_DB_PASSWORD")
                    ' A negative balance is shown as its absolute value with " Cr", a positive one
                    ' with " Dr". For example, -1500 shows as 1500 Cr.
                    AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                    Lblgridbal.Text = Acdata.Acnm & " " & Trim(TransformN(System.Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                End If
            End If

        ElseIf KtFlex1.Col = 1 Then

            ' A lone "." in the account column ends row entry and moves focus to TxtNar.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
                Exit Sub
            End If
            ' A row may not use the same account as the header code. The message stays and the
            ' row is refused.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                LblError.Text = "Duplicate Code"
                KtFlex1.Valid = False
                Exit Sub
            End If

            AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
            If Acdata.AcExists = False Then
                ' An empty account code is not searched and not refused, so control reaches the
                ' Tag assignment below.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))

                    m_SrchAcmas(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{enter}")
                    End If

                    LblError.Text = ""
                    KtFlex1.Valid = False
                    Exit Sub
                End If
            Else
                KtFlex1.Refresh()
                ' Column 2 shows the name plus Acpl, column 12 gets the type tested for "SD", and
                ' column 14 gets the account id.
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm & " " & Acdata.Acpl
                KtFlex1.TextMatrix(KtFlex1.Row, 12) = Acdata.AcUntyp
                KtFlex1.TextMatrix(KtFlex1.Row, 14) = Acdata.Acid

                ' Column 4 defaults to TxtChn's text only when it is blank, so a typed value is
                ' kept.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 4))) = "" Then KtFlex1.TextMatrix(KtFlex1.Row, 4) = Trim(TxtChn.Text)


            End If

            KtFlex1.Tag = "10" '   show the validate fn is entered
        End If

    End Sub

    Private Sub KtFlex1_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Stops the cursor from passing column 1 while the account is empty, then column 3 while
        ' the branch is empty; for example, moving to column 6 on a row with an account but no
        ' branch sends it back to column 3.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
        If KtFlex1.Col >= 3 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) = 0 Then KtFlex1.Col = 3
    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        ' Dispose closes the form.
        Me.Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        ' Stores the cursor's offset from the form's top-left corner so the form keeps that offset
        ' while dragging.
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            ' For example, a press 40 pixels right of the left edge followed by the cursor
            ' reaching x = 540 sets Left to 500.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp

        drag = False

    End Sub

    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub


    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' The two balance labels are visible only while ChkBalanc is ticked.
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub

    'Handles TxtRc 
    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown

        ' F3 opens the representative search, which fills TxtRc.
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If

    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' A blank representative code is allowed; an unknown one cancels Validating, so focus
        ' stays in TxtRc.
        If Trim(TxtRc.Text) = "" Then Exit Sub
        Repdatafn.GetRepMas(TxtRc.Text, Repdata)
        If Repdata.CRM_EXIST Then
            Lblrep.Text = Repdata.CRM_NM
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Copies each bill with a nonzero adjusted amount from DgvOut into the grid, using the account
    ''' and name of the current grid row.
    ''' </summary>
    Private Sub CmdOok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOok.Click
        Dim itm As String
        Dim rwcnt As Integer
        Dim Bc As Double
        Dim clrow As Integer
        Dim Acnm As String
        itm = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 2))

        Acnm = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))

        AcdataFn.GetAcmas(Acnm, Acdata, DbService1)
        ' Bc holds the account id and is written to column 14 of every bill row.
        Bc = Acdata.Acid
        rwcnt = 0
        clrow = KtFlex1.Rows - 1
        For Each rw As DataGridViewRow In DgvOut.Rows


            If rnull(rw.Cells("adjamt").Value) <> 0 Then
                rwcnt = rwcnt + 1
                clrow = clrow + 1

                Dim NewRownm As Integer
                ' The first picked bill overwrites the current row and later ones go to the last
                ' row. For example, with 5 rows and row 2 current, bill one fills row 2, bill two
                ' fills row 4, a row is added, and bill three fills row 5.
                If rwcnt = 1 Then
                    NewRownm = Me.KtFlex1.Row
                Else
                    NewRownm = KtFlex1.Rows - 1
                End If


                KtFlex1.TextMatrix(NewRownm, 1) = Acnm
                KtFlex1.TextMatrix(NewRownm, 2) = itm
                KtFlex1.TextMatrix(NewRownm, 3) = RnullS(rw.Cells("bc").Value)
                KtFlex1.TextMatrix(NewRownm, 4) = Trim(RnullS(rw.Cells("Billno").Value))
                ' A negative adjusted amount goes to column 5 as its absolute value and a positive
                ' one to column 6; for example, -250 fills column 5 with 250 and 400 fills column
                ' 6.
                KtFlex1.TextMatrix(NewRownm, 5) = IIf(rnull(rw.Cells("adjamt").Value) < 0, Trim(TransformN(System.Math.Abs(rnull(rw.Cells("adjamt").Value)), 12, m_IDecpos, True, "")), "")
                KtFlex1.TextMatrix(NewRownm, 6) = IIf(rnull(rw.Cells("adjamt").Value) > 0, Trim(TransformN(rnull(rw.Cells("adjamt").Value), 12, m_IDecpos, True, "")), "")
                KtFlex1.TextMatrix(NewRownm, 7) = "Adjusted Bill No." & RnullS(rw.Cells("Billno").Value)
                ' Marking the row "SD" lets a later column 6 validation reopen the picker for it.
                KtFlex1.TextMatrix(NewRownm, 12) = "SD"
                KtFlex1.TextMatrix(NewRownm, 14) = Bc
                BrdataFn.GetBrmas(Trim(RnullS(rw.Cells("bc").Value)), Brdata, DbService1)
                KtFlex1.TextMatrix(NewRownm, 16) = Brdata.Brid
                ' Columns 17 and 18 take TxtChn's text and DtpChdt's date as yyyy-MM-dd.
                KtFlex1.TextMatrix(NewRownm, 17) = Trim(TxtChn.Text)
                KtFlex1.TextMatrix(NewRownm, 18) = Format(DtpChdt.Value, "yyyy-MM-dd")
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1))) <> "" Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                End If

                ' DelHashcol runs for the row before any add, keyed by "50", the voucher number
                ' from Txtvou (Val gives 0 for non-numeric text) and the grid row.
                RctDataFn.DelHashcol("50", Val(Txtvou.Text), NewRownm, DbService1)
                ' Nothing is recorded when the adjusted and discount amounts cancel out, for
                ' example 300 and -300.
                If rnull(rw.Cells("adjamt").Value) + rnull(rw.Cells("disamt").Value) <> 0 Then
                    Try
                        ' The bill date must be in dd/MM/yyyy form; ParseExact throws otherwise
                        ' and the Catch below reports it.
                        RctDataFn.AddMHashcolZENNOMEX("50", Val(Txtvou.Text), ComputerName, NewRownm, RnullS(rw.Cells("billno").Value), Date.ParseExact(RnullS(rw.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(rw.Cells("adjamt").Value), rnull(rw.Cells("disamt").Value), 0, 0, Acnm, RnullS(rw.Cells("bc").Value), Bc, Brdata.Brid, RnullS(rw.Cells("avtyp").Value), rnull(rw.Cells("avno").Value), rnull(rw.Cells("asn").Value), DbService1)

                    Catch

                        ' A failure, such as an empty bill date, is shown per bill, and
                        ' the loop goes on with the remaining bills.
                        MessageBox.Show(Err.Description)

                    End Try
                End If
            End If
        Next
        ' Closes the picker, re-enables the main and save frames, and recomputes grid totals with
        ' the new rows.
        FraOut.Visible = False
        Framain.Enabled = True
        Frasave.Enabled = True
        Calc_Total()
        Me.KtFlex1.Focus()
    End Sub

    Private Sub DgvOut_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
            ' When the cell at index 6 changes, a ticked Select fills adjamt with the full bill
            ' amount, and an unticked one zeroes adjamt and disamt.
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

    ''' <summary>
    ''' Handling DataError stops DataGridView from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DgvOut_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvOut.KeyDown


        ' Escape sets Esc, closes the picker without copying any bills and returns focus to the
        ' grid.
        If e.KeyCode = Keys.Escape Then Esc = True : Framain.Enabled = True : Frasave.Enabled = True : FraOut.Visible = False : Me.KtFlex1.Focus()

    End Sub

    Private Sub DgvOut_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick
        Try
            ' A click on the Select column toggles the row's selection, then recalculates the
            ' picker totals.
            If DgvOut.HitTest(e.X, e.Y).ColumnIndex <> DgvOut.Columns("Select").Index Then Exit Sub
            ' The Select value is compared as the text "True", so a null or False cell counts as
            ' unticked.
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

    Private Sub DgvOut_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellContentClick

    End Sub


    Private Sub DgvOut_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try

            ' A double-click anywhere except the Select column toggles the row the same way. The
            ' Select column is left to the single-click handler so that one gesture does not
            ' toggle the row twice.
            If DgvOut.HitTest(e.X, e.Y).ColumnIndex = DgvOut.Columns("Select").Index Then Exit Sub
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
