' Manages the payment voucher form's totals, voucher-number lookup, date checks, the
' bill-adjustment grid (ColGrid), the advance popup (DgvAdv) and printing. Focusing Txtvou resets
' the form through ClearAll and records LastVou. Validating Txtvou then loads the voucher through
' RctDataFn and scatter, and sets Editing. Edits in ColGrid keep the collection totals current
' through Calc_Coltotal, and Escape or leaving the grid closes that frame after CheckColtotal.
' Printing validates every GridView2 row, recalculates with Calc_Total, saves when CmdSave is
' enabled, and then shows the Crystal report. Shared flags are Editing, LastVou and Esc, and
' ColGrid.Tag set to "Y" makes the ColGrid handlers return at once.
Imports System.ComponentModel

Namespace allaNia
Partial Public Class BRPayvouAdvXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums credit and debit over GridView2 rows that have a non-blank AcCode and shows the net
    ''' debit in TxtAmt; for example, Dr 500 and Cr 200 give 300, and a credit-heavy voucher gives a
    ''' negative amount. Any error is swallowed and the labels keep their old text.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim ArAmt As Double
            Dim DrTotal As Double = 0
            Dim CrTotal As Double = 0
            Dim i As Int64 = 0
            Dim k As Long
            k = GridView2.DataRowCount
            For i = 0 To k
                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    ArAmt = rnull(GridView2.GetRowCellValue(i, "CrAmount"))
                    CrTotal = CrTotal + ArAmt
                    ArAmt = rnull(GridView2.GetRowCellValue(i, "DrAmount"))
                    DrTotal = DrTotal + ArAmt
                End If
            Next
            ' Totals are formatted 12 wide with m_IDecpos decimals, the same precision used
            ' elsewhere on the form.
            LblTotal.Text = TransformN(CrTotal, 12, m_IDecpos, True, "")
            LblDrTotal.Text = TransformN(DrTotal, 12, m_IDecpos, True, "")
            TxtAmt.Text = Trim(TransformN(DrTotal - CrTotal, 12, m_IDecpos, True, ""))
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Resets the entry fields for a new voucher: Save follows the payment-voucher rights flag, and
    ''' Txtvou is filled with the next voucher number taken from the database service.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = m_MPvRightZENNOMEX
            TxtNar.Text = "" : TxtRem.Text = ""
            TxtChn.Text = "" : TxtAmt.Text = ""
            Txtvou.Text = RctDataFn.Get_MPAYVouZENNOMEX(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Entering the voucher box always clears the form first, so LastVou holds the newly proposed
    ''' number and becomes the upper limit checked in Txtvou_Validating.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            ' A zero or non-numeric number falls back to voucher 1.
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            ' A pending m_Gvouno takes priority over the proposed number and is reset to 0 so it
            ' is used once; the TAB key then leaves the box so Validating loads that voucher.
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
    ''' Allows only a non-blank number up to LastVou, so an existing voucher or the next new one can
    ''' be chosen; for example, with LastVou 25 the value 26 is rejected. Focus moving to Exit or
    ''' the header close button skips every check.
    ''' </summary>
    Private Sub Txtvou_Validating(sender As Object, e As CancelEventArgs) Handles Txtvou.Validating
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
            ' Fills RctData and EditDt for the number; VouExists decides between new entry
            ' (Editing False) and editing an existing voucher.
            RctDataFn.GetMPAYVouZENNOMEX(Val(Txtvou.Text), RctData, EditDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
            Else
                ' The branch check applies only when this session has a branch code; a voucher
                ' from another branch keeps focus in the box.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' With m_Editvoucher at 0, an existing voucher can be viewed but not saved.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MPvRightZENNOMEX
                End If
            End If
            scatter()
        Catch
            MsgBox(Err.Description)
            e.Cancel = True
        End Try
    End Sub
    ''' <summary>
    ''' The date must fall inside both the accounting period and the entry window; either failure
    ''' cancels without a message.
    ''' </summary>
    Private Sub dtpdt_Validating(sender As Object, e As CancelEventArgs) Handles dtpdt.Validating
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
            ' The back-days window runs from m_Date minus (m_Backdays - 1) days up to m_Date,
            ' compared as yyyyMMdd strings, which sort in date order; for example, m_Backdays 3
            ' with m_Date on the 10th allows the 8th to the 10th.
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True : Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Every finished cell edit refreshes the collection totals.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub
    ''' <summary>
    ''' Column 3 plus column 4 (absolute values) may not exceed column 2 rounded to m_IDecpos; for
    ''' example, with column 2 at 100 and column 4 at 30, entering 80 in column 3 gives 110 and is
    ''' cancelled, while 70 is accepted. A zero sum is always accepted.
    ''' </summary>
    Private Sub ColGrid_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) = 0 Then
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
            ' Space on column 8 toggles the adjustment: if Sel is currently True, Adjamt is
            ' cleared to 0; otherwise it takes the full BillAmt.
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("BillAmt").Value
                    End If
                    ' RefreshEdit redraws the cell being edited so the changed Adjamt shows before
                    ' totals are recomputed.
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            ' F12 on column 3 copies the column 2 value into it, filling the row completely.
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            ' Esc tells ColGrid_LostFocus that the user chose to leave; the frame closes and focus
            ' returns to the main grid when CheckColtotal passes.
            If e.KeyCode = Keys.Escape Then
                Esc = True
                If CheckColtotal() Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    GridView2.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' When the balance label is negative, the adjusted amount is written into DrAmount of the
    ''' focused GridView2 row. Both paths return True, so False comes back only when an exception
    ''' occurs. Val reads only the leading numeric part of the label text.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), Val(LblAdj.Text))
                CheckColtotal = True
                Exit Function
            End If
            CheckColtotal = True
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Closes the collection frame when Escape was pressed or focus has moved to another control,
    ''' first passing the serial number, account, bank and narration tags to Fill_BillBack.
    ''' </summary>
    Private Sub ColGrid_LostFocus(sender As Object, e As EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If Esc Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() Then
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
    ''' Totals are recomputed before the grid commits a row change.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles CmdPrint.Click
        Try
            ' With nothing entered on a new voucher, printing just returns to the voucher box.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then Txtvou.Focus() : Exit Sub
            If m_Backdays <> 0 Then
                ' Same back-days window as dtpdt_Validating, checked again because the date may be
                ' changed without leaving the picker.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            Dim i As Long
            ' Every GridView2 row must have an account code and a branch; the first row failing
            ' either check stops printing.
            For i = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(i, "Sn")))
                        Exit Sub
                    End If
                Else
                    MsgBox("Blank account code exist")
                    Exit Sub
                End If
            Next
            Calc_Total()
            ' Saving happens only when Save is enabled, and a failed save prevents printing.
            If CmdSave.Enabled = True Then
                If Not SaveData() Then Exit Sub
            End If
            Dim aRpt As New Rpt_Viewer
            Dim aReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim aTab As New DataTable
            Dim dt As New DataTable
            ' Report rows are read back from the database by voucher number, so the printout
            ' reflects what was stored.
            aTab = RctDataFn.GetRPTMPVVouZENNOMEX(Val(Txtvou.Text), "55", DbService1)
            aReport.Load(Application.StartupPath & "\Reports\MPVOUCNC.rpt")
            aReport.SetDataSource(aTab)
            aReport.SetParameterValue("FIRM", m_sFirm)
            aReport.SetParameterValue("ADD", m_sFirmAdd)
            aReport.SetParameterValue("Chequeno", TxtChn.Text)
            ' The cheque date parameter is blank when no cheque number is entered.
            aReport.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))
            aRpt.CrptV.ReportSource = aReport
            aRpt.Show()
            ' After the viewer opens, the form is reset for the next voucher.
            ClearAll()
            Txtvou.Focus()
        Catch
            MsgBox(Err.Description)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the advance popup for the current ColGrid row and disables the collection frame
    ''' meanwhile. The bill balance is billamt minus adjamt minus disamt; for example, 1000 - 600 -
    ''' 50 gives 350. billdt must be text in dd/MM/yyyy for ParseExact.
    ''' </summary>
    Private Sub BtnAdv_Click(sender As Object, e As EventArgs) Handles BtnAdv.Click
        Dim Adv1 As New DataTable
        Dim Adv As New DataTable
        If ColGrid.CurrentRow Is Nothing Then Exit Sub
        FraCol.Enabled = False
        Dim Advds As DataSet, Ns As Double = 0
        Dim Adv1col As DataColumn
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells.Item("billno").Value))
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells.Item("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells.Item("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells.Item("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True, "")
        LblBillamt.Tag = Format(Date.ParseExact(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells.Item("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "yyyy-MM-dd")
        DbService1.Url = m_URL
        Dim DsStr As String
        ' Unadjusted entries are requested from a fixed start date up to the voucher date, for
        ' branch TxtBc and the account held in Lblslno.Tag.
        DsStr = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "<service-user>", "<service-password>")
        Advds = XMLToDataSet(DsStr, "")
        Adv1 = New DataTable
        Adv1.Columns.Add(New DataColumn("Date", GetType(String)))
        Adv1.Columns.Add(New DataColumn("VouNo", GetType(String)))
        Adv1.Columns.Add(New DataColumn("RefNo", GetType(String)))
        Adv1.Columns.Add(New DataColumn("Amount", GetType(String)))
        Adv1.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        Adv1.Columns.Add(New DataColumn("s_vou", GetType(String)))
        Adv1.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        Adv1.Columns.Add(New DataColumn("lesn", GetType(String)))
        Adv = Advds.Tables(0)

        For Each dr As DataRow In Adv.Rows
            Ns = Ns + rnull(dr("co_amt"))
            Dim Voutyp As String = RnullS(dr("co_vtyp"))
            ' Type codes map to two-letter prefixes, and unknown codes keep the raw code; for
            ' example, "03" with co_vn 45 shows "Pv 45".
            Select Case RnullS(dr("co_vtyp"))
                Case "01"
                    Voutyp = "Rv"
                Case "02"
                    Voutyp = "Sv"
                Case "03"
                    Voutyp = "Pv"
                Case "04"
                    Voutyp = "Pu"
                Case "05"
                    Voutyp = "Jv"
                Case "06"
                    Voutyp = "Pr"
                Case "07"
                    Voutyp = "Sr"
            End Select
            ' The date comes from the first 10 characters of co_dt and is shown as yyyy/MM/dd.
            ' Adjamt starts at 0, and the raw type, voucher number and le_sn go into hidden
            ' columns.
            Adv1.Rows.Add(Format(CDate(Mid(RnullS(dr("co_dt")), 1, 10)), "yyyy/MM/dd"), Voutyp & " " & RnullS(dr("co_vn")), RnullS(dr("le_rn")), TransformN(rnull(dr("co_amt")), 13, m_IDecpos, True, ""), RnullS(dr("co_vtyp")), RnullS(dr("co_vn")), 0, rnull(dr("le_sn")))
        Next
        ' Sel is a Boolean added after the rows are loaded, with False as its default.
        Adv1col = New DataColumn("Sel")
        Adv1col.DataType = System.Type.GetType("System.Boolean")
        Adv1col.DefaultValue = False
        Adv1.Columns.Add(Adv1col)
        DgvAdv.DataSource = Adv1
        DgvAdv.EnableHeadersVisualStyles = False
        DgvAdv.ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
        DgvAdv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvAdv.Columns
            .Item("s_VOU").Visible = False
            .Item("S_VTYP").Visible = False
            .Item("adjamt").Visible = False
            .Item("lesn").Visible = False
            .Item("sel").Width = 40
        End With
        ' The advance grid is read-only, and its totals are computed by Calc_Advtotal.
        DgvAdv.ReadOnly = True
        FraAdv.Visible = True
        Calc_Advtotal()
    End Sub

    ''' <summary>
    ''' Totals the nonzero adjamt values in DgvOut and sets each row's Select flag to True exactly
    ''' when its adjamt is nonzero, so the check mark mirrors the amount.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Try
            Dim ArAmt As Double
            Dim i As Integer = 0
            Dim CrTotal As Double = 0
            For Each Row As DataGridViewRow In DgvOut.Rows
                i = i + 1
                If rnull(Row.Cells.Item("adjamt").Value) <> 0 Then
                    ArAmt = rnull(Row.Cells.Item("adjamt").Value)
                    CrTotal = CrTotal + ArAmt
                End If
                If rnull(Row.Cells.Item("adjamt").Value) <> 0 Then
                    Row.Cells.Item("Select").Value = True
                Else
                    Row.Cells.Item("Select").Value = False
                End If
            Next
            LblColTot2.Text = TransformN(CrTotal, 13, m_IDecpos, True, "")
        Catch
        End Try
    End Sub


End Class
End Namespace
