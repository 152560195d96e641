' A Windows form that records a cheque collection from a party into a bank account and spreads the
' collected amount over the party's outstanding bills, shown in a DevExpress grid. Validating a
' voucher number fetches any saved receipt into Rctdata and sets Editing. Scatter then copies the
' saved values into the controls and calls Get_Bills, which rebuilds the grid table Spdt from the
' saved lines and from the pending-bill service. Grid edits, checkbox toggles and Enter presses
' all run Calc_Total, which keeps each adjusted amount within its bill balance and the running
' total within the receipt amount. Saving runs BtnSave_Click, SaveData, Setdata and then Addchrct,
' and ClearAll then fetches the next free voucher number into Txtvouno.Tag.
Imports System.Data
Imports System.Data.SqlClient
Imports allaNia.ModuleSrch
Imports System.IO
Imports Newtonsoft.Json
Imports DevExpress.Utils

Namespace allaNia
Public Class ChRCTMST
    Dim Hdg As String = ""
    ''' <summary>
    ''' Set to "I" by Editor_KeyDown when F3 is pressed inside a grid editor; CellKeyDown reads it
    ''' and then clears it back to empty.
    ''' </summary>
    Dim sSrchFlg As String
    Dim Stid As Double
    Dim RtcColDt As DataTable = New DataTable
    ''' <summary>
    ''' Web service proxy used for every lookup and query; its Url is set to m_URL again before the
    ''' queries in ClearAll and Get_Bills and on load.
    ''' </summary>
    Dim Srv As New allaNia.DBService.DBService

    Dim ACdata As New ClassAcmas
    Dim ACdatafn As New ClassAcmasFn
    ''' <summary>
    ''' Holds the receipt loaded by GetCHRCT, whose CR_ fields Scatter and Setdata read. It also
    ''' carries the HDET and TDET XML strings that Setdata fills and Addchrct writes.
    ''' </summary>
    Dim Rctdata As New ClassAcRct
    Dim Rctdatafn As New ClassAcRctFn
    Private Repdata As New ClassSalesMan
    Private Repdatafn As New ClassSalesManFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim UserData As New ClassUser
    Dim Userdatafn As New ClassUserFn
    Dim Cusdata As New ClassAcmas
    Dim Cusdatafn As New ClassAcmasFn

    Dim Schdis As Double
    Dim Marginper As Double
    Dim Disrate As Double

    ''' <summary>
    ''' drag, mousex and mousey let the header panel move the form. mousex and mousey are the
    ''' cursor's offset from the form's top-left corner, captured on mouse down, so the grab point
    ''' stays fixed under the cursor.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Dim Acxml As String
    Dim GstDt As New DataTable
    Dim GstTdt As New DataTable
    Private mousey As Integer
    Dim Dt As New DataTable
    Dim KtUnit As Integer
    Dim DtStock As New DataTable
    Dim Pc As String
    ''' <summary>
    ''' Starts as the table bound to the grid, built by ClearFlex and filled by Get_Bills. Setdata
    ''' replaces it with the detail table it saves, while the grid stays bound to the earlier table
    ''' object until the next ClearFlex rebinds it.
    ''' </summary>
    Dim Spdt As New DataTable
    ''' <summary>
    ''' True once Txtvouno_Validating finds a saved receipt. It decides whether Scatter copies saved
    ''' values, whether Get_Bills loads the saved lines, whether the party's default rep is applied,
    ''' whether Setdata keeps CR_CDT and CR_FLG, and which mode is passed to Addchrct.
    ''' </summary>
    Dim Editing As Boolean
    ''' <summary>
    ''' Focused row handle, updated by GridView1_FocusedRowChanged.
    ''' </summary>
    Dim Currow As Integer
    Private Sub PnlHeadr_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Example: at mouse down the cursor X is 500 and Left is 100, so mousex is 400. When the
    ''' cursor then moves to 520, Left becomes 120.
    ''' </summary>
    Private Sub PnlHeader_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlHeader_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Ctrl_Enter and Ctrl_Leave set BackColor through late binding on sender. Any control with
    ''' that property therefore gets powder blue while focused and white when focus leaves.
    ''' </summary>
    Private Sub Ctrl_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.PowderBlue
    End Sub

    ''' <summary>
    ''' F3 on the rep code opens the rep search, which writes its pick into TxtRc.
    ''' </summary>
    Private Sub TxtCmpCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call m_srchRepMas(TxtRc)
        End If
    End Sub
    ''' <summary>
    ''' F3 on the bank code searches only accounts with AC_UNTYP 'BA', the same type that
    ''' TxtCaBank_Validating accepts.
    ''' </summary>
    Private Sub TxtSuppCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCaBank.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call m_SrchAcmas(TxtCaBank, "AC_UNTYP='BA'")
        End If
    End Sub


    Private Sub Ctrl_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' The form is maximized again every time it is activated.
    ''' </summary>
    Private Sub Purchase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub PnlOutsBills_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While a warning is shown, for example "Date out of Range" from DtpDate_Validating,
        ' Escape and Enter are ignored here until Clearwarning empties the label.
        If LblWarning.Text <> "" Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default answer, so a stray Enter on the prompt leaves
            ' the form open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = vbYes Then
                Me.Close()
                Me.Dispose()
            Else
            End If
        ElseIf e.KeyCode = Keys.Enter Then

            ' Enter acts as Tab except on buttons, grids, the flex control, the DevExpress mask
            ' box and GridControl1, where Enter has its own meaning. Inside the grid,
            ' GridView1_KeyDown handles it. The ?. avoids an error when there is no active
            ' control.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is AxProject1.AxKtFlex Or TypeOf Me.ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl1" Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the adjustments in two clamps per row and renumbers Slno. It runs after grid
    ''' clicks, after Enter in the grid, at the end of Scatter and before a save.
    ''' </summary>
    Private Sub Calc_Total()
        On Error GoTo L0
        Dim Paid As Double = 0
        Dim i As Double
        Dim BillDisAmt As Double = 0
        Dim Y As Double = 0
        Dim IG As Double = 0
        Dim G As Double = 0
        Dim Bdis As Double = 0
        Dim Obal As Double = 0
        Dim F As Double = 0
        ' Slno is rewritten on every pass, so it always follows the current row order.
        For i = 0 To GridView1.DataRowCount - 1
            GridView1.SetRowCellValue(i, "Slno", i + 1)

            If rnull(GridView1.GetRowCellValue(i, "AdjAmt")) <> 0 Then
                BillDisAmt = 0
                ' First clamp: an adjusted amount can't exceed its balance. Example: AdjAmt 900
                ' against Balance 800 becomes 800.
                If rnull(GridView1.GetRowCellValue(i, "AdjAmt")) > rnull(GridView1.GetRowCellValue(i, "Balance")) Then
                    GridView1.SetRowCellValue(i, "AdjAmt", rnull(GridView1.GetRowCellValue(i, "Balance")))
                End If
                Paid = Paid + rnull(GridView1.GetRowCellValue(i, "AdjAmt"))
                ' Second clamp: the running total can't exceed TxtAmt. Example: TxtAmt 1000 with
                ' rows of 600 and 700 gives Paid 1300, so the second row is cut to 1000 - 600 =
                ' 400. Any later row is then set to 0.
                If Paid > Val(TxtAmt.Text) Then
                    Paid = Paid - rnull(GridView1.GetRowCellValue(i, "AdjAmt"))
                    GridView1.SetRowCellValue(i, "AdjAmt", Val(TxtAmt.Text) - Paid)
                    Paid = Paid + rnull(GridView1.GetRowCellValue(i, "AdjAmt"))
                End If
            End If

        Next
        Exit Sub
' Shows the error and resumes at the next statement, so one bad cell doesn't stop the remaining
' rows from being checked.
L0:
        MsgBox(Err.Description)
        Resume Next
    End Sub
    ''' <summary>
    ''' Shows War in the header label and colours the header by colour name, red by default. While
    ''' the label is non-empty, the form's Escape and Enter handling is suspended.
    ''' </summary>
    Private Sub Displaywarning(ByVal War As String, Optional ByVal C As String = "Red")
        LblWarning.Text = War
        PnlHeader.BackColor = Color.FromName(C)
    End Sub
    ''' <summary>
    ''' Restores the normal header colour and empties the label, which lets form-level keys work
    ''' again.
    ''' </summary>
    Private Sub Clearwarning()
        PnlHeader.BackColor = Color.SteelBlue
        LblWarning.Text = ""
    End Sub
    ''' <summary>
    ''' Builds the save payload as two XML strings on Rctdata: HDET holds one header row and TDET
    ''' holds one row per adjusted bill. It returns True only if both were built without an
    ''' exception.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim wer As New StringWriter
        Dim wer1 As New StringWriter
        Dim sGN As String = Nothing
        Dim GNarr As String() = Nothing
        Dim sNarr As String = Nothing
        Dim Narr As String() = Nothing
        Dim Dset As New DataTable
        ' Stays False if anything below throws. SaveData then skips the write, after the message
        ' has already been shown here.
        Setdata = False
        Try
            Dset = New DataTable
            Dset.Clear()
            Dset.Columns.Add(New DataColumn("H_DT", GetType(String)))
            Dset.Columns.Add(New DataColumn("H_OBC", GetType(String)))
            Dset.Columns.Add(New DataColumn("H_BRCOD", GetType(String)))
            Dset.Columns.Add(New DataColumn("H_CUCOD", GetType(String)))
            Dset.Columns.Add(New DataColumn("H_RC", GetType(String)))
            Dset.Columns.Add(New DataColumn("H_CHENO", GetType(String)))
            Dset.Columns.Add(New DataColumn("H_CHDT", GetType(String)))
            Dset.Columns.Add(New DataColumn("H_AMT", GetType(String)))
            Dset.Columns.Add(New DataColumn("H_REP", GetType(String)))
            Dset.Columns.Add(New DataColumn("H_CDT", GetType(String)))
            Dset.Columns.Add(New DataColumn("H_FLG", GetType(String)))
            ' Dates are written as yyyy-MM-dd and the amount goes through Val. H_REP takes the rep
            ' name from LblRc rather than the code. When editing, H_CDT and H_FLG keep the saved
            ' CR_CDT and CR_FLG instead of taking the receipt date and an empty flag.
            Dset.Rows.Add(Format(DtpDate.Value, "yyyy-MM-dd"), Trim(TxtCaBank.Text), Trim(TxtBc.Text), Trim(TxtCustCode.Text), Trim(TxtRc.Text), Trim(TxtCheno.Text), Format(DtpChdt.Value, "yyyy-MM-dd"), Val(TxtAmt.Text), Trim(LblRc.Text), IIf(Editing, Format(Rctdata.CR_CDT, "yyyy-MM-dd"), Format(DtpDate.Value, "yyyy-MM-dd")), IIf(Editing, Rctdata.CR_FLG, ""))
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
            ' Only rows with a nonzero AdjAmt are written. C_SNO is the grid position plus one, so
            ' gaps can appear: if rows 1 and 3 are adjusted, the numbers written are 1 and 3.
            ' C_DIS and C_BC come from the hidden Discount and BC columns.
            For IntCounter As Integer = 0 To GridView1.DataRowCount - 1
                If rnull(GridView1.GetRowCellValue(IntCounter, "AdjAmt")) <> 0 Then
                    Spdt.Rows.Add(IntCounter + 1, RnullS(GridView1.GetRowCellValue(IntCounter, "BillNo")), Format(GridView1.GetRowCellValue(IntCounter, "BillDate"), "yyyy-MM-dd"), rnull(GridView1.GetRowCellValue(IntCounter, "AdjAmt")), rnull(GridView1.GetRowCellValue(IntCounter, "Discount")), rnull(GridView1.GetRowCellValue(IntCounter, "BC")), Trim(TxtBc.Text), Trim(TxtCustCode.Text), Format(DtpDate.Value, "yyyy-MM-dd"))
                End If
            Next
            ' Both tables are named "Table", so each XML string uses the same row element name.
            ' WriteXml is called without a schema, so only the values are written.
            Dset.TableName = "Table"
            Dset.WriteXml(wer)
            Spdt.TableName = "Table"
            Spdt.WriteXml(wer1)
            With Rctdata
                .TDET = wer1.ToString
                .HDET = wer.ToString
            End With
            Setdata = True
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Replaces Spdt with an empty table in the grid's column layout and rebinds it through
    ''' Gridview. Get_Bills relies on this running first so its rows land in a fresh table.
    ''' </summary>
    Private Sub ClearFlex()
        Try

            Spdt = New DataTable
            Spdt.Clear()
            Spdt.Columns.Add(New DataColumn("Slno", GetType(String)))
            Spdt.Columns.Add(New DataColumn("BillNo", GetType(String)))
            Spdt.Columns.Add(New DataColumn("BillDate", GetType(DateTime)))
            Spdt.Columns.Add(New DataColumn("BillAmount", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("Balance", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("DiscPer", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("BillDis", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("Days", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("AdjAmt", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("Discount", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("BC", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("OBillNo", GetType(String)))
            ' Sel backs the grid's checkbox selector. Its value says whether a row currently
            ' carries an adjustment.
            Spdt.Columns.Add(New DataColumn("Sel", GetType(Boolean)))
            Gridview()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Binds Spdt to the grid and sets up captions, widths, number formats, footer summaries and
    ''' selection. It must run again whenever Spdt is replaced.
    ''' </summary>
    Private Sub Gridview()
        Try
            GridControl1.MainView = GridView1
            GridControl1.DataSource = Spdt
            GridView1.OptionsView.ColumnAutoWidth = True
            GridView1.Columns("Slno").Caption = "SlNo"
            ' Of the visible columns, only AdjAmt is left editable and focusable; all the others
            ' are locked.
            GridView1.Columns("Slno").OptionsColumn.AllowEdit = False
            GridView1.Columns("Slno").OptionsColumn.AllowFocus = False
            GridView1.Columns("BillNo").OptionsColumn.AllowEdit = False
            GridView1.Columns("BillNo").OptionsColumn.AllowFocus = False
            GridView1.Columns("BillNo").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Near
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
            ' Discount, BC, OBillNo and Sel stay hidden. Setdata still reads Discount and BC, and
            ' Sel drives the checkbox column.
            GridView1.Columns("Discount").OptionsColumn.ShowInCustomizationForm = False
            GridView1.Columns("Discount").Visible = False
            GridView1.Columns("BC").OptionsColumn.ShowInCustomizationForm = False
            GridView1.Columns("BC").Visible = False
            GridView1.Columns("OBillNo").OptionsColumn.ShowInCustomizationForm = False
            GridView1.Columns("OBillNo").Visible = False
            GridView1.Columns("Sel").OptionsColumn.ShowInCustomizationForm = False
            GridView1.Columns("Sel").Visible = False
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
            GridView1.Columns("BillAmount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("BillAmount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            ' Str puts a leading space before a positive number, so Trim is needed. Example:
            ' m_IDecpos 2 gives "N2".
            GridView1.Columns("BillAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Balance").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("AdjAmt").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("AdjAmt").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("AdjAmt").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("AdjAmt").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("Discount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Discount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Discount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

            GridView1.Columns("BillDis").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("BillDis").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("BillDis").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("BillDis").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("DiscPer").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("DiscPer").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("DiscPer").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("DiscPer").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

            GridView1.Columns("Days").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Days").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Days").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Days").DisplayFormat.FormatString = "N0"
            ' CheckBoxRowSelect bound to Sel ties the row checkbox to the Sel value that
            ' GridView1_Click and GridView1_ValidatingEditor keep in step with AdjAmt.
            GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
            GridView1.OptionsSelection.MultiSelect = True
            GridView1.OptionsSelection.CheckBoxSelectorField = "Sel"
            ' Group summaries are cleared first, so repeated calls don't stack duplicate summary
            ' items.
            GridView1.GroupSummary.Clear()
            Dim SumDef1 As New DevExpress.XtraGrid.GridGroupSummaryItem
            SumDef1.FieldName = "Balance"

            SumDef1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            SumDef1.ShowInGroupColumnFooter = GridView1.Columns("Balance")
            SumDef1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(SumDef1)
            GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            Dim SumDef2 As New DevExpress.XtraGrid.GridGroupSummaryItem
            SumDef2.FieldName = "Discount"

            SumDef2.SummaryType = DevExpress.Data.SummaryItemType.Sum
            SumDef2.ShowInGroupColumnFooter = GridView1.Columns("Discount")
            SumDef2.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(SumDef2)
            GridView1.Columns.ColumnByFieldName("Discount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("Discount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


            Dim SumDef As New DevExpress.XtraGrid.GridGroupSummaryItem
            SumDef.FieldName = "BillAmount"
            SumDef.SummaryType = DevExpress.Data.SummaryItemType.Sum
            SumDef.ShowInGroupColumnFooter = GridView1.Columns("BillAmount")
            SumDef.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(SumDef)
            GridView1.Columns.ColumnByFieldName("BillAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("BillAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            Dim SumDef11 As New DevExpress.XtraGrid.GridGroupSummaryItem
            SumDef11.FieldName = "AdjAmt"

            SumDef11.SummaryType = DevExpress.Data.SummaryItemType.Sum
            SumDef11.ShowInGroupColumnFooter = GridView1.Columns("AdjAmt")
            SumDef11.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(SumDef11)
            ' BtnSave_Click reads this AdjAmt footer sum to check that the adjustments don't
            ' exceed the receipt amount.
            GridView1.Columns.ColumnByFieldName("AdjAmt").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("AdjAmt").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            Dim SumDef12 As New DevExpress.XtraGrid.GridGroupSummaryItem
            SumDef12.FieldName = "BillDis"

            SumDef12.SummaryType = DevExpress.Data.SummaryItemType.Sum
            SumDef12.ShowInGroupColumnFooter = GridView1.Columns("BillDis")
            SumDef12.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(SumDef12)
            GridView1.Columns.ColumnByFieldName("BillDis").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("BillDis").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            Dim SumDef13 As New DevExpress.XtraGrid.GridGroupSummaryItem
            SumDef13.FieldName = "Days"

            ' Days is averaged rather than summed, with no decimals.
            SumDef13.SummaryType = DevExpress.Data.SummaryItemType.Average
            SumDef13.ShowInGroupColumnFooter = GridView1.Columns("Days")
            SumDef13.DisplayFormat = "{0:n0}"
            GridView1.GroupSummary.Add(SumDef13)
            GridView1.Columns.ColumnByFieldName("Days").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Average
            GridView1.Columns.ColumnByFieldName("Days").SummaryItem.DisplayFormat = "{0:n0}"

            ' Turning off sorting and filtering keeps rows in the order they were added, which the
            ' numbering in Calc_Total and Setdata follows.
            GridView1.OptionsCustomization.AllowSort = False
            GridView1.OptionsCustomization.AllowFilter = False

            GridView1.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' On F3 after Editor_KeyDown has set sSrchFlg to "I", runs the item search into Lblerror and
    ''' copies the result into the focused row's Code cell and the editor. The flag is cleared after
    ''' any F3.
    ''' </summary>
    Private Sub CellKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "I" Then
                Lblerror.Text = ""
                Call m_srchpromas(Lblerror, "")
                GridView1.SetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("Code"), Lblerror.Text)

                sender.text = Lblerror.Text
            End If
            sSrchFlg = ""
        End If
    End Sub
    Private Sub CellKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)


    End Sub
    ''' <summary>
    ''' Besides the designer setup, wires ShownEditor so that every in-place grid editor gets the
    ''' Editor_KeyDown handler.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        AddHandler GridView1.ShownEditor, AddressOf GridView1_ShownEditor
    End Sub
    Private Sub GridView1_ShownEditor(sender As Object, e As EventArgs)
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If view IsNot Nothing Then
            Dim editor As DevExpress.XtraEditors.BaseEdit = view.ActiveEditor
            If editor IsNot Nothing Then
                ' Removing before adding means an editor shown again is subscribed once, not
                ' twice, so each key press is handled only once.
                RemoveHandler editor.KeyDown, AddressOf Editor_KeyDown
                AddHandler editor.KeyDown, AddressOf Editor_KeyDown
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes F3 and F4 from an in-place editor on to GridView1_KeyDown. F3 first sets sSrchFlg to
    ''' "I".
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
    ''' Toggles a row's adjustment from the Sel column, then recomputes. Example: Balance 800 and
    ''' TxtAmt 500 with nothing else adjusted gives AdjAmt 800, which Calc_Total trims to 500.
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
    ''' Left sets Tag to "Y", and FocusedRowChanged resets it to empty. Enter moves one cell right
    ''' and recomputes. Space runs the same toggle as clicking Sel.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Left Then
            GridView1.Tag = "Y"
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{RIGHT}")
            Calc_Total()
        End If
        If e.KeyCode = Keys.Space Then
            GridView1_Click(Me, e)
        End If
    End Sub
    ''' <summary>
    ''' Shows zero amounts in the discount and adjustment columns as blank cells.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.Name = "colBillDis" Or e.Column.Name = "colDiscPer" Or e.Column.Name = "colDiscount" Or e.Column.Name = "colAdjAmt" Or e.Column.Name = "colIGST" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Focus never stays on Slno; it moves on to the next column, BillNo.
    ''' </summary>
    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            If e.FocusedColumn.Name = "colSlno" Then
                GridView1.FocusedColumn = GridView1.Columns(1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Currow = e.FocusedRowHandle
        GridView1.Tag = ""
    End Sub
    ''' <summary>
    ''' Keeps Sel in step with a typed AdjAmt: a nonzero value ticks the row and zero unticks it.
    ''' </summary>
    Private Sub GridView1_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView1.ValidatingEditor
        If GridView1.FocusedColumn.Name = "colAdjAmt" Then
            If rnull(e.Value) <> 0 Then
                GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "Sel", True)
            Else
                GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "Sel", False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the form for a new receipt: next voucher number, empty grid and cleared party, rep,
    ''' amount and cheque fields. The bank code and the receipt date are left as they are.
    ''' </summary>
    Private Sub ClearAll()
        Dim Ds As New DataSet
        BtnSave.Enabled = m_RvRight
        Srv.Url = m_URL
        ' The next number is the highest CC voucher plus one. Example: a maximum of 157 gives 158.
        Ds = Srv.fvGetAQUERY(m_Constring, "SELECT MAX(LE_VN) Vn from LEDGER with (nolock) WHERE LE_VTYP='CC' ", "SERVICE_USER", "SERVICE_PASSWORD")
        ' Tag holds the next free number, read by Txtvouno_Validating and NumUpdown_ValueChanged.
        Txtvouno.Text = rnull(Ds.Tables(0).Rows(0).Item("vn")) + 1
        Txtvouno.Tag = rnull(Ds.Tables(0).Rows(0).Item("vn")) + 1

        ClearFlex()


        BtnSave.Enabled = m_RvRight
        TxtCustCode.Text = ""
        LblCustName.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        TxtAmt.Text = ""
        TxtCheno.Text = ""

        DtpChdt.Value = Date.Today

    End Sub
    Private Sub Purchase_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced by a null character, so it never reaches the control.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub
    ''' <summary>
    ''' Sizes the panels to the screen's working area, sets up the branch field, loads settings and
    ''' then calls ClearAll to show the next voucher number.
    ''' </summary>
    Private Sub Purchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Left = 15
        Panel1.Width = Me.Width - 25
        Panel1.Height = Me.Height - 150
        PnlBottom.Width = Panel1.Width - 20
        PnlBottom.Top = Me.Height - (PnlBottom.Height + 165)
        GridControl1.Height = Me.Height - (PnlBottom.Height + 350)
        PnlHeader.Width = Me.Width
        Clearwarning()
        Srv.Url = m_URL
        TxtBc.Text = m_DefaultBranch
        ' With branch accounting, a fixed m_BranchCode locks the branch to that code. A user
        ' branch disables the field entirely.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            TxtBc.Visible = True
            LblBr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                TxtBc.ReadOnly = True
                TxtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(TxtBc.Text, Brdata, Srv)
                LblBc.Text = Brdata.Brnm
                TxtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                TxtBc.Enabled = False
            End If
        Else
            TxtBc.Text = m_DefaultBranch
        End If
        ' Validates the starting branch at once so LblBc and TxtBc.Tag are filled before any other
        ' entry.
        TxtBc_Validating(Me, Nothing)
        Call m_SyscFn.GET_SETTINGS(m_Sysc, Srv)
        ClearAll()
    End Sub
    Private Sub TxtBc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                Call m_SrchBranch(TxtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rejects an empty or unknown branch code. A valid one fills the branch name and keeps the
    ''' branch id in Tag.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is BtnExit Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, Srv)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblBc.Text = Brdata.Brnm
                TxtBc.Tag = Brdata.Brid
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each time the voucher field gets focus, the form is reset.
    ''' </summary>
    Private Sub Txtvouno_GotFocus(sender As Object, e As EventArgs) Handles Txtvouno.GotFocus
        Dim Ds As New DataSet
        ClearAll()
        ' m_Gvouno hands in a voucher number from elsewhere. It is used once, cleared, and loaded
        ' straight away.
        If Not m_Gvouno = 0 Then
            Txtvouno.Text = m_Gvouno
            m_Gvouno = Nothing
            Txtvouno_Validating(Me, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Loads the receipt with the typed number for the current branch, sets Editing and the save
    ''' right, then refreshes everything through Scatter.
    ''' </summary>
    Private Sub Txtvouno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvouno.Validating
        On Error Resume Next
        If Len(Trim(Txtvouno.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Empty-looking or non-numeric text that Val reads as 0 becomes voucher 1.
        If Val(Txtvouno.Text) = 0 Then Txtvouno.Text = "1"
        Rctdatafn.GetCHRCT(Val(Txtvouno.Text), Trim(TxtBc.Text), Rctdata)
        ' If no receipt is found, the form switches to new-entry mode and keeps focus here, unless
        ' the number is the next free one. Scatter still runs and reloads bills for the current party.
        If Rctdata.CR_EXIST = False Then
            Editing = False
            ' Example: with Tag 158, typing 158 starts a new receipt and lets focus leave, while
            ' typing 200 keeps focus here.
            If Val(Txtvouno.Text) <> Val(Txtvouno.Tag) Then e.Cancel = True
        Else
            Editing = True
            ' When m_Editvoucher is 0, saved receipts can be viewed but not saved again.
            If m_Editvoucher = 0 Then
                BtnSave.Enabled = False
            Else
                BtnSave.Enabled = m_RvRight
            End If
        End If
        Call Scatter()

    End Sub
    Private Sub DtpDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpDate.LostFocus
        Call Clearwarning()
    End Sub

    Private Sub DtpDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DtpDate.Validating
        If ActiveControl Is BtnExit Or ActiveControl Is Txtvouno Then Exit Sub
        ' The receipt date must fall within the configured entry range. The warning it shows also
        ' blocks form-level keys until DtpDate loses focus.
        If DtpDate.Value < m_Sysc.AcEntryStartDate Or DtpDate.Value > m_Sysc.AcEntryEndDate Then
            Displaywarning("Date out of Range")
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Copies the saved receipt into the controls when editing, then always re-checks the rep,
    ''' reloads bills for the current party and branch, and recomputes. Exceptions are swallowed, so
    ''' a failed load leaves the form partly filled.
    ''' </summary>
    Private Sub Scatter()
        Try

            If Editing = True Then
                With Rctdata
                    DtpChdt.Text = .CR_CHEQUEDT
                    TxtCaBank.Text = .CR_OBC
                    TxtRc.Text = .CR_RC
                    DtpDate.Text = .CR_DT
                    TxtCustCode.Text = .CR_CUCOD
                    LblEnteredy.Text = .CR_USER
                    LblCaBank.Text = .CR_OBCNAME
                    LblCustName.Text = .CR_PARTY

                    ' Written before the bills load, because Calc_Total clamps against TxtAmt.
                    TxtAmt.Text = TransformN(.CR_CHEQUEAMT, 12, m_IDecpos, True, "")
                    TxtCheno.Text = .CR_CHEQUENO
                    DtpChdt.Value = .CR_CHEQUEDT

                    TxtBc.Text = .CR_BRCOD
                    ' The branch code and id come from the saved receipt, overriding the current
                    ' branch.
                    TxtBc.Tag = .CR_BRID

                End With
            End If
            ' Re-runs the rep check to refresh LblRc and TxtRc.Tag.
            Call TxtRc_Validating(Me, New System.ComponentModel.CancelEventArgs)
            Call Get_Bills(TxtCustCode.Text, Trim(TxtBc.Text))
            ' A receipt dated outside the entry range can be shown but not saved.
            If DtpDate.Value < m_Sysc.AcEntryStartDate Or DtpDate.Value > m_Sysc.AcEntryEndDate Then
                BtnSave.Enabled = False
            End If
            Calc_Total()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the rep code and fills its name and id. An empty code is allowed, and an unknown
    ''' one keeps focus here.
    ''' </summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' Moving to Exit, the cheque date or the search button skips the check, so the user can
        ' leave the field.
        If ActiveControl Is BtnExit Or ActiveControl Is DtpChdt Or ActiveControl Is BtnCmpSearch Then Exit Sub
        If Trim(TxtRc.Text) = "" Then
            Exit Sub
        End If
        Repdatafn.GetRepMas(Trim(TxtRc.Text), Repdata)
        If Repdata.CRM_EXIST = True Then
            LblRc.Text = Repdata.CRM_NM
            TxtRc.Tag = Repdata.CRM_ID
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Fills TxtRc from a search and returns focus there, so the code is validated when focus
    ''' leaves.
    ''' </summary>
    Private Sub BtnCmpSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCmpSearch.Click
        Call m_SrchCommas(TxtRc)
        TxtRc.Focus()
    End Sub
    Private Sub TxtSuppCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCaBank.Validated

    End Sub
    ''' <summary>
    ''' Rebuilds the grid for one party and branch in two passes. When editing, it first adds the
    ''' saved lines of this voucher as ticked rows. It then merges in the outstanding bills from the
    ''' service: a bill that matches a saved row updates that row, and any other bill becomes a new
    ''' unticked row.
    ''' </summary>
    Private Sub Get_Bills(ByVal Code As String, ByVal Bc As String)
        Dim Ds As New DataSet
        Dim BCnt As Integer = 0
        Dim S As String
        Try
            Dim Dtt As New DataTable
            Try
                Dim dr As DataRow
                Dim dr1 As DataRow
                Dim i As Integer
                ClearFlex()
                If Editing = True Then
                    ' Single quotes in the party code are doubled so the code stays inside its SQL
                    ' literal.
                    S = "SELECT  * FROM COL  with (nolock) WHERE CO_VTYP ='CC' AND CO_TC='1' AND CO_VN=" & Val(Txtvouno.Text) & "  and co_cod='" & Replace(Trim(TxtCustCode.Text), "'", "''") & "' ORDER BY CO_SN"
                    Srv.Url = m_URL
                    Ds = Srv.fvGetAQUERY(m_Constring, S, "SERVICE_USER", "SERVICE_PASSWORD")
                    For Each dr In Ds.Tables(0).Rows
                        ' Saved lines with bill number "OAC" are left out of the grid.
                        If Trim(RnullS(dr.Item("co_bno"))) <> "OAC" Then
                            BCnt += 1
                            ' Example: co_amt 1000 and co_ldis 50 give Balance 950, AdjAmt 950 and
                            ' Discount 50. Days counts from the bill date to the receipt date.
                            Spdt.Rows.Add(BCnt, RnullS(dr.Item("co_bno")), dr.Item("co_bdt"), rnull(dr.Item("co_amt")), rnull(dr.Item("co_amt")) - rnull(dr.Item("co_ldis")), 0, 0, DateDiff(DateInterval.Day, dr.Item("co_bdt"), DtpDate.Value), rnull(dr.Item("co_amt")) - rnull(dr.Item("co_ldis")), rnull(dr.Item("co_ldis")), 0, RnullS(dr.Item("co_bno")), True)
                        End If
                    Next
                End If
                Srv.Url = m_URL
                Ds = New DataSet
                ' Outstanding bills for this voucher, party, branch and voucher type CC.
                Ds = Srv.fvGetPBillshow(m_Constring, Val(Txtvouno.Text), Code, Bc, "CC")

                For Each dr1 In Ds.Tables(0).Rows
                    ' Amounts within 0.001 of zero are treated as settled and skipped.
                    If Math.Abs(rnull(dr1.Item("AMOUNT"))) > 0.001 Then
                        Dim NetAmt As Double = rnull(dr1.Item("AMOUNT"))
                        ' TTYP 2 rows carry the opposite sign. Example: AMOUNT 250 becomes a
                        ' balance of -250.
                        If rnull(dr1.Item("TTYP")) = 2 Then
                            NetAmt = NetAmt * -1
                        End If
                        If Math.Abs(NetAmt) > 0.001 Then
                            If Editing = True Then
                                For i = 0 To GridView1.DataRowCount - 1
                                    ' A saved row matches on bill number and on bill date compared
                                    ' as dd/MM/yyyy. A match gets the service's bill amount and
                                    ' balance but keeps its saved AdjAmt.
                                    If Trim(RnullS(GridView1.GetRowCellValue(i, "BillNo"))) = Trim(RnullS(dr1.Item("billno"))) And Format(GridView1.GetRowCellValue(i, "BillDate"), "dd/MM/yyyy") = Format(dr1.Item("bdate"), "dd/MM/yyyy") Then
                                        GridView1.SetRowCellValue(i, "BillAmount", rnull(dr1.Item("le_amt")))
                                        GridView1.SetRowCellValue(i, "Balance", NetAmt)
                                        ' Jumps past the add below, so a saved bill isn't listed
                                        ' twice.
                                        GoTo Nextrec
                                    End If
                                Next
                            End If
                            BCnt += 1
                            ' New outstanding bills start with no adjustment and Sel False.
                            ' DiscPer and BillDis come from the service.
                            Spdt.Rows.Add(BCnt, RnullS(dr1.Item("billno")), dr1.Item("bdate"), rnull(dr1.Item("le_amt")), NetAmt, rnull(dr1.Item("le_disper")), rnull(dr1.Item("ledis")), DateDiff(DateInterval.Day, dr1.Item("bdate"), DtpDate.Value), 0, 0, 0, RnullS(dr1.Item("billno")), False)
                        End If
                    End If
Nextrec:
                Next
                ' Rebinds the grid and its settings to the filled Spdt.
                Call Gridview()
            Catch
                MsgBox(Err.Description)
            End Try
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Accepts only an existing account of type BA and shows its name and place. An unknown code or
    ''' any other type keeps focus here.
    ''' </summary>
    Private Sub TxtCaBank_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCaBank.Validating
        If ActiveControl Is BtnExit Or ActiveControl Is Txtvouno Or ActiveControl Is BtnSuppSearch Then Exit Sub

        ACdatafn.GetAcmas(Trim(TxtCaBank.Text), ACdata, Srv)
        If ACdata.AcExists = True Then
            If ACdata.AcUntyp <> "BA" Then
                e.Cancel = True
            Else
                LblCaBank.Text = ACdata.Acnm & " " & ACdata.Acpl
                TxtCaBank.Tag = ACdata.Acid
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnSuppSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSuppSearch.Click
        Call m_SrchAcmas(TxtCaBank, "ac_untyp='BA'")
        TxtCaBank.Focus()
    End Sub

    Private Sub PnlPendingBills_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        Me.Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Recomputing first makes the AdjAmt footer sum reflect the clamped values.
        Call Calc_Total()

        If Len(Trim(TxtCaBank.Text)) = 0 Then
            MessageBox.Show("Bank code not entered")
            TxtCaBank.Focus()
        ElseIf Trim(TxtCustCode.Text) = "" Then
            MessageBox.Show("Party code not entered")
            TxtCustCode.Focus()
        ElseIf rnull(GridView1.Columns("AdjAmt").SummaryItem.SummaryValue) > Val(TxtAmt.Text) Then
            MsgBox("Adjusted value is more than collection Amount")
        Else
            ' Disabled during the save so a second click can't submit twice.
            BtnSave.Enabled = False
            ' SaveData passes on any exception from Addchrct, so ClearAll runs and the form
            ' resets only when the save did not fail.
            Try
                Call SaveData()
            Catch ex As Exception
                MsgBox(ex.Message)
                BtnSave.Enabled = True
                Exit Sub
            End Try
            Call ClearAll()
            BtnSave.Enabled = True
            Txtvouno.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Builds the payload and writes it. A False from Setdata skips the write without raising, so
    ''' BtnSave_Click still resets the form.
    ''' </summary>
    Private Sub SaveData()
        Try
            If Setdata() Then
                ' Mode 0 creates a new receipt and 1 updates the loaded one, under the current
                ' voucher number and branch.
                Rctdatafn.Addchrct(Rctdata, Val(Txtvouno.Text), IIf(Editing = False, 0, 1), Trim(TxtBc.Text))
            End If

        Catch ex As Exception
            ' Throw rethrows the same exception with its stack, which BtnSave_Click reports.
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' F3 on the party code opens an account search with no type filter.
    ''' </summary>
    Private Sub TxtCustCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCustCode.KeyDown
        If e.KeyCode = Keys.F3 Then Call m_SrchAcmas(TxtCustCode, "")
    End Sub
    Private Sub TxtCustCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCustCode.TextChanged

    End Sub
    ''' <summary>
    ''' Looks up the party, shows its name and place, and reloads its bills. An unknown code keeps
    ''' focus here, and an empty one is allowed.
    ''' </summary>
    Private Sub TxtCustCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCustCode.Validating
        If ActiveControl Is BtnExit Then Exit Sub
        If Trim(TxtCustCode.Text) = "" Then
            Exit Sub
        End If
        Cusdatafn.GetAcmas(Trim(TxtCustCode.Text), Cusdata, Srv)
        If Cusdata.AcExists = True Then
            LblCustName.Text = Cusdata.Acnm & " " & Cusdata.Acpl
            TxtCustCode.Tag = ""
            ' For new receipts only, the party's default rep is filled in and validated. A receipt
            ' being edited keeps its saved rep.
            If Editing = False Then
                TxtRc.Text = Cusdata.Adrc
                Call TxtRc_Validating(Me, New System.ComponentModel.CancelEventArgs)
            End If
            ' The grid is rebuilt each time the party validates, so any adjustments typed before
            ' are replaced.
            Get_Bills(TxtCustCode.Text, Trim(TxtBc.Text))
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnCustSearch_Click(sender As Object, e As EventArgs) Handles BtnCustSearch.Click
        Call m_SrchAcmas(TxtCustCode, "")
        TxtCustCode.Focus()
    End Sub

    ''' <summary>
    ''' Rows whose War value is 1 are drawn in red and all others in black.
    ''' </summary>
    Private Sub GridView1_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        Try
            Dim War As Integer = rnull(GridView1.GetRowCellValue(e.RowHandle, "War"))
            If War = 1 Then
                e.Appearance.ForeColor = Color.Red
            Else
                e.Appearance.ForeColor = Color.Black
            End If
            ' HighPriority False lets focus and selection colours override this row colour.
            e.HighPriority = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Txtvouno_TextChanged(sender As Object, e As EventArgs) Handles Txtvouno.TextChanged

    End Sub

    ''' <summary>
    ''' Also clears the bank code and name, which ClearAll leaves as they are.
    ''' </summary>
    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        TxtCaBank.Text = ""
        LblCaBank.Text = ""
        ClearAll()
    End Sub

    Private Sub LblCaBank_TextChanged(sender As Object, e As EventArgs) Handles LblCaBank.TextChanged

    End Sub

    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click

    End Sub

    Private Sub TxtCaBank_TextChanged(sender As Object, e As EventArgs) Handles TxtCaBank.TextChanged

    End Sub

    ''' <summary>
    ''' Steps through voucher numbers but never past the next free one held in Txtvouno.Tag.
    ''' </summary>
    Private Sub NumUpdown_ValueChanged(sender As Object, e As EventArgs) Handles NumUpdown.ValueChanged
        If (NumUpdown.Value > Val(Txtvouno.Tag)) Then
            ' Setting Value here raises ValueChanged again with the capped number, and that second
            ' call loads it.
            NumUpdown.Value = Val(Txtvouno.Tag)
            Exit Sub
        End If

        Txtvouno.Text = NumUpdown.Value
        Txtvouno_Validating(Me, Nothing)
    End Sub

End Class
End Namespace
