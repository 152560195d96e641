Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Partial Public Class BRPDCOUTXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds up the credit and debit amounts of the grid lines that have an account code; lines with
    ''' a blank AcCode count in neither total. The credit total goes to LblTotal, the debit total to
    ''' LblDrTotal, and their difference to TxtAmt, each passed through TransformN with m_IDecpos.
    ''' Any error is swallowed, so the labels keep their earlier values.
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
            LblTotal.Text = TransformN(CrTotal, 12, m_IDecpos, True, "")
            LblDrTotal.Text = TransformN(DrTotal, 12, m_IDecpos, True, "")
            ' The net amount is debit minus credit; debits 500 and credits 200 give 300.
            TxtAmt.Text = Trim(TransformN(DrTotal - CrTotal, 12, m_IDecpos, True, ""))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry: Save goes back to the user's right, the text boxes are
    ''' emptied, and the service supplies the next voucher number. SpDt.Clear drops its rows but
    ''' keeps its columns. Errors are shown rather than swallowed.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = m_MPvRight
            TxtNar.Text = "" : TxtRem.Text = ""
            TxtChn.Text = "" : TxtAmt.Text = ""
            Txtvou.Text = RctDataFn.Get_PDCOUTVouZENNOMEX(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Sums adjamt over DgvOut and makes each row's Select tick follow its adjamt. Example: adjamt
    ''' values 100, 0 and 50 give a total of 150, with Select set to True, False, True.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Try
            Dim row, slno As Integer
            Dim Mtotal, amount As Double
            Dim ColgridRow As DataGridViewRow
            slno = 0
            Mtotal = 0
            For Each ColgridRow In DgvOut.Rows
                slno = slno + 1
                If rnull(ColgridRow.Cells("adjamt").Value) <> 0 Then
                    amount = rnull(ColgridRow.Cells("adjamt").Value)
                    Mtotal = Mtotal + amount
                End If
                If rnull(ColgridRow.Cells("adjamt").Value) <> 0 Then
                    ColgridRow.Cells("Select").Value = True
                Else
                    ColgridRow.Cells("Select").Value = False
                End If
            Next
            LblColTot2.Text = TransformN(Mtotal, 13, m_IDecpos, True, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Opens the advance panel for the bill in the current ColGrid row. It fetches unadjusted
    ''' entries for the branch and for the code held in Lblslno.Tag, dated from 2000-01-01 up to the
    ''' entry date. It then lists them in DgvAdv with a tick column and shows FraAdv.
    ''' </summary>
    Private Sub BtnAdv_Click(sender As Object, e As EventArgs) Handles BtnAdv.Click
        Dim Advdt As New DataTable
        Dim Coldt As New DataTable
        Dim dc As DataColumn
        Dim drow As DataRow
        Dim dsMst As DataSet

        ' The bill grid stays locked while the receipt panel is open. The exit and save buttons
        ' unlock it.
        If ColGrid.CurrentRow Is Nothing Then Exit Sub
        FraCol.Enabled = False
        Dim TotCredMst As Double = 0

        ' The selected bill's number is kept in Lbladvbill.Tag, alongside the amount and date
        ' labels.
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        ' The net amount due is the bill less what is already adjusted and discounted. Example:
        ' 1000 - 200 - 50 = 750.
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        ' Puts the raw difference computed above back into the label in the form's number format.
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True, "")
        ' The bill date is kept in the tag as yyyy-MM-dd.
        LblBillamt.Tag = Format(CDate(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value))), "yyyy-MM-dd")
        ' Sets the service URL before the call so the service is reached at m_URL.
        DbService1.Url = m_URL
        Dim dsXML As String
        ''CREDITOR
        dsXML = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "<service-user>", "<service-password>")
        ' The reply is XML. Only its first table is read below, and each of its rows must carry
        ' co_amt, co_vtyp, co_vn, co_dt, le_rn and le_sn.
        dsMst = XMLToDataSet(dsXML, "")

        Advdt = New DataTable
        Advdt.Columns.Add(New DataColumn("Date", GetType(String)))
        Advdt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        Advdt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        Advdt.Columns.Add(New DataColumn("Amount", GetType(String)))
        Advdt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        Advdt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        Advdt.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        Advdt.Columns.Add(New DataColumn("lesn", GetType(String)))
        Coldt = dsMst.Tables(0)
        For Each drow In Coldt.Rows
            TotCredMst = TotCredMst + rnull(drow("co_amt"))
            Dim VtypChar As String

            ' Type codes not listed below keep their raw code as the prefix.
            VtypChar = RnullS(drow("co_vtyp"))

            ' Builds the VouNo prefix from the two-digit type code. For example, co_vtyp "03" with
            ' co_vn 42 shows as "Pv 42".
            Select Case RnullS(drow("co_vtyp"))
                Case "01"
                    VtypChar = "Rv"
                Case "02"
                    VtypChar = "Sv"
                Case "03"
                    VtypChar = "Pv"
                Case "04"
                    VtypChar = "Pu"
                Case "05"
                    VtypChar = "Jv"
                Case "06"
                    VtypChar = "Pr"
                Case "07"
                    VtypChar = "Sr"
            End Select

            ' Only the first 10 characters of co_dt are parsed as the date. Adjamt starts at 0 and
            ' is filled by Calc_Advtotal.
            Advdt.Rows.Add(Format(CDate(Mid(RnullS(drow("co_dt")), 1, 10)), "yyyy/MM/dd"),
                           VtypChar & " " & RnullS(drow("co_vn")),
                            RnullS(drow("le_rn")),
                           TransformN(rnull(drow("co_amt")), 13, m_IDecpos, True, ""),
                           RnullS(drow("co_vtyp")),
                           RnullS(drow("co_vn")),
                           0, rnull(drow("le_sn")))

        Next
        ' Sel is added after the rows, so the eight values above map to the first eight columns in
        ' order.
        dc = New DataColumn("Sel")
        dc.DataType = System.Type.GetType("System.Boolean")
        dc.DefaultValue = False
        Advdt.Columns.Add(dc)

        ' Binding makes one grid column per table column, so the hidden columns below exist under
        ' those names.
        DgvAdv.DataSource = Advdt
        DgvAdv.EnableHeadersVisualStyles = False
        DgvAdv.ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
        DgvAdv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        ' The raw type, raw voucher number, adjusted amount and line serial stay in the grid for
        ' later use but are not shown.
        With DgvAdv.Columns
            .Item("s_VOU").Visible = False
            .Item("S_VTYP").Visible = False
            .Item("adjamt").Visible = False
            .Item("lesn").Visible = False
            .Item("sel").Width = 40
        End With
        ' The grid is read-only, so ticks change only through the mouse-click toggle below.
        DgvAdv.ReadOnly = True
        FraAdv.Visible = True
        ' Totals are worked out right after binding, so the panel opens with current figures.
        Calc_Advtotal()
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time focus enters the voucher box, the form is cleared and the next number loaded;
    ''' LastVou is set to that number, which Txtvou_Validating uses as the upper limit. A pending
    ''' m_Gvouno is loaded once, then reset to 0, and Tab moves on to validate it. For example,
    ''' m_Gvouno 57 makes LastVou 57.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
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
    ''' Loads the voucher typed in. Blank input, or a number above LastVou, keeps focus here; with
    ''' LastVou 120, 121 is refused. A 0 becomes 1.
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
            ' Fills RctData and EditDt. VouExists then decides between a new entry and an edit.
            RctDataFn.GetPDCOUTVouZENNOMEX(Val(Txtvou.Text), RctData, EditDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
                CmdSave.Enabled = m_MPvRight
            Else
                ' When the user is tied to a branch, an existing voucher of another branch cannot
                ' be opened.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' With m_Editvoucher 0, existing vouchers can be viewed but not saved again.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MPvRight
                End If
            End If
            ' scatter runs for both new and existing vouchers, after Editing and Save are set.
            scatter()
        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' The date must pass three checks in turn: the accounting year, the entry window, then the
    ''' back-days window used on save. Any failure keeps focus on the picker.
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
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True : Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub ColGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Columns are checked by index: 2 is the bill amount, 3 the adjusted amount and 4 the
    ''' discount. A new value is refused when adjusted plus discount, as absolute values, exceeds
    ''' the rounded bill amount, unless both are zero. Example: bill 1000 and discount 50 refuse an
    ''' adjustment of 960 (1010) but accept 950. When ColGrid.Tag is "Y", none of these checks run.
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

    ''' <summary>
    ''' Space in column 8 sets Adjamt from the current Sel tick: a ticked row gets 0 and an unticked
    ''' one gets its full BillAmt. Sel itself is not changed here. F12 in column 3 copies the bill
    ''' amount into the adjusted amount.
    ''' </summary>
    Private Sub ColGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("BillAmt").Value
                    End If
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            ' Esc is set before the check, so ColGrid_LostFocus also treats the panel as closing.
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
    ''' When LblBal is negative, the focused GridView2 line takes LblAdj as its debit amount. Both
    ''' paths return True, so only an exception leaves the result at its default False.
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

    Private Sub ColGrid_LostFocus(sender As Object, e As EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Acts only after Escape or once focus has moved to another control. The bill rows are
            ' then written for the serial in Lblslno.Text, the code in Lblslno.Tag and the ids
            ' held in LblCabank.Tag and TxtNar.Tag.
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
    ''' Totals are recomputed as the user leaves each row, unless the Tag is "Y".
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Printing runs the same checks as saving, over rows 0 to DataRowCount - 1, and names a
    ''' missing branch by its Sn value.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles CmdPrint.Click
        Try
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then Txtvou.Focus() : Exit Sub
            If m_Backdays <> 0 Then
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
            For i = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(i, "Sn")))
                        Exit Sub
                    End If
                End If
            Next
            Calc_Total()
            ' The voucher is saved first only while Save is enabled, so a read-only voucher prints
            ' as stored. A failed save stops the print.
            If CmdSave.Enabled = True Then
                If Not SaveData() Then Exit Sub
            End If
            Dim aRpt As New Rpt_Viewer
            Dim aReport As New ReportDocument
            Dim aTab As New DataTable
            ' The report rows come from the service for this voucher number with the code "70".
            ' The layout file is read from the Reports folder under the program's start folder.
            aTab = RctDataFn.GetRPTMPVVouZENNOMEX(Val(Txtvou.Text), "70", DbService1)
            aReport.Load(Application.StartupPath & "\Reports\MPVOUCNC.rpt")
            aReport.SetDataSource(aTab)
            aReport.SetParameterValue("FIRM", m_sFirm)
            aReport.SetParameterValue("ADD", m_sFirmAdd)
            aReport.SetParameterValue("Chequeno", TxtChn.Text)
            ' The cheque date is printed only when a cheque number was entered.
            aReport.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))
            aRpt.CrptV.ReportSource = aReport
            aRpt.Show()
            ' After the viewer opens, the form is cleared and focus returns to the voucher number,
            ' which loads the next number.
            ClearAll()
            Txtvou.Focus()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

End Class
End Namespace
