Imports DevExpress.Utils
Namespace allaNia
''' <summary>
''' Salesman wise sales (Inventory > Reports > Sales Reports > Sales Man Wise Sales): per salesman
''' (one when its code is given), the sales of the period of each company, group or sub group
''' ticked in the list on the left.
''' </summary>
Public Class SalesmanwiseDetails
    Dim Smdatafn As New ClassSalesmanwiseDetailsfn
    ''' <summary>
    ''' Bound to DgOrd, so each tick edits this table directly, and the whole table is written out
    ''' as XML on OK.
    ''' </summary>
    Private ListDt As New DataTable
    Private ListString As String
    ''' <summary>
    ''' C, G or T as chosen in cmbList; it tells the service how to read the codes in ListString.
    ''' </summary>
    Private Opt As String
    Dim Repdatafn As New ClassSalesManFn
    Dim Repdata As New ClassSalesMan
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Private M_Dt As New DataTable

    Private Sub SalesmanwiseDetails_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub SalesmanwiseDetails_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Return
            End If
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub SalesmanwiseDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        ' Panel1 is 340 narrower than the form to leave room for DgOrd; example: a 1366 wide area
        ' gives a 1026 wide panel and a 1011 wide grid.
        Panel1.Width = Me.Width - 340
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        DgOrd.Height = Panel1.Height
        DtpFr.Value = System.DateTime.Today
        ' When this changes the index, SelectedIndexChanged runs DisplayList, so ListDt and Opt
        ' are filled before the first OK.
        cmbList.SelectedIndex = 0
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        End If
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        BtnOk.Enabled = False
        GridView1.Columns.Clear()
        ' Cleared because NumCol adds fresh group summary items on every run.
        GridView1.GroupSummary.Clear()
        GridControl1.DataSource = Nothing
        M_Dt = New DataTable
        Dim Sw As New System.IO.StringWriter
        ' The whole list with each row's Sel flag goes to the service as XML.
        ListDt.WriteXml(Sw)
        ' ListString carries every row, ticked or not; only the Sel value of each row tells which
        ' are chosen.
        ListString = Sw.ToString()
        ' A blank TxtRc passes an empty rep code to the service along with Opt, the list and the
        ' branch.
        Smdatafn.GetSalesmanWiseDetails(DtpFr.Value, DtPto.Value, Opt, Trim(TxtRc.Text), ListString, Trim(txtBc.Text), M_Dt)
        GridControl1.DataSource = M_Dt
        Try
            NumCol("Qty", m_Iqtypos)
            NumCol("Sales", m_IDecpos)
            NumCol("Cost", m_IDecpos)
            NumCol("Profit", m_IDecpos)
            ' Grouping by SalesMan gives each salesman's sums of Qty, Sales, Cost and Profit in
            ' his group footer, with the grand totals in the view footer.
            GridView1.Columns("SalesMan").GroupIndex = 0
            GridView1.ExpandAllGroups()
            GridView1.Focus()
        Catch ex As Exception
        End Try
        BtnOk.Enabled = True
    End Sub

    ''' <summary>A money or quantity column: right aligned, in Dec places, with its sum in each group and in the footer.</summary>
    Private Sub NumCol(ByVal Nm As String, ByVal Dec As Integer)
        Dim Gsi As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridView1.Columns(Nm).DisplayFormat.FormatType = FormatType.Numeric
        GridView1.Columns(Nm).DisplayFormat.FormatString = "N" & Trim(Str(Dec))
        GridView1.Columns(Nm).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns(Nm).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        Gsi.FieldName = Nm
        Gsi.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' Puts each salesman's sum under this column in the group footer.
        Gsi.ShowInGroupColumnFooter = GridView1.Columns(Nm)
        Gsi.DisplayFormat = "{0:n" & Dec.ToString & "}"
        GridView1.GroupSummary.Add(Gsi)
        ' The column's own summary item gives the grand total in the view footer.
        GridView1.Columns(Nm).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(Nm).SummaryItem.DisplayFormat = "{0:n" & Dec.ToString & "}"
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(txtBc, "")
        End If
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        If Len(Trim(txtBc.Text)) = 0 Then
            Exit Sub
        End If
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then
            e.Cancel = True
        Else
            LblBc.Text = Brdata.Brnm
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "Sales Man Wise Sales from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>The companies (C), groups (G) or sub groups (T) of cmbList, each ticked at first.</summary>
    Private Sub DisplayList()
        ' Index 0 is companies, 1 groups, and any other index sub groups.
        If cmbList.SelectedIndex = 0 Then
            Opt = "C"
        ElseIf cmbList.SelectedIndex = 1 Then
            Opt = "G"
        Else
            Opt = "T"
        End If
        ' A new table on each choice drops the ticks made for the previous one.
        ListDt = New DataTable
        Smdatafn.GetList(Opt, ListDt)
        Dim MyDataColumn As New DataColumn("Sel")
        MyDataColumn.DataType = Type.GetType("System.Boolean")
        ' Adding a column with a default to a filled table gives every existing row that value, so
        ' every entry starts ticked; a Boolean column shows as a check box.
        MyDataColumn.DefaultValue = True
        ListDt.Columns.Add(MyDataColumn)
        DgOrd.DataSource = ListDt
        With DgOrd.Columns
            ' The code is hidden but stays in ListDt and so in the XML sent on OK.
            .Item("code").Visible = False
            .Item("Name").Width = 220
            .Item("Name").HeaderText = "Description"
            ' Only Sel can be edited, so the names in the list cannot be changed.
            .Item("Name").ReadOnly = True
        End With
    End Sub

    Private Sub cmbList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbList.SelectedIndexChanged
        Call DisplayList()
    End Sub

    Private Sub ChkSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSel.CheckedChanged
        For Each r As DataGridViewRow In DgOrd.Rows
            ' Writing through the bound rows sets Sel in ListDt for every entry, ticking or
            ' unticking all at once.
            r.Cells("Sel").Value = ChkSel.Checked
        Next
    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the rep search for TxtRc.
            m_srchRepMas(TxtRc)
        End If
    End Sub

    ''' <summary>A blank rep takes every rep. An unknown one keeps the focus in the box.</summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' Cleared first, so a blank or unknown rep leaves no stale name beside the box.
        LblRc.Text = ""
        If Len(Trim(TxtRc.Text)) = 0 Then
            Exit Sub
        End If
        Repdatafn.GetRepMas(TxtRc.Text, Repdata)
        If Repdata.CRM_EXIST Then
            LblRc.Text = Repdata.CRM_NM
        Else
            e.Cancel = True
        End If
    End Sub
End Class
End Namespace
