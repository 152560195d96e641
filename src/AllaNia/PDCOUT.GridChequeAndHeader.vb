' Runs the PDCOUT voucher entry grid, the cheque print panel and the custom title bar. A grid cell
' is checked when the user leaves it: column 1 takes an account code, column 5 an amount and
' column 9 a profit code, and unknown codes open a search. BtnCheque saves the voucher and opens
' FraCheque using grid row 1. BtnCprint then fills a Crystal report from that panel and row, shows
' it, and clears the form. The header panel lets the user drag the borderless window, using the
' drag, mousex and mousey fields.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports DevExpress
Imports DevExpress.XtraEditors
Namespace allaNia
Partial Public Class PDCOUT
    Inherits System.Windows.Forms.Form

    Private Sub KtFlex1_KtValidate(sender As Object, e As EventArgs) Handles KtFlex1.KtValidate
        Dim dtCommon As New DataTable
        Dim Dbal As Double
        Dbal = 0.0
        ' For an amount in column 5 on an "SC" account (column 11, filled by the column 1 lookup),
        ' Billrow and LblCol are set before Get_Bills, so the bill window knows which row and
        ' amount to use. It receives the account code, the id from column 13 and the TxtBc text
        ' and tag. Calc_Total then runs, and the Exit Sub skips the second Calc_Total.
        If KtFlex1.Col = 5 Then
            If m_Sysc.BPayment Then
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 11))) = "SC" Then
                    Billrow = KtFlex1.Row
                    LblCol.Text = TransformN(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 5)), 13, m_IDecpos, True)
                    Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Trim(TxtBc.Text), rnull(KtFlex1.TextMatrix(KtFlex1.Row, 13)), Val(TxtBc.Tag))
                    Calc_Total()
                    Exit Sub
                End If
            End If
            Calc_Total()
        End If
        If KtFlex1.Col = 9 Then
            If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then Exit Sub
            ' Get_Profit fills the shared Profitdata for the code in the cell, and PrExists picks
            ' between the search and the name fill-in.
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            If Not Profitdata.PrExists Then
                If Not Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))) = 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 9)))
                    ' m_SrchPROFIT takes the typed text in LblError and leaves the chosen code
                    ' there. That code is written to both the editor and the cell, and a non-empty
                    ' pick sends Enter to re-commit it. Valid = False rejects the current unknown
                    ' value.
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = LblError.Text
                    KtFlex1.Refresh()
                    If Not Len(Trim(LblError.Text)) = 0 Then
                        System.Windows.Forms.SendKeys.Send("{Enter}")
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
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = Profitdata.Prnm
            End If
        ElseIf KtFlex1.Col = 1 Then
            ' A lone "." in the account column ends grid entry and moves focus to the narration
            ' box.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
                Exit Sub
            End If
            ' The contra account must differ from the header account in TxtCode.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                LblError.Text = "Duplicate Code"
                MsgBox(LblError.Text)
                LblError.Text = ""
                KtFlex1.Valid = False
            Else
                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                ' An empty unknown code skips the search and still falls through to set the Tag.
                If Not Acdata.AcExists Then
                    If Not Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
                        LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                        m_SrchAcmas(LblError, "")
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                        KtFlex1.Refresh()
                        If Not Len(Trim(LblError.Text)) = 0 Then
                            System.Windows.Forms.SendKeys.Send("{enter}")
                        End If
                        LblError.Text = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                Else
                    KtFlex1.Refresh()
                    ' Column 11 keeps the account type that column 5 tests for "SC", and column 13
                    ' keeps the id later passed to Get_Bills.
                    KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm & " " & Acdata.Acpl
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = Acdata.AcUntyp
                    KtFlex1.TextMatrix(KtFlex1.Row, 13) = Acdata.Acid
                    If Chkchart.Checked Then
                        GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
                    End If
                    If ChkBalanc.Checked Then
                        Dbal = DbService1.fDGetbalance(m_Constring, Trim(Acdata.Accod), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "DB_USER_PLACEHOLDER", "DB_PASSWORD_PLACEHOLDER")
                        ' The balance is shown as an absolute value with a side suffix, so -250
                        ' becomes "Name 250 Cr" and 250 becomes "Name 250 Dr", formatted to
                        ' m_IDecpos decimals.
                        Lblgridbal.Text = Acdata.Acnm & " " & Trim(TransformN(Math.Abs(Dbal), 13, m_IDecpos, True)) & IIf(Dbal < 0, " Cr", " Dr")
                    End If
                End If
                KtFlex1.Tag = "10"
            End If
        End If
    End Sub

    Private Sub KtFlex1_RowColChange(sender As Object, e As EventArgs) Handles KtFlex1.RowColChange
        ' Leaving the account code empty forces the cursor back to column 1, so other columns
        ' can't be filled for a row that has no account.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
    End Sub
    Private Sub BtnCheque_Click(sender As Object, e As EventArgs) Handles BtnCheque.Click
        Try
            ' A new voucher with a zero total returns to the voucher number box. An edited voucher
            ' goes on even with a zero total.
            If Not Editing And Val(LblTotal.Text) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If Not m_Backdays = 0 Then
                ' Allows only dates from m_Backdays-1 days before m_Date up to m_Date. For
                ' example, with m_Backdays = 3 and m_Date on the 10th, the 8th through the 10th
                ' pass. The yyyyMMdd strings compare correctly as text, and a value of 0 turns the
                ' check off.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            ' Saving comes first, so the printed cheque matches a stored voucher. Errors from the
            ' save or the date conversion below are shown in the catch.
            SaveData()
            TxtDes.Text = RnullS(KtFlex1.TextMatrix(1, 2))
            ' The cheque date and payee default to grid row 1.
            ChequeDt = Rnulld(CDate(KtFlex1.TextMatrix(1, 4)))
            CmbSol.SelectedIndex = 0
            FraCheque.Visible = True
            TxtDes.Focus()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub BtnCprint_Click(sender As Object, e As EventArgs) Handles BtnCprint.Click
        FraCheque.Visible = False
        Dim RptView As New Rpt_Viewer
        Dim ReportDocument As New ReportDocument
        ' The report file is loaded by the name chosen in CmbRpt from the Reports folder under the
        ' application's startup path.
        ReportDocument.Load(System.Windows.Forms.Application.StartupPath & "\Reports\" & CmbRpt.Text)
        ReportDocument.SetParameterValue("vOUDT", Format(ChequeDt, "dd/MM/yyyy"))
        ReportDocument.SetParameterValue("cross", IIf(ChkCross.Checked, 1, 0))
        ' The amount and its words come from grid row 1, so they are read before ClearAll resets
        ' the form.
        ReportDocument.SetParameterValue("Twords", ToWords(rnull(KtFlex1.TextMatrix(1, 5))))
        ReportDocument.SetParameterValue("Des", Trim(TxtDes.Text))
        ReportDocument.SetParameterValue("Amt", TransformN(rnull(KtFlex1.TextMatrix(1, 5)), 12, m_IDecpos, True))
        ReportDocument.SetParameterValue("Ms", Trim(CmbSol.Text))
        RptView.CrptV.ReportSource = ReportDocument
        RptView.Show()
        ClearAll()
        Txtvou.Focus()
    End Sub

    Private Sub BtnCclose_Click(sender As Object, e As EventArgs) Handles BtnCclose.Click
        FraCheque.Visible = False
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
        ' Keeps the cursor's offset from the form's corner, so the window moves without jumping to
        ' the pointer during the drag.
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove

        If drag Then
            ' Moves the form so the stored offset stays the same while the button is held.
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    Private Sub dtpdt_ValueChanged(sender As Object, e As EventArgs) Handles dtpdt.ValueChanged

    End Sub

    Private Sub KtFlex1_KeyUpEvent(sender As Object, e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub

    Private Sub TxtNar_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNar.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchNARMdes(TxtNar)
        End If
    End Sub

    Private Sub ChkBalanc_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBalanc.CheckedChanged
        ' Both balance labels are shown only while balance display is on; the column 1 lookup
        ' checks the same box before it fetches a balance.
        If ChkBalanc.Checked Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub

    Private Sub TxtBc_TextChanged(sender As Object, e As EventArgs) Handles TxtBc.TextChanged

    End Sub
End Class
End Namespace
