' Closes the cash counter that is open for a user by counting notes and coins. Entering a user ID
' looks up the open counter, keeps its ID in m_couid and its opening amount in Opb, then rebuilds
' the shared Vdt as a denomination grid. Grid edits recompute each line amount and the total.
' Printing saves the counted grid as XML through CLOSECOUNTER, then prints a closing summary
' report. Vdt first holds the lookup result and then the grid, so the counter fields must be read
' before Load_Details replaces it.
Imports System.Math
Imports System.IO.StringWriter
Imports VB = Microsoft.VisualBasic
Imports System.IO
Namespace allaNia
Public Class CounterClose
    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    Dim Userdata As New ClassUser
    Dim UserdataFn As New ClassUserFn
    ''' <summary>
    ''' The counter lookup fills this table, Load_Details replaces it with the denomination grid,
    ''' and BtnPrint reads the bound grid table back into it.
    ''' </summary>
    Dim Vdt As New DataTable
    ''' <summary>
    ''' Opening amount of the open counter, taken from ct_amt and passed to the report as OPB.
    ''' </summary>
    Dim Opb As Double

    Private Sub AlteaPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles AlteaPanel1.Paint

    End Sub
    Public Sub Clearall()

        DtpFr.Value = System.DateTime.Today
        Vdt.Clear()
        DgvSalesMan.DataSource = Vdt

        ' Setting Text here does not run the counter lookup. That happens only on Validating or
        ' CmdSaleok.
        txtUserID.Text = m_LogedinUser
      
    End Sub
    Private Sub Salesmanwise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Clearall()
    End Sub
   
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrint.Click
        If MsgBox("Confirm", (MsgBoxStyle.YesNo + (MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2))) = MsgBoxResult.No Then
        Else
            BtnPrint.Enabled = False
            Dim retStr As New StringWriter

            ' Both commits are needed so that a quantity still being typed reaches the bound
            ' DataTable and the recomputed amounts before the table is serialized.
            DgvSalesMan.EndEdit()
            Calc_Total()
            Me.BindingContext(DgvSalesMan.DataSource).EndCurrentEdit()

            Vdt = DgvSalesMan.DataSource
            ' WriteXml needs a table name, and each row is written as an element with this name.
            Vdt.TableName = "Table"
            Vdt.WriteXml(retStr)
           
            ' Passes the user, the date as yyyy-MM-dd, the grid XML and the counter ID. After the
            ' report prints, the form closes and End stops the application.
            Call Csrdatafn.CLOSECOUNTER(Trim(txtUserID.Text), Format(DtpFr.Value, "yyyy-MM-dd"), retStr.ToString(), m_couid)
            View_SalesManWise()
            MsgBox("Saved")
            Me.Close()
            End
        End If

    End Sub
    Public Sub Load_Details()
        Dim dt1 As New DataTable
        Vdt = New DataTable
        Vdt.Clear()
        ' All four columns hold strings, so Calc_Total converts quantity and denomination before
        ' multiplying. D_DENOM is hidden but sets each row's amount.
        Vdt.Columns.Add(New DataColumn("D_DES", GetType(String)))
        Vdt.Columns.Add(New DataColumn("D_DENOM", GetType(String)))
        Vdt.Columns.Add(New DataColumn("D_QTY", GetType(String)))
        Vdt.Columns.Add(New DataColumn("D_AMT", GetType(String)))
        ' Each row gets only a description and a denomination. Quantity and amount stay empty
        ' until the user types a count.
        Vdt.Rows.Add("500 X", 500)
        Vdt.Rows.Add("200 X", 200)
        Vdt.Rows.Add("100 X", 100)
        Vdt.Rows.Add("50 X", 50)
        Vdt.Rows.Add("10 X", 10)
        Vdt.Rows.Add("5 X", 5)
        Vdt.Rows.Add("1 X", 1)
        Vdt.Rows.Add("0.50 X", 0.5)
        Vdt.Rows.Add("0.25 X", 0.25)
        DgvSalesMan.DataSource = Vdt
        DgvSalesMan.EnableHeadersVisualStyles = False
        DgvSalesMan.ColumnHeadersDefaultCellStyle.BackColor = (System.Drawing.Color.SteelBlue)
        DgvSalesMan.ColumnHeadersDefaultCellStyle.ForeColor() = System.Drawing.Color.White
        With DgvSalesMan.Columns
            .Item("D_DES").Width = 100
            .Item("D_DES").HeaderText = "Description"
            .Item("D_DES").ReadOnly = True
            .Item("D_DENOM").Width = 200
            .Item("D_DENOM").Visible = False
            .Item("D_QTY").Width = 100
            .Item("D_QTY").HeaderText = "QTY"
            .Item("D_QTY").DisplayIndex = 2
            .Item("D_AMT").HeaderText = "Amount"
            .Item("D_AMT").Width = 100
            .Item("D_AMT").ReadOnly = True
            .Item("D_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str puts a leading space before positive numbers, so LTrim is needed. With m_IDecpos
            ' of 2 the format becomes N2.
            .Item("D_AMT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

        End With
        Calc_Total()
    End Sub
    Private Sub Calc_Total()
        Dim Tot_Amt As Double = 0
        Dim tot_qty As Double = 0
        Dim row As DataGridViewRow
        Dim tot_val As Double = 0.0
        DgvSalesMan.Refresh()

        For Each row In DgvSalesMan.Rows
            ' Rows with a blank quantity are skipped, so their amount is neither recomputed nor
            ' totaled. For example, 3 in the 500 row and 4 in the 10 row give amounts of 1500 and
            ' 40 and a total of 1540.
            If Len(Trim(RnullS(row.Cells("D_QTY").Value))) <> 0 Then
                row.Cells("D_AMT").Value = rnull(row.Cells("D_QTY").Value) * rnull(row.Cells("D_DENOM").Value)
                tot_val = rnull(tot_val) + rnull(row.Cells("D_AMT").Value)
                Tot_Amt = rnull(Tot_Amt) + rnull(row.Cells("D_AMT").Value)
            End If
          
        Next

        Me.LblTotal.Text = Trim(TransformN(tot_val, 12, m_IDecpos, True, ""))
    End Sub
    Public Sub View_SalesManWise()
        Dim vfrm = New Rpt_Viewer
        Dim oRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim dts As DataTable, dtstot As DataTable
        

        dts = New DataTable
        dtstot = New DataTable
        Call Csrdatafn.GetCounterSummary(Trim(txtUserID.Text), m_couid, dtstot)

        Dim RptPath As String = Application.StartupPath & "\Reports"
        oRpt.Load(Application.StartupPath & "\Reports\countersummary.rpt")
        oRpt.SetDataSource(dtstot)
        ' The heading joins the date as dd-MM-yy with the counter ID. Str leaves a leading space
        ' before the ID.
        oRpt.SetParameterValue("hdg", "Closing Summary on " & Format(DtpFr.Value, "dd-MM-yy") & ":" & Str(m_couid))
        oRpt.SetParameterValue("firm", Trim(m_sFirm))
        oRpt.SetParameterValue("firmadd", Trim(m_sFirmAdd))
        oRpt.SetParameterValue("OPB", Opb)
        ' The collected amount is read back from the label text with Val rather than recomputed.
        oRpt.SetParameterValue("COLAMT", Val(LblTotal.Text))
        ' Prints one copy, uncollated, pages 1 to 999.
        oRpt.PrintToPrinter(1, False, 1, 999)

    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        ' Disposes the form without the confirmation or save that BtnPrint performs.
        Me.Dispose()
    End Sub

    Private Sub CmdSaleok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSaleok.Click

        Call Csrdatafn.GetCounterOpen(Me.txtUserID.Text, Vdt)
        If Vdt.Rows.Count > 0 Then
            ' Only the first row is used if the lookup returns several.
            m_couid = rnull(Vdt.Rows(0).Item("ct_id"))
            Opb = rnull(Vdt.Rows(0).Item("ct_amt"))
            BtnPrint.Enabled = True
        Else
            MsgBox("No Counter opened for this User")
            BtnPrint.Enabled = False
        End If

        ' Runs even when no counter is found, so the grid is always reset while printing stays
        ' disabled.
        Load_Details()

    End Sub

    Private Sub AlteaPanel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles AlteaPanel2.Paint

    End Sub

    Private Sub DgvSalesMan_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvSalesMan.CellValidating
        ' This fires before the edited value is committed, so the total can lag by one edit until
        ' Enter, a row change or printing recomputes it.
        Calc_Total()
    End Sub

    Private Sub txtUserID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUserID.Validating
        ' Repeats the CmdSaleok lookup, so leaving the user box also loads the counter.
        Call Csrdatafn.GetCounterOpen(Me.txtUserID.Text, Vdt)
        If Vdt.Rows.Count > 0 Then
            m_couid = rnull(Vdt.Rows(0).Item("ct_id"))
            Opb = rnull(Vdt.Rows(0).Item("ct_amt"))
            BtnPrint.Enabled = True
        Else
            MsgBox("No Counter opened for this User")
            BtnPrint.Enabled = False
        End If

        Load_Details()
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub TxtTfr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTfr.TextChanged
        Calc_Total()
    End Sub

    Private Sub DgvSalesMan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvSalesMan.KeyDown
        If e.KeyCode = Keys.Enter Then
            Calc_Total()
        End If
    End Sub

    Private Sub DgvSalesMan_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvSalesMan.RowEnter
        Calc_Total()
    End Sub

    Private Sub txtUserID_TextChanged(sender As Object, e As EventArgs) Handles txtUserID.TextChanged

    End Sub
End Class
End Namespace
