Imports DevExpress.XtraPivotGrid
Namespace allaNia
''' <summary>
''' Profit and loss of a period side by side for the branches of a business unit (Branchwise) or for
''' the business units: per group and account its amount in each branch or unit, with the Gross
''' Profit and Net Profit of each.
''' </summary>
Public Class BRPNL
    ''' <summary>
    ''' Brdata receives the business unit found by BrdataFn.GetBunit. Its BuExits and Bunm are read
    ''' after each lookup in txtBc_Validating.
    ''' </summary>
    Dim Brdata As New ClassBranch
    Dim BrdataFn As New ClassBranchFn
    ''' <summary>
    ''' These three fields are kept on the form, not as locals, because CustomAppearance reads row
    ''' and cell values through them. Btnok_Click replaces them on each run.
    ''' </summary>
    Private fieldGroupName As New PivotGridField
    Private fieldCategoryName As New PivotGridField
    Private fieldCLB As New PivotGridField

    Private Sub BRPNL_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BRPNL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
        ' The pivot grid is sized 20 pixels narrower and 150 pixels shorter than the form, which
        ' fills the primary screen's working area.
        With PivotGridControl1
            .Width = Me.Width - 20
            .Height = Me.Height - 150
            .BestFit()
        End With

        LblBc.Text = ""
        DbService1.Url = m_URL

        ' The business unit code starts at 1. The validating handler is then called directly, so
        ' LblBc shows that unit's name before the user types anything.
        txtBc.Text = "1"

        txtBc_Validating(Me, Nothing)

        Me.MskDtf.Value = m_Sysc.AcStartDate
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            ' F3 opens the business unit search, and txtBc is passed to it.
            If e.KeyCode = Keys.F3 Then
                Call m_SrchBUNIT(txtBc, "")
            End If
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub txtBc_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' An empty code is accepted without a lookup, and LblBc keeps its text.
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            ' Val reads the leading number of the text, so "12a" looks up unit 12.
            Call BrdataFn.GetBunit(CInt(Val(txtBc.Text)), Brdata)
            ' An unknown unit cancels validation, which keeps focus in txtBc. LblBc keeps the
            ' previous name.
            If Not Brdata.BuExits Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Bunm
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub Btnok_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim header As String
        Dim gr As New DataSet
        Dim dt As New DataTable
        Dim fieldBranch As PivotGridField
        ' The option sets both the column caption and the service report. Rpt_BranchPNL is used
        ' for the branches of the unit in txtBc, and Rpt_BunitPNL otherwise.
        If OptBranch.Checked = True Then
            header = "Branch"
        Else
            header = "Business Unit"
        End If
        ' The data source and fields are cleared first, so each run builds the layout from scratch
        ' rather than adding to the previous one.
        Me.PivotGridControl1.DataSource = Nothing
        PivotGridControl1.Fields.Clear()
        Me.DbService1.Url = m_URL

        If OptBranch.Checked = True Then
            ' Both dates are sent as yyyy/MM/dd text. Only the first table of the returned DataSet
            ' is shown.
            gr = DbService1.Rpt_BranchPNL(m_Constring, CInt(Val(txtBc.Text)), Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), "service_user", "<SERVICE_PASSWORD>")
        Else
            gr = DbService1.Rpt_BunitPNL(m_Constring, CInt(Val(txtBc.Text)), Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), "service_user", "<SERVICE_PASSWORD>")
        End If

        dt = gr.Tables(0)
        PivotGridControl1.DataSource = dt

        ' SLNO and GR_SN are never shown; their minimum keeps groups and heads in the service's order.
        Dim fieldOrderNumber As New PivotGridField
        fieldOrderNumber.FieldName = "SLNO"
        fieldOrderNumber.Area = PivotArea.DataArea
        fieldOrderNumber.AreaIndex = 1
        fieldOrderNumber.SummaryType = DevExpress.Data.PivotGrid.PivotSummaryType.Min

        Dim fieldOrderNumber1 As New PivotGridField
        fieldOrderNumber1.FieldName = "GR_SN"
        fieldOrderNumber1.Area = PivotArea.DataArea
        fieldOrderNumber1.AreaIndex = 2
        fieldOrderNumber1.SummaryType = DevExpress.Data.PivotGrid.PivotSummaryType.Min

        ' Rows nest account heads under groups. BRANCH values become the columns, and CLB fills
        ' the data cells.
        fieldGroupName = New PivotGridField() With {
            .Area = PivotArea.RowArea,
            .AreaIndex = 0,
            .Caption = "GROUP",
            .FieldName = "ac_gc"
        }
        fieldCategoryName = New PivotGridField() With {
            .Area = PivotArea.RowArea,
            .AreaIndex = 1,
            .Caption = "A/C Head",
            .FieldName = "AC_NM"
        }
        fieldBranch = New PivotGridField() With {
            .Area = PivotArea.ColumnArea,
            .AreaIndex = 0,
            .Caption = header,
            .FieldName = "BRANCH"
        }
        fieldCLB = New PivotGridField() With {
            .Area = PivotArea.DataArea,
            .AreaIndex = 0,
            .Caption = "Amount",
            .Width = 150,
            .FieldName = "CLB"
        }
        ' The group rows follow SLNO and the head rows follow GR_SN.
        fieldGroupName.SortBySummaryInfo.Field = fieldOrderNumber
        fieldCategoryName.SortBySummaryInfo.Field = fieldOrderNumber1

        fieldCLB.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' The number of decimal places comes from m_IDecpos. For example, 2 gives the format "n2",
        ' so 1234.5 shows as 1,234.50.
        fieldCLB.CellFormat.FormatString = "n" & m_IDecpos.ToString
        ' The total across branches for each row is hidden.
        PivotGridControl1.OptionsView.ShowRowGrandTotals = False

        PivotGridControl1.Fields.AddRange(New PivotGridField() {fieldGroupName, fieldCategoryName, fieldBranch, fieldCLB})
        PivotGridControl1.BestFit()
        PivotGridControl1.Refresh()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        PivotGridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' The Gross Profit and Net Profit rows are coloured: red below zero, green otherwise, since the
    ''' display text carries no minus sign.
    ''' </summary>
    Private Sub PivotGridControl1_CustomAppearance(sender As Object, e As PivotCustomAppearanceEventArgs) Handles PivotGridControl1.CustomAppearance
        ' The account head and amount are read through the field objects stored by Btnok_Click.
        ' The head is matched after trimming.
        If Trim(RnullS(e.GetFieldValue(fieldCategoryName))) = "Gross Profit" Or Trim(RnullS(e.GetFieldValue(fieldCategoryName))) = "Net Profit" Then
            ' An amount of exactly zero is not below zero, so it shows in green.
            If rnull(e.GetFieldValue(fieldCLB)) < 0 Then
                e.Appearance.ForeColor = Color.Red
                e.Appearance.FontStyleDelta = FontStyle.Bold
            Else
                e.Appearance.ForeColor = Color.Green
                e.Appearance.FontStyleDelta = FontStyle.Bold
            End If
        End If
    End Sub

    Private Sub PivotGridControl1_CustomCellDisplayText(sender As Object, e As PivotCellDisplayTextEventArgs) Handles PivotGridControl1.CustomCellDisplayText
        ' Minus signs are removed from every cell, so the sign shows only through the colour of
        ' the profit rows. For example, -1,250.00 is shown as 1,250.00.
        e.DisplayText = Replace(RnullS(e.DisplayText), "-", "")
        ' A cell whose text rnull reads as 0 is left blank.
        If rnull(e.DisplayText) = 0.0 Then e.DisplayText = ""
    End Sub
End Class

End Namespace
