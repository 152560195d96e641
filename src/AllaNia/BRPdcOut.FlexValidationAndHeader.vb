' Handles cell validation for the KtFlex1 entry grid and the drag and window buttons of the form's
' own header panel. When a cell is left, column 1 looks up an account and fills its name (2), unit
' type (11) and id (13). Column 3 looks up a branch, stores its id (15) and, if ChkBalanc is
' checked, shows the account's balance. Column 9 looks up a profit code and writes its name to
' column 10, and column 5 recalculates totals or, for "SC" rows when m_Sysc.BPayment is set, opens
' bill allocation. Unknown codes go through LblError to a search routine and are written back.
' RowColChange makes the user fill the account cell, then the branch cell, before moving right.
Imports DevExpress.XtraEditors
Imports System.Data
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraLayout
Imports System.Windows.Forms
Imports Ionic.Zip
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid

Namespace allaNia
Partial Public Class BRPdcOut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' drag is True only between MouseDown and MouseUp on PnlHeader, and mousex/mousey hold the
    ''' cursor's offset from the form's top-left corner, taken at the press, so the form keeps the
    ''' same grip point while moving.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Balance last fetched for a grid row's account and branch; a negative value is shown as a
    ''' credit (" Cr").
    ''' </summary>
    Dim Clb As Double
    Dim Billrow As Integer
    Dim Profitdata As ClassPrmas
    Dim ProfitDataFn As ClassPrmasFn
    ''' <summary>
    ''' Setting KtFlex1.Valid = False keeps the edit from being accepted. For an unknown code, the
    ''' search routine edits LblError, the result is put into both the editor text (CtlText) and the
    ''' cell, and Enter is sent so the picked value is validated again.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Dbal As New DataTable
        If KtFlex1.Col = 5 Then
            If m_Sysc.BPayment Then
                ' Column 11 is filled only by the column 1 account lookup, so a row reaches bill
                ' allocation only after its account was validated; Get_Bills gets the row, account
                ' code, branch code, account id (13) and branch id (15).
                If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 11))) = "SC" Then
                    Billrow = KtFlex1.Row
                    ' LblCol shows the row's amount formatted to width 13 with m_IDecpos decimals.
                    LblCol.Text = TransformN(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)), 13, m_IDecpos, True, "")
                    Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 3))), rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 13)), rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 15)))
                    Calc_Total()
                    Exit Sub
                End If
            End If
            Calc_Total()
        End If
        If KtFlex1.Col = 9 Then
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) = 0 Then Exit Sub
            ' Get_Profit fills Profitdata, and PrExists tells whether the code was found.
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            If Profitdata.PrExists = False Then
                If Not (Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) = 0) Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 9, LblError.Text)
                    KtFlex1.Refresh()
                    If Not (Len(Trim(LblError.Text)) = 0) Then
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
                KtFlex1.set_TextMatrix(KtFlex1.Row, 10, Profitdata.Prnm)
            End If
        ElseIf KtFlex1.Col = 3 Then
            ' GetBrmas fills Brdata, and BrExists tells whether the branch code was found; an
            ' empty unknown code is left as is.
            BrdataFn.GetBrmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 3))), Brdata, DbService1)
            If Brdata.BrExists = False Then
                If (Not (Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 3)))) = 0)) Then
                    LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 3)))
                    m_SrchBranch(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 3, LblError.Text)
                    KtFlex1.Refresh()
                    If Not (Len(Trim(LblError.Text)) = 0) Then
                        SendKeys.Send("{enter}")
                    End If
                    LblError.Text = ""
                    KtFlex1.Valid = False
                Else
                End If
            Else
                KtFlex1.Refresh()
                KtFlex1.set_TextMatrix(KtFlex1.Row, 15, Brdata.Brid)
                If Me.ChkBalanc.Checked Then
                    ' The balance is taken as of the dtpdt date for the account in column 1 and
                    ' branch in column 3.
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 3))), "Kts_Kluster", "YOUR_DB_PASSWORD")
                    AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                    ' Example: Clb = -1500 shows the account name, the formatted 1500, then " Cr".
                    Lblgridbal.Text = Acdata.Acnm + " " + Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                End If
            End If
        ElseIf KtFlex1.Col = 1 Then
            ' A "." typed as account code ends grid entry and moves focus to the narration box.
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
            Else
                ' The grid account must differ from the header account in TxtCode.
                If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                    LblError.Text = "Duplicate Code"
                    KtFlex1.Valid = False
                    Exit Sub
                End If
                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                If Acdata.AcExists = False Then
                    If Not (Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0) Then
                        LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))
                        m_SrchAcmas(LblError, "")
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.set_TextMatrix(KtFlex1.Row, 1, LblError.Text)
                        KtFlex1.Refresh()
                        If Not (Len(Trim(LblError.Text)) = 0) Then
                            SendKeys.Send("{enter}")
                        End If
                        LblError.Text = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                Else
                    KtFlex1.Refresh()
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 2, Acdata.Acnm + " " + Acdata.Acpl)
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 11, Acdata.AcUntyp)
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 13, Acdata.Acid)
                End If
                ' Also reached when an unknown account code is empty.
                Me.KtFlex1.Tag = "10"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The first check runs before the second, so a row with no account goes to column 1 whatever
    ''' else is blank. Example: account filled, branch empty, user moves to column 9, so Col is set
    ''' back to 3.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs)
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
        If KtFlex1.Col >= 3 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 3)))) = 0 Then KtFlex1.Col = 3
    End Sub
    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' These handlers are attached to PnlHeader despite their names.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True 'Sets drag to true
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub PnlAcMas_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            ' Example: pressed at cursor (500,300) with form at (400,250) gives offset (100,50);
            ' moving the cursor to (600,320) places the form at (500,270).
            Me.Left = (Windows.Forms.Cursor.Position.X) - mousex
            Me.Top = (Windows.Forms.Cursor.Position.Y) - mousey
        End If
    End Sub
    Private Sub PnlAcMas_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' Both balance labels show only while balances are requested, the same check that gates
        ' the balance fetch in column 3 validation.
        If Me.ChkBalanc.Checked Then
            Me.LblCashbal.Visible = True
            Me.Lblgridbal.Visible = True
        Else
            Me.LblCashbal.Visible = False
            Me.Lblgridbal.Visible = False
        End If
    End Sub
    Private Sub KtFlex1_KeyUpEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub

End Class
End Namespace
