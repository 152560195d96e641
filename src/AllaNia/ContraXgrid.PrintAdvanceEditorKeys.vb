' Prints contra vouchers, picks receipt entries to set against a bill, and routes editor keys from
' the voucher grid in this part of the ContraXgrid form. Printing checks the voucher and its grid
' rows, saves when saving is open, and then loads the report with the voucher's data. A key
' pressed in a grid editor is sent to GridView2_KeyDown, with F3 first setting sSrchFlg to "A" so
' that the later search step knows an account lookup was asked for. Picking entries runs from
' BtnAdv_Click, which fills DgvAdv, through DgvAdv_MouseClick and Calc_Advtotal, which share the
' bill balance held in LblBillamt, LblBillbal and LblBilladjust, and ends in BtnAdvsave_Click or
' BtnAdvExit_Click, which re-enable FraCol.
Imports Newtonsoft.Json
Imports DevExpress.XtraEditors.Repository
Imports allaNia.DBService

Namespace allaNia
Partial Public Class ContraXgrid
    Inherits System.Windows.Forms.Form

    Dim EditDt As New DataTable
    Dim RtcOUtdt As New DataTable

    ''' <summary>
    ''' These record and function object pairs are shared by the whole partial class; in this part
    ''' only RctDataFn is used, to load the voucher report data.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassRctVou
    Dim RctDataFn As New ClassRctVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    Dim M_VehRDt As New DataTable

    Public Sub New()
        InitializeComponent()
        ' The handler is attached here so that each in-place editor GridView2 opens gets
        ' Editor_KeyDown hooked when it is shown.
        AddHandler GridView2.ShownEditor, AddressOf GridView2_ShownEditor
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Try
            ' When not editing, with a zero total and no account on the first row, there is
            ' nothing to print, so focus goes back to the voucher number.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' The dates are compared as yyyyMMdd strings, which sort in date order; with
                ' m_Backdays = 3 the allowed window runs from m_Date minus 2 days to m_Date, so a
                ' zero m_Backdays turns the check off.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * (-1), m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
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
            Dim _n As Long = 0

            ' Every row that has an account code must also have a branch; rows with a blank
            ' account are skipped.
            For _n = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(_n, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(_n, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(_n, "Sn")))
                        Exit Sub
                    End If
                End If
            Next _n

            Calc_Total()
            ' When saving is open the voucher is saved first, and a failed save stops the print so
            ' an unsaved voucher is never printed.
            If CmdSave.Enabled = True AndAlso Not SaveData() Then Exit Sub

            Dim V As New Rpt_Viewer
            Dim RptObj As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
            Dim SourceDt As New DataTable
            Dim FinalDt As New DataTable

            ' The report rows are fetched again by voucher number with type "60" rather than taken
            ' from the grid, so the print shows what the service returns for that voucher.
            SourceDt = RctDataFn.GetRPTMRVVou(Val(Txtvou.Text), "60", DbService1)
            RptObj.Load(Application.StartupPath & "\Reports\CONTRAVOU.rpt")
            RptObj.SetDataSource(SourceDt)
            RptObj.SetParameterValue("FIRM", m_sFirm)
            RptObj.SetParameterValue("ADD", m_sFirmAdd)

            ' Under branch accounting the firm name and address are replaced by the branch label
            ' text and its Tag.
            If m_Sysc.BranchAccounting = True Then
                RptObj.SetParameterValue("FIRM", LblBc.Text)
                RptObj.SetParameterValue("ADD", LblBc.Tag)
            End If
            RptObj.SetParameterValue("Mode", LblCabank.Text)

            RptObj.SetParameterValue("Chequeno", TxtChn.Text)
            ' The cheque date is left blank when there is no cheque number, so a date picker value
            ' alone is never printed.
            RptObj.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))


            V.CrptV.ReportSource = RptObj
            V.Show()
            ' The form is cleared after the viewer opens, making it ready for the next voucher.
            ClearAll()
            Txtvou.Focus()

        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F3 Then
            ' The account search writes its result into LblError, which is copied both into the
            ' focused row's AcCode and into the editor that raised the key.
            If sSrchFlg = "A" Then
                LblError.Text = ""
                m_SrchAcmas(LblError, "")
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), LblError.Text)
                sender.text = LblError.Text

            End If
            ' The flag is reset after every F3, so a later F3 searches only if Editor_KeyDown sets
            ' it again.
            sSrchFlg = ""
        End If

        If e.KeyCode = Keys.F4 Then
            GridView2_KeyDown(Me, e)
        End If
    End Sub

    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub GridView2_ShownEditor(sender As Object, e As EventArgs)
        Dim gView As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If Not gView Is Nothing Then
            Dim edit As DevExpress.XtraEditors.BaseEdit = gView.ActiveEditor
            If Not edit Is Nothing Then
                AddHandler edit.KeyDown, AddressOf Editor_KeyDown
            End If
        End If
    End Sub

    Private Sub Editor_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            ' The flag is set before forwarding so that the search step can tell an account lookup
            ' from other F3 uses.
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


    Private Sub BtnAdv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdv.Click
        Dim adjtvtype As String

        Dim DtTemp1 As New DataTable
        Dim dstTEMP1 As DataSet
        Dim Dttemp As New DataTable

        Dim tot As Double = 0

        Dim C1 As DataColumn
        If ColGrid.CurrentRow Is Nothing Then Exit Sub
        FraCol.Enabled = False

        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        ' The open balance of the bill is billamt minus adjamt minus disamt; for example, 1000 -
        ' 200 - 50 gives 750, which Calc_Advtotal then uses as the cap.
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True, "")
        ' The bill date is read as dd/MM/yyyy and kept in the Tag as yyyy-MM-dd.
        LblBillamt.Tag = Format(Date.ParseExact(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "yyyy-MM-dd")

        DbService1.Url = m_URL

        ' Unadjusted entries are fetched for the branch and the party in Lblslno.Tag, from a fixed
        ' start date up to the voucher date.
        Dim UnadjXml As String = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format((dtpdt.Value), "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "ServiceUser", "YOUR_SERVICE_PASSWORD")
        dstTEMP1 = XMLToDataSet(UnadjXml, "")
        DtTemp1 = New DataTable
        DtTemp1.Columns.Add(New DataColumn("Date", GetType(String)))
        DtTemp1.Columns.Add(New DataColumn("VouNo", GetType(String)))
        DtTemp1.Columns.Add(New DataColumn("RefNo", GetType(String)))
        DtTemp1.Columns.Add(New DataColumn("Amount", GetType(String)))
        DtTemp1.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        DtTemp1.Columns.Add(New DataColumn("s_vou", GetType(String)))
        DtTemp1.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        DtTemp1.Columns.Add(New DataColumn("lesn", GetType(String)))
        Dttemp = dstTEMP1.Tables(0)

        For Each r As DataRow In Dttemp.Rows
            tot = tot + rnull(r.Item("co_amt"))
            adjtvtype = RnullS(r.Item("co_vtyp"))

            ' Known type codes are turned into short prefixes for the VouNo column; any other code
            ' is left as the raw code.
            Select Case RnullS(r.Item("co_vtyp"))
                Case "01"
                    adjtvtype = "Rv"
                Case "02"
                    adjtvtype = "Sv"
                Case "03"
                    adjtvtype = "Pv"
                Case "04"
                    adjtvtype = "Pu"
                Case "05"
                    adjtvtype = "Jv"
                Case "06"
                    adjtvtype = "Pr"
                Case "07"
                    adjtvtype = "Sr"
            End Select

            ' Only the first ten characters of co_dt are parsed; the raw type and voucher number
            ' go into the hidden s_vtyp and s_vou columns, and Adjamt starts at 0.
            DtTemp1.Rows.Add(Format(CDate(Mid(RnullS(r.Item("co_dt")), 1, 10)), "yyyy/MM/dd"),
                   adjtvtype & " " & RnullS(r.Item("co_vn")),
                   RnullS(r.Item("le_rn")),
                   TransformN(rnull(r.Item("co_amt")), 13, m_IDecpos, True, ""),
                   RnullS(r.Item("co_vtyp")),
                   RnullS(r.Item("co_vn")),
                   0, rnull(r.Item("le_sn")))

        Next r

        ' Sel is added after the rows with a default of False, so every entry starts unselected.
        C1 = New DataColumn("Sel")
        C1.DataType = System.Type.GetType("System.Boolean")
        C1.DefaultValue = False
        DtTemp1.Columns.Add(C1)
        DgvAdv.DataSource = DtTemp1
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


        ' The grid is read-only, so selection changes only through DgvAdv_MouseClick toggling Sel.
        DgvAdv.ReadOnly = True

        FraAdv.Visible = True
        Calc_Advtotal()

    End Sub

    Private Sub Calc_Coltotal2()
        Try
            Dim C As Integer
            C = 0
            Dim Amt As Double
            Dim Tot As Double

            For Each R As DataGridViewRow In DgvOut.Rows
                C = C + 1
                If rnull(R.Cells("adjamt").Value) <> 0 Then
                    Amt = rnull(R.Cells("adjamt").Value)
                    Tot = Tot + Amt
                End If

                If rnull(R.Cells("adjamt").Value) <> 0 Then
                    R.Cells("Select").Value = True
                Else
                    R.Cells("Select").Value = False
                End If

            Next R
            LblColTot2.Text = TransformN(Tot, 13, m_IDecpos, True, "")

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes each row's adjusted amount and the running balance; each selected amount is
    ''' capped at the balance left, so with a balance of 1000 and selections of 600 and 700 the
    ''' second row is cut to 400 and the balance ends at 0, and any later selection gets 0.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Try
            Dim C As Integer
            C = 0
            Dim Amt As Double
            Dim Tot As Double
            ' The balance is reset to the full bill amount first, so each run starts from scratch
            ' rather than from the last result.
            LblBillbal.Text = LblBillamt.Text
            For Each R As DataGridViewRow In DgvAdv.Rows
                C = C + 1
                If R.Cells("sel").Value = True Then
                    R.Cells("adjamt").Value = rnull(R.Cells("amount").Value)
                Else
                    R.Cells("adjamt").Value = 0
                End If
                Amt = rnull(R.Cells("adjamt").Value)
                If Amt > 0 Then
                    If Amt > Val(LblBillbal.Text) Then
                        Amt = Val(LblBillbal.Text)
                        R.Cells("adjamt").Value = Amt
                    End If
                End If

                Tot = Tot + Amt

                ' Both labels are rewritten inside the loop because the next row's cap is read
                ' back from LblBillbal.
                LblBilladjust.Text = TransformN(Tot, 13, m_IDecpos, True, "")
                LblBillbal.Text = TransformN((Val(LblBillamt.Text) - Val(LblBilladjust.Text)), 12, m_IDecpos, True, "")
            Next R
        Catch
        End Try
    End Sub

    Private Sub BtnAdvExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub

    Private Sub BtnAdvsave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdvsave.Click
        Dim xmlSTR As New IO.StringWriter
        Dim swJSON As New IO.StringWriter
        Dim dt As New DataTable
        dt = DirectCast(DgvAdv.DataSource, DataTable)
        dt.TableName = "Table"
        dt.WriteXml(xmlSTR)

        FraAdv.Visible = False
        FraCol.Enabled = True

        ' The bill list is rebuilt for the focused voucher row after the panel closes, using the
        ' party, branch and the account values held in the label and text box Tags.
        Get_Bills(GridView2.FocusedRowHandle + 1, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub

    Private Sub DgvAdv_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvAdv.MouseClick
        ' A click on a cell of the grid toggles Sel on the current row, then totals are redone.
        If DgvAdv.HitTest(e.X, e.Y).Type <> DataGridViewHitTestType.Cell OrElse DgvAdv.CurrentRow Is Nothing Then Exit Sub
        ' The Sel flag is flipped in code because the grid itself is read-only.
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If
        Calc_Advtotal()

    End Sub

    Private Sub ColGrid_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        If e.ColumnIndex = 11 And e.RowIndex >= 0 Then
            ' The cell's adjusted amount is set from the Sel value read at click time: zero when
            ' it was selected, otherwise the full BillAmt, and then the collection total is
            ' recomputed.
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub

    Private Sub txtcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged

    End Sub


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click

    End Sub

    Private Sub GridView2_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView2.FocusedRowChanged
        ' The voucher total is recomputed each time the focused row changes, so it follows edits
        ' left on the row just exited.
        Calc_Total()
    End Sub

End Class
End Namespace
