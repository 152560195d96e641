' Validates and fills in the receipt voucher's entry grid, KtFlex1, cell by cell, and runs the
' form's custom title bar. Each finished cell is checked against master data through DbService1:
' column 1 takes an account, column 3 a branch, column 5 an amount and column 9 a profit code. A
' code that is not found opens a search, writes the chosen value back into the cell and sends
' Enter to move on. A code that is found fills the hidden name and id columns that later checks
' read, such as the unit type in column 11 and the ids in columns 13 and 15. RowColChange makes
' sure a row's account and branch are entered before any column to their right.
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Belbevio
Imports DevExpress.XtraGrid
Imports DevExpress.PivotGrid
Imports devXtraexport
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.DataAccess.Sql
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraRichEdit
Imports System.Data.OleDb
Imports allaNia.DBService

Namespace allaNia
Partial Public Class BRReceiptvoucher
    Inherits System.Windows.Forms.Form


    Private Sub KtFlex1_KtValidate(sender As Object, e As EventArgs) Handles KtFlex1.KtValidate
        Dim dtAcmas As New DataTable
        If KtFlex1.Col = 5 Then
            ' Only with outstanding-bill tracking on, and only for rows whose column 11 unit type
            ' is "SD", does the amount open bill allocation. Column 11 is set when the account is
            ' checked. Get_Bills gets the row, the account and branch codes, and their ids from
            ' columns 13 and 15. Billrow records which row the bills belong to.
            If m_Sysc.Boutstanding Then
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 11))) = "SD" Then
                    Billrow = KtFlex1.Row
                    LblCol.Text = TransformN(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 5)), 13, m_IDecpos, True)
                    Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 13)), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 15)))
                    Calc_Total()
                    Exit Sub
                End If
            End If

            Calc_Total()

        End If
        ' Columns 5 and 9 use separate If blocks. So after the amount check, column 5 also passes
        ' through the Else below, but it matches neither 3 nor 1 and nothing more happens.
        If KtFlex1.Col = 9 Then
            'profit
            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then Exit Sub
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            If Profitdata.PrExists = False Then
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) > 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = LblError.Text
                    KtFlex1.Refresh()
                    ' Len returns a number, and any nonzero length counts as True. Enter is sent
                    ' only when the search gave back a value.
                    If Len(Trim(LblError.Text)) Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                    LblError.Text = ""
                    ' Valid is cleared both when the search ran and when the cell was blank.
                    KtFlex1.Valid = False
                Else
                    LblError.Text = ""
                    KtFlex1.Valid = False

                End If

            Else
                KtFlex1.Refresh()
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = Profitdata.Prnm
            End If
        Else

            If KtFlex1.Col = 3 Then
                BrdataFn.GetBrmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), Brdata, DbService1)
                If (Brdata.BrExists = False) Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))) > 0 Then
                        LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3)))
                        m_SrchBranch(LblError)
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.TextMatrix(KtFlex1.Row, 3) = LblError.Text
                        KtFlex1.Refresh()
                        If Len(Trim(LblError.Text)) Then SendKeys.Send("{enter}")
                        LblError.Text = ""

                        KtFlex1.Valid = False
                        Exit Sub
                    Else
                    End If
                Else
                    KtFlex1.Refresh()
                    ' The branch id is stored in column 15, which the bill lookup for column 5
                    ' reads.
                    KtFlex1.TextMatrix(KtFlex1.Row, 15) = Brdata.Brid
                    If ChkBalanc.Checked = True Then
                        ' The balance is taken for this row's account and branch as of the voucher
                        ' date, which is passed as yyyy-MM-dd text.
                        Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 3))), "Kts_Kluster", "<db-password>")
                        AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                        ' The sign picks the suffix and the absolute value is shown. For example,
                        ' Clb = -250 shows 250 followed by " Cr", while 250 or 0 shows " Dr".
                        Lblgridbal.Text = Acdata.Acnm & " " & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True)) & IIf(Clb < 0, " Cr", " Dr")
                    End If
                End If
            Else
                If KtFlex1.Col = 1 Then
                    ' Typing "." in the account column ends line entry and moves focus to the
                    ' narration box.
                    If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                        TxtNar.Focus()
                        Exit Sub
                    End If
                    ' The row account must differ from the header account in TxtCode.
                    If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                        LblError.Text = "Duplicate Code"

                        KtFlex1.Valid = False
                    Else


                        AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                        If (Acdata.AcExists = False) Then
                            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) > 0 Then
                                LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                                m_SrchAcmas(LblError)
                                KtFlex1.CtlText = LblError.Text
                                KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                                KtFlex1.Refresh()
                                If Len(Trim(LblError.Text)) Then SendKeys.Send("{enter}")
                                LblError.Text = ""
                                KtFlex1.Valid = False
                                Exit Sub
                            End If

                        Else
                            KtFlex1.Refresh()
                            ' Columns 2, 11 and 13 are filled only when the account exists. Column
                            ' 11 later decides whether the amount opens bill allocation.
                            KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm & " " & Acdata.Acpl
                            KtFlex1.TextMatrix(KtFlex1.Row, 11) = Acdata.AcUntyp
                            KtFlex1.TextMatrix(KtFlex1.Row, 13) = Acdata.Acid
                        End If
                        ' Tag is set after every account check that does not exit early. This
                        ' covers found accounts and blank cells, but not a search that returned a
                        ' code.
                        KtFlex1.Tag = "10"
                    End If
                Else

                End If
            End If
        End If

    End Sub
    Private Sub KtFlex1_RowColChange(sender As Object, e As EventArgs) Handles KtFlex1.RowColChange
        ' The account check runs first. If both the account and the branch are empty, the cursor
        ' ends at column 1. For example, moving to column 5 with an account but no branch lands at
        ' column 3.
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
        ' Closing disposes the form directly.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner, so the form keeps that offset
    ''' while it is dragged. For example, cursor X 500 with form Left 450 gives mousex 50.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        ' Drag is true only between MouseDown and MouseUp on the header panel. Moving the cursor
        ' to X 600 places Left at 550.
        If drag Then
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
    ''' Only visibility changes here. Lblgridbal is filled during the branch-column check, and only
    ''' while this box is checked.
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


End Class

End Namespace
