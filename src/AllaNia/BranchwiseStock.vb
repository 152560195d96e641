Imports System.IO
Namespace allaNia
''' <summary>
''' Branch stock. For the ticked companies, groups or sub groups it shows one row per product with
''' its stock in packs in each branch as one column per branch, and the total, on the chosen date.
''' </summary>
Public Class BranchwiseStock
    Dim Csrdatafn As New ClassStockReportfn
    ''' <summary>
    ''' ListDt holds the list for the current option plus the Sel column, and DgOrd is bound to it.
    ''' </summary>
    Dim ListDt As New DataTable
    ''' <summary>
    ''' BtnGenerate_Click builds ListString as the XML of the list table, and Load_Details passes it
    ''' to fvGetBranchStockstatement.
    ''' </summary>
    Dim ListString As String
    ''' <summary>
    ''' DisplayList sets Opt to C, G or T for cmbList indexes 0, 1 and 2.
    ''' </summary>
    Dim Opt As String
    Dim M_Dt As New DataTable

    ''' <summary>
    ''' The list is reloaded each time the combo text changes.
    ''' </summary>
    Private Sub cmbList_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbList.TextChanged
        DisplayList()
    End Sub

    Public Sub Clearall()
        DtpFr.Value = Date.Today
        cmbList.SelectedIndex = 0
        DisplayList()
    End Sub

    Private Sub DisplayList()
        ' Any other index leaves Opt at its previous value.
        If cmbList.SelectedIndex = 0 Then
            Opt = "C"
        ElseIf cmbList.SelectedIndex = 1 Then
            Opt = "G"
        ElseIf cmbList.SelectedIndex = 2 Then
            Opt = "T"
        End If
        Csrdatafn.GetList(Opt, ListDt)
        ' Sel, ticked by default, is added before binding so that the grid shows it.
        Dim MyDataColumn As New DataColumn("Sel")
        MyDataColumn.DataType = Type.GetType("System.Boolean")
        MyDataColumn.DefaultValue = True
        ' The check stops Sel from being added a second time when ListDt already has it from an
        ' earlier call.
        If Not ListDt.Columns.Contains("Sel") Then ListDt.Columns.Add(MyDataColumn)
        DgOrd.DataSource = ListDt
        DgOrd.EnableHeadersVisualStyles = False
        DgOrd.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgOrd.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgOrd.Columns
            ' The code column is hidden, but it is still written into the XML sent to the service.
            .Item("code").Visible = False
            .Item("Name").Width = 300
            .Item("Name").HeaderText = "Description"
            .Item("Name").DisplayIndex = 1
            .Item("Name").ReadOnly = True
        End With
        PnlInput.Visible = True
    End Sub

    Private Sub ChkSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSel.CheckedChanged
        ' The box ticks or clears every row in the list at once.
        For Each r As DataGridViewRow In DgOrd.Rows
            r.Cells("Sel").Value = ChkSel.Checked
        Next
    End Sub

    Private Sub BranchStock_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BranchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub BranchStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        ' Clearall loads the default list (index 0) when the form loads.
        Clearall()
    End Sub

    Private Sub Load_Details()
        Dim Tbl As New DataTable
        Dim Dset As DataSet
        Dim Un As Double, Qty As Double
        Dim Row As DataRow = Nothing
        Dim Oldcode As String = ""
        Dim Bc As String
        Dim Branches As New List(Of String)
        GridControl1.DataSource = Nothing
        GridView1.Columns.Clear()
        Try
            ' The URL is set again before each call. ListString must already be filled, which
            ' BtnGenerate_Click does before calling Load_Details.
            DbService1.Url = m_URL
            Dset = DbService1.fvGetBranchStockstatement(m_InvConstring, Format(DtpFr.Value, "yyyy-MM-dd"), Opt, ListString, "SERVICE_USER", "SERVICE_PASSWORD")
            Tbl = Dset.Tables(0)
        Catch ex As Exception
            ' A failed call shows the error message and leaves the grid empty.
            MessageBox.Show(ex.Message & Environment.NewLine)
            Exit Sub
        End Try
        If Tbl.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            ' With no rows, the input panel is shown again so the user can change the selection.
            PnlInput.Visible = True
            Exit Sub
        End If
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("GroupName", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Particulars", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Packing", GetType(String)))
        ' One stock column per branch that holds any of the products.
        For Each R1 As DataRow In Tbl.Rows
            ' Branch codes are trimmed and upper-cased, so "br1 " and "BR1" share one column.
            Bc = UCase(Trim(RnullS(R1("st_brcod"))))
            If Not Branches.Contains(Bc) Then Branches.Add(Bc)
        Next
        Branches.Sort()
        For Each Bc In Branches
            ' Each branch code becomes a column name. Columns.Add rejects a name already in the
            ' table, so a branch code must not match GroupName, Code, Particulars, Packing or
            ' Total.
            M_Dt.Columns.Add(New DataColumn(Bc, GetType(Double)))
        Next
        M_Dt.Columns.Add(New DataColumn("Total", GetType(Double)))
        ' Rows arrive ordered by product, so a product's branches follow one another.
        For Each R1 As DataRow In Tbl.Rows
            ' A row is started whenever pm_cod changes. For example, rows for A/BR1, A/BR2 and
            ' B/BR1 give one row for A and one for B.
            If Oldcode <> RnullS(R1("pm_cod")) Then
                ' Rows.Add fills the first four columns by position. The branch columns and Total
                ' are then set to 0 so the sums below start from numbers.
                Row = M_Dt.Rows.Add(RnullS(R1("NAME")), RnullS(R1("pm_cod")), RnullS(R1("pm_nm")), RnullS(R1("pm_un")))
                For Each Bc In Branches
                    Row(Bc) = 0
                Next
                Row("Total") = 0
                Oldcode = RnullS(R1("pm_cod"))
            End If
            ' pm_un is shown as the packing and also used as the divisor. A pm_un of 0 is treated
            ' as 1.
            Un = IIf(rnull(R1("pm_un")) = 0, 1, rnull(R1("pm_un")))
            ' Stock is turned into packs rounded to 3 decimals. For example, st_qty 30 with pm_un
            ' 12 gives 2.5.
            Qty = Math.Round(rnull(R1("st_qty")) / Un, 3)
            Bc = UCase(Trim(RnullS(R1("st_brcod"))))
            Row(Bc) = rnull(Row(Bc)) + Qty
            Row("Total") = rnull(Row("Total")) + Qty
        Next
        PnlInput.Visible = False
        GridControl1.MainView = GridView1
        GridControl1.DataSource = M_Dt
        ' Total is added to the list so that the same loop formats it with the branch columns.
        Branches.Add("Total")
        For Each Bc In Branches
            GridView1.Columns(Bc).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns(Bc).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(Bc).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            ' Each branch column and Total gets a Sum summary.
            GridView1.Columns(Bc).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Next
        ' Column 0 is GroupName, so products are grouped by group name and every group is
        ' expanded.
        GridView1.Columns(0).GroupIndex = 0
        GridView1.ExpandAllGroups()
    End Sub

    Private Sub BtnGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim selectedMember As StringWriter = New StringWriter()
        Dim listDt1 As DataTable
        BtnOk.Enabled = False
        ' DisplayList bound the grid to ListDt, so this is the same table, with its Sel values as
        ' the user left them.
        listDt1 = DgOrd.DataSource
        ' The whole table is written out, so the service receives every row with its Sel value,
        ' ticked or not.
        listDt1.WriteXml(selectedMember)
        ListString = selectedMember.ToString()
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnList.Click
        PnlInput.Visible = True
        PnlInput.BringToFront()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
