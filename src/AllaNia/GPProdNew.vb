Imports DevExpress.Utils
Namespace allaNia
''' <summary>
''' Product wise GP (Inventory > Reports > GP Reports > Product Wise GP): per product, the
''' quantity sold in the period, its sales value, its cost and the profit.
''' </summary>
Public Class GPProdNew
    ''' <summary>
    ''' Its GetProGp loads the product rows into the table it is given.
    ''' </summary>
    Dim Csrdatafn As New ClassSalesReportfn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' The rows of the last load, replaced with a new table on every BtnOk.
    ''' </summary>
    Private M_Dt As New DataTable

    Private Sub GPProdNew_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub GPProdNew_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape asks before closing. Outside buttons, Enter acts as Tab.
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

    Private Sub GPProdNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        ' The panel is made 20 narrower and 150 shorter than the form, and the grid 15 narrower
        ' than the panel. Only the from date is set, to today.
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        DtpFr.Value = System.DateTime.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' The branch box shows only with branch accounting. A set m_BranchCode fixes it, and a set
        ' m_UserBranch also disables it.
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
        ' Clearing is needed before a reload because NumCol adds a group summary item on every
        ' call.
        GridView1.Columns.Clear()
        GridView1.GroupSummary.Clear()
        GridControl1.DataSource = Nothing
        M_Dt = New DataTable
        ' GetProGp is given both dates as Date values, unlike the formatted text the service calls
        ' use, together with the trimmed branch code.
        Csrdatafn.GetProGp(DtpFr.Value, DtPto.Value, M_Dt, Trim(txtBc.Text))
        GridControl1.DataSource = M_Dt
        ' If the table lacks a column such as Qty, formatting stops at that column without any
        ' message.
        Try
            NumCol("Qty", m_Iqtypos)
            NumCol("Sales", m_IDecpos)
            NumCol("Cost", m_IDecpos)
            NumCol("Profit", m_IDecpos)
            GridView1.Columns("Product").Width = 250
            GridView1.Focus()
        Catch ex As Exception
        End Try
        BtnOk.Enabled = True
    End Sub

    ''' <summary>A money or quantity column: right aligned, in Dec places, with its sum in each group and in the footer.</summary>
    Private Sub NumCol(ByVal Nm As String, ByVal Dec As Integer)
        Dim Gsi As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridView1.Columns(Nm).DisplayFormat.FormatType = FormatType.Numeric
        ' Str gives " 2" for Dec 2; Trim removes the space, so the format is "N2".
        GridView1.Columns(Nm).DisplayFormat.FormatString = "N" & Trim(Str(Dec))
        GridView1.Columns(Nm).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns(Nm).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        Gsi.FieldName = Nm
        Gsi.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' The group sum shows in the group footer under this column, and the column footer shows
        ' the grand total.
        Gsi.ShowInGroupColumnFooter = GridView1.Columns(Nm)
        Gsi.DisplayFormat = "{0:n" & Dec.ToString & "}"
        GridView1.GroupSummary.Add(Gsi)
        GridView1.Columns(Nm).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(Nm).SummaryItem.DisplayFormat = "{0:n" & Dec.ToString & "}"
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(txtBc, "")
        End If
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        ' An empty box passes. An unknown branch keeps focus in the box. A known branch shows its
        ' name.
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
        ' The print header is the firm name, then on a new line the period with both dates in
        ' dd/MM/yyyy.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "Product Wise GP from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
