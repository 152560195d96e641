' Handles the receipt voucher form's header checks, the collection grid, printing and the
' advance-adjustment panel. Validating handlers on the voucher number and date load or limit the
' entry before the user reaches the grids. Each GridView2 row can open FraCol, where ColGrid
' splits the amount into bills; leaving it writes the adjusted total back to GridView2 and
' re-enables Framain and Frasave. From ColGrid, BtnAdv opens FraAdv, which lists entries from the
' web service and caps their adjustment at the bill's outstanding balance. ColGrid.Tag set to "Y"
' makes its handlers skip their work.
Imports System.IO
Imports System.Data.OleDb
Imports System.Math
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports CrystalDecisions.CrystalReports.Engine
Namespace allaNia
Partial Public Class BRRctvouXgrid
    Inherits System.Windows.Forms.Form

    Private Sub Txtvou_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Leaving through CmdExit or BtnHeaderClose skips every check, so the form can close
            ' with a blank or invalid voucher number.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' Numbers above LastVou are refused; the user must pick an existing voucher or the
            ' next new one.
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            ' Fills RctData for the voucher; VouExists then decides between a new entry and
            ' editing an existing one.
            RctDataFn.GetMRctVou(Val(Txtvou.Text), RctData, EditDt, DbService1)

            If Not RctData.VouExists Then
                Editing = False
            Else
                ' The branch check runs only when m_BranchCode is set; a blank m_BranchCode lets
                ' any branch's voucher open.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' When m_Editvoucher is 0, existing vouchers open read-only; otherwise saving
                ' depends on m_MRvRight, the right of this voucher.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MRvRight
                End If
            End If
            ' scatter() runs for both new and existing vouchers, after Editing and CmdSave have
            ' been set.
            scatter()
        Catch
            MsgBox(Err.Description)
            e.Cancel = True
        End Try
    End Sub
    Private Sub dtpdt_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try

            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' Two windows apply: the accounting period and then the entry period, and the date
            ' must fall inside both.
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub

            End If
            ' With m_Backdays N, the allowed range is m_Date minus N-1 days through m_Date; N=3
            ' allows three days. The yyyyMMdd strings compare in date order, so text comparison
            ' works.
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch

        End Try
    End Sub
    Private Sub ColGrid_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub


    Private Sub ColGrid_CellValidating(sender As System.Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            ' Column 2 is the row amount, rounded to m_IDecpos. Cheque plus post-dated cheque may
            ' not exceed it: amount 1000, cheque 600, post-dated 500 gives 1100, so the edit is
            ' cancelled. Both being zero always passes.
            If e.ColumnIndex = 3 Then ' Cheque
                If Abs(Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid(4, e.RowIndex).Value)) And Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid(4, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            ' Mirror of the cheque check, with the roles of columns 3 and 4 swapped.
            If e.ColumnIndex = 4 Then ' Postdate Cheque
                If Abs(Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid(3, e.RowIndex).Value)) And Abs(rnull(e.FormattedValue)) + Abs(rnull(ColGrid(3, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        Catch
        End Try
    End Sub
    Private Sub ColGrid_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If e.KeyCode = Keys.Space Then
                ' Space in column 8 toggles the row's adjustment: a row whose Sel is true gets
                ' Adjamt 0, otherwise Adjamt takes the full BillAmt.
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
            ' F12 in column 3 copies the whole row amount into the cheque column. F12 in other
            ' columns is swallowed without action.
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = ColGrid.Item(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                ' Esc is also read by ColGrid_LostFocus, so focus leaving the grid after Escape
                ' still writes the bills back.
                Esc = True
                If CheckColtotal() Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    GridView2.Focus()
                Else
                    ColGrid.Focus()
                End If
                Exit Sub
            End If
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' When LblBal shows a negative balance, writes LblAdj into the CrAmount of the focused
    ''' GridView2 row. Either branch returns True; an exception returns the Boolean default, False,
    ''' which keeps focus in ColGrid.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), Val(LblAdj.Text))
                Return True
            End If
            Return True
        Catch

        End Try
    End Function
    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Runs only when Escape was pressed or focus has moved to another control. The
            ' null-conditional keeps a null ActiveControl from throwing.
            If Esc Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() Then
                    ' Pushes the bills back using the serial in Lblslno, the account kept in
                    ' Lblslno.Tag and the numbers held in the tags of LblCabank and TxtNar.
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
    Private Sub ColGrid_RowValidating(sender As System.Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()

        Exit Sub


    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As System.EventArgs) Handles CmdPrint.Click
        Try
            ' A new voucher with zero total and no account in the first GridView2 row has nothing
            ' to print, so focus returns to the voucher number.
            If Not Editing And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If

            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub

            Dim I As Long
            ' Every GridView2 row with an account needs a branch. Rows without an account are
            ' skipped, so trailing blank rows do not block printing.
            For I = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(I, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(I, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(I, "Sn")))
                        Exit Sub
                    End If
                End If
            Next
            Calc_Total()
            ' Only saves when CmdSave is enabled, so read-only vouchers print without saving. A
            ' failed save stops the print.
            If CmdSave.Enabled AndAlso Not SaveData() Then Exit Sub
            Dim FrmRpt_ViewerA As Rpt_Viewer = New Rpt_Viewer
            Dim RptDoca As ReportDocument = New ReportDocument
            Dim dtv As New DataTable
            Dim dt As New DataTable


            ' Both queries use the voucher number with "M1". The main table feeds the report and
            ' the adjustment table feeds its first subreport.
            dtv = RctDataFn.GetRPTMRVVou(Val(Txtvou.Text), "M1", DbService1)
            dt = RctDataFn.GetRPTMRctVouAdj(Val(Txtvou.Text), "M1", DbService1)
            RptDoca.Load(Application.StartupPath & "\Reports\mrvvou.rpt")
            RptDoca.SetDataSource(dtv)
            RptDoca.Subreports(0).SetDataSource(dt)
            RptDoca.SetParameterValue("FIRM", m_sFirm)
            RptDoca.SetParameterValue("ADD", m_sFirmAdd)
            RptDoca.SetParameterValue("Mode", LblCabank.Text)
            RptDoca.SetParameterValue("Chequeno", TxtChn.Text)
            ' The cheque date is printed only when a cheque number was entered.
            RptDoca.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))
            FrmRpt_ViewerA.CrptV.ReportSource = RptDoca
            FrmRpt_ViewerA.Show()
            ' ClearAll runs after the viewer is shown, so the form is ready for the next voucher.
            ClearAll()
            Txtvou.Focus()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    Private Sub BtnAdv_Click(sender As Object, e As System.EventArgs) Handles BtnAdv.Click
        Dim tmptbl As New DataTable, Tmptbl2 As New DataTable
        ' ColGrid's panel stays disabled while FraAdv is open; BtnAdvExit and BtnAdvsave enable it
        ' again.
        FraCol.Enabled = False

        Dim dsResult As DataSet
        Dim dBAL As Double = 0

        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        ' Outstanding on the current bill is billamt minus adjamt minus disamt: 1000 - 300 - 50
        ' gives 650. Calc_Advtotal later limits adjustments to this.
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True, "")
        ' The bill date is kept in the tag as yyyy-MM-dd text.
        LblBillamt.Tag = Format(CDate(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value))), "yyyy-MM-dd")

        Dim sXML As String

        DbService1.Url = m_URL
        ' Asks the service for unadjusted entries from a fixed start up to the voucher date, for
        ' the branch in TxtBc and the account in Lblslno.Tag.
        sXML = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "SERVICE_USER", "SERVICE_PASSWORD")
        dsResult = XMLToDataSet(sXML, "")
        ' All columns are strings, so Amount holds TransformN's formatted text and Calc_Advtotal
        ' converts it back with rnull.
        Tmptbl2 = New DataTable
        Tmptbl2.Columns.Add(New DataColumn("Date", Type.GetType("System.String")))
        Tmptbl2.Columns.Add(New DataColumn("VouNo", Type.GetType("System.String")))
        Tmptbl2.Columns.Add(New DataColumn("RefNo", Type.GetType("System.String")))
        Tmptbl2.Columns.Add(New DataColumn("Amount", Type.GetType("System.String")))
        Tmptbl2.Columns.Add(New DataColumn("s_vtyp", Type.GetType("System.String")))
        Tmptbl2.Columns.Add(New DataColumn("s_vou", Type.GetType("System.String")))
        Tmptbl2.Columns.Add(New DataColumn("Adjamt", Type.GetType("System.String")))
        Tmptbl2.Columns.Add(New DataColumn("lesn", Type.GetType("System.String")))
        tmptbl = dsResult.Tables(0)
        Dim s_VTYP As String
        For Each AdR2 As DataRow In tmptbl.Rows

            dBAL = dBAL + rnull(AdR2("co_amt"))

            s_VTYP = RnullS(AdR2("co_vtyp"))


            ' Codes "01" to "07" become their two-letter prefixes for the VouNo column. Any other
            ' code stays as the raw code.
            Select Case RnullS(AdR2("co_vtyp"))
                Case "01"
                    s_VTYP = "Rv"
                Case "02"
                    s_VTYP = "Sv"
                Case "03"
                    s_VTYP = "Pv"
                Case "04"
                    s_VTYP = "Pu"
                Case "05"
                    s_VTYP = "Jv"
                Case "06"
                    s_VTYP = "Pr"
                Case "07"
                    s_VTYP = "Sr"

            End Select

            ' Only the first ten characters of co_dt are parsed as a date. Adjamt starts at 0; the
            ' raw type and voucher number go into hidden columns.
            Tmptbl2.Rows.Add(Format(CDate(Mid(RnullS(AdR2("co_dt")), 1, 10)), "yyyy/MM/dd"), s_VTYP & " " & RnullS(AdR2("co_vn")), RnullS(AdR2("le_rn")) _
                             , TransformN(rnull(AdR2("co_amt")), 13, m_IDecpos, True, ""), RnullS(AdR2("co_vtyp")), RnullS(AdR2("co_vn")), 0, rnull(AdR2("le_sn")))


        Next
        ' The boolean Sel column is added after the rows are filled and is the only selection
        ' state Calc_Advtotal reads.
        Dim Chk As DataColumn = New DataColumn("Sel")
        Chk.DataType = System.Type.GetType("System.Boolean")
        Chk.DefaultValue = False
        Tmptbl2.Columns.Add(Chk)

        DgvAdv.DataSource = Tmptbl2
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

        ' The grid is read-only, so Sel changes only through DgvAdv_MouseClick.
        DgvAdv.ReadOnly = True
        FraAdv.Visible = True
        Calc_Advtotal()
    End Sub

    ''' <summary>
    ''' Totals adjamt over DgvOut, ticks Select for every row whose adjamt is non-zero and shows the
    ''' sum in LblColTot2.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Try
            Dim rNum As New Integer, dTot As Double = 0, Tot As Double = 0

            For Each ADrV As DataGridViewRow In DgvOut.Rows

                rNum += 1
                Tot = 0
                If rnull(ADrV.Cells("adjamt").Value) <> 0 Then
                    Tot = rnull(ADrV.Cells("adjamt").Value)
                    dTot = dTot + Tot
                End If
                If rnull(ADrV.Cells("adjamt").Value) <> 0 Then
                    ADrV.Cells("Select").Value = True
                Else
                    ADrV.Cells("Select").Value = False
                End If

            Next

            LblColTot2.Text = TransformN(dTot, 13, m_IDecpos, True, "")

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes from scratch on each call, starting the balance at LblBillamt. A ticked row
    ''' claims its full amount, capped at the remaining balance. With outstanding 650 and ticked
    ''' rows 400 and 500, the first takes 400 and leaves 250; the second is cut to 250 and leaves 0.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Try
            Dim rNum As New Integer, dTot As Double = 0, Tot As Double = 0
            LblBillbal.Text = LblBillamt.Text
            For Each ADrV As DataGridViewRow In DgvAdv.Rows

                rNum += 1
                Tot = 0
                If ADrV.Cells("sel").Value = True Then
                    ADrV.Cells("adjamt").Value = rnull(ADrV.Cells("amount").Value)
                Else
                    ADrV.Cells("adjamt").Value = 0
                End If

                Tot = rnull(ADrV.Cells("adjamt").Value)
                ' Only positive amounts are capped; a zero or negative amount passes through and
                ' is added as it stands.
                If Tot > 0 Then
                    If Tot > Val(LblBillbal.Text) Then
                        'adjustment greater than billbal
                        ADrV.Cells("adjamt").Value = Val(LblBillbal.Text)
                        Tot = Val(LblBillbal.Text)
                    End If
                End If
                dTot += Tot

                ' The labels are updated inside the loop, so the next row's cap reads the balance
                ' left by the rows before it.
                LblBilladjust.Text = TransformN(dTot, 13, m_IDecpos, True, "")
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos, True, "")

            Next

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Closes the advance panel without changing ColGrid; the adjamt values stay only in DgvAdv's
    ''' table.
    ''' </summary>
    Private Sub BtnAdvExit_Click(sender As Object, e As System.EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub

    Private Sub BtnAdvsave_Click(sender As Object, e As System.EventArgs) Handles BtnAdvsave.Click
        Dim ReadXML As New StringWriter()
        Dim Writexml As New StringWriter()

        Dim dt As New DataTable
        ' The table bound in BtnAdv_Click is serialised under the name "Table".
        dt = DgvAdv.DataSource
        dt.TableName = "Table"
        dt.WriteXml(ReadXML)
        FraAdv.Visible = False
        FraCol.Enabled = True
        ' Refreshes the bills for the focused GridView2 row, passing its row handle plus one, with
        ' the account, branch and the numbers held in the tags of LblCabank and TxtBc.
        Get_Bills(GridView2.FocusedRowHandle + 1, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub

    Private Sub DgvAdv_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DgvAdv.MouseClick
        If DgvAdv.CurrentRow Is Nothing Then Exit Sub
        ' Because DgvAdv is read-only, each click flips Sel on the current row and recalculates,
        ' so one click both ticks and applies the cap.
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else : DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True

        End If
        Calc_Advtotal()

    End Sub

End Class
End Namespace
