' Enters and edits cash receipt vouchers for a customer account and spreads the amount received
' over that customer's outstanding bills. A voucher number, typed or spun, either loads a stored
' receipt through Rctdatafn and Scatter or leaves the form blank for the next free number.
' Validating the customer code runs Get_Bills, which fills Spdt and binds it to GridView1. Ticking
' a row or typing an adjusted amount feeds Calc_Total, which caps each row at its balance and the
' running total at TxtAmt. Saving packs a header row and the nonzero adjustments as XML on Rctdata
' in Setdata, then calls Addcashrct.
Option Explicit On
Imports System.IO
Imports System.Math
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid


Namespace allaNia
''' <summary>
''' Handlers share state through a few fields. Editing chooses between the load and new paths, Spdt
''' is the grid's row table until Setdata replaces it, and Saved reports the outcome of the last
''' SaveData call.
''' </summary>
Public Class CashRctMST

    Dim Hdg As String = ""
    ''' <summary>
    ''' Editor_KeyDown sets this to "I" when F3 is pressed inside an in-cell editor. CellKeyDown
    ''' clears it after any F3, so its product search runs only for a key that came through that
    ''' path.
    ''' </summary>
    Dim sSrchFlg As String
    Dim Stid As Double
    Dim RtcColDt As New DataTable
    ''' <summary>
    ''' Service proxy for queries and lookups. ClearAll, Get_Bills and the load handler point its
    ''' Url at m_URL before they use it.
    ''' </summary>
    Dim Srv As New DBService.DBService

    Private ACdata As New ClassAcmas
    Private ACdatafn As New ClassAcmasFn
    Private Rctdata As New ClassAcRct
    Private Rctdatafn As New ClassAcRctFn
    Private Repdata As New ClassSalesMan
    Private Repdatafn As New ClassSalesManFn
    Private Stodata As New ClassStock
    Private Stodatafn As New ClassStockFn
    Private Procatdata As New ClassProcat
    Private Procatdatafn As New ClassProcatFn
    Private UserData As New ClassUser
    Private Userdatafn As New ClassUserFn
    Private Cusdata As New ClassAcmas
    Private Cusdatafn As New ClassAcmasFn
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn

    Dim Schdis As Double
    Dim Marginper As Double
    Dim Disrate As Double
    Dim drag As Boolean, mousex As Integer, Acxml As String
    Dim GstDt As New DataTable, GstTdt As New DataTable
    Dim mousey As Integer
    Dim Dt As New DataTable
    Dim KtUnit As Integer, DtStock As New DataTable
    Dim Pc As String
    ''' <summary>
    ''' Grid row table built by ClearFlex in the 13-column order that Get_Bills fills by position.
    ''' Setdata later assigns a different detail table here, and the grid keeps showing the earlier
    ''' table until ClearFlex binds a new one.
    ''' </summary>
    Dim Spdt As New DataTable
    ''' <summary>
    ''' True only while a stored receipt is loaded. It makes Get_Bills preload that receipt's
    ''' adjustments, stops TxtCustCode_Validating from overwriting the rep code, and sends mode 1
    ''' instead of 0 to Addcashrct.
    ''' </summary>
    Dim Editing As Boolean
    Dim Currow As Integer
    ''' <summary>
    ''' Set by SaveData and read by BtnSave_Click and BtnPrint_Click to decide whether to clear the
    ''' form or stop.
    ''' </summary>
    Dim Saved As Boolean

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner. MouseMove keeps that offset
    ''' constant, so the form follows the cursor without jumping.
    ''' </summary>
    Private Sub PnlHeadr_MouseDown(sender As Object, e As MouseEventArgs)
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlHeader_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub


    Private Sub PnlHeader_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' sender is late bound here, so this works for any control that exposes BackColor. Ctrl_Leave
    ''' restores white.
    ''' </summary>
    Private Sub Ctrl_Enter(sender As Object, e As System.EventArgs)
        sender.BackColor = Color.PowderBlue
    End Sub

    ''' <summary>
    ''' F3 in the rep code box opens the rep search, which writes its pick into TxtRc.
    ''' </summary>
    Private Sub TxtCmpCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)
    End Sub

    Private Sub Ctrl_Leave(sender As Object, e As System.EventArgs)
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the form returns to maximised each time it regains focus.
    ''' </summary>
    Private Sub Purchase_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub PnlOutsBills_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not LblWarning.Text = "" Then
        End If
        ' Escape closes the form only after a Yes answer. No is the default button, so pressing
        ' Enter on the prompt keeps the form open.
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
                Me.Dispose()
            Else

            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter becomes Tab to step through fields. Buttons, grids and masked editors keep
            ' their own Enter behaviour, and so does the bill grid by name, because
            ' GridView1_KeyDown uses Enter to move right and recalculate.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is AxProject1.AxKtFlex Or TypeOf Me.ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox OrElse Me.ActiveControl?.Name = "GridControl1" Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Trims each row's adjusted amount to fit both its bill balance and the cash received. For
    ''' example, with TxtAmt 800 and rows AdjAmt 600/Balance 700 and AdjAmt 500/Balance 400: row one
    ''' stays 600; row two is capped to 400, pushing the total to 1000 &gt; 800, so it is reset to
    ''' 800 − 600 = 200. Earlier rows therefore win whenever the money runs short.
    ''' </summary>
    Private Sub Calc_Total()
        On Error GoTo L0
        Dim nBillVal As Double = 0, nBillDis As Double = 0, nBillSdis As Double = 0
        Dim nGstVal As Double = 0, nGstAmt As Double = 0, nTotbilldis As Double, nTotsuppdis As Double
        Dim I As Integer, nTotqty As Double, nTotamt As Double = 0

        ' Every row is renumbered, including rows with a zero adjustment, so Slno always follows
        ' the current row order.
        For I = 0 To GridView1.DataRowCount - 1
            GridView1.SetRowCellValue(I, "Slno", I + 1)
            If rnull(GridView1.GetRowCellValue(I, "AdjAmt")) = 0 Then GoTo NextRow
            ' An adjustment larger than the bill's outstanding balance is cut back to that balance
            ' before it is added to the total.
            If rnull(GridView1.GetRowCellValue(I, "AdjAmt")) > rnull(GridView1.GetRowCellValue(I, "Balance")) Then GridView1.SetRowCellValue(I, "AdjAmt", rnull(GridView1.GetRowCellValue(I, "Balance")))
            nBillVal += rnull(GridView1.GetRowCellValue(I, "AdjAmt"))
            ' Once the total passes the amount received, this row gets only what is left. If
            ' earlier rows have already used it all, the row is set to 0.
            If nBillVal > Val(TxtAmt.Text) Then
                nBillVal -= rnull(GridView1.GetRowCellValue(I, "AdjAmt"))
                GridView1.SetRowCellValue(I, "AdjAmt", Val(TxtAmt.Text) - nBillVal)
                nBillVal += rnull(GridView1.GetRowCellValue(I, "AdjAmt"))
            End If
NextRow:
        Next
        ' Keeps the normal path from falling into the error handler below.
        Exit Sub
L0:
        MsgBox(Err().Description)
        ' After showing the error, execution continues with the statement after the one that
        ' failed, so one bad cell does not stop the rest of the rows.
        Resume Next
    End Sub

    ''' <summary>
    ''' C is a colour name passed to Color.FromName. Clearwarning puts the header back to SteelBlue
    ''' and empties the text.
    ''' </summary>
    Private Sub Displaywarning(ByVal War As String, Optional ByVal C As String = "Red")
        LblWarning.Text = War
        PnlHeader.BackColor = Color.FromName(C)
    End Sub

    Private Sub Clearwarning()
        PnlHeader.BackColor = Color.SteelBlue
        LblWarning.Text = ""
    End Sub

    ''' <summary>
    ''' Builds the two XML strings that Addcashrct receives through Rctdata. It returns True only
    ''' when both are written; on an exception it shows the message and returns False.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim BilXml As StringWriter = New StringWriter()
        Dim TrnXml As StringWriter = New StringWriter()
        Dim SN As String = Nothing
        Dim SCMP As String = Nothing
        Dim SP As String = Nothing
        Dim Dt As New DataTable

        Setdata = False
        Try
            Dt = New DataTable
            Dt.Clear()
            Dt.Columns.Add(New DataColumn("H_DT", GetType(String)))
            Dt.Columns.Add(New DataColumn("H_BRCOD", GetType(String)))
            Dt.Columns.Add(New DataColumn("H_CUCOD", GetType(String)))
            Dt.Columns.Add(New DataColumn("H_RC", GetType(String)))
            Dt.Columns.Add(New DataColumn("H_CHENO", GetType(String)))
            Dt.Columns.Add(New DataColumn("H_AMT", GetType(String)))
            Dt.Columns.Add(New DataColumn("H_REP", GetType(String)))
            ' The header is one row: receipt date as yyyy-MM-dd, branch, trimmed customer, rep
            ' code, cheque number, numeric amount (stored as text) and the rep's name from LblRc.
            Dt.Rows.Add(Format(DtpDate.Value, "yyyy-MM-dd"), TxtBc.Text, Trim(TxtCustCode.Text), Trim(TxtRc.Text), Trim(TxtCheno.Text), Val(TxtAmt.Text), Trim(LblRc.Text))

            Spdt = New DataTable
            Spdt.Clear()
            Spdt.Columns.Add(New DataColumn("C_SNO", GetType(String)))
            Spdt.Columns.Add(New DataColumn("C_BNO", GetType(String)))
            Spdt.Columns.Add(New DataColumn("C_BDT", GetType(String)))
            Spdt.Columns.Add(New DataColumn("C_AMT", GetType(String)))
            Spdt.Columns.Add(New DataColumn("C_DIS", GetType(String)))
            Spdt.Columns.Add(New DataColumn("C_BC", GetType(String)))
            Spdt.Columns.Add(New DataColumn("C_BRCOD", GetType(String)))
            Spdt.Columns.Add(New DataColumn("C_COD", GetType(String)))
            Spdt.Columns.Add(New DataColumn("C_DT", GetType(String)))

            ' TxtCheno.Tag holds the stored receipt number of a loaded voucher. Scatter sets it,
            ' and it is empty for a new one.
            Rctdata.CR_RCTNO = Trim(TxtCheno.Tag)
            For i As Integer = 0 To GridView1.DataRowCount - 1
                ' Only rows with a nonzero adjustment become detail lines.
                If rnull(GridView1.GetRowCellValue(i, "AdjAmt")) = 0 Then GoTo Nextrow
                ' C_SNO is the grid position plus one, so skipped rows leave gaps. For example,
                ' adjusted rows 1 and 3 give serials 1 and 3. Bill dates are formatted yyyy-MM-dd
                ' like the header.
                Spdt.Rows.Add(i + 1, RnullS(GridView1.GetRowCellValue(i, "BillNo")), Format(GridView1.GetRowCellValue(i, "BillDate"), "yyyy-MM-dd"), rnull(GridView1.GetRowCellValue(i, "AdjAmt")), rnull(GridView1.GetRowCellValue(i, "Discount")), rnull(GridView1.GetRowCellValue(i, "BC")), TxtBc.Text, Trim(TxtCustCode.Text), Format(DtpDate.Value, "yyyy-MM-dd"))
Nextrow:
            Next
            ' Both tables are named "Table" before WriteXml, so each row is written as a Table
            ' element under the default DataSet root. No schema is written.
            Dt.TableName = "Table"
            Dt.WriteXml(BilXml)
            Spdt.TableName = "Table"
            Spdt.WriteXml(TrnXml)

            With Rctdata
                .TDET = TrnXml.ToString
                .HDET = BilXml.ToString
            End With
            Setdata = True
        Catch ex As Exception
            MsgBox(Err().Description)
        End Try
    End Function

    ''' <summary>
    ''' Replaces Spdt with an empty row table and rebinds the grid. Column order here must match the
    ''' positional Rows.Add calls in Get_Bills.
    ''' </summary>
    Private Sub ClearFlex()
        Try
            Spdt = New DataTable
            Spdt.Clear()
            Spdt.Columns.Add(New DataColumn("Slno", GetType(String)))
            Spdt.Columns.Add(New DataColumn("BillNo", GetType(String)))
            Spdt.Columns.Add(New DataColumn("BillDate", GetType(Date)))
            Spdt.Columns.Add(New DataColumn("BillAmount", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("Balance", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("DiscPer", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("BillDis", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("Days", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("AdjAmt", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("Discount", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("BC", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("OBillNo", GetType(String)))
            Spdt.Columns.Add(New DataColumn("Sel", GetType(Boolean)))
            Gridview()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Binds GridView1 to the current Spdt and reapplies all column settings. Any Spdt assigned
    ''' after this call is not shown until this runs again.
    ''' </summary>
    Private Sub Gridview()
        Try
            GridControl1.MainView = GridView1
            GridControl1.DataSource = Spdt
            GridView1.OptionsView.ColumnAutoWidth = True

            GridView1.Columns("Slno").Caption = "SlNo"
            GridView1.Columns("Slno").OptionsColumn.AllowEdit = False
            GridView1.Columns("Slno").OptionsColumn.AllowFocus = False

            ' BillNo through Days are read-only and skip focus, which leaves AdjAmt as the only
            ' visible column the user can edit.
            GridView1.Columns("BillNo").OptionsColumn.AllowEdit = False
            GridView1.Columns("BillNo").OptionsColumn.AllowFocus = False
            GridView1.Columns("BillNo").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near

            GridView1.Columns("BillDate").OptionsColumn.AllowEdit = False
            GridView1.Columns("BillDate").OptionsColumn.AllowFocus = False

            GridView1.Columns("BillAmount").OptionsColumn.AllowEdit = False
            GridView1.Columns("BillAmount").OptionsColumn.AllowFocus = False
            GridView1.Columns("Balance").OptionsColumn.AllowEdit = False
            GridView1.Columns("Balance").OptionsColumn.AllowFocus = False
            GridView1.Columns("DiscPer").OptionsColumn.AllowEdit = False
            GridView1.Columns("DiscPer").OptionsColumn.AllowFocus = False
            GridView1.Columns("BillDis").OptionsColumn.AllowEdit = False
            GridView1.Columns("BillDis").OptionsColumn.AllowFocus = False
            GridView1.Columns("Days").OptionsColumn.AllowEdit = False
            GridView1.Columns("Days").OptionsColumn.AllowFocus = False

            ' Discount, BC, OBillNo and Sel stay in the table for saving and selection but are
            ' hidden and kept off the column chooser.
            GridView1.Columns("Discount").OptionsColumn.ShowInCustomizationForm = False
            GridView1.Columns("Discount").Visible = False

            GridView1.Columns("BC").OptionsColumn.ShowInCustomizationForm = False
            GridView1.Columns("BC").Visible = False
            GridView1.Columns("OBillNo").OptionsColumn.ShowInCustomizationForm = False

            GridView1.Columns("OBillNo").Visible = False
            GridView1.Columns("Sel").OptionsColumn.ShowInCustomizationForm = False

            GridView1.Columns("Sel").Visible = False


            ' With ColumnAutoWidth on, these widths act as relative weights scaled to the grid's
            ' width rather than fixed pixels.
            GridView1.Columns("Slno").Width = 5
            GridView1.Columns("BillNo").Width = 45
            GridView1.Columns("BillDate").Width = 30
            GridView1.Columns("DiscPer").Width = 15
            GridView1.Columns("BillAmount").Width = 35
            GridView1.Columns("Balance").Width = 35
            GridView1.Columns("Discount").Width = 35
            GridView1.Columns("BillDis").Width = 35
            GridView1.Columns("Days").Width = 15
            GridView1.Columns("Sel").Width = 15
            GridView1.Columns("AdjAmt").Width = 35

            GridView1.Columns("BillDis").Caption = "Discount Given"
            GridView1.Columns("BillAmount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

            GridView1.Columns("BillAmount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("BillAmount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            ' Money columns show m_IDecpos decimals. For example, 2 gives the format "N2" and
            ' footers "{0:n2}".
            GridView1.Columns("BillAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Balance").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("AdjAmt").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("AdjAmt").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("AdjAmt").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("AdjAmt").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("Discount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Discount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Discount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

            GridView1.Columns("BillDis").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("BillDis").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("BillDis").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("BillDis").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("DiscPer").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("DiscPer").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("DiscPer").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("DiscPer").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("Days").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Days").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Days").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Days").DisplayFormat.FormatString = "N0"

            ' The checkbox selector is bound to the hidden Sel field, so a tick in the selector
            ' column and the row's Sel value are the same data.
            GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
            GridView1.OptionsSelection.MultiSelect = True
            GridView1.OptionsSelection.CheckBoxSelectorField = "Sel"

            ' Gridview runs again from ClearFlex and Get_Bills, so the group summaries are cleared
            ' first to avoid adding duplicates on each call.
            GridView1.GroupSummary.Clear()
            Dim sum1 As GridGroupSummaryItem = New GridGroupSummaryItem()

            sum1.FieldName = "Balance"
            sum1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            sum1.ShowInGroupColumnFooter = GridView1.Columns("Balance")

            sum1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(sum1)

            ' The AdjAmt footer sum is what BtnSave_Click and BtnPrint_Click compare with TxtAmt.
            GridView1.Columns("Balance").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns("Balance").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            Dim sum2 As GridGroupSummaryItem = New GridGroupSummaryItem()
            sum2.FieldName = "Discount"
            sum2.SummaryType = DevExpress.Data.SummaryItemType.Sum
            sum2.ShowInGroupColumnFooter = GridView1.Columns("Discount")

            sum2.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(sum2)
            GridView1.Columns("Discount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns("Discount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            Dim BillAmt As GridGroupSummaryItem = New GridGroupSummaryItem()
            BillAmt.FieldName = "BillAmount"
            BillAmt.SummaryType = DevExpress.Data.SummaryItemType.Sum
            BillAmt.ShowInGroupColumnFooter = GridView1.Columns("BillAmount")

            BillAmt.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(BillAmt)
            GridView1.Columns("BillAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns("BillAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            Dim LTcost As GridGroupSummaryItem = New GridGroupSummaryItem()
            LTcost.FieldName = "AdjAmt"
            LTcost.SummaryType = DevExpress.Data.SummaryItemType.Sum
            LTcost.ShowInGroupColumnFooter = GridView1.Columns("AdjAmt")

            LTcost.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(LTcost)
            GridView1.Columns("AdjAmt").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns("AdjAmt").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            Dim BillDis As GridGroupSummaryItem = New GridGroupSummaryItem()
            BillDis.FieldName = "BillDis"
            BillDis.SummaryType = DevExpress.Data.SummaryItemType.Sum
            BillDis.ShowInGroupColumnFooter = GridView1.Columns("BillDis")

            BillDis.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(BillDis)
            GridView1.Columns("BillDis").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns("BillDis").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            Dim Days As GridGroupSummaryItem = New GridGroupSummaryItem()
            Days.FieldName = "Days"
            ' Days uses an average, not a sum, so the footer shows the mean bill age in whole
            ' days.
            Days.SummaryType = DevExpress.Data.SummaryItemType.Average
            Days.ShowInGroupColumnFooter = GridView1.Columns("Days")
            Days.DisplayFormat = "{0:n0}"
            GridView1.GroupSummary.Add(Days)
            GridView1.Columns("Days").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Average
            GridView1.Columns("Days").SummaryItem.DisplayFormat = "{0:n0}"

            ' Sorting and filtering are off, so the row order Calc_Total walks by index matches
            ' the order Get_Bills added the bills.
            GridView1.OptionsCustomization.AllowSort = False
            GridView1.OptionsCustomization.AllowFilter = False
            GridView1.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When the F3 came through an in-cell editor, opens the product search into Lblerror, then
    ''' copies the result into the focused row's Code cell and the editor text.
    ''' </summary>
    Private Sub CellKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "I" Then
                Lblerror.Text = ""
                m_srchpromas(Lblerror, "")
                GridView1.SetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("Code"), Lblerror.Text)
                sender.text = Lblerror.Text
            End If
            sSrchFlg = ""
        End If
    End Sub

    Private Sub CellKeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub


    ''' <summary>
    ''' The ShownEditor hook is added at runtime, so every in-cell editor gets the key handling in
    ''' Editor_KeyDown.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler GridView1.ShownEditor, AddressOf GridView1_ShownEditor
    End Sub

    Private Sub GridView1_ShownEditor(ByVal sender As Object, ByVal e As EventArgs)
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If View IsNot Nothing Then
            Dim Editor As DevExpress.XtraEditors.BaseEdit = View.ActiveEditor
            ' The handler is removed before it is added, so an editor that is shown again does not
            ' end up subscribed twice.
            If Editor IsNot Nothing Then RemoveHandler Editor.KeyDown, AddressOf Editor_KeyDown : AddHandler Editor.KeyDown, AddressOf Editor_KeyDown
        End If
    End Sub

    ''' <summary>
    ''' F3 and F4 pressed inside a cell editor are forwarded to GridView1_KeyDown. F3 first raises
    ''' the search flag.
    ''' </summary>
    Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            sSrchFlg = "I"
            GridView1_KeyDown(Me, e)
        End If
        If e.KeyCode = Keys.F4 Then
            GridView1_KeyDown(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Toggling a row fills AdjAmt with the full balance when Sel is not yet True, and clears it to
    ''' 0 otherwise. Calc_Total then trims the filled amount to what the cash still covers.
    ''' </summary>
    Private Sub GridView1_Click(sender As Object, e As EventArgs) Handles GridView1.Click
        If GridView1.FocusedColumn.Name = "Sel" Then
            If GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "Sel") <> True Then
                GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "AdjAmt", rnull(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "Balance")))
            Else
                GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "AdjAmt", 0)
            End If
            GridView1.RefreshRow(GridView1.FocusedRowHandle)
            Calc_Total()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the next cell and recalculates, and Space toggles the row as a click would.
    ''' Left marks the grid Tag with "Y", and a focused row change clears it.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Left Then
            GridView1.Tag = "Y"
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{RIGHT}")
            Calc_Total()
        ElseIf e.KeyCode = Keys.Space Then
            GridView1_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Zero values in the discount and adjustment columns are shown blank, so only rows with real
    ''' figures stand out.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.Name = "colBillDis" Or e.Column.Name = "colDiscPer" Or e.Column.Name = "colDiscount" Or e.Column.Name = "colAdjAmt" Or e.Column.Name = "colIGST" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Focus landing on the serial column is moved to column index 1, BillNo.
    ''' </summary>
    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            If e.FocusedColumn.Name = "colSlno" Then GridView1.FocusedColumn = GridView1.Columns(1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each row change records the new handle and resets the Tag mark set by the Left key.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Currow = e.FocusedRowHandle
        GridView1.Tag = ""
    End Sub

    ''' <summary>
    ''' Keeps the row's selection tick in step with a typed adjusted amount: nonzero selects the
    ''' row, zero deselects it.
    ''' </summary>
    Private Sub GridView1_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView1.ValidatingEditor
        If GridView1.FocusedColumn.Name = "colAdjAmt" Then
            If Not rnull(e.Value) = 0 Then
                GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "Sel", True)
            Else
                GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "Sel", False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the form for a new receipt. The next voucher number is the highest cash ('Ca')
    ''' voucher in LEDGER plus one, and it is kept in both Text and Tag. Tag acts as the upper limit
    ''' for NumUpdown and as the one unknown number that Txtvouno_Validating accepts.
    ''' </summary>
    Private Sub ClearAll()

        Dim dsvou1 As New DataSet
        Srv.Url = m_URL

        BtnSave.Enabled = m_RvRight

        dsvou1 = Srv.fvGetAQUERY(m_Constring, "SELECT MAX(LE_VN) Vn from LEDGER with (nolock) WHERE LE_VTYP='Ca' ", "SERVICE_USER", "SERVICE_PASSWORD")
        Txtvouno.Text = rnull(dsvou1.Tables(0).Rows(0).Item("vn")) + 1
        Txtvouno.Tag = rnull(dsvou1.Tables(0).Rows(0).Item("vn")) + 1
        ' Setting the spinner raises NumUpdown_ValueChanged. That loads the number through
        ' Txtvouno_Validating, which finds no receipt and leaves the fields blank.
        NumUpdown.Value = Val(Txtvouno.Tag)

        ClearFlex()
        ' Save follows the user's receipt right after every clear.
        BtnSave.Enabled = m_RvRight
        TxtCustCode.Text = ""
        LblCustName.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        TxtAmt.Text = ""
        TxtCheno.Text = ""
        TxtCheno.Tag = ""
    End Sub

    ''' <summary>
    ''' The key character Chr(59) is replaced with a null character at form level, so it never
    ''' reaches any control.
    ''' </summary>
    Private Sub Purchase_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(59) Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    ''' <summary>
    ''' Sizes the panels and grid from the primary screen's working area, then fixes the branch
    ''' before loading settings and clearing the form.
    ''' </summary>
    Private Sub Purchase_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Size = Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Left = 15
        Panel1.Width = Me.Width - 25
        Panel1.Height = Me.Height - 150

        PnlBottom.Width = Panel1.Width - 20
        PnlBottom.Top = Me.Height - (PnlBottom.Height + 165)

        GridControl1.Height = Me.Height - (PnlBottom.Height + 350)
        PnlHeader.Width = Me.Width

        Clearwarning()

        TxtBc.Text = m_DefaultBranch
        ' With branch accounting on, a nonempty m_BranchCode locks the branch box to that code and
        ' shows its name, and a nonempty m_UserBranch disables the box.
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True : TxtBc.Visible = True : LblBr.Visible = True
            If Not Len(Trim(m_BranchCode)) = 0 Then
                TxtBc.ReadOnly = True
                TxtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(TxtBc.Text, Brdata, Srv)
                LblBc.Text = Brdata.Brnm
                TxtBc.TabStop = False
            End If
            If Not Len(Trim(m_UserBranch)) = 0 Then TxtBc.Enabled = False
        Else
            TxtBc.Text = m_DefaultBranch
        End If
        ' Called with no event args to fill LblBc and the branch id in TxtBc.Tag. Its cancel paths
        ' raise errors here that its own Try absorbs.
        TxtBc_Validating(Me, Nothing)

        Srv.Url = m_URL
        ' m_Sysc is refreshed only after the branch block above, which reads the values it held
        ' before this call.
        m_SyscFn.GET_SETTINGS(m_Sysc, Srv)

        ClearAll()

    End Sub
    Private Sub TxtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then m_SrchBranch(TxtBc, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' An empty or unknown branch keeps focus, except when the user is heading for Exit. A valid
    ''' branch puts its name in LblBc and its id in TxtBc.Tag.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is BtnExit Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, Srv)
            If Not Brdata.BrExists Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Entering the voucher box always clears the form, so unsaved entries are lost. A nonzero
    ''' m_Gvouno is loaded once and then reset to 0, so later focus does not load it again.
    ''' </summary>
    Private Sub Txtvouno_GotFocus(sender As Object, e As System.EventArgs) Handles Txtvouno.GotFocus
        Dim ds As New DataSet

        Call ClearAll()

        If Not m_Gvouno = 0 Then
            Txtvouno.Text = CStr(m_Gvouno)
            m_Gvouno = 0
            Call Txtvouno_Validating(Me, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Loads the receipt for the typed number. Empty text cancels, and a value of 0 is turned into
    ''' 1. An unknown number leaves Editing False and, unless it is the next free one, keeps focus. A
    ''' known one allows saving only when m_Editvoucher is nonzero and the user has m_RvRight.
    ''' </summary>
    Private Sub Txtvouno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtvouno.Validating
        If ActiveControl Is BtnExit Then Exit Sub
        ' Callers such as NumUpdown_ValueChanged pass Nothing for e. With errors resumed, the
        ' e.Cancel lines are passed over instead of stopping the load.
        On Error Resume Next
        If Len(Trim(Txtvouno.Text)) = 0 Then e.Cancel = True : Exit Sub
        If Val(Txtvouno.Text) = 0 Then Txtvouno.Text = 1
        Rctdatafn.GetCASHRCT(Val(Txtvouno.Text), Trim(TxtBc.Text), Rctdata)
        If Not Rctdata.CR_EXIST Then
            Editing = False
            ' Focus may stay on an unknown number only when it is not the next free one held in
            ' Tag.
            If Val(Txtvouno.Text) <> Val(Txtvouno.Tag) Then e.Cancel = True
            ClearFlex()
            TxtCustCode.Text = "" : LblCustName.Text = "" : TxtRc.Text = "" : LblRc.Text = ""
            TxtAmt.Text = "" : TxtCheno.Text = "" : TxtCheno.Tag = ""
        Else
            Editing = True
            If m_Editvoucher = 0 Then
                BtnSave.Enabled = False
            Else
                BtnSave.Enabled = m_RvRight
            End If
        End If
        ' Scatter runs for both outcomes, so a new voucher still revalidates the empty customer
        ' and rep fields and recalculates.
        Call Scatter()

    End Sub
    ''' <summary>
    ''' For a loaded receipt, copies Rctdata into the controls. Either way, it then revalidates the
    ''' rep and customer, and the customer check rebuilds the bill grid. An error from either check
    ''' jumps to the Catch and skips the date check and Calc_Total.
    ''' </summary>
    Private Sub Scatter()
        Try
            If Editing Then
                With Rctdata
                    TxtRc.Text = .CR_RC
                    DtpDate.Text = .CR_DT
                    TxtCustCode.Text = .CR_CUCOD
                    LblEnteredy.Text = .CR_USER
                    LblCustName.Text = .CR_PARTY
                    ' The stored amount is formatted to m_IDecpos decimals in a 12-wide field.
                    TxtAmt.Text = TransformN(.CR_CHEQUEAMT, 12, m_IDecpos, True, "")
                    TxtCheno.Text = .CR_CHEQUENO
                    TxtCheno.Tag = .CR_RCTNO
                    TxtBc.Text = .CR_BRCOD
                    TxtBc.Tag = .CR_BRID
                End With
            End If
            Call TxtRc_Validating(Me, New System.ComponentModel.CancelEventArgs)
            Call TxtCustCode_Validating(Me, Nothing)
            ' A receipt dated outside the accounting entry window can be viewed but not saved.
            If DtpDate.Value < m_Sysc.AcEntryStartDate Or DtpDate.Value > m_Sysc.AcEntryEndDate Then BtnSave.Enabled = False
            Calc_Total()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' An empty rep code is allowed. A known code fills LblRc, which Setdata sends as the rep name,
    ''' and stores the rep id in TxtRc.Tag. An unknown code keeps focus.
    ''' </summary>
    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If (ActiveControl Is BtnExit) Or (ActiveControl Is BtnCmpSearch) Then Exit Sub
        If Trim(TxtRc.Text) = "" Then Exit Sub
        Repdatafn.GetRepMas(Trim(TxtRc.Text), Repdata)
        If Repdata.CRM_EXIST Then
            LblRc.Text = Repdata.CRM_NM
            TxtRc.Tag = Repdata.CRM_ID

        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Returns focus to TxtRc after the search, so leaving it runs TxtRc_Validating on the chosen
    ''' code.
    ''' </summary>
    Private Sub BtnCmpSearch_Click(sender As Object, e As EventArgs) Handles BtnCmpSearch.Click
        m_SrchCommas(TxtRc)
        TxtRc.Focus()
    End Sub
    Private Sub TxtSuppCode_Validated(sender As Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Rebuilds the bill grid for a customer and branch. A loaded receipt first adds its own stored
    ''' adjustments as ticked rows. Then each pending bill from the service either updates the
    ''' matching ticked row or is appended unticked with a zero adjustment.
    ''' </summary>
    Private Sub Get_Bills(ByVal Code As String, ByVal Bc As String)
        Dim ds As New DataSet
        Dim Rcnt As Integer = 0
        Try
            Dim dtBill As New DataTable
            Dim bpendsql As String, bAmount As Double
            Dim Myrow As DataRow

            Try
                Call ClearFlex()
                If Editing = True Then
                    ' Reads this voucher's collection lines for the customer, in stored serial
                    ' order.
                    bpendsql = "SELECT  * FROM COL  with (nolock) WHERE CO_VTYP ='" & "Ca" & "' AND CO_TC='1' AND CO_VN=" & Val(Txtvouno.Text) & "  and co_cod='" & Replace(Trim(TxtCustCode.Text), "'", "''") & "' ORDER BY CO_SN"

                    Srv.Url = m_URL
                    ds = Srv.fvGetAQUERY(m_Constring, bpendsql, "SERVICE_USER", "SERVICE_PASSWORD")
                    For Each Myrow In ds.Tables(0).Rows
                        ' Lines whose bill number is "OAC" are not shown as bills.
                        If Not Trim(RnullS(Myrow.Item("co_bno"))) = "OAC" Then
                            Rcnt += 1
                            ' A stored line with co_amt 500 and co_ldis 20 shows Balance and
                            ' AdjAmt 480 and Discount 20. Days counts from the bill date to the
                            ' receipt date.
                            Spdt.Rows.Add(Rcnt, RnullS(Myrow.Item("co_bno")), CDate(Myrow.Item("co_bdt")), rnull(Myrow.Item("co_amt")), rnull(Myrow.Item("co_amt")) - rnull(Myrow.Item("co_ldis")), 0, 0, DateDiff(DateInterval.Day, CDate(Myrow.Item("co_bdt")), DtpDate.Value), rnull(Myrow.Item("co_amt")) - rnull(Myrow.Item("co_ldis")), rnull(Myrow.Item("co_ldis")), 0, RnullS(Myrow.Item("co_bno")), True)
                        End If
                    Next
                End If
                Srv.Url = m_URL
                ds = New DataSet
                ' The service is given the voucher number, customer, branch and voucher type 'Ca',
                ' and returns the bills still pending.
                ds = Srv.fvGetPBillshow(m_Constring, Val(Txtvouno.Text), Code, Bc, "Ca")
                For Each Myrow In ds.Tables(0).Rows
                    ' Amounts within 0.001 of zero are treated as settled and skipped.
                    If Math.Abs(rnull(Myrow.Item("AMOUNT"))) > 0.001 Then
                        bAmount = rnull(Myrow.Item("AMOUNT"))
                        ' TTYP 2 entries are sign-flipped, so for example 150 becomes −150 in
                        ' Balance.
                        If rnull(Myrow.Item("TTYP")) = 2 Then bAmount = bAmount * (-1)
                        If Math.Abs(bAmount) > 0.001 Then
                            If Editing Then
                                For J As Integer = 0 To GridView1.DataRowCount - 1
                                    ' A match needs the same trimmed bill number and the same
                                    ' calendar day. The row's Balance then becomes the pending
                                    ' amount, and Calc_Total later caps AdjAmt at it.
                                    If Trim(RnullS(GridView1.GetRowCellValue(J, "BillNo"))) = Trim(RnullS(Myrow.Item("billno"))) And Format(GridView1.GetRowCellValue(J, "BillDate"), "dd/MM/yyyy") = Format((Myrow.Item("bdate")), "dd/MM/yyyy") Then
                                        GridView1.SetRowCellValue(J, "BillAmount", rnull(Myrow.Item("le_amt")))
                                        GridView1.SetRowCellValue(J, "Balance", bAmount)
                                        GoTo Nextbill
                                    End If
                                Next
                            End If
                            Rcnt += 1
                            ' New bills arrive unticked with AdjAmt 0, carrying the service's bill
                            ' amount, discount percent and discount given.
                            Spdt.Rows.Add(Rcnt, RnullS(Myrow.Item("billno")), Myrow.Item("bdate"), rnull(Myrow.Item("le_amt")), bAmount, rnull(Myrow.Item("le_disper")), rnull(Myrow.Item("ledis")), DateDiff(DateInterval.Day, CDate(Myrow.Item("bdate")), DtpDate.Value), 0, 0, 0, RnullS(Myrow.Item("billno")), False)
                        End If
                    End If
Nextbill:
                Next
                ' Reapplies the grid settings after the rows have been added.
                Gridview()
            Catch
                MsgBox(Err().Description)
            End Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the totals before saving. The button stays disabled while SaveData runs and is
    ''' re-enabled on failure, so the user can retry without losing the entry.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Recalculates first, so the caps are applied before the AdjAmt footer sum is compared
        ' with the amount received.
        Call Calc_Total()
        If Trim(TxtCustCode.Text) = "" Then MessageBox.Show("Party code not entered") : TxtCustCode.Focus() : Exit Sub
        ' For example, a footer of 1200 against TxtAmt 1000 stops the save with a message.
        If rnull(GridView1.Columns("AdjAmt").SummaryItem.SummaryValue) > Val(TxtAmt.Text) Then MsgBox("Adjusted value is more than collection Amount") : Exit Sub
        BtnSave.Enabled = False

        Call SaveData()
        If Not Saved Then BtnSave.Enabled = True : Exit Sub

        ' The form is cleared only once the service call has succeeded.
        Call ClearAll()
        BtnSave.Enabled = True
        Txtvouno.Focus()
    End Sub
    ''' <summary>
    ''' Saved becomes True only when Setdata succeeds and Addcashrct returns without raising. Any
    ''' exception shows its message and leaves Saved False.
    ''' </summary>
    Private Sub SaveData()
        Saved = False
        Try
            ' Every statement after Then on this single line runs only when Setdata returns True.
            ' The mode argument is 0 for a new receipt and 1 for an edit.
            If Setdata() Then Rctdatafn.Addcashrct(Rctdata, Val(Txtvouno.Text), IIf(Editing = False, 0, 1), Trim(TxtBc.Text)) : Saved = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub TxtCustCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtCustCode.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchAcmas(TxtCustCode, "")
    End Sub

    Private Sub TxtCustCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCustCode.TextChanged
    End Sub

    ''' <summary>
    ''' A blank code is allowed. A known account shows its name and place and reloads the bills. An
    ''' unknown one keeps focus.
    ''' </summary>
    Private Sub TxtCustCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCustCode.Validating
        If ActiveControl Is BtnExit Then Exit Sub
        If Trim(TxtCustCode.Text) = "" Then Exit Sub
        Cusdatafn.GetAcmas(Trim(TxtCustCode.Text), Cusdata, Srv)
        If Cusdata.AcExists Then
            LblCustName.Text = Cusdata.Acnm + " " + Cusdata.Acpl
            TxtCustCode.Tag = ""
            ' Only new receipts take the account's default rep, and that rep is validated straight
            ' away to fill its name.
            If Editing = False Then TxtRc.Text = Cusdata.Adrc : TxtRc_Validating(Me, New System.ComponentModel.CancelEventArgs)
            Get_Bills(TxtCustCode.Text, Trim(TxtBc.Text))
        Else
            e.Cancel = True
        End If
    End Sub
    Private Sub BtnCustSearch_Click(sender As Object, e As EventArgs) Handles BtnCustSearch.Click
        m_SrchAcmas(TxtCustCode, "")
        TxtCustCode.Focus()
    End Sub

    ''' <summary>
    ''' Rows whose War cell reads 1 are drawn in red and the rest in black. HighPriority False keeps
    ''' these colours from overriding appearance set elsewhere in the grid.
    ''' </summary>
    Private Sub GridView1_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        Try
            Dim pb As Integer
            pb = rnull(GridView1.GetRowCellValue(e.RowHandle, "War"))
            If pb = 1 Then
                e.Appearance.ForeColor = Color.Red
            Else
                e.Appearance.ForeColor = Color.Black
            End If
            e.HighPriority = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Txtvouno_TextChanged(sender As Object, e As EventArgs) Handles Txtvouno.TextChanged
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        Call ClearAll()
    End Sub

    Private Sub DtpDate_LostFocus(sender As Object, e As EventArgs) Handles DtpDate.LostFocus
        Clearwarning()
    End Sub
    ''' <summary>
    ''' Dates outside the accounting entry window show a red warning and keep focus. Leaving for
    ''' Exit, the voucher box or Print skips the check.
    ''' </summary>
    Private Sub DtpDate_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DtpDate.Validating
        If ActiveControl Is BtnExit Or ActiveControl Is Txtvouno Or ActiveControl Is BtnPrint Then Exit Sub
        If DtpDate.Value < m_Sysc.AcEntryStartDate Or DtpDate.Value > m_Sysc.AcEntryEndDate Then
            Displaywarning("Date out of Range")
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' A new receipt with no amount has nothing to print, so focus returns to the voucher box.
    ''' While saving is allowed, the same checks and save as BtnSave run first, so the report reads
    ''' the stored voucher.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Try
            If Editing = False And Val(TxtAmt.Text) = 0 Then Txtvouno.Focus() : Exit Sub
            If BtnSave.Enabled Then
                Call Calc_Total()
                If Trim(TxtCustCode.Text) = "" Then MessageBox.Show("Party code not entered") : TxtCustCode.Focus() : Exit Sub
                If rnull(GridView1.Columns("AdjAmt").SummaryItem.SummaryValue) > Val(TxtAmt.Text) Then MsgBox("Adjusted value is more than collection Amount") : Exit Sub
                Call SaveData()
                If Not Saved Then Exit Sub
            End If

            Dim rptvoucher As New Rpt_Viewer
            Dim rgds As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim Dt As New DataTable
            Dim Dtadj As New DataTable
            Dim Dtjuris As New DataTable
            Dt = Rctdatafn.GetRPTRctVou(Val(Txtvouno.Text), "Ca", Srv)
            Dtadj = Rctdatafn.GetRPTRctVouAdj(Val(Txtvouno.Text), "Ca", Srv)

            ' The report file is loaded from the Reports folder beside the program. The receipt
            ' rows feed the main report and the adjustments feed its first subreport. The customer
            ' name is passed in as the Mode parameter.
            rgds.Load(Application.StartupPath & "\Reports\carct.rpt")
            rgds.SetDataSource(Dt)
            rgds.Subreports(0).SetDataSource(Dtadj)
            rgds.SetParameterValue("Mode", LblCustName.Text)
            rptvoucher.CrptV.ReportSource = rgds
            rptvoucher.Show()
            ' The viewer stays open without blocking, while the form clears for the next voucher.
            Call ClearAll()
            Txtvouno.Focus()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the spinner at or below the next free voucher number in Tag. For example, with Tag 51,
    ''' spinning to 52 resets the value to 51. That change raises this event again and loads voucher
    ''' 51 through the else branch.
    ''' </summary>
    Private Sub NumUpdown_ValueChanged(sender As Object, e As EventArgs) Handles NumUpdown.ValueChanged
        If CDbl(NumUpdown.Value) > Val(Txtvouno.Tag) Then
            NumUpdown.Value = Val(Txtvouno.Tag)
            Exit Sub
        Else
            Txtvouno.Text = CStr(NumUpdown.Value)
            Call Txtvouno_Validating(Me, Nothing)
        End If
    End Sub
End Class
End Namespace
