' Shows a pivot report of amounts by business unit and branch, split into Assets and Liabilities
' and grouped by group and account head. The user picks a unit, a date range and whether the
' figures are cumulative, then presses OK. If the system setting ClstkCal is 1, OK first fetches
' stock positions for all branches and posts them back to the service as XML, once for each needed
' date. It then fetches the report rows and copies them into M_Dt, which feeds the pivot grid. The
' appearance and display-text handlers then style each cell as it is drawn.
Imports DevExpress.XtraPivotGrid

Namespace allaNia
Public Class BRBSHEET

    Dim Brdata As New ClassBranch
    Dim BrdataFn As New ClassBranchFn
    Dim cusdata As New ClassAcmas
    Dim cusdatafn As New ClassAcmasFn
    Dim Repdatafn As New ClassSalesManFn
    Dim Repdata As New ClassSalesMan
    ''' <summary>
    ''' Backing table for the pivot grid; Btnok_Click replaces it with a fresh instance on every
    ''' run.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' These fields are rebuilt on every OK click; CustomAppearance compares cell values against
    ''' fieldCategoryName and fieldGROUPName, so those two must refer to the fields currently in the
    ''' grid.
    ''' </summary>
    Private fieldCategoryName As New PivotGridField
    Private fieldTypeName As New PivotGridField
    Private fieldProductName As New PivotGridField
    Private fieldGROUPName As New PivotGridField
    Private fieldUnit As New PivotGridField
    Private fieldCLB As New PivotGridField
    Private fieldCREDIT As New PivotGridField
    Private fieldFlag As New PivotGridField
    Private fieldExtendedPrice As New PivotGridField

    Private Sub PivotGridControl1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Form4_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub TxtRc_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The grid is sized from the working area, leaving 20 pixels of width and 150 of height
        ' for the surrounding controls.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        PivotGridControl1.Width = Me.Width - 20
        PivotGridControl1.Height = Me.Height - 150
        PivotGridControl1.BestFit()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        txtBc.Text = ""
        txtBc_Validating(Me, Nothing)
        ' The from date starts at the accounting start date held in m_Sysc.
        MskDtf.Value = m_Sysc.AcStartDate

    End Sub


    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the business unit search for this box.
                m_SrchBUNIT(txtBc, "")
            End If
        Catch

        End Try
    End Sub


    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            ' Val turns non-numeric text into 0, and that is the code looked up.
            BrdataFn.GetBunit(Val(txtBc.Text), Brdata)
            If Brdata.BuExits = False Then
                ' An unknown unit keeps focus in the box until a valid code is entered. Lookup
                ' errors are reported and also keep focus in the box.
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Bunm
        Catch ex As Exception
            LblBc.Text = ""
            MsgBox(ex.Message)
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub


    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim DtSet As New DataSet
        Dim DTable As New DataTable
        Dim DtTable1 As New DataTable
        Dim ds As New DataSet
        Dim FieldCalpc As PivotGridField
        Dim dy As DateTime
        Dim xmlSWrite As System.IO.StringWriter
        xmlSWrite = New System.IO.StringWriter()

        Dim jnk As String
        jnk = "Businiess Unit"

        DbService1.Url = m_URL
        ' When ClstkCal is 1, stock values are posted before the report is read, so the report
        ' sees them.
        If m_Sysc.ClstkCal = 1 Then
            If ChkCum.Checked = False Then
                ' Non-cumulative runs also post values for the day before the from date, which act
                ' as the opening position for the range.
                dy = DateAdd(DateInterval.Day, -1, MskDtf.Value)
                ds = DbService1.fvGetSTOCKPOSTALLBRANCHES(m_InvConstring, Format(dy, "yyyy-MM-dd"))
                DtTable1 = ds.Tables(0)
                ' The table is renamed so that WriteXml writes its rows under the element name
                ' "Table".
                DtTable1.TableName = "Table"
                DtTable1.WriteXml(xmlSWrite)
                DbService1.fbAdd_CLVALall(xmlSWrite.ToString(), Format(dy, "yyyy-MM-dd"), m_Constring)
            End If
            ds = New DataSet
            DtTable1 = New DataTable
            ' A new writer is needed here; reusing the old one would append the second table's XML
            ' to the first.
            xmlSWrite = New System.IO.StringWriter()

            ds = DbService1.fvGetSTOCKPOSTALLBRANCHES(m_InvConstring, Format(MskDtt.Value, "yyyy-MM-dd"))
            DtTable1 = ds.Tables(0)
            DtTable1.TableName = "Table"
            DtTable1.WriteXml(xmlSWrite)
            DbService1.fbAdd_CLVALall(xmlSWrite.ToString(), Format(MskDtt.Value, "yyyy-MM-dd"), m_Constring)
        End If


        DTable.Clear()
        DtSet.Clear()
        PivotGridControl1.DataSource = Nothing
        PivotGridControl1.Fields.Clear()
        M_Dt.Clear()
        ' Assigning a new table drops the columns and rows of the previous run before the schema
        ' is added again.
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Unit", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("BRANCH", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Typ", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("ac_gc", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("AC_NM", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("CLB", GetType(Double)))
        DbService1.Url = m_URL
        ' The cumulative flag goes to the service as 1 or 0. An empty unit box sends Val("") = 0
        ' as the unit code.
        DtSet = DbService1.fvGetBRBsheet(m_Constring, IIf(ChkCum.Checked = True, 1, 0), Format(m_Sysc.AcStartDate, "yyyy-MM-dd").ToString, Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), Val(txtBc.Text))

        DTable = DtSet.Tables(0)
        For Each drow As DataRow In DTable.Rows
            ' Rows with type code "2" are labelled Liabilities; any other code, including an empty
            ' one, is labelled Assets.
            If RnullS(drow.Item("t_tc")) = "2" Then

                ' The label for liabilities is stored with its leading space, so it shows in the
                ' grid with that space.
                M_Dt.Rows.Add(RnullS(drow.Item("lbu_nm")), RnullS(drow.Item("lbr_nm")), " Liabilites", RnullS(drow.Item("t_lgnm")), RnullS(drow.Item("t_ldes")), rnull(drow.Item("t_lamt")))
            Else
                M_Dt.Rows.Add(RnullS(drow.Item("lbu_nm")), RnullS(drow.Item("lbr_nm")), "Assets", RnullS(drow.Item("t_lgnm")), RnullS(drow.Item("t_ldes")), rnull(drow.Item("t_lamt")))
            End If
        Next
        PivotGridControl1.DataSource = M_Dt

        fieldTypeName = New PivotGridField()
        With fieldTypeName
            ' Row levels nest in AreaIndex order: type, then group, then account head.
            .Area = DevExpress.XtraPivotGrid.PivotArea.RowArea
            .AreaIndex = 0
            .Caption = "Description"

            .FieldName = "Typ"
        End With

        fieldGROUPName = New PivotGridField()
        With fieldGROUPName
            .Area = DevExpress.XtraPivotGrid.PivotArea.RowArea
            .AreaIndex = 1
            .Caption = "GROUP"

            .FieldName = "ac_gc"
        End With

        fieldCategoryName = New PivotGridField()
        With fieldCategoryName
            .Area = DevExpress.XtraPivotGrid.PivotArea.RowArea
            .AreaIndex = 2
            .Caption = "A/C Head"

            .FieldName = "AC_NM"
        End With

        fieldUnit = New PivotGridField()
        With fieldUnit
            ' Columns nest as business unit, then branch, and CLB is summed in the data area.
            .Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
            .AreaIndex = 0
            .Caption = jnk

            .FieldName = "Unit"
        End With


        fieldProductName = New PivotGridField()
        With fieldProductName
            .Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
            .AreaIndex = 1
            .Caption = "BRANCH"

            .FieldName = "BRANCH"
        End With

        fieldExtendedPrice = New PivotGridField()
        With fieldExtendedPrice
            .Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
            .AreaIndex = 0
            .Caption = "Amount"

            .FieldName = "CLB"
        End With
        fieldExtendedPrice.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' The decimal places come from m_IDecpos; for example, 2 gives "n2", so 1234.5 shows as
        ' 1,234.50.
        fieldExtendedPrice.CellFormat.FormatString = "n" & m_IDecpos.ToString

        PivotGridControl1.OptionsView.ShowRowGrandTotals = False
        PivotGridControl1.Fields.AddRange(New PivotGridField() {fieldTypeName, fieldGROUPName, fieldCategoryName, fieldUnit, fieldProductName, fieldExtendedPrice})
        ' The fields collection is searched by field name, and the group level is collapsed, so
        ' the report opens showing group totals until a group is expanded.
        FieldCalpc = PivotGridControl1.Fields("ac_gc")
        FieldCalpc.CollapseAll()

        PivotGridControl1.BestFit()


        PivotGridControl1.Refresh()
    End Sub

    Private Sub MskDtf_ValueChanged(sender As Object, e As EventArgs) Handles MskDtf.ValueChanged

    End Sub

    Private Sub PivotGridControl1_CustomAppearance(sender As Object, e As DevExpress.XtraPivotGrid.PivotCustomAppearanceEventArgs) Handles PivotGridControl1.CustomAppearance
        ' Cells whose account head or group value, trimmed, is "Net Profit" are drawn green and
        ' bold; "Net Loss" cells are drawn red and bold.
        If Trim(RnullS(e.GetFieldValue(fieldCategoryName))) = "Net Profit" Or Trim(RnullS(e.GetFieldValue(fieldGROUPName))) = "Net Profit" Then
            e.Appearance.ForeColor = System.Drawing.Color.Green
            e.Appearance.FontStyleDelta = FontStyle.Bold


        ElseIf Trim(RnullS(e.GetFieldValue(fieldCategoryName))) = "Net Loss" Or Trim(RnullS(e.GetFieldValue(fieldGROUPName))) = "Net Loss" Then
            e.Appearance.ForeColor = System.Drawing.Color.Red
            e.Appearance.FontStyleDelta = FontStyle.Bold

        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PivotGridControl1.ShowRibbonPrintPreview()
    End Sub
    Private Sub ChartControl1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub PivotGridControl1_CustomCellDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraPivotGrid.PivotCellDisplayTextEventArgs) Handles PivotGridControl1.CustomCellDisplayText
        ' Any cell whose display text rnull reads as zero is shown blank, so zero amounts leave
        ' empty cells.
        If rnull(e.DisplayText) = 0 Then e.DisplayText = ""
    End Sub

    Private Sub PivotGridControl1_Click_1(sender As Object, e As EventArgs) Handles PivotGridControl1.Click

    End Sub

    Private Sub ChkCum_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCum.CheckedChanged
        ' The from date is hidden in cumulative mode. Btnok_Click still sends its value to the
        ' report service, but skips the day-before stock posting.
        If ChkCum.Checked = True Then
            LblDtf.Visible = False
            MskDtf.Visible = False
        Else
            LblDtf.Visible = True
            MskDtf.Visible = True
        End If
    End Sub
End Class
End Namespace
