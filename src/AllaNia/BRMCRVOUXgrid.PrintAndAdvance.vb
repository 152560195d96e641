' Backs a voucher-entry form whose account lines sit in a DevExpress grid and whose bill
' settlement uses two standard grids. Printing checks the header and the lines, saves when saving
' is still enabled, then opens a Crystal report built from the stored voucher and clears the form.
' A separate advance panel loads unadjusted receipts from a web service for the bill under the
' ColGrid cursor and applies the ticked ones against it in row order. Keys pressed in the grid's
' in-place editors are sent on to GridView2_KeyDown, and F3 runs an account search through the
' shared sSrchFlg flag.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository


Namespace allaNia
Partial Public Class BRMCRVOUXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each DataTable and helper field is created with New when the form is built, so none is
    ''' Nothing when first used.
    ''' </summary>
    Dim EditDt As DataTable = New DataTable
    Dim RtcOUtdt As DataTable = New DataTable

    Dim Acdata As ClassAcmas = New ClassAcmas
    Dim Brdata As ClassBrmas = New ClassBrmas
    Dim BrdataFn As ClassBrmasFn = New ClassBrmasFn
    Dim AcdataFn As ClassAcmasFn = New ClassAcmasFn


    Dim RctData As ClassRctVou = New ClassRctVou
    Dim RctDataFn As ClassRctVouFn = New ClassRctVouFn

    Dim Profitdata As ClassPrmas = New ClassPrmas
    Dim ProfitDataFn As ClassPrmasFn = New ClassPrmasFn

    Dim Repdata As ClassSalesMan = New ClassSalesMan
    Dim Repdatafn As ClassSalesManFn = New ClassSalesManFn

    Dim SpDt As DataTable = New DataTable

    Dim ColDt As DataTable = New DataTable
    Dim Pbilldt As DataTable = New DataTable

    Dim RtcColDt As DataTable = New DataTable
    Dim Acdt As DataTable = New DataTable
    Dim M_VehRDt As DataTable = New DataTable

    Public Sub New()
        InitializeComponent()
        ' This is attached after InitializeComponent because GridView2 only exists once that call
        ' has run.
        AddHandler GridView2.ShownEditor, AddressOf GridView2_ShownEditor
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Try

            ' This guard applies when no voucher is being edited, the total is zero and the first
            ' line has no account. Nothing is printed and focus goes back to the voucher number.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If

            If m_Backdays <> 0 Then
                ' The dates are compared as fixed-width yyyyMMdd strings, so string order matches
                ' date order. For example, with m_Backdays = 3 and m_Date on the 10th, the lower
                ' bound is the 8th, so only the 8th to the 10th are accepted.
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



            Dim lp As Long
            ' Only lines that have an account code must carry a branch. Blank lines are skipped,
            ' and the first line that fails names its Sn in the message.
            For lp = 0 To GridView2.DataRowCount - 1

                If Trim(RnullS(Gridview2.GetRowCellValue(lp, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(Gridview2.GetRowCellValue(lp, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(Gridview2.GetRowCellValue(lp, "Sn")))
                        Exit Sub
                    End If
                End If

            Next


            Calc_Total()
            ' A save is attempted only while CmdSave is enabled. If SaveData returns False, the
            ' method stops before any report is built.
            If CmdSave.Enabled = True Then
                If Not SaveData() Then Exit Sub
            End If

            Dim rptViewer As Rpt_Viewer = New Rpt_Viewer

            Dim rptdoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
            rptdoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument

            Dim rptDt As New System.Data.DataTable

            Dim luInst As New System.Data.DataTable

            ' The report data is fetched again by voucher number after the save, rather than read
            ' from the grid.
            rptDt = RctDataFn.GetRPTMRVVou(Val(Txtvou.Text), "08", DbService1)

            rptdoc.Load(System.Windows.Forms.Application.StartupPath & "\Reports\MJVVOUCR.RPT")
            rptdoc.SetDataSource(rptDt)

            rptdoc.SetParameterValue("FIRM", m_sFirm)
            rptdoc.SetParameterValue("ADD", m_sFirmAdd)

            rptdoc.SetParameterValue("Mode", LblCabank.Text)
            rptdoc.SetParameterValue("Chequeno", TxtChn.Text)
            ' The cheque date parameter is sent empty whenever no cheque number was typed.
            rptdoc.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))

            rptViewer.CrptV.ReportSource = rptdoc
            rptViewer.Show()

            ' The form is cleared only after the viewer has its report source and parameters.
            ClearAll()
            Txtvou.Focus()

            Exit Sub

        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub BtnAdv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdv.Click
        Dim Advdt As DataTable = New DataTable
        Dim dtAc As System.Data.DataTable = New DataTable

        FraCol.Enabled = False
        Dim ds As System.Data.DataSet
        Dim adj As Double = 0
        ' The bill key, its open amount and its date are kept on the labels' Tag and Text for
        ' Calc_Advtotal and the save step. The open amount is billamt - adjamt - disamt, for
        ' example 1000 - 300 - 50 = 650.
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True, "")
        LblBillamt.Tag = Format(CDate(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value))), "yyyy-MM-dd")

        DbService1.Url = m_URL

        Dim XMLop As String
        Dim bln As String
        ' The unadjusted entries requested run from a fixed start date up to the voucher date, for
        ' the branch in TxtBc and the Lblslno.Tag value.
        XMLop = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")

        ds = XMLToDataSet(XMLop, "")

        ' Four columns are for display. The s_ columns, Adjamt and lesn carry each entry's type,
        ' number, applied amount and serial, and they are hidden below.
        Advdt = New DataTable
        Advdt.Columns.Add(New DataColumn("Date", GetType(String)))
        Advdt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        Advdt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        Advdt.Columns.Add(New DataColumn("Amount", GetType(String)))

        Advdt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        Advdt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        Advdt.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        Advdt.Columns.Add(New DataColumn("lesn", GetType(String)))


        dtAc = ds.Tables(0)

        For Each obj As DataRow In dtAc.Rows
            adj = adj + rnull(obj.Item("co_amt"))
            ' bln starts as the raw type code, so a code outside the Select Case shows as its own
            ' prefix.
            bln = RnullS(obj.Item("co_vtyp"))
            Dim vtyp As String = RnullS(obj.Item("co_vtyp"))

            Select Case vtyp
                Case "01"
                    bln = ("Rv")
                Case "02"
                    bln = ("Sv")
                Case "03"
                    bln = ("Pv")
                Case "04"
                    bln = ("Pu")
                Case "05"
                    bln = ("Jv")
                Case "06"
                    bln = ("Pr")
                Case "07"
                    bln = ("Sr")
            End Select

            ' The display voucher joins the prefix and the number. For example, type 05 with
            ' number 123 becomes "Jv 123". Adjamt starts at 0.
            Advdt.Rows.Add(Format(CDate(Mid(RnullS(obj.Item("co_dt")), 1, 10)), "yyyy/MM/dd"), bln & " " & RnullS(obj.Item("co_vn")), RnullS(obj.Item("le_rn")), TransformN(rnull(obj.Item("co_amt")), 13, m_IDecpos, True, ""), RnullS(obj.Item("co_vtyp")), RnullS(obj.Item("co_vn")), 0, rnull(obj.Item("le_sn")))

        Next
        Dim cCol As DataColumn

        cCol = New DataColumn("Sel")

        cCol.DataType = System.Type.GetType("System.Boolean")
        ' Sel is added after the rows with a default of False, so every entry starts unticked.
        cCol.DefaultValue = False


        Advdt.Columns.Add(cCol)

        DgvAdv.DataSource = Advdt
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

        ' Because the grid is read-only, ticking is done by DgvAdv_MouseClick and not by editing
        ' the checkbox.
        DgvAdv.ReadOnly = True
        FraAdv.Visible = True
        Calc_Advtotal()


    End Sub

    Private Sub Calc_Coltotal2()
        Try
            Dim Cval As Double
            Dim idx As Integer = 0
            Dim Ctot As Double = 0
            ' Sums adjamt over DgvOut and keeps each row's Select tick in step with whether adjamt
            ' is nonzero. Any exception is ignored and leaves the label unchanged.
            For Each Row As DataGridViewRow In DgvOut.Rows
                idx = idx + 1
                If rnull(Row.Cells("adjamt").Value) <> 0 Then
                    Cval = rnull(Row.Cells("adjamt").Value)
                    Ctot = Ctot + Cval
                End If
                If rnull(Row.Cells("adjamt").Value) <> 0 Then
                    Row.Cells("Select").Value = True
                Else
                    Row.Cells("Select").Value = False
                End If

            Next
            LblColTot2.Text = TransformN(Ctot, 13, m_IDecpos, True, "")
        Catch
        End Try
    End Sub
    Private Sub Calc_Advtotal()
        Try
            Dim Cval As Double
            Dim idx As Integer = 0
            Dim Ctot As Double = 0

            ' The balance is reset to the full open amount on each call and then consumed row by
            ' row. Earlier rows therefore take priority.
            LblBillbal.Text = LblBillamt.Text
            For Each Row As DataGridViewRow In DgvAdv.Rows


                idx = idx + 1
                If Row.Cells("sel").Value = True Then
                    Row.Cells("adjamt").Value = rnull(Row.Cells("amount").Value)
                Else
                    Row.Cells("adjamt").Value = 0
                End If

                Cval = rnull(Row.Cells("adjamt").Value)

                If Cval > 0 Then
                    ' A ticked entry is capped at the balance still left. With a bill of 650 and
                    ' ticked entries of 400 and 500, the first takes 400, the second is cut to 250
                    ' and the balance ends at 0. Any later ticked row gets 0.
                    If Cval > Val(LblBillbal.Text) Then
                        Cval = Val(LblBillbal.Text)
                        Row.Cells("adjamt").Value = Cval
                    End If
                End If

                Ctot = Ctot + Cval
                LblBilladjust.Text = TransformN(Ctot, 13, m_IDecpos, True, "")
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos, True, "")
            Next
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Closes the advance panel without applying anything and hands control back to the bill grid.
    ''' </summary>
    Private Sub BtnAdvExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub

    Private Sub BtnAdvsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvsave.Click
        Dim strw As System.IO.StringWriter = New System.IO.StringWriter
        Dim strws As System.IO.StringWriter = New System.IO.StringWriter

        Dim dt As DataTable = New DataTable

        ' The table read back is the same Advdt bound in BtnAdv_Click, with the Adjamt values
        ' computed by Calc_Advtotal.
        dt = DgvAdv.DataSource
        dt.TableName = "Table"

        dt.WriteXml(strw)

        FraAdv.Visible = False
        FraCol.Enabled = True

        ' The row argument is the focused GridView2 handle plus one, passed with the account,
        ' branch and tag values.
        Get_Bills(GridView2.FocusedRowHandle + 1, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))

        ColGrid.Focus()

    End Sub

    Private Sub DgvAdv_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvAdv.MouseClick
        ' Only clicks on a cell, while a current row exists, toggle Sel. Header or blank-area
        ' clicks are ignored.
        If DgvAdv.HitTest(e.X, e.Y).Type <> DataGridViewHitTestType.Cell OrElse DgvAdv.CurrentRow Is Nothing Then Exit Sub

        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True
        End If


        Calc_Advtotal()

    End Sub


    Private Sub ColGrid_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        ' Only clicks in column index 11 of a data row act here. A row with Sel set has its Adjamt
        ' cleared, and any other row gets its full BillAmt. RefreshEdit runs before totalling so
        ' the grid shows the new value.
        If e.ColumnIndex = 11 AndAlso e.RowIndex >= 0 Then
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


    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then

            ' The search runs only when Editor_KeyDown has set the flag. m_SrchAcmas is given
            ' LblError, whose text is then copied into the focused row's AcCode and the editor.
            ' The flag is cleared after every F3 either way.
            If sSrchFlg = "A" Then
                LblError.Text = ""
                m_SrchAcmas(LblError, "")
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), LblError.Text)
                sender.text = LblError.Text

            End If
            sSrchFlg = ""
        ElseIf e.KeyCode = Keys.F4 Then
            GridView2_KeyDown(Me, e)
        End If
    End Sub
    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub


    Private Sub GridView2_ShownEditor(ByVal sender As Object, ByVal e As EventArgs)
        Dim View As GridView = TryCast(sender, GridView)
        If View IsNot Nothing Then
            Dim editor As DevExpress.XtraEditors.BaseEdit = View.ActiveEditor
            If editor IsNot Nothing Then
                ' Editors can be shown many times. Removing the handler before adding it keeps one
                ' subscription per editor, so one key press is not forwarded more than once.
                RemoveHandler CType(editor, Control).KeyDown, AddressOf Editor_KeyDown
                AddHandler CType(editor, Control).KeyDown, New KeyEventHandler(AddressOf Editor_KeyDown)
            End If
        End If

    End Sub

    Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            ' The flag must be set before forwarding so the F3 path in the key handler knows an
            ' account search was asked for.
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


    Private Sub GridView2_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView2.FocusedRowChanged
        ' The total is recomputed on every row move, so LblTotal tracks the grid while the user
        ' navigates.
        Calc_Total()
    End Sub

End Class
End Namespace
