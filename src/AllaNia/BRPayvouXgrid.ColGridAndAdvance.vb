' Validates the voucher number and date on a voucher entry form, runs the bill-adjustment grid
' ColGrid inside panel FraCol, prints the saved voucher through Crystal Reports, and drives panel
' FraAdv, which lists entries fetched from the DbService1 web service. Values pass between methods
' through label texts and tags such as Lblslno.Tag, LblCabank.Tag and LblBillamt. ColGrid edits
' refresh totals through Calc_Coltotal. Leaving the grid runs CheckColtotal and then
' Fill_BillBack, which copies results back to the focused GridView2 row. A ColGrid.Tag of "Y"
' makes the grid handlers do nothing. FraAdv runs from BtnAdv_Click to DgvAdv clicks, then
' Calc_Advtotal, then BtnAdvsave_Click, which refetches bills through Get_Bills.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports System.Math
Imports System.IO
Imports DevExpress.XtraPrinting
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Namespace allaNia
Partial Public Class BRPayvouXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the typed voucher number and loads it. A blank number or one above LastVou keeps
    ''' focus in the box. Text that Val reads as 0 becomes voucher 1. A voucher that is not found
    ''' starts a new entry with Editing False. A found one must match m_BranchCode when that is set,
    ''' and Save is enabled only when m_Editvoucher is nonzero and m_MPvRight allows it. Any
    ''' exception shows its message and cancels.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Moving focus to the exit or close button skips validation, so the form can close
            ' while the box is invalid.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True : Exit Sub
            End If
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True : Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            RctDataFn.GetMPayVou(Val(Txtvou.Text), RctData, EditDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
            Else
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch") : e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MPvRight
                End If
            End If
            ' Runs in both the new and existing cases, after GetMPayVou has filled RctData.
            scatter()
        Catch
            MsgBox(Err.Description)
            e.Cancel = True
        End Try
    End Sub
    ''' <summary>
    ''' The date must fall inside both the accounting period and the entry period. When m_Backdays
    ''' is set, it must also fall inside a window ending at m_Date. Exceptions are swallowed, which
    ''' leaves the date accepted.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True : Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True : Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' Fixed-width yyyyMMdd strings sort in date order, so string comparison works
                ' here. With m_Backdays = 3 and m_Date on the 15th, the lower bound is the 15th
                ' minus 2 days, so the 13th through the 15th are allowed.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : e.Cancel = True : Exit Sub
            End If
        Catch
        End Try
    End Sub
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub
    ''' <summary>
    ''' Keeps column 3 plus column 4 of a row from going above column 2 in absolute value, with
    ''' column 2 rounded to m_IDecpos places. If column 2 is 100 and column 4 holds 30, typing 80 in
    ''' column 3 gives 110, and the edit is refused. When both amounts are zero, the check is
    ''' skipped.
    ''' </summary>
    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                If Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos)) < Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) And (Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) <> 0) Then e.Cancel = True : Exit Sub
            End If
            If e.ColumnIndex = 4 Then
                If Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos)) < Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)) And (Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)) <> 0) Then e.Cancel = True : Exit Sub
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Space on column 8 sets Adjamt to 0 when Sel is already True, and otherwise to the full
    ''' BillAmt. F12 on column 3 copies column 2 into it. Escape closes the panel through
    ''' CheckColtotal.
    ''' </summary>
    Private Sub ColGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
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
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = ColGrid.Item(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                ' Esc tells ColGrid_LostFocus to write the bills back even when focus has not
                ' moved to another named control.
                Esc = True
                If CheckColtotal() = True Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    ' Hiding FraCol and focusing GridView2 moves focus off ColGrid, so
                    ' ColGrid_LostFocus runs with Esc set.
                    GridView2.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' When LblBal is negative, the focused GridView2 row's DrAmount is set to the lblAdj value.
    ''' Both normal paths return True, and only an exception gives the default False.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), Val(lblAdj.Text))
                CheckColtotal = True : Exit Function
            End If
            CheckColtotal = True : Exit Function
        Catch
        End Try
    End Function
    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' The null-conditional operator avoids an exception when no control is active.
            If Esc = True Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() = True Then
                    ' Passes the row serial, the code held in Lblslno.Tag and the numeric tags of
                    ' LblCabank and TxtNar on to Fill_BillBack.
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
    Private Sub ColGrid_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub
    ''' <summary>
    ''' Validates the entry and saves it when Save is enabled; if the save fails, nothing is
    ''' printed. It then loads the voucher again by number for the report and clears the form. When
    ''' Save is disabled, the stored voucher prints without saving.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Try
            ' A new entry with a zero total and an empty first account row has nothing to print,
            ' so focus just returns to the voucher box.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then Txtvou.Focus() : Exit Sub
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : Exit Sub
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            Dim j As Long
            ' Every grid row that has an AcCode needs a Branch, and the message names the row by
            ' its Sn value.
            For j = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(j, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(j, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(j, "Sn")))
                        Exit Sub
                    End If
                End If
            Next
            Calc_Total()
            If CmdSave.Enabled = True AndAlso Not SaveData() Then Exit Sub
            Dim Rview As New Rpt_Viewer
            Dim Rpt As New ReportDocument
            Dim DtView As New DataTable
            Dim dtAdj As New DataTable
            DtView = RctDataFn.GetRPTMPVVou(Val(Txtvou.Text), "M3", DbService1)
            dtAdj = RctDataFn.GetRPTMPayVouAdj(Val(Txtvou.Text), "M3", DbService1)
            ' The report file is looked up under the Reports folder of the startup path. Subreport
            ' 0 takes the adjustment table, and the main report takes the voucher rows.
            Rpt.Load(Application.StartupPath + "\Reports\mpvvou.rpt")
            Rpt.SetDataSource(DtView)
            Rpt.Subreports(0).SetDataSource(dtAdj)
            Rpt.SetParameterValue("FIRM", m_sFirm)
            Rpt.SetParameterValue("ADD", m_sFirmAdd)
            Rpt.SetParameterValue("Mode", LblCabank.Text)
            Rpt.SetParameterValue("Chequeno", TxtChn.Text)
            ' The cheque date is printed only when a cheque number is present.
            Rpt.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))
            Rview.CrptV.ReportSource = Rpt
            Rview.Show()
            ClearAll()
            Txtvou.Focus()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the advance panel for the current ColGrid bill. The bill's open balance is BillAmt
    ''' minus AdjAmt minus DisAmt. Entries from a fixed start date up to the voucher date are listed
    ''' for branch TxtBc and the code in Lblslno.Tag.
    ''' </summary>
    Private Sub BtnAdv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdv.Click
        Dim tblData, tblData2 As New DataTable
        Dim tblAdv As New DataTable
        Dim DataVal As DataSet
        Dim col As DataColumn
        Dim s_bill, s_type As String
        Dim BTot As Double = 0
        If ColGrid.CurrentRow Is Nothing Then Exit Sub
        FraCol.Enabled = False
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos)
        ' The billdt cell must hold text in dd/MM/yyyy form, or ParseExact throws. Because there
        ' is no Try block, that exception leaves this handler.
        LblBillamt.Tag = Format(Date.ParseExact(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "yyyy-MM-dd")

        DbService1.Url = m_URL
        Dim XmlRes As String = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "Brarinex", "<db-user>")
        DataVal = XMLToDataSet(XmlRes, "")
        tblData2 = New DataTable
        tblData2.Columns.Add(New DataColumn("Date", GetType(String)))
        tblData2.Columns.Add(New DataColumn("VouNo", GetType(String)))
        tblData2.Columns.Add(New DataColumn("RefNo", GetType(String)))
        tblData2.Columns.Add(New DataColumn("Amount", GetType(String)))
        tblData2.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        tblData2.Columns.Add(New DataColumn("s_vou", GetType(String)))
        tblData2.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        tblData2.Columns.Add(New DataColumn("lesn", GetType(String)))
        tblData = DataVal.Tables(0)
        ' Each fetched row becomes a display row. Its date is the first 10 characters of co_dt
        ' written as yyyy/MM/dd. VouNo is a prefix plus co_vn. The raw type and number are kept in
        ' hidden columns, and Adjamt starts at 0.
        For Each r As DataRow In tblData.Rows
            BTot = BTot + rnull(r("co_amt"))
            s_type = RnullS(r("co_vtyp"))
            ' Codes 01 to 07 get the two-letter prefixes below, and any other code is shown as is.
            Select Case RnullS(r("co_vtyp"))
                Case "01"
                    s_type = "Rv"
                Case "02"
                    s_type = "Sv"
                Case "03"
                    s_type = "Pv"
                Case "04"
                    s_type = "Pu"
                Case "05"
                    s_type = "Jv"
                Case "06"
                    s_type = "Pr"
                Case "07"
                    s_type = "Sr"
            End Select
            tblData2.Rows.Add(Format(CDate(Mid(RnullS(r("co_dt")), 1, 10)), "yyyy/MM/dd"), s_type + " " + RnullS(r("co_vn")), RnullS(r("le_rn")), TransformN(rnull(r("co_amt")), 13, m_IDecpos), RnullS(r("co_vtyp")), RnullS(r("co_vn")), 0, rnull(r("le_sn")))
        Next

        ' Sel is added after the rows are filled, so its DefaultValue of False gives every
        ' existing row an unticked box.
        col = New DataColumn("Sel")
        col.DataType = System.Type.[GetType]("System.Boolean")
        col.DefaultValue = False
        tblData2.Columns.Add(col)
        DgvAdv.DataSource = tblData2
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
        ' The grid is read-only, so ticking is done by DgvAdv_MouseClick rather than by editing
        ' the cell.
        DgvAdv.ReadOnly = True
        FraAdv.Visible = True
        Calc_Advtotal()
    End Sub
    ''' <summary>
    ''' Adds up the nonzero Adjamt values in DgvOut into LblColTot2, and sets each row's Select cell
    ''' to whether that row has an adjustment.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Try
            Dim p As Integer = 0
            Dim Ctot, Ctot1 As Double
            Ctot = 0
            Dim dgvR As DataGridViewRow
            For Each dgvR In DgvOut.Rows
                p = p + 1
                If rnull(dgvR.Cells("adjamt").Value) <> 0 Then
                    Ctot1 = rnull(dgvR.Cells("adjamt").Value)
                    Ctot = Ctot + Ctot1
                End If
                If rnull(dgvR.Cells("adjamt").Value) <> 0 Then
                    dgvR.Cells("Select").Value = True
                Else
                    dgvR.Cells("Select").Value = False
                End If

            Next
            LblColTot2.Text = TransformN(Ctot, 13, m_IDecpos)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the adjustment from scratch on each call, starting from the full balance in
    ''' LblBillamt. A ticked row takes its whole amount, capped at the balance still left, and
    ''' unticked rows take 0. With a balance of 1000 and ticked amounts of 600 and 700, the first
    ''' takes 600, leaving 400, and the second is cut to 400, leaving 0. Any later ticked row is
    ''' then cut to 0.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Try
            Dim p As Integer = 0
            Dim Ctot, Ctot1 As Double
            Ctot = 0
            LblBillbal.Text = LblBillamt.Text
            Dim dgvR As DataGridViewRow
            For Each dgvR In DgvAdv.Rows
                p = p + 1
                If dgvR.Cells("sel").Value = True Then
                    dgvR.Cells("adjamt").Value = rnull(dgvR.Cells("amount").Value)
                Else
                    dgvR.Cells("adjamt").Value = 0
                End If
                Ctot1 = rnull(dgvR.Cells("adjamt").Value)
                ' Only positive amounts are capped, so a negative amount adds to the balance.
                If Ctot1 > 0 Then
                    If Ctot1 > Val(LblBillbal.Text) Then
                        Ctot1 = Val(LblBillbal.Text)
                        dgvR.Cells("adjamt").Value = Ctot1
                    End If
                End If
                Ctot = Ctot + Ctot1
                LblBilladjust.Text = TransformN(Ctot, 13, m_IDecpos)
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos)
            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Closes the panel without refetching, so ColGrid keeps its current bills.
    ''' </summary>
    Private Sub BtnAdvExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub
    Private Sub BtnAdvsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvsave.Click
        Dim swriter1 As New StringWriter()
        Dim swriter As New StringWriter()
        Dim dtInterim As New DataTable()
        ' DataSource is the tblData2 table built in BtnAdv_Click.
        dtInterim = DgvAdv.DataSource
        dtInterim.TableName = "Table"
        dtInterim.WriteXml(swriter1)
        FraAdv.Visible = False
        FraCol.Enabled = True
        ' Refetches the bills for the focused GridView2 row, passing the row handle plus one along
        ' with the codes held in the label and text-box tags.
        Get_Bills(GridView2.FocusedRowHandle + 1, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub
    ''' <summary>
    ''' Toggles Sel on the clicked row, because the grid is read-only, and then recomputes the
    ''' allocation. A click anywhere in the row toggles it.
    ''' </summary>
    Private Sub DgvAdv_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvAdv.MouseClick
        If DgvAdv.CurrentRow Is Nothing Then Exit Sub
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If
        Calc_Advtotal()
    End Sub
End Class
End Namespace
