' Shows a list of suppliers in a DevExpress grid, loaded on request from a web service. Pressing
' the OK button runs Load_Details, which fetches the table into M_Dt, and then GridV, which binds
' the table and lays out GridView1. Ledflg is shared by the Escape handlers: Escape asks before
' closing the form only while Ledflg is False, and leaving LedView with Escape sets it back to
' False and rebuilds the main view. Enter moves focus to the next control, as Tab does.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Namespace allaNia
Public Class Suplist
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Crow As Integer
    Dim LedCode As String
    Dim Ledflg As Boolean

    Dim M_Dt As New DataTable
    Dim Mrow As Integer

    Public Sub Clearall()

    End Sub

    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BatchStock_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' While Ledflg is True, Escape does nothing here, so it cannot close the form while
            ' LedView is in use.
            If Ledflg = False Then
                If (MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)) = MsgBoxResult.Yes Then
                    Me.Close()
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ' Buttons and grids keep Enter for themselves, so no Tab is sent to them.
            If TypeOf (Me.ActiveControl) Is Button Or TypeOf (Me.ActiveControl) Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Sizes the form to the screen's working area, then sets the panel 20 pixels narrower and
        ' 150 shorter than the form, and the grid 15 pixels narrower than the panel.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        ' Index 0 is the only CmbView choice that GridV lays out.
        CmbView.SelectedIndex = 0
        Mrow = 0
        Clearall()
    End Sub

    Private Sub Load_Details()

        ' Both views lose their columns here, so the grid builds new columns from the new table
        ' when GridV binds it.
        GridView1.Columns.Clear()
        LedView.Columns.Clear()

        Dim Ds As New DataSet
        Dim Dno, Damt, Dper, TotSales As Double
        Dim i As Integer

        Dno = 0
        TotSales = 0
        Damt = 0
        Dper = 0
        i = 0
        GridControl1.DataSource = Nothing

        DbService1.Url = Module1.m_URL
        M_Dt.Clear()
        ' M_Dt gets a new table, and then the result set's first table replaces it, so no rows are
        ' kept from an earlier load.
        M_Dt = New DataTable
        Ds = DbService1.fvGetMasterlist(m_Constring, "rpt_suplist", "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        M_Dt = Ds.Tables(0)
        GridV()
    End Sub
    Private Sub GridV()
        Dim StartRow As Integer
        StartRow = 0
        ' The data is bound before the layout steps, because they look up GridView1 columns by the
        ' field names of the bound table.
        GridControl1.DataSource = M_Dt
        Try

            If (CmbView.SelectedIndex = 0) Then
                GridControl1.MainView = GridView1
                GridView1.Columns("CreditPeriod").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns("CreditPeriod").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("CreditPeriod").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("CreditPeriod").DisplayFormat.FormatString = "N0"

                GridView1.Columns("CreditLimit").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns("CreditLimit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("CreditLimit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                ' The decimal places come from m_IDecpos. Str puts a leading space before a
                ' positive number and Trim removes it, so 2 gives "N2", which shows 1234.5 as
                ' "1,234.50".
                GridView1.Columns("CreditLimit").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))


                GridView1.Columns("Discount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("Discount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("Discount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

                GridView1.Columns("Name").Width = 150
                ' These fields stay in the data but are not shown. CreditLimit, CreditPeriod and
                ' Discount are formatted above and then hidden here.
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
                ' Mrow is set to 0 on load, so focus starts on the first row.
                GridView1.FocusedRowHandle = Mrow
                GridView1.Focus()
            End If

        Catch ex As Exception

        End Try


    End Sub
    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim x1 As IO.StringWriter

        Dim dtSalesJournal As New DataTable

        x1 = New System.IO.StringWriter

        ' The button stays disabled while the load runs. Finally enables it again even when the
        ' load fails, and the error text is shown in a message box.
        BtnOk.Enabled = False
        Try
            Load_Details()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            BtnOk.Enabled = True
        End Try

    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' A zero in the Sales, Cost or Gp columns is shown as a blank cell, not as 0, when
            ' rnull of the cell value is 0.
            If e.Column.Name = "colSales" Or e.Column.Name = "colCost" Or e.Column.Name = "colGp" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The printed page header is the firm name and, on a second line, the report title with
        ' m_Date in day/month/year form.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Supplier List as on " & Format(m_Date, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub LedView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles LedView.CustomColumnDisplayText
        Try
            ' LedView blanks zero values in its Discount, CreditPeriod and CreditLimit columns, in
            ' the same way as the main view.
            If e.Column.Name = "colDiscount" Or e.Column.Name = "colCreditPeriod" Or e.Column.Name = "colCreditLimit" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Crow keeps the handle of the current row in GridView1.
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub LedView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' This clears Ledflg, so the next Escape on the form asks to exit. It then lays out
            ' GridView1 again and moves focus back to it.
            Ledflg = False
            GridView1.ExpandAllGroups()
            GridV()
            GridView1.Focus()
        End If
    End Sub
End Class
End Namespace
