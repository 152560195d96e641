Imports System.IO
Namespace allaNia
''' <summary>
''' Batchwise stock statement. For the ticked companies, groups or sub groups it lists each batch in
''' stock on the chosen date in the branch, with its quantity in packs, rates and purchase value,
''' grouped by the list entry.
''' </summary>
Public Class BatchstockNew
    ''' <summary>
    ''' Csrdatafn supplies both the entries for the selection grid and the rows of the report.
    ''' </summary>
    Dim Csrdatafn As New ClassStockReportfn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim ListDt As New DataTable
    ''' <summary>
    ''' ListString holds the selection grid written as XML, including each row's Sel flag.
    ''' BtnGenerate builds it and Load_Details passes it to GetReport.
    ''' </summary>
    Dim ListString As String
    ''' <summary>
    ''' Opt is C, G or T according to the list type. If cmbList has no valid index, Opt keeps its
    ''' previous value.
    ''' </summary>
    Dim Opt As String
    Dim M_Dt As New DataTable

    ''' <summary>
    ''' Any change of list type reloads the grid. Setting SelectedIndex in Clearall can therefore
    ''' load the list once here and again in its own DisplayList call.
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
        ' The same ListDt is reused on each reload, so Sel is added only when the table does not
        ' already have it.
        If Not ListDt.Columns.Contains("Sel") Then ListDt.Columns.Add(MyDataColumn)
        DgOrd.DataSource = ListDt
        DgOrd.EnableHeadersVisualStyles = False
        DgOrd.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgOrd.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgOrd.Columns
            ' The code column is hidden and Name is read-only, so the Sel tick is the only thing
            ' the user can change.
            .Item("code").Visible = False
            .Item("Name").Width = 300
            .Item("Name").HeaderText = "Description"
            .Item("Name").DisplayIndex = 1
            .Item("Name").ReadOnly = True
        End With
        PnlInput.Visible = True
    End Sub

    Private Sub ChkSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSel.CheckedChanged
        ' Ticking or unticking ChkSel sets every listed row the same way.
        For Each r As DataGridViewRow In DgOrd.Rows
            r.Cells("Sel").Value = ChkSel.Checked
        Next
    End Sub

    Private Sub BatchStock_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub BatchStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form fills the working area, and the panels and grid are sized from it.
        Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' The branch box is shown only under branch accounting. A fixed m_BranchCode locks it to
        ' that branch, and m_UserBranch disables it.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        End If
        ' This fills the branch name label for whichever branch ended up in txtBc.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub Load_Details()
        Dim Tbl As New DataTable
        Dim Un As Double
        ' A new table on each run ensures no rows or columns carry over from the last report.
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("GroupName", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Particulars", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Packing", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Branch", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("BatchNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Expiry", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("BillNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Stock", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("PRate", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("SRate", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("MRP", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Value", GetType(Double)))
        ' Clearing both the source and the view's columns makes GridView1 build its columns again
        ' from the new M_Dt.
        GridControl1.DataSource = Nothing
        GridView1.Columns.Clear()
        Csrdatafn.GetReport(DtpFr.Value, Opt, ListString, Trim(txtBc.Text), Tbl)
        ' When nothing matches, the input panel comes back and the grid stays empty.
        If Tbl.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            PnlInput.Visible = True
            Exit Sub
        End If
        For Each R1 As DataRow In Tbl.Rows
            ' Stock is kept in loose units; packs are shown as in the stock statement.
            Un = IIf(rnull(R1("pm_un")) = 0, 1, rnull(R1("pm_un")))
            ' Values are added by position, so their order must match the columns of M_Dt above.
            M_Dt.Rows.Add(RnullS(R1("NAME")), RnullS(R1("PM_COD")), RnullS(R1("pm_nm")), RnullS(R1("pm_un")), RnullS(R1("st_brcod")),
                          RnullS(R1("st_bn")), RnullS(R1("st_exp")), RnullS(R1("st_rn")), Math.Round(rnull(R1("st_qty")) / Un, 3),
                          rnull(R1("st_prt")), rnull(R1("st_srt")), rnull(R1("st_mrp")), rnull(R1("st_value")))
        Next
        ' The input panel is hidden only when there are rows to show.
        PnlInput.Visible = False
        GridControl1.MainView = GridView1
        GridControl1.DataSource = M_Dt
        For Each C As String In New String() {"Stock", "PRate", "SRate", "MRP", "Value"}
            GridView1.Columns(C).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' The format uses m_IDecpos decimals. For example, 2 gives N2, so 1234.5 shows as
            ' 1,234.50.
            GridView1.Columns(C).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns(C).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(C).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Next
        ' Only Value gets a footer total, using the same number of decimals.
        GridView1.Columns("Value").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns("Value").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        ' Column 0, GroupName, groups the rows by list entry, and every group is opened.
        GridView1.Columns(0).GroupIndex = 0
        GridView1.ExpandAllGroups()
    End Sub

    Private Sub BtnGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim selectedMember As StringWriter = New StringWriter()
        Dim listDt1 As DataTable
        ' The button stays disabled while the XML is written and the report loads, so it cannot be
        ' pressed twice.
        BtnOk.Enabled = False
        listDt1 = DgOrd.DataSource
        listDt1.WriteXml(selectedMember)
        ListString = selectedMember.ToString()
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnList.Click
        PnlInput.Visible = True
        PnlInput.BringToFront()
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            ' F3 opens the branch search, and any error it raises is ignored.
            If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' A blank branch keeps focus in the box.
            If Len(Trim(txtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            ' An unknown branch also keeps focus in the box, and the label keeps the name of the
            ' last valid branch.
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        ' Dispose follows Close, so this instance cannot be shown again.
        Me.Dispose()
    End Sub
End Class
End Namespace
