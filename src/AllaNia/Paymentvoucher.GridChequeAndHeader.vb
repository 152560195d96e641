' Handles the payment voucher form's grid-cell validation, cheque printing and window header.
' KtFlex1_KtValidate checks the cell just edited, picking a branch by column. Column 5 amounts
' refresh totals or open bill allocation. Column 9 resolves a profit code. Column 1 resolves an
' account and fills the row's name, type and id columns, which the column 5 branch later reads.
' BtnCheque_Click calls SaveData and opens the cheque panel, whose print button builds a Crystal
' report from the first grid row and then clears the form.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Convert
Imports System.Web
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports AxProject1.AxKtFlex

Namespace allaNia
Partial Public Class Paymentvoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The column number selects the branch, and each branch ends the call before the next check
    ''' can apply. Setting KtFlex1.Valid to False tells the grid that the entry failed.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim dbal As Double, DaTaBc As New DataTable, dblDateDiff As Double = 0
        If KtFlex1.Col = 5 Then
            If m_Sysc.BPayment = True Then
                ' Bill allocation runs only when bill payment is on and column 11, filled from
                ' Acdata.AcUntyp by the column 1 branch, holds "SC". Billrow records which row the
                ' allocation belongs to, and LblCol shows the amount formatted to m_IDecpos
                ' decimals.
                If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 11))) = "SC" Then
                    Billrow = KtFlex1.Row
                    LblCol.Text = TransformN(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)), 13, m_IDecpos, True, "")
                    ' Passes the account code (column 1), the TxtBc text, the account id stored in
                    ' column 13, and the numeric value of TxtBc.Tag.
                    Get_Bills(KtFlex1.Row, Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Trim(TxtBc.Text), rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 13)), Val(TxtBc.Tag))
                    Calc_Total()
                    Exit Sub
                End If
            End If
            ' Amounts on rows without bill allocation only refresh the totals.
            Calc_Total()
        End If

        If KtFlex1.Col = 9 Then
            ' A blank profit code is accepted with no lookup.
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) = 0 Then Exit Sub
            ProfitDataFn.Get_Profit(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9))), Profitdata, DbService1)
            If Profitdata.PrExists = False Then
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9)))) <> 0 Then
                    LblError.Text = (Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 9))))
                    ' For an unknown code, the search is seeded with the typed text through
                    ' LblError, and its result is written to both the cell and the editor. An
                    ' Enter key press is queued only when the search returned a code, while the
                    ' current entry is still marked invalid.
                    m_SrchPROFIT(LblError)
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 9, LblError.Text)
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
                ' A known profit code puts its name in column 10.
                KtFlex1.set_TextMatrix(KtFlex1.Row, 10, Profitdata.Prnm)
            End If
            Exit Sub
        End If

        If KtFlex1.Col = 1 Then
            ' A lone "." in the account column ends grid entry and moves focus to the narration
            ' box.
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
                Exit Sub
            End If


            ' A grid row may not use the same account as the header code in TxtCode.
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                LblError.Text = "Duplicate Code"
                MsgBox(LblError.Text)
                LblError.Text = ""
                KtFlex1.Valid = False
                Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
            If Acdata.Acexists = False Then
                ' An empty account code skips the search and still reaches the Tag assignment
                ' below.
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                    LblError.Text = (Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))))
                    m_SrchAcmas(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 1, LblError.Text)
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{enter}")
                    LblError.Text = ""
                    KtFlex1.Valid = False
                    Exit Sub

                End If
            Else
                KtFlex1.Refresh()

                ' Columns 11 and 13 are the values the column 5 branch reads for the "SC" check
                ' and for Get_Bills.
                KtFlex1.set_TextMatrix(KtFlex1.Row, 2, Acdata.Acnm & " " & Acdata.Acpl)
                KtFlex1.set_TextMatrix(KtFlex1.Row, 11, Acdata.AcUntyp)
                KtFlex1.set_TextMatrix(KtFlex1.Row, 13, Acdata.Acid)
                If Chkchart.Checked = True Then Call GETCHART(Acdata.Acid, Format(m_Sysc.AcStartDate, "yyyy-MM-dd"), Format(dtpdt.Value, "yyyy-MM-dd"))
                If ChkBalanc.Checked = True Then
                    ' Fetches the balance up to the voucher date. A negative result is shown as
                    ' its absolute value followed by Cr, otherwise Dr, so -250 displays as 250
                    ' with Cr.
                    dbal = DbService1.fDGetbalance(m_Constring, Trim(Acdata.Accod), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "YOUR_DB_USER", "YOUR_DB_PASSWORD")
                    Lblgridbal.Text = Acdata.Acnm + " " & Trim(TransformN(Abs(dbal), 13, m_IDecpos, True, "")) & IIf(dbal < 0, " " + "Cr", " " + "Dr")
                End If
            End If
            KtFlex1.Tag = "10"
            Exit Sub
        End If
    End Sub

    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        ' Moving to any column while column 1 is empty snaps back to column 1, so an account must
        ' be entered before anything else on the row.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
    End Sub

    Private Sub BtnCheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCheque.Click
        Try
            ' A new voucher with a zero total returns focus to the voucher number without saving.
            If Editing = False And Val(LblTotal.Text) = 0 Then Txtvou.Focus() : Exit Sub
            If m_Backdays <> 0 Then
                ' With m_Backdays set, the date must lie between m_Backdays-1 days before m_Date
                ' and m_Date. The yyyyMMdd strings compare in date order, so m_Backdays 3 and
                ' m_Date on the 10th allow the 8th to the 10th.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : Exit Sub
            End If
            SaveData()
            ' Cheque details come from the first grid row: column 2 gives the description and
            ' column 4 the date. If the date text cannot convert, CDate throws, and the Catch
            ' shows the error.
            TxtDes.Text = RnullS(KtFlex1.get_TextMatrix(1, 2))
            ChequeDt = Rnulld(CDate(KtFlex1.get_TextMatrix(1, 4)))
            CmbSol.SelectedIndex = 0
            FraCheque.Visible = True
            TxtDes.Focus()
        Catch
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub BtnCprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCprint.Click
        FraCheque.Visible = False
        Dim CrptView As New Rpt_Viewer
        Dim Rdoc As New ReportDocument
        ' The report file is the one named in CmbRpt under the Reports folder beside the
        ' executable. The parameter names set below must exist in that report.
        Rdoc.Load(Application.StartupPath & "\Reports\" & CmbRpt.Text)
        Rdoc.SetParameterValue("vOUDT", Format(ChequeDt, "dd/MM/yyyy"))
        Rdoc.SetParameterValue("cross", IIf(ChkCross.Checked, 1, 0))
        ' The amount in row 1 column 5 supplies both the words and the figure, the figure
        ' formatted to width 12.
        Rdoc.SetParameterValue("Twords", ToWords(rnull(KtFlex1.get_TextMatrix(1, 5))))
        Rdoc.SetParameterValue("Des", Trim(TxtDes.Text))
        Rdoc.SetParameterValue("Amt", TransformN(rnull(KtFlex1.get_TextMatrix(1, 5)), 12, m_IDecpos, True, ""))
        Rdoc.SetParameterValue("Ms", Trim(CmbSol.Text))
        CrptView.CrptV.ReportSource = Rdoc
        CrptView.Show()
        ' The form is cleared right after the report is shown, so another cheque needs another
        ' save through BtnCheque_Click.
        ClearAll()
        Txtvou.Focus()


    End Sub

    Private Sub BtnCclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCclose.Click
        FraCheque.Visible = False
    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub BtnHeaderMax_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHeaderClose.Click

        Me.Dispose()
    End Sub
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        ' Saves the cursor's offset from the window corner so the grab point stays fixed while
        ' dragging. For example, a cursor at X 500 over a form at Left 400 gives mousex 100, and
        ' moving the cursor to 650 sets Left to 550.
        drag = True
        'Capture mouse position.  For now, the simplest way to do
        'this is to capture the position in screen coordiantes.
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
        drag = False
    End Sub

    Private Sub dtpdt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpdt.ValueChanged

    End Sub

    Private Sub KtFlex1_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub

    Private Sub TxtNar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNar.KeyDown
        ' F3 opens the narration search on the text box.
        If e.KeyCode = Keys.F3 Then m_SrchNARMdes(TxtNar)

        If e.Control = True And e.KeyCode = Keys.T Then

            ' Ctrl+T converts the narration through ToArabic using m_Sysc.SyLL. Commas become
            ' semicolons for the call and are restored afterwards.
            TxtNar.Text = Microsoft.VisualBasic.Strings.Replace(ToArabic(Microsoft.VisualBasic.Strings.Replace(TxtNar.Text, ",", ";"), m_Sysc.SyLL), ";", ",")
        End If

    End Sub

    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' Both balance labels follow the checkbox, and the column 1 branch fills Lblgridbal only
        ' while it is checked.
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub

    Private Sub TxtNar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNar.TextChanged

    End Sub

    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub

    Private Sub NumUpdown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpdown.ValueChanged
        ' Values above LastVou are clamped to it. Setting Value raises this event again with the
        ' clamped number, and that second run loads the voucher.
        If NumUpdown.Value > LastVou Then
            NumUpdown.Value = LastVou
            Exit Sub
        End If
        Txtvou.Text = NumUpdown.Value
        ' Runs the voucher-number validation directly, passing Nothing as the event arguments.
        Txtvou_Validating(Me, Nothing)
    End Sub


    Private Sub ColGrid_RowsRemoved(ByVal sender As Object, ByVal e As DataGridViewRowsRemovedEventArgs) Handles ColGrid.RowsRemoved
        Exit Sub
    End Sub
End Class
End Namespace
