' Loads, shows and totals a payment voucher on a Windows form. A number typed into Txtvou may not
' exceed the next free voucher number; it is fetched through RctDataFn into RctData (header) and
' SpDt (lines). scatter then copies the header into the edit boxes and each SpDt row into a line
' of the KtFlex1 grid. Calc_Total re-sums that grid after every refill. A second grid, ColGrid,
' holds bill adjustments: its handlers keep each row within its bill amount and recompute the
' adjusted total and balance, and on leaving they call Fill_BillBack. Setting ColGrid.Tag to "Y"
' turns its handlers off.
Imports devExpress.XtraEditors
Imports DevExpress
Namespace allaNia
Partial Public Class BRPaymentvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the voucher already loaded into RctData and SpDt, so it must run after
    ''' the fetch in Txtvou_Validating.
    ''' </summary>
    Public Sub scatter()
        Try
            Dim ro As DataRow

            ' Header fields are copied only for an existing voucher; a new voucher keeps the
            ' values ClearAll set and only rebuilds the grid.
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                ' The amount shown here is overwritten by the Calc_Total calls further down, so
                ' the box ends up holding the grid's debit minus credit, not LeAmt.
                TxtAmt.Text = TransformN(RctData.LeAmt, 12, m_Idecpos)
                TxtRc.Text = RctData.Rc
                DtpChdt.Value = RctData.Lechdt
                ' The validating handlers are called directly with no event args, so that the
                ' code, branch and rc lookups refresh their labels without waiting for focus
                ' changes.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If Trim(TxtRc.Text) <> "" Then TxtRc_Validating(Me, Nothing)


                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt

                ' An existing voucher dated outside the entry window can be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ClearFlex()
            ' ClearFlex leaves the header row plus one blank row, so each SpDt row is written into
            ' the current last row before a new blank row is appended. The grid therefore always
            ' ends with one empty line. Columns 17 and 18 are not filled here.
            For Each ro In SpDt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(ro("le_sn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(ro("le_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(ro("ac_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(ro("le_bc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(ro("le_rn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(ro("le_dramt")), 12, m_Idecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(ro("le_cramt")), 12, m_Idecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = RnullS(ro("le_rem"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Rnulld(ro("le_cdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(ro("le_flg"))

                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(ro("le_pc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(ro("pr_nm"))

                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(ro("ac_untyp"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = RnullS(ro("le_rc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(ro("le_acid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = rnull(ro("le_prid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = rnull(ro("le_brid"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub


    ''' <summary>
    ''' Sums the nonzero adjamt cells of ColGrid into LblAdj and sets LblBal to LblCol minus that
    ''' sum. For example, collected 1000 with adjustments 300 and 200 gives LblAdj 500 and LblBal
    ''' 500.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Dim rn As Integer = 0
        Dim d As Double, AdjAmt As Double = 0
        Try
            For Each row As DataGridViewRow In ColGrid.Rows
                rn += 1

                If rnull(row.Cells("adjamt").Value) = 0 Then

                Else
                    d = rnull(row.Cells("adjamt").Value)
                    AdjAmt += d
                End If

                ' The Sel tick is derived from the amount rather than the reverse, so clearing an
                ' amount unticks its row and entering one ticks it.
                If rnull(row.Cells("adjamt").Value) <> 0 Then

                    row.Cells("Sel").Value = True
                Else
                    row.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(AdjAmt, 13, m_Idecpos)

            LblBal.Text = TransformN((Val(LblCol.Text) - Val(LblAdj.Text)), 12, m_Idecpos)

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets KtFlex1 to a header row and one empty data row, with 19 columns.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = RGB(62, 122, 172)
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        ' Rows goes to 0 before Clear and is then rebuilt to 2 with one fixed row, so no old lines
        ' survive.
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 19

        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 4000

        KtFlex1.ColWidth(3) = 1000


        KtFlex1.ColWidth(4) = 2200
        KtFlex1.ColWidth(5) = 1400
        KtFlex1.ColWidth(6) = 1400
        KtFlex1.ColWidth(7) = 4500

        ' A width of 0 keeps a column's data in the grid while hiding it from the user.
        KtFlex1.ColWidth(8) = 0
        KtFlex1.ColWidth(9) = 0
        ' The profit-centre code and name columns are visible only when profit-centre accounting
        ' is switched on.
        If m_Sysc.Profitcentre = False Then
            KtFlex1.ColWidth(10) = 0
            KtFlex1.ColWidth(11) = 0
        Else
            KtFlex1.ColWidth(10) = 800
            KtFlex1.ColWidth(11) = 2000
        End If
        KtFlex1.ColWidth(12) = 0 'ac_untyp
        KtFlex1.ColWidth(13) = 0 'le_rc
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0
        KtFlex1.ColWidth(18) = 0

        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "A/C Code"
        KtFlex1.TextMatrix(0, 2) = "Description                 "
        KtFlex1.TextMatrix(0, 3) = "Branch"

        KtFlex1.TextMatrix(0, 4) = "Ref.No."
        KtFlex1.TextMatrix(0, 5) = "Dr.Amount"
        KtFlex1.TextMatrix(0, 6) = "Cr.Amount"
        KtFlex1.TextMatrix(0, 7) = "Remark"
        KtFlex1.TextMatrix(0, 8) = "Cl.Date"
        KtFlex1.TextMatrix(0, 9) = "Flg"
        KtFlex1.TextMatrix(0, 10) = "P.Centre"
        KtFlex1.TextMatrix(0, 11) = "Name"
        KtFlex1.TextMatrix(0, 12) = "untyp"
        KtFlex1.TextMatrix(0, 13) = "rc"
        KtFlex1.TextMatrix(0, 14) = "acid"
        KtFlex1.TextMatrix(0, 15) = "prid"
        KtFlex1.TextMatrix(0, 16) = "brid"
        KtFlex1.TextMatrix(0, 17) = "cheqno"
        KtFlex1.TextMatrix(0, 18) = "chedt"

        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ColAlignment(3) = 1
        KtFlex1.ColAlignment(4) = 1
        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02,11"
        KtFlex1.Refresh()
        '  1.sn, 2.cod, 3.nm, 4.bc, 5. rn, 6 dr 7 cr 8 rem
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 3, 0) 'branch
        KtFlex1.ColFormat(4, Flexsg.sgFormat.General, 25, 0) 'Ref.No
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_Idecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_Idecpos)
        KtFlex1.ColFormat(7, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.General, 3, 0)

        ' With only the blank row present, this resets both totals and TxtAmt to zero.
        Calc_Total()

        KtFlex1.Row = 1

        KtFlex1.Tag = ""

    End Sub

    ''' <summary>
    ''' Walks every data row and totals the debit (column 5) and credit (column 6) of rows that have
    ''' an account code in column 1. It renumbers column 0 on every row, including the trailing
    ''' blank one. TxtAmt gets debit minus credit; for example, debits of 800 and credits of 300
    ''' give 500.
    ''' </summary>
    Private Sub Calc_Total()
        Dim dr As Double, cr As Double
        Dim CrTotal As Double = 0, drtotal As Double = 0
        Dim rn As Long
        Try
            CrTotal = 0
            For rn = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(rn, 1)))) <> 0 Then
                    cr = rnull(KtFlex1.TextMatrix(rn, 6))
                    CrTotal += cr
                    dr = rnull(KtFlex1.TextMatrix(rn, 5))
                    drtotal += dr
                End If
                KtFlex1.TextMatrix(rn, 0) = rn

            Next

            LblTotal.Text = TransformN(CrTotal, 12, m_Idecpos)
            LblDrTotal.Text = TransformN(drtotal, 12, m_Idecpos)
            TxtAmt.Text = Trim(TransformN(drtotal - CrTotal, 12, m_Idecpos))

            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form for a new voucher: it restores the save right, blanks the header, takes
    ''' the next voucher number from RctDataFn and empties both SpDt and the grid.
    ''' </summary>
    Public Sub ClearAll()
        Try
            CmdSave.Enabled = m_MPvRightZENNOMEX
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtChn.Text = ""
            TxtAmt.Text = ""
            Txtvou.Text = RctDataFn.Get_MPAYVouZENNOMEX(DbService1)
            SpDt.Clear()
            ClearFlex()

        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Entering the voucher box always starts a fresh voucher, and the number it proposes becomes
    ''' LastVou, the highest number Txtvou_Validating will accept.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1

            LastVou = Val(Txtvou.Text)

            ' m_Gvouno is a one-shot request to open a given voucher. It is reset to 0 and a Tab
            ' is sent so that leaving the box runs Txtvou_Validating, which loads that voucher.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Focus stays in the box while it is blank or holds a number above LastVou. For example, if
    ''' the next number is 25, then 26 is refused, 25 starts a new voucher and 24 loads an existing
    ''' one.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub

            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If

            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"

            ' Fills RctData and SpDt for the requested number; VouExists then decides between new
            ' entry and edit.
            RctDataFn.GetMPAYVouZENNOMEX(Val(Txtvou.Text), RctData, SpDt, DbService1)

            If RctData.VouExists = False Then
                Editing = False
            Else

                ' When a branch is set for the session, vouchers from other branches are refused.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    Else

                    End If
                End If

                Editing = True

                ' With editing of vouchers disabled, existing vouchers open read-only.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MPvRightZENNOMEX
                End If

            End If
            scatter()

        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try
    End Sub


    ''' <summary>
    ''' The date must lie inside the accounting year, then inside the entry window, then inside the
    ''' back-days window.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' The window runs from m_Backdays-1 days before m_Date up to m_Date. For example,
                ' 3 back days with m_Date on the 10th allows the 8th to the 10th. The dates are
                ' compared as yyyyMMdd strings, whose text order matches date order.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub


    Private Sub ColGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Column 2 is the limit for a row: the absolute values of columns 3 and 4 together may not
    ''' exceed the absolute value of column 2, rounded to the decimal places. For example, with 1000
    ''' in column 2 and 300 in column 4, entering 800 in column 3 is refused because 1100 is more
    ''' than 1000. A row with both columns at zero always passes.
    ''' </summary>
    Private Sub ColGrid_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""

            If e.ColumnIndex = 3 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_Idecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) And Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_Idecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) And Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch

        End Try
    End Sub

    Private Sub ColGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Space in column 8 toggles a row between nothing adjusted and the full bill amount.
            ' The recalculation then resets Sel to match.
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            If e.KeyCode = Keys.F12 Then
                ' F12 in column 3 copies column 2 into column 3 of the current row.
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = ColGrid.Item(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            ' Esc sets the Esc flag, hands control back to the voucher grid and re-enables the
            ' main and save frames.
            If e.KeyCode = Keys.Escape Then
                Esc = 1
                If CheckColtotal() = True Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    KtFlex1.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' When the adjustments exceed the collection, the adjusted total replaces the debit amount of
    ''' the current KtFlex1 row. For example, collected 500 and adjusted 700 puts 700 in the debit
    ''' column. The function returns True in both branches and False only if an exception is caught.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        CheckColtotal = False
        Try
            If Val(LblBal.Text) < 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row(), 5) = TransformN(Val(LblAdj.Text), 12, m_Idecpos)
                CheckColtotal = True
            Else
                CheckColtotal = True
            End If
        Catch
        End Try
    End Function

    Private Sub ColGrid_LostFocus(sender As Object, e As EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' The collection panel closes when Esc was pressed or when focus has moved to another
            ' control. The current row's details, held in Lblslno and the Tag values of Lblslno,
            ' LblCabank and TxtNar, are passed to Fill_BillBack.
            If Esc = True Or Me.ActiveControl?.Name <> "ColGrid" Then


                If CheckColtotal() = True Then
                    Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(LblCabank.Tag), Val(TxtNar.Tag))
                    FraCol.Visible = False
                    Framain.Enabled = True
                    Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Leaving a row recalculates the totals, so the Sel ticks and LblBal stay current even when no
    ''' cell edit ended.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub
End Class
End Namespace
