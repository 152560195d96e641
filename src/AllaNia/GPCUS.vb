Imports DevExpress.Utils
Namespace allaNia
''' <summary>
''' Customer wise GP (Inventory > Reports > GP Reports > Customer Wise GP): per customer, the
''' sales of the period, their cost and the profit. Enter on a customer shows the same for each
''' product sold to that customer (LedView); Escape goes back.
''' </summary>
Public Class GPCUS
    ''' <summary>
    ''' True while LedView shows one customer's products. Escape, printing and the product view act
    ''' on it.
    ''' </summary>
    Dim Ledflg As Boolean
    ''' <summary>
    ''' The focused row handle in the customer grid. Enter uses it to pick the customer, and Escape
    ''' from LedView uses it to focus that customer again.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' The code of the customer last opened, used in the product print header.
    ''' </summary>
    Dim LedCode As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' The customer rows of the last BtnOk load, kept so that Escape from the products restores
    ''' them without calling the service again.
    ''' </summary>
    Private M_Dt As New DataTable

    Private Sub GPCUS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub GPCUS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' While a customer's products show, Escape goes back to the customers (LedView_KeyDown).
            If Ledflg = False AndAlso MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Outside buttons, Enter acts as Tab.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Return
            End If
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub GPCUS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        ' The grid is made 15 narrower than the panel. Only the from date is set here, to today.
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
        ' Columns and group summaries are cleared first because NumCol adds a new group summary
        ' item on every call; without the clear, repeated loads would pile up totals.
        GridView1.Columns.Clear()
        GridView1.GroupSummary.Clear()
        GridControl1.DataSource = Nothing
        M_Dt = New DataTable
        ' The view returns to the customer level even if products were showing.
        Ledflg = False
        GridControl1.MainView = GridView1
        Try
            ' If the call throws, the message is shown and M_Dt stays the new empty table, so the
            ' grid shows nothing.
            M_Dt = DbService1.fvGetCUSWISEGP(m_InvConstring, Format(DtpFr.Value, "yyyy-MM-dd"), Format(DtPto.Value, "yyyy-MM-dd"), Trim(txtBc.Text), "<SERVICE_USER>", "<SERVICE_PASSWORD>").Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)
        End Try
        GridControl1.DataSource = M_Dt
        ' An empty table has no Qty column, so the first NumCol fails and the rest of the
        ' formatting is skipped.
        Try
            NumCol("Qty", m_Iqtypos)
            NumCol("Sales", m_IDecpos)
            NumCol("Cost", m_IDecpos)
            NumCol("Profit", m_IDecpos)
            GridView1.Columns("Customer").Width = 250
            GridView1.Focus()
        Catch ex As Exception
        End Try
        BtnOk.Enabled = True
    End Sub

    ''' <summary>A money or quantity column: right aligned, in Dec places, with its sum in each group and in the footer.</summary>
    Private Sub NumCol(ByVal Nm As String, ByVal Dec As Integer)
        Dim Gsi As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridView1.Columns(Nm).DisplayFormat.FormatType = FormatType.Numeric
        ' Str puts a leading space before a positive number and Trim removes it: Dec 2 gives " 2",
        ' then "2", then "N2".
        GridView1.Columns(Nm).DisplayFormat.FormatString = "N" & Trim(Str(Dec))
        GridView1.Columns(Nm).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns(Nm).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        Gsi.FieldName = Nm
        Gsi.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' The group sum is shown in the group footer under the column itself.
        Gsi.ShowInGroupColumnFooter = GridView1.Columns(Nm)
        Gsi.DisplayFormat = "{0:n" & Dec.ToString & "}"
        GridView1.GroupSummary.Add(Gsi)
        ' The footer holds the total of the whole column.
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
            ' An unknown branch keeps focus in the box. An empty box passes without a lookup.
            e.Cancel = True
        Else
            LblBc.Text = Brdata.Brnm
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Printing follows the level on screen. At product level LedView is printed, with the
        ' customer's code in the header.
        If Ledflg = True Then
            LedView.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "Customer Wise GP of " & LedCode & " from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
            LedView.ShowRibbonPrintPreview()
            Exit Sub
        End If
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "Customer Wise GP from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The customer code is taken from the row in Crow, trimmed, and kept in LedCode for
            ' printing.
            LedCode = Trim(RnullS(GridView1.GetRowCellValue(Crow, "Code")))
            Call Get_Products(LedCode)
        End If
    End Sub

    ''' <summary>The products sold to customer Cucod in the period, in LedView.</summary>
    Private Sub Get_Products(ByVal Cucod As String)
        Dim Getdb As New DataTable
        Try
            Getdb = DbService1.fvGetCUSPROWISEGP(m_InvConstring, Format(DtpFr.Value, "yyyy-MM-dd"), Format(DtPto.Value, "yyyy-MM-dd"), Trim(txtBc.Text), Cucod, "<SERVICE_USER>", "<SERVICE_PASSWORD>").Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)
            ' If the fetch fails, Ledflg stays False and the customers stay on screen.
            Exit Sub
        End Try
        Ledflg = True
        ' The columns are cleared so that LedView builds them from this customer's table.
        LedView.Columns.Clear()
        GridControl1.DataSource = Getdb
        GridControl1.MainView = Me.LedView
        For Each Nm As String In New String() {"Qty", "Sales", "Cost", "Profit"}
            LedView.Columns(Nm).DisplayFormat.FormatType = FormatType.Numeric
            ' Qty takes m_Iqtypos places and the money columns take m_IDecpos: with m_Iqtypos 3,
            ' Qty uses "N3".
            LedView.Columns(Nm).DisplayFormat.FormatString = "N" & Trim(Str(If(Nm = "Qty", m_Iqtypos, m_IDecpos)))
            LedView.Columns(Nm).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            ' The footer sums here keep the grid's default format because no DisplayFormat is set.
            LedView.Columns(Nm).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Next
        LedView.Columns("Product").Width = 250
        LedView.Focus()
    End Sub

    Private Sub LedView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Back to the customers as last loaded.
            Ledflg = False
            ' M_Dt is bound again as it was last loaded, and focus returns to the customer that
            ' was opened.
            GridControl1.DataSource = M_Dt
            GridControl1.MainView = Me.GridView1
            GridView1.FocusedRowHandle = Crow
            GridView1.Focus()
        End If
    End Sub
End Class
End Namespace
