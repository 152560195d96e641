' Produces a balance report in a pivot grid for either a branch or a business unit. A unit code is
' checked against a lookup that also fills a name label. The OK button then asks a web service for
' a dataset of opening balance, debit, credit and closing balance per account between two dates.
' Every run clears the grid and rebuilds all of its fields: account group and head on rows, the
' BRANCH column across, and the four amounts as data. Print and close act on the grid and the
' form.
Imports DevExpress.XtraPivotGrid
Namespace allaNia
Public Class BRBALNEW
    ''' <summary>
    ''' Brdata is filled by BrdataFn.GetBunit during validation; its BuExits flag decides acceptance
    ''' and Bunm feeds the label.
    ''' </summary>
    Dim Brdata As New ClassBranch
    Dim BrdataFn As New ClassBranchFn
    Dim cusdata As New ClassAcmas
    Dim cusdatafn As New ClassAcmasFn
    Dim Repdatafn As New ClassSalesManFn
    Dim Repdata As New ClassSalesMan
    Private Sub PivotGridControl1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Form4_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub TxtRc_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
        With PivotGridControl1
            ' The grid is sized from the form size set just above, so this must follow the form
            ' resize.
            .Width = Me.Width - 20
            .Height = Me.Height - 150
            .BestFit()
        End With

        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL

        txtBc.Text = "1"

        ' Validation runs here with no event arguments, so an unknown code cannot cancel anything
        ' and simply leaves the label blank.
        txtBc_Validating(Me, Nothing)

        ' The from-date starts at the accounting start date; the to-date keeps its designer value.
        Me.MskDtf.Value = m_Sysc.AcStartDate
    End Sub


    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown

        Try

            ' F3 opens the business-unit search for this box; any error from the search is
            ' swallowed.
            If e.KeyCode = Keys.F3 Then
                Call m_SrchBUNIT(txtBc, "")
            End If

        Catch ex As System.Exception

        End Try

    End Sub

    Private Sub txtBc_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating

        Try

            ' A blank code is accepted without a lookup, so the label keeps its previous text.
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub

            ' Val reads only the leading number, so "12A" looks up unit 12 and non-numeric text
            ' looks up 0.
            Call BrdataFn.GetBunit(CInt(Val(txtBc.Text)), Brdata)

            ' An unknown code cancels validation, so focus stays in the box until it is corrected.
            If Not Brdata.BuExits Then
                e.Cancel = True
                Exit Sub
            End If

            LblBc.Text = Brdata.Bunm

        Catch ex As System.Exception
            If e IsNot Nothing Then e.Cancel = True
        End Try

    End Sub

   
    Private Sub Btnok_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim header As String
        Dim gr As New DataSet
        Dim dt As New DataTable
        Dim pivotGridField8, pivotGridField3, pivotGridField4, pivotGridField13, PivotGridField1, PivotGridField2, PivotGridField7 As PivotGridField
        If OptBranch.Checked = True Then
            header = "Branch"
        Else
            header = "Businiess Unit"
        End If
        dt.Clear()
        gr.Clear()
        ' The data source and fields are cleared first so repeated clicks rebuild the grid instead
        ' of stacking duplicate fields.
        Me.PivotGridControl1.DataSource = Nothing
        PivotGridControl1.Fields.Clear()
        Me.DbService1.Url = m_URL

        If OptBranch.Checked = True Then
            ' Dates go to the service as yyyy/MM/dd text, and the code is parsed the same way as
            ' in validation.
            gr = DbService1.Rpt_BranchBal(m_Constring, CInt(Val(txtBc.Text)), Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), "service_user", "<SERVICE_PASSWORD>")
        Else
            gr = DbService1.Rpt_BunitBal(m_Constring, CInt(Val(txtBc.Text)), Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), "service_user", "<SERVICE_PASSWORD>")
        End If
        
        ' Only the first table of the returned dataset is shown.
        dt = gr.Tables(0)
        PivotGridControl1.DataSource = dt
        PivotGridField7 = New PivotGridField()
        With PivotGridField7
            .Area = DevExpress.XtraPivotGrid.PivotArea.RowArea
            ' AreaIndex sets nesting: group (0) is the outer row level and account head (1) the
            ' inner one.
            .AreaIndex = 0

            .Caption = "GROUP"

            .FieldName = "ac_gc"
        End With

        PivotGridField1 = New PivotGridField()
        With PivotGridField1
            .Area = DevExpress.XtraPivotGrid.PivotArea.RowArea
            .AreaIndex = 1

            .Caption = "A/C Head"

            .FieldName = "AC_NM"
        End With
        PivotGridField2 = New PivotGridField()
        With PivotGridField2
            .Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
            .AreaIndex = 0

            ' Both report modes pivot on the BRANCH column; only the caption changes with the
            ' option.
            .Caption = header


            .FieldName = "BRANCH"
        End With
        pivotGridField8 = New PivotGridField()
        With pivotGridField8
            .Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
            ' Data fields appear in AreaIndex order: opening balance, debit, credit, closing
            ' balance.
            .AreaIndex = 0
            .Caption = "OP-Balance"

            .FieldName = "OPB"
        End With
        pivotGridField3 = New PivotGridField()
        With pivotGridField3
            .Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
            .AreaIndex = 1
            .Caption = "Debit"

            .FieldName = "DEBIT"
        End With
        pivotGridField4 = New PivotGridField()
        With pivotGridField4
            .Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
            .AreaIndex = 2
            .Caption = "Credit"

            .FieldName = "CREDIT"
        End With
        pivotGridField13 = New PivotGridField()
        With pivotGridField13
            .Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
            .AreaIndex = 3
            .Caption = "CL-Balance"

            .FieldName = "CLB"
        End With

        pivotGridField8.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' The format is "n" plus the decimal-place setting; with m_IDecpos = 2 it becomes "n2",
        ' showing 1234.5 as 1,234.50 with culture separators.
        pivotGridField8.CellFormat.FormatString = "n" & m_IDecpos.ToString

        pivotGridField3.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        pivotGridField3.CellFormat.FormatString = "n" & m_IDecpos.ToString

        pivotGridField4.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        pivotGridField4.CellFormat.FormatString = "n" & m_IDecpos.ToString

        pivotGridField13.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        pivotGridField13.CellFormat.FormatString = "n" & m_IDecpos.ToString

        PivotGridControl1.Fields.AddRange(New DevExpress.XtraPivotGrid.PivotGridField() {PivotGridField7, PivotGridField1, PivotGridField2, pivotGridField8, pivotGridField3, pivotGridField4, pivotGridField13})
        ' BestFit runs after the fields are added so columns size to the loaded values.
        PivotGridControl1.BestFit()
        PivotGridControl1.Refresh()
    End Sub

 
    Private Sub MskDtf_ValueChanged(sender As Object, e As EventArgs) Handles MskDtf.ValueChanged

    End Sub

    Private Sub MskDtt_ValueChanged(sender As Object, e As EventArgs) Handles MskDtt.ValueChanged

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        PivotGridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub ChartControl1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Dispose()
    End Sub

    Private Sub PivotGridControl1_CustomCellDisplayText(sender As Object, e As PivotCellDisplayTextEventArgs) Handles PivotGridControl1.CustomCellDisplayText
        ' A cell whose display text rnull maps to 0 is drawn blank.
        If rnull(e.DisplayText) = 0 Then
            e.DisplayText = ""
        End If
    End Sub

    Private Sub PivotGridControl1_Click_1(sender As Object, e As EventArgs) Handles PivotGridControl1.Click

    End Sub
End Class

End Namespace
