' Validates each cell of the KtFlex1 entry grid as it is left, and drives a borderless form
' header. Validation dispatches on the current column: account, branch and profit codes are looked
' up, and the found data is copied into hidden columns. Unknown codes go through a search dialog
' whose result is written back into the cell. Later steps depend on those hidden columns: column 5
' reads 11, 13 and 15, which the account and branch checks fill in. RowColChange forces the
' account and branch to be entered before later columns.
Imports System.Windows.Forms
Imports System
Imports System.Drawing.Color
Imports DevExpress.XtraEditors
Imports System.Drawing.Imaging



Namespace allaNia

Partial Public Class BRPDCIn
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents Lblgridbal As System.Windows.Forms.Label

    'Move with mouse
    Dim drag As Boolean
    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, taken at mouse-down, so the form keeps
    ''' the same position under the cursor while dragging.
    ''' </summary>
    Dim mousex, mousey As Integer
    ''' <summary>
    ''' Balance last fetched for the grid row; its sign chooses the Cr or Dr suffix.
    ''' </summary>
    Dim Clb As Double
    ''' <summary>
    ''' Row whose column 5 started the bill lookup.
    ''' </summary>
    Dim Billrow As Integer
    Dim Profitdata As ClassPrmas
    Dim ProfitDataFn As ClassPrmasFn

    ''' <summary>
    ''' Each column block clears KtFlex1.Valid on a rejected or replaced code; the column 5 and
    ''' column 1 blocks can exit early and skip the rest.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(sender As Object, e As EventArgs) Handles KtFlex1.KtValidate


        Dim sql As String
        Dim custable As New DataTable
        Dim Custid As String
        Dim Namest As String

        ' Column 5 only runs the bill lookup when outstanding tracking is on and column 11 holds
        ' "SD". Column 11 is filled from AcUntyp in the column 1 block. The lookup receives
        ' account code (1), branch code (3), account id (13) and branch id (15), then totals are
        ' recalculated and the method returns.
        If KtFlex1.Col = 5 Then
            If m_Sysc.Boutstanding = True Then
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 11))) = "SD" Then
                    Billrow = KtFlex1.Row
                    ' LblCol shows the amount formatted to width 13 with m_IDecpos decimals.
                    LblCol.Text = TransformN(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 5)), 13, m_IDecpos, True, "")
                    Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 13)), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 15)))
                    Calc_Total()
                    Exit Sub
                End If
            End If
            Calc_Total()
        End If

        If KtFlex1.Col = 9 Then 'proffit no
            ' An empty profit code is accepted without any lookup.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then Exit Sub
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            If Profitdata.PrExists = False Then
                ' Unknown code: the typed text is handed to the search through LblError, and the
                ' returned choice replaces both the editor text and the cell. Enter is only sent
                ' when the search produced a non-empty value.
                If Not Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = LblError.Text
                    KtFlex1.Refresh()
                    If Not Len(Trim(LblError.Text)) = 0 Then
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
                ' Column 10 receives the profit name.
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = Profitdata.Prnm
            End If
        End If

        If KtFlex1.Col = 3 Then
            BrdataFn.GetBrmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), Brdata, DbService1)
            If Brdata.BrExists = False Then
                ' An empty unknown branch code falls to the empty Else and is not flagged.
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
                ' Column 15 keeps the branch id that the column 5 bill lookup reads.
                KtFlex1.TextMatrix(KtFlex1.Row, 15) = Brdata.Brid


                If ChkBalanc.Checked = True Then
                    ' The balance is for the row's account (column 1) and branch as of the dtpdt
                    ' date, sent as yyyy-MM-dd.
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), "<DB_USER>", "<DB_PASSWORD>")
                    ' Shows the absolute balance with a suffix: a negative balance gets "Cr", and
                    ' zero or positive gets "Dr". The name is looked up for this row's account.
                    AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                    Lblgridbal.Text = Acdata.Acnm & " " & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                End If

            End If
        End If

        If KtFlex1.Col = 1 Then
            ' A lone "." in the account column leaves the grid and moves focus to the narration
            ' box.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
                Exit Sub
            End If


            ' The row account may not equal the header code in TxtCode; "Duplicate Code" is left
            ' in LblError.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                LblError.Text = "Duplicate Code"
                KtFlex1.Valid = False
                Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
            If Acdata.AcExists = False Then
                If Not Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    m_SrchAcmas(LblError, "")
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
                KtFlex1.Refresh()
                ' Column 2 gets Acnm and Acpl joined by a space, column 11 gets AcUntyp, and
                ' column 13 gets Acid.
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm & " " & Acdata.Acpl
                KtFlex1.TextMatrix(KtFlex1.Row, 11) = Acdata.AcUntyp
                KtFlex1.TextMatrix(KtFlex1.Row, 13) = Acdata.Acid

            End If
            ' Reached for found accounts and for an empty account code, but not after a search
            ' replacement.
            KtFlex1.Tag = "10"
        End If

    End Sub


    Private Sub KtFlex1_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        ' Enforces entry order; column 0 is left alone. With account and branch both filled,
        ' moving to column 5 stays there. With the account filled but the branch empty, the same
        ' move snaps back to column 3.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
        If KtFlex1.Col >= 3 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) = 0 Then KtFlex1.Col = 3
    End Sub


    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Disposing releases the form and its controls at once.
        Me.Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The drag flag gates MouseMove, so the form only follows the cursor between mouse-down
        ' and mouse-up.
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If drag = True Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        drag = False
    End Sub


    Private Sub Txtvou_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub


    Private Sub ChkBalanc_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' Both balance labels are shown or hidden together; Lblgridbal text is only refreshed
        ' during branch validation while this box is checked.
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub

    Private Sub TxtChn_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

End Class
End Namespace
