' Receipt-voucher form logic: Get_Bills builds a bill-adjustment grid for one voucher line,
' Calc_Coltotal totals it, and scatter, ClearFlex and Calc_Total fill, lay out and total the
' KtFlex1 lines grid. Get_Bills puts rows into RtcColDt in two passes over Pbilldt, which it
' reloads between them. First come the hashcol rows already saved for this line. Then come the
' account's pending bills, netted against what the voucher's other lines already apply. scatter
' copies RctData into the header fields when Editing is set and loads SpDt into KtFlex1. ClearAll
' and Txtvou_GotFocus reset the form around a fresh voucher number.
Imports System.Data
Imports Excel = Microsoft.Office.Interop.Excel
Namespace allaNia
Partial Public Class ReceiptVoucher
    Inherits System.Windows.Forms.Form

    '---------NEW DECLARATIONS----------

    '---ADDPBILL---
    Private Sub Get_Bills(Slno As Integer, Code As String, Bc As String, ByVal Acid As Double, ByVal brid As Double)
        ' Errors in the inner block are shown in a message box; the outer handler catches anything
        ' else without a message.
        Try
            Dim Dt1 As New DataTable
            Dim Strsql As String = ""
            Dim dset1 As New DataSet
            Dim dbs1 As New DBService.DBService
            Try
                Esc = False
                ColGrid.Tag = ""
                ' The line's serial number, account code and account id are kept on the labels'
                ' Text and Tag while the bill panel is open.
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid

                ' The grid and its table are emptied first, so rows from a previously opened line
                ' cannot mix with this one.
                ClearColgrid()
                RtcColDt.Clear()
                ' This fills Pbilldt with the hashcol rows saved for this voucher number and line
                ' serial, voucher type "01".
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "01", Pbilldt, DbService1)
                For Each Dr As DataRow In Pbilldt.Rows
                    ' Rows whose bill number is "OAC" are left out. Billamt is rebuilt as amount
                    ' plus discount: hc_amt 900 with hc_dis 100 gives Billamt 1000, Adjamt 900 and
                    ' Disamt 100.
                    If Trim(RnullS(Dr("hc_bno"))) <> "OAC" Then
                        RtcColDt.Rows.Add(
                        RnullS(Dr("hc_bno")),
                        Format(Dr("hc_bdt"), "dd/MM/yyyy"),
                        rnull(Dr("hc_amt")) + rnull(Dr("hc_dis")),
                        rnull(Dr("hc_amt")),
                        rnull(Dr("hc_dis")),
                        rnull(Dr("hc_avn")),
                        RnullS(Dr("hc_avtyp")),
                        rnull(Dr("hc_asn")),
                        rnull(Dr("hc_acid")),
                        rnull(Dr("hc_brid")))
                    End If
                Next
                ' The query sums hc_amt per code, bill number and bill date over the other lines
                ' (hc_sn<>Slno) of the same voucher and computer. Quotes in the computer name are
                ' doubled so the literal stays intact.
                Strsql = "select SUM(isnull(hc_amt,0)) hc_amt,hc_bno,hc_bdt,hc_cod from hashcol with (nolock) where hc_vtyp='01' and hc_comp='" & Replace(ComputerName(), "'", "''") & "' and hc_vn=" & Val(Txtvou.Text) & " and hc_sn<>" & Slno & " group by hc_cod,hc_bno,hc_bdt"
                dbs1.Url = m_URL
                ' Runs the query through the web service at m_URL; the totals are read from
                ' dset1.Tables(0) below.
                dset1 = dbs1.fvGetAQUERY(m_Constring, Strsql, "svc_user", "YOUR_SERVICE_PASSWORD")
                ColGrid.DataSource = RtcColDt
                ' Pbilldt is reloaded, now with the pending bills for account Code and branch Bc,
                ' which the loop below reads through AMOUNT, TTYP, billno, bdate and the entry
                ' columns.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "01", Pbilldt, DbService1)

                Dim Adjamt As Double

                For Each Dr As DataRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero count as settled and add nothing.
                    If Math.Abs(rnull(Dr("AMOUNT"))) > 0.001 Then
                        Adjamt = rnull(Dr("AMOUNT"))
                        ' TTYP 2 flips the sign, so AMOUNT 500 becomes -500.
                        If rnull(Dr("TTYP")) = 2 Then
                            Adjamt = Adjamt * (-1)
                        End If
                        If Math.Abs(Adjamt) > 0.001 Then
                            ' A bill already in the grid with the same number and date text only
                            ' gets its Billamt replaced by the pending amount; Nxtrec then skips
                            ' adding a duplicate row.
                            For Each drr As DataGridViewRow In ColGrid.Rows
                                If Trim(RnullS(drr.Cells("Billno").Value)) = Trim(RnullS(Dr("billno"))) And Trim(RnullS(drr.Cells("Billdt").Value)) = Format(Dr("bdate"), "dd/MM/yyyy") Then
                                    drr.Cells("Billamt").Value = Adjamt
                                    GoTo Nxtrec
                                End If
                            Next

                            ' Only the first matching bill and code is subtracted. A pending 1000
                            ' with 400 applied on another line offers 600. If another line has
                            ' taken it all, no row is added.
                            For Each Drervery As DataRow In dset1.Tables(0).Rows
                                If Trim(RnullS(Dr("billno"))) = Trim(RnullS(Drervery("HC_BNO"))) And Format(Dr("bdate"), "dd/MM/yyyy") = Format(Drervery("hc_bdt"), "dd/MM/yyyy") And Trim(RnullS(Drervery("hc_cod"))) = Trim(Code) Then
                                    Adjamt = Adjamt - rnull(Drervery("hc_amt"))
                                    GoTo NXTEERC
                                End If
                            Next
NXTEERC:                    If Math.Abs(Adjamt) > 0.001 Then
                                ' The new row starts with Adjamt and Disamt at 0 and keeps the
                                ' source entry's voucher, type and serial plus the Acid and brid
                                ' passed in.
                                RtcColDt.Rows.Add(
                                RnullS(Dr("billno")),
                                Format(Dr("bdate"), "dd/MM/yyyy"),
                                Adjamt, 0, 0, RnullS(Dr("le_vn")), RnullS(Dr("vtyp")), rnull(Dr("le_sn")), Acid, brid)
                            End If
                        End If
                    End If
Nxtrec:
                Next

                ' The Boolean Sel column is added after the ten data columns and defaults to
                ' False.
                Dim ColNew As New DataColumn("Sel")
                ColNew.DataType = System.Type.GetType("System.Boolean")
                ColNew.DefaultValue = False
                RtcColDt.Columns.Add(ColNew)
                ' Rebinding makes the grid show the newly added Sel column.
                ColGrid.DataSource = RtcColDt
                ColGrid.EnableHeadersVisualStyles = False
                ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                ColGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                With ColGrid.Columns
                    ' Bill number, date and amount are read-only; only Adjamt, Disamt and Sel stay
                    ' editable.
                    .Item("Billno").Width = 100
                    .Item("Billno").HeaderText = "Bill No."
                    .Item("Billno").DisplayIndex = 0
                    .Item("Billno").ReadOnly = True

                    .Item("Billdt").Width = 100
                    .Item("Billdt").HeaderText = "Date"
                    .Item("Billdt").DisplayIndex = 1
                    .Item("Billdt").ReadOnly = True

                    .Item("Billamt").Width = 110
                    .Item("Billamt").HeaderText = "Amount"
                    .Item("Billamt").DisplayIndex = 2
                    .Item("Billamt").ReadOnly = True
                    .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    ' Str puts a leading space before positive numbers, hence LTrim: m_IDecpos 2
                    ' gives "N2", showing 1234.5 as 1,234.50.
                    .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                    .Item("Adjamt").Width = 110
                    .Item("Adjamt").HeaderText = "Adj.Amount"
                    .Item("Adjamt").DisplayIndex = 3
                    .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                    .Item("Disamt").Width = 110
                    .Item("Disamt").HeaderText = "Discount"
                    .Item("Disamt").DisplayIndex = 4
                    .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                    .Item("Avno").Visible = False
                    .Item("Avtyp").Visible = False
                    .Item("Asn").Visible = False

                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                End With

                ' With the bill panel shown, the main and save frames are disabled until the panel
                ' is left.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                ' Sel is ticked for rows carrying a saved adjustment, and the totals are shown
                ' right away.
                Calc_Coltotal()

                ' Index 10 is the Sel column, placed after the ten data columns. With no bills,
                ' the panel stays shown without moving focus.
                If ColGrid.Rows.Count > 0 Then
                    ColGrid.CurrentCell = ColGrid.Rows(0).Cells(10)
                    ColGrid.Focus()
                End If
            Catch
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception

        End Try

    End Sub
    '------------------------------------------NEW PROCEDURES------------------------------------------

    Public Sub scatter()
        Try
            ' Header fields are copied only when editing. The lines grid is rebuilt from SpDt in
            ' every case.
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtRc.Text = RctData.Rc
                If Trim(TxtRc.Text) <> "" Then
                    ' The validating handlers run as if the user had left each field; the Rc
                    ' handler runs only when Rc is non-blank.
                    TxtRc_Validating(Me, Nothing)
                End If
                Me.TxtCode_Validating(Me, Nothing)
                Me.TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the account entry window cannot be saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then Me.CmdSave.Enabled = False
            End If
            ClearFlex()
            ' Each SpDt row fills the trailing blank row, and then a new blank row is appended, so
            ' the grid always ends with one empty row.
            For Each Dr As DataRow In SpDt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(Dr("le_sn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(Dr("le_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(Dr("ac_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(Dr("le_rn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Rnulld(Dr("le_chdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(Dr("le_amt")), 12, m_IDecpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(Dr("le_rem"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Rnulld(Dr("le_cdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = RnullS(Dr("le_flg"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(Dr("le_pc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(Dr("pr_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(Dr("ac_untyp"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(Dr("le_rc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = rnull(Dr("le_acid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(Dr("le_prid"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            ' Renumbers the serials and shows the line total once every row is loaded.
            Calc_Total()
            KtFlex1.Tag = ""

        Catch
            MessageBox.Show(Err.Description)
        End Try

    End Sub
    ''' <summary>
    ''' Sums Adjamt over all grid rows and sets Sel from it. Any nonzero Adjamt, negative included,
    ''' ticks the row, and zero clears it.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim k As Integer = 0, Dbltot As Double = 0, Dbljval As Double

            For Each Drr As DataGridViewRow In ColGrid.Rows
                k = k + 1

                If rnull(Drr.Cells("adjamt").Value) <> 0 Then
                    Dbljval = rnull(Drr.Cells("adjamt").Value)
                    Dbltot = Dbltot + Dbljval
                End If
                If rnull(Drr.Cells("adjamt").Value) <> 0 Then Drr.Cells("Sel").Value = True Else Drr.Cells("Sel").Value = False
            Next
            LblAdj.Text = TransformN(Dbltot, 13, m_IDecpos, True, "")
            ' The balance is the collected amount minus the adjusted total, so 1000 collected with
            ' 750 adjusted shows 250.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The grid is reset to a header row plus one blank row, with 15 columns. Zero widths hide
    ''' helper columns 7, 8 and 11 to 14.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = 11303486
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 15
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 3000
        KtFlex1.ColWidth(3) = 2500
        KtFlex1.ColWidth(4) = 0
        ' The cheque date column is shown, and column 3 is titled Cheque.No., only when
        ' Acdata.AcUntyp is not "CA".
        If Acdata.AcUntyp <> "CA" Then
            KtFlex1.ColWidth(4) = 1200
        End If
        KtFlex1.ColWidth(5) = 1400
        KtFlex1.ColWidth(6) = 3000
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        ' The profit centre code and name columns are shown only when profit centres are enabled.
        If m_Sysc.Profitcentre = False Then
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(10) = 0
        Else
            KtFlex1.ColWidth(9) = 800
            KtFlex1.ColWidth(10) = 2000
        End If
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "A/C Code"
        KtFlex1.TextMatrix(0, 2) = "Description                 "
        KtFlex1.TextMatrix(0, 3) = "Ref.No."
        If Acdata.AcUntyp <> "CA" Then
            KtFlex1.TextMatrix(0, 3) = "Cheque.No."
        End If
        KtFlex1.TextMatrix(0, 4) = "Chq.Date"
        KtFlex1.TextMatrix(0, 5) = "Amount"
        KtFlex1.TextMatrix(0, 6) = "Remark"
        KtFlex1.TextMatrix(0, 7) = "Cl.Date"
        KtFlex1.TextMatrix(0, 8) = "Flg"
        KtFlex1.TextMatrix(0, 9) = "P.Centre"
        KtFlex1.TextMatrix(0, 10) = "Name"
        KtFlex1.TextMatrix(0, 11) = "untyp"
        KtFlex1.TextMatrix(0, 12) = "rc"
        KtFlex1.TextMatrix(0, 13) = "acid"
        KtFlex1.TextMatrix(0, 14) = "prid"

        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ColAlignment(3) = 1
        KtFlex1.ColAlignment(4) = 3
        KtFlex1.ColAlignment(5) = 3
        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.dd_mm_yyyy)
        ' The amount column gets 12 digits with m_IDecpos decimals, matching TransformN in
        ' scatter.
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)
        Calc_Total()

        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub

    ''' <summary>
    ''' Starts at row 1 to skip the header. Only rows with a non-blank account code add to the
    ''' total, because a non-zero Len counts as True.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim J As Integer, Dbljval As Double, Dbltot As Double = 0
            For J = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(J, 1)))) Then
                    Dbljval = rnull(KtFlex1.TextMatrix(J, 5))
                    Dbltot = Dbltot + Dbljval
                End If
                ' Every row is renumbered, including the trailing blank one. Two filled rows of
                ' 100 and 250.5 plus a blank give serials 1 to 3 and a total of 350.5.
                KtFlex1.TextMatrix(J, 0) = J
            Next
            LblTotal.Text = TransformN(Dbltot, 12, m_IDecpos, True, "")
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub
    Public Sub ClearAll()
        Try
            ' Save is re-enabled according to m_RvRight, which lifts any disabling scatter applied
            ' for an out-of-range date.
            CmdSave.Enabled = m_RvRight
            TxtNar.Text = ""
            Lblgridbal.Text = ""
            LblCashbal.Text = ""
            TxtRem.Text = ""

            ' The voucher number comes from Get_Vou. SpDt is emptied before ClearFlex rebuilds the
            ' grid.
            Txtvou.Text = RctDataFn.Get_Vou(DbService1)
            SpDt.Clear()
            ClearFlex()


        Catch
            MessageBox.Show(Err.Description)
        End Try

    End Sub

    Private Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ' Every time the voucher box gains focus, the form is cleared and a new number is
            ' fetched, discarding the lines on screen.
            ClearAll()
            ' A blank or zero number falls back to 1.
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)

            LastVou = Val(Txtvou.Text)
            NumUpdown.Value = LastVou
            ' A pending m_Gvouno replaces the number once and is reset to 0. Sending TAB then
            ' moves focus to the next control.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch

        End Try
    End Sub
End Class
End Namespace
