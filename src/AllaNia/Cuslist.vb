' Shows a customer master list in a DevExpress grid and can switch the same grid to a bill-level
' ledger view. OK calls Load_Details when Ledflg is False: it fetches the "rpt_cuslist" data set
' from the DbService1 web service and GridV binds its first table, M_Dt, to GridView1 with its
' formats and hidden columns. When Ledflg is True, OK calls Get_ledger instead, which moves the
' grid to LedView, groups it and adds sums. Escape in LedView clears Ledflg and rebinds M_Dt
' through GridV, so the list comes back without another service call.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Charts
Imports DevExpress.XtraCharts
Imports System
Imports System.IO
Imports System.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports Microsoft.SqlServer
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Namespace allaNia
Public Class Cuslist
    Dim Brdata As New ClassBrmas, BrdataFn As New ClassBrmasFn

    ''' <summary>
    ''' Holds the row handle that GridView1 last reported as focused.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' True while LedView is the grid's main view; it routes OK to Get_ledger and stops form-level
    ''' Escape from offering to exit.
    ''' </summary>
    Dim LedCode As String, Ledflg As Boolean
    ''' <summary>
    ''' Customer table from the last Load_Details call, shared with GridV so that leaving the ledger
    ''' view can rebind it.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Row handle that GridV focuses; the load handler sets it to 0, so the first row gets focus.
    ''' </summary>
    Dim Mrow As Integer
    Public Sub Clearall()

    End Sub
    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Form-wide key handling: Escape offers to close only in the list view, and Enter moves focus
    ''' like Tab.
    ''' </summary>
    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            If Ledflg = False Then
                ' DefaultButton2 makes No the default, so a second Enter or Escape keystroke does
                ' not close the form by accident.
                If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
                    Me.Close()
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

        ElseIf e.KeyCode = Keys.Enter Then
            ' Buttons and grids keep their own Enter handling; any other control gets a Tab, which
            ' moves to the next field.
            If TypeOf Me.ActiveControl Is System.Windows.Forms.Button Or TypeOf Me.ActiveControl Is System.Windows.Forms.DataGridView Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If

        End If

    End Sub
    Private Sub SalesJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each size is taken from the one above it: a 1920x1040 working area gives a 1900x890
        ' panel and a 1885x890 grid, which leaves 150 pixels for the controls outside the panel.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height

        ' Index 0 is the only layout that GridV formats.
        CmbView.SelectedIndex = 0
        Mrow = 0
        Call Clearall()
    End Sub
    ''' <summary>
    ''' Fetches the customer list and hands it to GridV; OK calls it only when the ledger view is
    ''' not active.
    ''' </summary>
    Private Sub Load_Details()
        ' Clearing both views' columns lets the next binding rebuild them from the new table's
        ' schema instead of keeping old ones.
        GridView1.Columns.Clear()
        LedView.Columns.Clear()

        Dim GpAmt As Double = 0
        Dim HeadSales As Double = 0, GpSales As Double = 0

        Dim OGpsVal As Double = 0, OGpsUnit As Double = 0
        Dim DateG As String = Nothing, BillTot As Double = 0, Billfl As Integer = 0
        Dim Gpcode As Double = 0, HeadCode As Double = 0, Netamount As Double = 0
        Dim CLevel As Integer = 0
        Dim MDs As New DataSet
        Dim Totsls As Double = 0, TotSale As Double = 0, TotCost As Double = 0, TotGp As Double = 0, TotDisc As Double = 0
        GridControl1.DataSource = Nothing
        ' The service URL is set from m_URL on each call, so a change to it takes effect on the
        ' next fetch.
        DbService1.Url = m_URL
        M_Dt.Clear()
        M_Dt = New DataTable
        MDs = DbService1.fvGetMasterlist(m_Constring, "rpt_cuslist", "<service-user>", "<service-password>")

        ' Only the first table of the returned data set is shown.
        M_Dt = MDs.Tables(0)
        Call GridV()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Binds M_Dt and applies the list layout; both Load_Details and Escape in LedView call it.
    ''' </summary>
    Private Sub GridV()
        Dim Totsls As Double = 0
        Dim i As Integer = 0
        GridControl1.DataSource = M_Dt
        Try
            ' Only index 0 has a layout; with any other selection the table is bound but not
            ' formatted.
            If CmbView.SelectedIndex = 0 Then
                GridControl1.MainView = GridView1

                GridView1.Columns("CreditPeriod").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns("CreditPeriod").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("CreditPeriod").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                ' N0 shows the credit period as a whole number with group separators, e.g. 30
                ' shows as "30".
                GridView1.Columns("CreditPeriod").DisplayFormat.FormatString = "N0"
                GridView1.Columns("CreditLimit").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns("CreditLimit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("CreditLimit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                ' Str puts a leading space before a positive number and Trim removes it, so an
                ' m_IDecpos of 2 gives "N2" and 1500 shows as "1,500.00".
                GridView1.Columns("CreditLimit").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))

                GridView1.Columns("Discount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("Discount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("Discount").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))


                GridView1.Columns("Name").Width = 150
                ' These columns stay in the bound table but are hidden, so they remain available
                ' to code while the grid shows a shorter list.
                GridView1.Columns("GroupName").Visible = False
                GridView1.Columns("Bank").Visible = False
                GridView1.Columns("Branch").Visible = False
                GridView1.Columns("DealerType").Visible = False
                GridView1.Columns("StateCode").Visible = False
                GridView1.Columns("InterState").Visible = False
                GridView1.Columns("RepCode").Visible = False
                GridView1.Columns("CreditLimit").Visible = False
                GridView1.Columns("CreditPeriod").Visible = False
                GridView1.Columns("Discount").Visible = False
                GridView1.Columns("RegNo").Visible = False
                GridView1.ExpandAllGroups()

                GridView1.Appearance.GroupPanel.BackColor = Color.Yellow
                GridView1.FocusedRowHandle = Mrow
                GridView1.Focus()


            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Disables OK while a load runs so that a second click cannot start another one.
    ''' </summary>
    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        Dim DropStr As New IO.StringWriter
        Dim dt As New DataTable
        BtnOk.Enabled = False

        Try
            If Ledflg = True Then
                ' The trimmed string is converted to Double to match Get_ledger's parameter; a
                ' value that is not numeric raises an exception on this call.
                Call Get_ledger(Trim(LedCode))
                BtnOk.Enabled = True
            Else
                Call Load_Details()
                BtnOk.Enabled = True
            End If
        Finally
            BtnOk.Enabled = True
        End Try


    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        ' Dispose follows Close so the form's controls are released when this button closes it.
        Me.Dispose()

    End Sub

    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' For these three columns a value that rnull turns into 0.0 shows as a blank cell
            ' instead of a zero.
            If e.Column.Name = "colSales" Or e.Column.Name = "colCost" Or e.Column.Name = "colGp" Then
                If rnull(e.Value) = 0.0 Then e.DisplayText = ""
            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub txtBc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The print header puts the firm name above the title, with m_Date written as a two-digit
        ' day, two-digit month and four-digit year.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm + vbCrLf + "Customer List as on " + Format(m_Date, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridControl1.Click
    End Sub

    Private Sub LedView_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles LedView.CustomColumnDisplayText
        Try
            ' Works like GridView1's handler, but for the ledger's amount, tax and discount
            ' columns.
            If e.Column.Name = "colAmount" Or e.Column.Name = "colTax" Or e.Column.Name = "colDiscount" Then
                If rnull(e.Value) = 0.0 Then e.DisplayText = ""
            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Switches the grid to LedView and sets up its formats, grouping and totals; setting Ledflg
    ''' lets Escape in LedView return to the list.
    ''' </summary>
    Private Sub Get_ledger(ByVal code As Double)
        Dim Numb As Integer = 0
        Dim dts As New DataTable
        Dim Ds As New DataSet

        Ledflg = True
        Numb = 0

        LedView.Columns.Clear()
        ' The grid is bound to a new, empty table before the view is switched and its columns are
        ' set up by name.
        GridControl1.DataSource = dts
        GridControl1.MainView = LedView
        LedView.Columns("Free").Visible = False
        LedView.Columns("Code").Visible = False
        LedView.Columns("Product").Width = 200
        LedView.Columns("Qty").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Quantity and pack use m_Iqtypos decimals; money columns use m_IDecpos.
        LedView.Columns("Qty").DisplayFormat.FormatString = "N" + Trim(Str(m_Iqtypos))
        LedView.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Rate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Rate").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        LedView.Columns("Rate").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Pack").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Pack").DisplayFormat.FormatString = "N" + Trim(Str(m_Iqtypos))
        LedView.Columns("Pack").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Amount").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        LedView.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Discount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Discount").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        LedView.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Tax").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Tax").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        LedView.Columns("Tax").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Net").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Net").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        LedView.Columns("Net").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        ' LedCode is placed in the header that LedView prints.
        LedView.OptionsPrint.RtfPageHeader = m_sFirm + vbCrLf + "Sales Register Detailed of Bill No. " + LedCode
        Dim ACamtItem As New DevExpress.XtraGrid.GridGroupSummaryItem()
        ACamtItem.FieldName = "Amount"
        ACamtItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' Each group summary item sums one field and shows the sum in the group footer under that
        ' column, not in the group row.
        ACamtItem.ShowInGroupColumnFooter = LedView.Columns("Amount")
        'Custom format. Supported by first 8 summary types 
        ACamtItem.DisplayFormat = "Total {0:n" + m_IDecpos.ToString + "}"
        LedView.GroupSummary.Add(ACamtItem)
        ' Besides the per-group sum, each of these columns also gets a view-wide sum in the
        ' footer.
        LedView.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "Total: {0:n" + m_IDecpos.ToString + "}"

        Dim discamtItem As New DevExpress.XtraGrid.GridGroupSummaryItem()
        discamtItem.FieldName = "Discount"
        discamtItem.SummaryType = DevExpress.Data.SummaryItemType.Sum

        discamtItem.ShowInGroupColumnFooter = LedView.Columns("Discount")

        ' Discount, Tax and Net sums show only the number, without the "Total" prefix used for
        ' Amount.
        discamtItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
        LedView.GroupSummary.Add(discamtItem)
        LedView.Columns.ColumnByFieldName("Discount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum

        LedView.Columns.ColumnByFieldName("Discount").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"

        Dim VatamtItem As New DevExpress.XtraGrid.GridGroupSummaryItem()
        VatamtItem.FieldName = "Tax"
        VatamtItem.SummaryType = DevExpress.Data.SummaryItemType.Sum

        VatamtItem.ShowInGroupColumnFooter = LedView.Columns("Tax")

        VatamtItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
        LedView.GroupSummary.Add(VatamtItem)

        LedView.Columns.ColumnByFieldName("Tax").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Tax").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"

        Dim NetamtItem As New DevExpress.XtraGrid.GridGroupSummaryItem()
        NetamtItem.FieldName = "Net"
        NetamtItem.SummaryType = DevExpress.Data.SummaryItemType.Sum

        NetamtItem.ShowInGroupColumnFooter = LedView.Columns("Net")

        NetamtItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
        LedView.GroupSummary.Add(NetamtItem)
        LedView.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"

        ' Groups the rows by the first column of the ledger view; each group then gets its own set
        ' of sums.
        LedView.Columns(0).GroupIndex = 0
        ' Expanding every group shows all detail rows right away instead of only the group
        ' headers.
        LedView.ExpandAllGroups()

    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Crow follows every focus change, including those made by code, such as GridV setting
        ' FocusedRowHandle.
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown


    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub LedView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        ' Escape here leaves the ledger view; the form-level handler ignores this Escape because
        ' Ledflg is still True when it runs.
        If e.KeyCode = Keys.Escape Then
            ' Clearing Ledflg first means the next OK reloads the list and the next form-level
            ' Escape offers to exit.
            Ledflg = False
            GridView1.ExpandAllGroups()
            ' GridV rebinds M_Dt and applies the list layout again, so the list returns without
            ' another service call.
            Call GridV()
            GridView1.Focus()
        Else
        End If

    End Sub

End Class
End Namespace
