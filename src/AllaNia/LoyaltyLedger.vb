' A Windows Forms screen that shows one loyalty member's points ledger for a date range in a
' DevExpress grid, and can print it. The member code typed in TxtCode is resolved through
' GetLoyaltyMas, and the matched name and mobile number are shown in LblAcnm. Pressing OK runs
' Load_Details, which fetches the ledger from the web service and binds it to GridView1. It then
' groups the rows by the first column, adds Points and Redeemed sums, and calls GridV to focus the
' row held in Mrow. Grid events blank out zero amounts and highlight flagged rows as the grid
' paints.
Imports System.Windows
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports System.ComponentModel

Namespace allaNia
Public Class LoyaltyLedger
   
    Dim Csrdata As ClassStockReport = New ClassStockReport
    Dim Csrdatafn As ClassStockReportfn = New ClassStockReportfn
    Dim ListDt As DataTable = New DataTable
    Dim ListString As String
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String
    Dim Brdata As ClassBranch = New ClassBranch
    Dim BrdataFn As ClassBranch = New ClassBranch
    Dim Crow As Integer
    Dim M_Dt As DataTable = New DataTable
    Dim Tpay As Double
    Dim Trct As Double
    Dim ProdDt As DataTable = New DataTable
    Dim Acdata As ClassFreeScheme = New ClassFreeScheme
    Dim AcdataFn As ClassFreeSchemeFn = New ClassFreeSchemeFn
    Dim Dtf As Date
    Dim Dtt As Date
    Dim Opb As Double
    Dim Pdat As Date
    Dim Acname As String
    Dim LedDt As DataTable = New DataTable
    ''' <summary>
    ''' Ccol, Crow and Mrow hold grid positions: Ccol is the visible index of the focused column,
    ''' Crow is the focused row handle, and Mrow is the row handle GridV focuses after a load.
    ''' </summary>
    Dim Clb As Double, Zflg As Double, Ccol As Integer, Srow As Integer, Scol As Integer, Lrow As Integer, Lcol As Integer
    Dim Ldt As DataTable = New DataTable
    Dim Mrow As Integer
    Public Sub Clearall()
        ' Only the start date is reset to today; the end date keeps whatever it held.
        MskDtf.Value = System.DateTime.Today
    End Sub
    Private Sub StockStatement_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BatchStock_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape offers to exit only when neither Schflg nor LedFlg is set. Otherwise the
            ' first Escape just clears Schflg, so a second Escape is needed before the exit prompt
            ' appears.
            If Not Schflg And Not LedFlg Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = vbYes Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            Schflg = False
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab to move between fields, but buttons and grids keep Enter
            ' for their own use.
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
            Exit Sub
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 inside TxtCode is left to TxtCode_KeyDown, which opens the member search;
            ' anywhere else F3 opens the grid's find panel.
            If Not TxtCode.Focused Then
                GridView1.ShowFindPanel()
            End If
        End If
    End Sub
    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The panel and grid are sized from the screen's working area, leaving margins for the
        ' controls around them.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height - 50
        CmbView.SelectedIndex = 0
        ' Mrow starts at 0, so the first row is focused after each load.
        Mrow = 0
        Clearall()
    End Sub
    Private Sub Load_Details()
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        ' The member is looked up again here, so the label is refreshed even if validation did not
        ' run.
        AcdataFn.GetLoyaltyMas(TxtCode.Text, 0, Acdata)
        LblAcnm.Text = Acdata.LmNm & " " & Acdata.LMMOBILE
        Dim M_rs As New DataSet
        Dim connstring As String = ""
        DbService1.Url = m_URL
        ' The dates are sent as yyyy-MM-dd strings and the code is trimmed. The first table
        ' returned must contain the Points, Redeemed, Balance, MemberDetails, Date and Slno
        ' columns used below, or the column lookups fail.
        M_rs = DbService1.fvGetLOYALTYLEDGER(m_Constring, Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), Trim(TxtCode.Text))
        M_Dt = M_rs.Tables(0)
        Dim i As Integer = 0
        GridView1.Columns.Clear()
        GridControl1.MainView = GridView1
        GridControl1.DataSource = M_Dt
        GridView1.ShowFindPanel()
        ' Sorting is turned off on the first column because the grid is grouped by it below.
        GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Points").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Points").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Redeemed").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Str() puts a leading space before a positive number, hence Trim. With m_IDecpos = 2 the
        ' format is "N2", so 1234.5 shows as 1,234.50.
        GridView1.Columns("Points").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("Redeemed").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("Points").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Points").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Redeemed").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Redeemed").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Balance").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        ' Old group summaries are cleared first; otherwise each reload would add another pair of
        ' sums.
        GridView1.GroupSummary.Clear()
        'Create a new item.
        Dim item As New DevExpress.XtraGrid.GridGroupSummaryItem()
        item.FieldName = "Points"
        item.SummaryType = DevExpress.Data.SummaryItemType.Sum
        item.ShowInGroupColumnFooter = GridView1.Columns("Points")
        'Specify the format that will be applied to values in the group footer.
        item.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        'Add the item to a collection.
        GridView1.GroupSummary.Add(item)
        ' The same sum also appears as a total under the Points column, formatted like the group
        ' footer.
        GridView1.Columns.ColumnByFieldName("Points").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        'Specify the same format for the total summary.
        GridView1.Columns.ColumnByFieldName("Points").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        Dim item1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
        item1.FieldName = "Redeemed"
        item1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        item1.ShowInGroupColumnFooter = GridView1.Columns("Redeemed")
        'Specify the format that will be applied to values in the group footer.
        item1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        'Add the item to a collection.
        GridView1.GroupSummary.Add(item1)
        GridView1.Columns.ColumnByFieldName("Redeemed").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        'Specify the same format for the total summary.
        GridView1.Columns.ColumnByFieldName("Redeemed").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.Columns("MemberDetails").Width = 200
        GridView1.Columns("Date").Width = 80
        GridView1.Columns("Slno").Visible = False
        GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
        ' Grouping by the first column gives each group its own Points and Redeemed sums.
        ' Expanding all groups keeps the rows visible after each load.
        GridView1.Columns(0).GroupIndex = 0
        Me.GridView1.ExpandAllGroups()
        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True
        GridV()
    End Sub
    Private Sub GridV()
        Try
            ' Any exception while focusing the row, for example when the grid is empty, is
            ' ignored.
            GridView1.FocusedRowHandle = Mrow
            GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The button stays disabled while the ledger loads, so a second click cannot start an
        ' overlapping load.
        BtnOk.Enabled = False
        Call Load_Details()
        BtnOk.Enabled = True
    End Sub
    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            ' Exceptions are ignored, so a focus change without a usable column leaves Ccol
            ' unchanged.
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GridView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' A zero in any of these amount columns is shown as a blank cell, so only non-zero
            ' amounts appear.
            If e.Column.ToString = "Points" Or e.Column.ToString = "Redeemed" Or e.Column.ToString = "Payment" Or e.Column.ToString = "Receipt" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception
        End Try
       
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The printed header carries the firm name and the date range in dd/MM/yyyy form. The
        ' margins and A4 paper are set before the ribbon preview opens.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Point Ledger from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()
    End Sub
    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click
    End Sub
    Private Sub GridControl1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown
    End Sub
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub
    Private Sub Gridview1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Dim s_flg As String
        Try
            ' A row whose s_flg column holds "*" is drawn light blue with bold black text; every
            ' other row keeps the default look.
            s_flg = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If s_flg = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, Drawing.FontStyle.Bold)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged

    End Sub
    Private Sub TxtCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        ' F3 opens the member search for the text already typed; if the box is empty, nothing
        ' happens.
        If e.KeyCode = Keys.F3 Then
            If Len(Trim(TxtCode.Text)) = 0 Then
                Exit Sub
            End If
            Call m_srchLoyaltymas(TxtCode)
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The code is tried with lookup modes 0, 1 and 2 in turn, stopping at the first match. A match
    ''' in mode 1 or 2 replaces the typed text with the member's LmCode, so Load_Details then
    ''' queries by that code. If nothing matches, the text and label are left unchanged, and an
    ''' error does not block leaving the field.
    ''' </summary>
    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If Trim(TxtCode.Text) = "" Then
                Exit Sub
            End If
            AcdataFn.GetLoyaltyMas(TxtCode.Text, 0, Acdata)
            If Acdata.LmExist = True Then
                LblAcnm.Text = Acdata.LmNm & " " & Acdata.LMMOBILE
                Exit Sub
            Else
                AcdataFn.GetLoyaltyMas(TxtCode.Text, 1, Acdata)
                If Acdata.LmExist = True Then
                    LblAcnm.Text = Acdata.LmNm & " " & Acdata.LMMOBILE
                    TxtCode.Text = Acdata.LmCode
                    Exit Sub
                Else
                    AcdataFn.GetLoyaltyMas(TxtCode.Text, 2, Acdata)
                    If Acdata.LmExist = True Then
                        LblAcnm.Text = Acdata.LmNm & " " & Acdata.LMMOBILE
                        TxtCode.Text = Acdata.LmCode
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
   
    Private Sub TxtCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged
    End Sub
End Class
End Namespace
