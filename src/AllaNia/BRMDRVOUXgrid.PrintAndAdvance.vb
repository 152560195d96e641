' Builds and prints a voucher, and lets the user choose unadjusted receipts to set against one
' outstanding bill. Printing checks the date window, the branch and account codes and each grid
' row, then saves if saving is still enabled, then previews the report and clears the form. The
' advance flow starts from the selected ColGrid bill and fetches unadjusted receipts from the web
' service into DgvAdv. Each click on DgvAdv reruns Calc_Advtotal, which caps the chosen amounts at
' the bill balance. The editor key handlers pass F2, F3 and F8 to GridView2_KeyDown, and sSrchFlg
' carries the F3 account search request to CellKeyDown.
Namespace allaNia
Partial Public Class BRMDRVOUXgrid
    Inherits System.Windows.Forms.Form

    Dim EditDt As New DataTable
    Dim RtcOUtdt As New DataTable
    ''' <summary>
    ''' The record and function objects are created with the form and live as long as it does.
    ''' </summary>
    Private Acdata As New ClassAcmas
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private AcdataFn As New ClassAcmasFn
    Private RctData As New ClassRctVou
    Private RctDataFn As New ClassRctVouFn
    Private Profitdata As New ClassPrmas
    Private ProfitDataFn As New ClassPrmasFn
    Private Repdata As New ClassSalesMan
    Private Repdatafn As New ClassSalesManFn
    Private SpDt As New DataTable, ColDt As New DataTable, Pbilldt As New DataTable, RtcColDt As New DataTable
    Private Acdt As New DataTable
    Private M_VehRDt As New DataTable

    Public Sub New()
        InitializeComponent()
        ' GridView2 only exists after InitializeComponent, so the ShownEditor hook must come after
        ' it.
        AddHandler GridView2.ShownEditor, AddressOf GridView2_ShownEditor
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdPrint.Click
        Try
            ' An empty new voucher, with no edit, a zero total and a blank first account code,
            ' only returns focus to the voucher number.
            If (Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0) Then
                Txtvou.Focus()
                Exit Sub
            End If
            If (m_Backdays <> 0) Then
                ' The dates are compared as yyyyMMdd strings, which sort the same way as the
                ' dates. With m_Backdays = 3, the allowed range runs from two days before m_Date
                ' up to m_Date.
                If (Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd")) Or (Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd")) Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            'Check Account code
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If
            'Check Branch code
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If

            ' Each row that has an account code must also have a branch. Rows with a blank account
            ' code are skipped.
            For lnRow As Long = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(lnRow, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(lnRow, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(lnRow, "Sn")))
                        Exit Sub
                    End If
                End If
            Next
            ' Totals are recalculated before saving so the saved values match the grid.
            Calc_Total()
            If CmdSave.Enabled = True Then
                ' A failed save stops the print. When CmdSave is disabled, the voucher is printed
                ' as it already stands.
                If Not SaveData() Then Exit Sub
            End If
            Dim Printpre As New Rpt_Viewer
            Dim rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim dt2 As New DataTable
            Dim Repdt As New DataTable
            ' The report data is read back by voucher number with type "09", so it reflects the
            ' saved record.
            dt2 = RctDataFn.GetRPTMPVVou(Val(Txtvou.Text), "09", DbService1)
            rptdoc.Load(Application.StartupPath & "\Reports\MJVVOUDR.RPT")
            rptdoc.SetDataSource(dt2)
            rptdoc.SetParameterValue("FIRM", m_sFirm) 'Firm NAME
            rptdoc.SetParameterValue("ADD", m_sFirmAdd) 'Firm ADD
            rptdoc.SetParameterValue("Mode", LblCabank.Text)
            rptdoc.SetParameterValue("Chequeno", TxtChn.Text)
            ' The cheque date is sent only when a cheque number is present. Otherwise it goes as
            ' an empty string.
            rptdoc.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))

            Printpre.CrptV.ReportSource = rptdoc
            Printpre.Show()
            ' The form is cleared right after the preview opens, ready for the next voucher.
            ClearAll()
            Txtvou.Focus()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub BtnAdv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdv.Click
        Dim dt As New DataTable, AdvDt As New DataTable, dc As DataColumn
        Dim Ds As DataSet, UnadjXml As String, TotBAmt As Double
        ' The advance panel needs a selected bill, and the bill grid stays disabled until the
        ' panel closes.
        If ColGrid.CurrentRow Is Nothing Then Exit Sub
        FraCol.Enabled = False
        TotBAmt = 0
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        ' The outstanding amount is billamt minus adjamt minus disamt. For example, 1000 - 300 -
        ' 50 gives 650.
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos)
        ' The bill date is read as dd/MM/yyyy and kept in yyyy-MM-dd form in the Tag.
        LblBillamt.Tag = Format(Date.ParseExact(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "yyyy-MM-dd")
        DbService1.Url = m_URL
        ' Unadjusted receipts are fetched from 2000-01-01 up to the voucher date, for the branch
        ' and the code held in Lblslno.Tag.
        UnadjXml = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "SERVICE_USER", "SERVICE_PASSWORD")
        Ds = XMLToDataSet(UnadjXml, "")
        dt = New DataTable
        dt.Columns.Add(New DataColumn("Date", GetType(String)))
        dt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        dt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        dt.Columns.Add(New DataColumn("Amount", GetType(String)))
        dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        dt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        dt.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        dt.Columns.Add(New DataColumn("lesn", GetType(String)))
        AdvDt = Ds.Tables(0)
        Dim vr As DataRow, s As String
        For Each vr In AdvDt.Rows
            TotBAmt = TotBAmt + rnull(vr("co_amt"))
            s = RnullS(vr("co_vtyp"))
            ' Codes 01 to 07 become short prefixes for the displayed voucher number. Any other
            ' code is shown as it is.
            Select Case RnullS(vr("co_vtyp"))
                Case "01"
                    s = "Rv"
                Case "02"
                    s = "Sv"
                Case "03"
                    s = "Pv"
                Case "04"
                    s = "Pu"
                Case "05"
                    s = "Jv"
                Case "06"
                    s = "Pr"
                Case "07"
                    s = "Sr"
            End Select
            ' The date uses the first ten characters of co_dt and is shown as yyyy/MM/dd. Adjamt
            ' starts at 0, and s_vtyp and s_vou keep the raw type and number.
            dt.Rows.Add(Format(CDate(Mid(RnullS(vr("co_dt")), 1, 10)), "yyyy/MM/dd"), s & " " & RnullS(vr("co_vn")), RnullS(vr("le_rn")), TransformN(rnull(vr("co_amt")), 13, m_IDecpos), RnullS(vr("co_vtyp")), RnullS(vr("co_vn")), 0, rnull(vr("le_sn")))
        Next
        Dim DC1 As DataColumn
        DC1 = New DataColumn("Sel")
        DC1.DataType = System.Type.GetType("System.Boolean")
        DC1.DefaultValue = False
        ' Sel is added after the rows are filled. Its default is False.
        dt.Columns.Add(DC1)
        DgvAdv.DataSource = dt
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

        ' The grid is read-only, so rows are selected and cleared only through DgvAdv_MouseClick.
        DgvAdv.ReadOnly = True
        FraAdv.Visible = True
        Calc_Advtotal()
    End Sub

    ''' <summary>
    ''' Sums the non-zero adjamt values in DgvOut into LblColTot2. Each row's Select cell is set
    ''' from whether its adjamt is non-zero.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Dim Row As Integer, value1 As Double, Tot As Double
        Dim dg As DataGridView
        Try
            dg = DgvOut
            value1 = 0
            Tot = 0
            For Each dr As DataGridViewRow In dg.Rows
                Row = Row + 1
                If rnull(dr.Cells("adjamt").Value) <> 0 Then
                    value1 = rnull(dr.Cells("adjamt").Value)
                    Tot = Tot + value1
                End If
                If rnull(dr.Cells("adjamt").Value) <> 0 Then
                    dr.Cells("Select").Value = True
                Else
                    dr.Cells("Select").Value = False
                End If
            Next
            LblColTot2.Text = TransformN(Tot, 13, m_IDecpos)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fills each row's adjamt from its amount when Sel is ticked, or with 0 when it is not. The
    ''' total is applied to the bill from the top of the grid down.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Dim Row As Integer, value1 As Double, Tot As Double
        Dim dg As DataGridView
        Try
            dg = DgvAdv
            value1 = 0
            Row = 0
            Tot = 0
            ' The balance restarts from the full bill amount on each call, so the result depends
            ' only on the current selection.
            LblBillbal.Text = LblBillamt.Text
            For Each dr As DataGridViewRow In dg.Rows
                Row = Row + 1
                If dr.Cells("sel").Value = True Then
                    dr.Cells("adjamt").Value = rnull(dr.Cells("amount").Value)
                Else
                    dr.Cells("adjamt").Value = 0
                End If
                value1 = rnull(dr.Cells("adjamt").Value)
                If value1 > 0 Then
                    ' A row can never take more than the balance left. For a bill of 1000 with
                    ' rows of 600 and 700 selected, the first takes 600. The second is cut to 400,
                    ' leaving a balance of 0, and any later selected row is cut to 0.
                    If value1 > Val(LblBillbal.Text) Then
                        value1 = Val(LblBillbal.Text)
                        dr.Cells("adjamt").Value = value1
                    End If
                End If
                Tot = Tot + value1
                LblBilladjust.Text = TransformN(Tot, 13, m_IDecpos)
                ' The labels are updated inside the loop because the next row's cap reads
                ' LblBillbal.
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos)
            Next
        Catch
        End Try
    End Sub

    Private Sub BtnAdvExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub

    Private Sub BtnAdvsave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAdvsave.Click
        Dim writer As New System.IO.StringWriter(), writer1 As New System.IO.StringWriter()
        Dim Dt As New DataTable
        Dt = DgvAdv.DataSource
        ' DataTable.WriteXml throws if the table has no name, and the table built in BtnAdv_Click
        ' has none, so one is set first.
        Dt.TableName = "Table"
        Dt.WriteXml(writer)
        FraAdv.Visible = False
        FraCol.Enabled = True
        ' The bills are reloaded for the focused GridView2 row handle plus one, using the current
        ' branch and the tags of the code and bank labels.
        Get_Bills(GridView2.FocusedRowHandle + 1, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub

    Private Sub DgvAdv_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DgvAdv.MouseClick
        If DgvAdv.CurrentRow Is Nothing Then Exit Sub
        ' Each click flips the current row's Sel value and then recalculates the adjustment.
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If
        Calc_Advtotal()
    End Sub

    Private Sub ColGrid_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        ' Only clicks on column index 11 of a data row are handled. Header clicks have RowIndex
        ' -1.
        If e.ColumnIndex = 11 AndAlso e.RowIndex >= 0 Then
            ' The branch follows the Sel value the cell holds when this handler reads it. When Sel
            ' is set, the adjustment is cleared. Otherwise it is set to the full BillAmt.
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub

    Private Sub txtcode_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdDelete.Click

    End Sub

    Private Sub CellKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            ' An F3 search runs only when Editor_KeyDown has set sSrchFlg to "A". The chosen
            ' account comes back through LblError and is written to the focused row and the
            ' sender's text.
            If sSrchFlg = "A" Then
                LblError.Text = ""
                m_SrchAcmas(LblError, "")
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), LblError.Text)
                sender.text = LblError.Text
            End If
            ' The flag is cleared after every F3, so each search needs a new request.
            sSrchFlg = ""
        ElseIf e.KeyCode = Keys.F4 Then
            GridView2_KeyDown(Me, e)
        End If
    End Sub

    Private Sub CellKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub GridView2_ShownEditor(ByVal sender As Object, ByVal e As EventArgs)
        Dim vw As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If vw IsNot Nothing Then
            Dim editor As DevExpress.XtraEditors.BaseEdit = vw.ActiveEditor
            If editor IsNot Nothing Then
                ' Removing the handler before adding it means an editor that is shown again gets
                ' only one KeyDown subscription.
                RemoveHandler editor.KeyDown, AddressOf Editor_KeyDown
                AddHandler editor.KeyDown, AddressOf Editor_KeyDown
            End If
        End If
    End Sub

    Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            ' F3 marks the request as an account search before passing the key on. F2 and F8 are
            ' passed on without a flag.
            sSrchFlg = "A"
            GridView2_KeyDown(Me, e)

        End If
        If e.KeyCode = Keys.F8 Then
            GridView2_KeyDown(Me, e)

        End If
        If e.KeyCode = Keys.F2 Then
            GridView2_KeyDown(Me, e)

        End If
    End Sub

    Private Sub GridView2_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView2.FocusedRowChanged
        ' Totals are recalculated whenever the focus moves to another row.
        Calc_Total()
    End Sub
End Class
End Namespace
