' Shows the collection entries behind one account line in a DevExpress grid, with amount totals
' and a print preview. Form load, leaving the code box and the OK button all call LoadDgvStock. It
' builds a query from the SC or SD type label and the credit or debit amount label, runs it
' through the DBService web service, and copies the rows into the six-column m_Stock table. Gridv
' then binds m_Stock, sets captions, number formats and sums, and refocuses row Mrow. Mrow is
' updated only when Enter is pressed in the grid, from the row Crow tracked by FocusedRowChanged.
#Region "Imports"
Imports System.Drawing
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Ionic.Zip
Imports allaNia.DBService
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data.Summary
#End Region

Namespace allaNia
Public Class ModelCOLTRA

#Region "Variable declaration"
    ''' <summary>
    ''' Row handle that Gridv refocuses after each rebind; it starts at 0, so the first load focuses
    ''' the first row.
    ''' </summary>
    Dim Mrow As Integer
    Dim Crow As Integer
    ''' <summary>
    ''' While True, Escape does not close the form; only the LedView Escape handler sets it back to
    ''' False.
    ''' </summary>
    Dim Ledflg As Boolean
    Public Billtype As Integer
    Public Costprice As Integer
    Public Editright As Integer
    Dim Srv As New DBService.DBService
#End Region

    ''' <summary>
    ''' Each activation restores the form from minimized or maximized to its normal size.
    ''' </summary>
    Private Sub Stock_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadDgvStock()
    End Sub
    'Loading the stock 
    Public Sub LoadDgvStock()
        Dim sqstr As String
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim tot_amt As Double



        Try

            Dim objRd As DataRow

            tot_amt = 0

            sqstr = ""


            ds = New DataSet
            dt = New DataTable
            dt.Clear()
            ' m_Stock is rebuilt with a fresh schema on every call, so repeated reloads never add
            ' duplicate columns or keep old rows.
            m_Stock = New DataTable

            m_Stock.Clear()


            m_Stock.Columns.Add(New DataColumn("Date", GetType(String)))
            m_Stock.Columns.Add(New DataColumn("VouNo", GetType(String)))
            m_Stock.Columns.Add(New DataColumn("Type", GetType(String)))
            m_Stock.Columns.Add(New DataColumn("RefNo", GetType(String)))
            m_Stock.Columns.Add(New DataColumn("RefDate", GetType(Date)))
            m_Stock.Columns.Add(New DataColumn("Amount", GetType(Double)))
            Srv.Url = m_URL
            ' A nonzero credit amount (SC) or debit amount (SD) selects the cheque query:
            ' collection rows joined to ledger rows on type, voucher and serial number. The box
            ' text is matched to co_bno and its Tag to co_cod. Otherwise rows are read by voucher
            ' number and type.
            If LblUntyp.Text = "SC" Then 'collection 
                If Val(LblCramt.Text) <> 0 Then
                    sqstr = "select CO_DT, co_vn,co_vtyp,le_rn,le_chdt,co_amt from col with (nolock),ledger with (nolock) " & _
                         "where co_vtyp=le_vtyp and co_vn=le_vn and co_sn=le_sn" & _
                         " and co_bno='" & Replace(Trim(TxtCode.Text), "'", "''") & "' " & _
                         " and convert(char,co_bdt,111)='" & Replace(LblDt.Text, "'", "''") & "'" & _
                         " and co_cod='" & Replace(Trim(TxtCode.Tag), "'", "''") & "' order by co_dt"
                Else
                    ' co_bno and co_bdt are aliased as le_rn and le_chdt so the row loop below can
                    ' read the same column names whichever query ran.
                    sqstr = "select co_dt,co_vn,co_vtyp,co_bno le_rn ,co_bdt le_chdt,co_amt from col with (nolock) " & _
                                          "where co_vn=" & Val(LblVouno.Text) & " and co_vtyp='" & Replace(Trim(Lblvtyp.Text), "'", "''") & "'  " & _
                                          " and co_cod='" & Replace(Trim(TxtCode.Tag), "'", "''") & "' order by co_dt"
                End If
            ElseIf LblUntyp.Text = "SD" Then
                If Val(Lbldramt.Text) <> 0 Then
                    sqstr = "select CO_DT, co_vn,co_vtyp,le_rn,le_chdt,co_amt from col with (nolock),ledger with (nolock) " & _
                        "where co_vtyp=le_vtyp and co_vn=le_vn and co_sn=le_sn" & _
                        " and co_bno='" & Replace(Trim(TxtCode.Text), "'", "''") & "' " & _
                        " and convert(char,co_bdt,111)='" & Replace(LblDt.Text, "'", "''") & "'" & _
                        " and co_cod='" & Replace(Trim(TxtCode.Tag), "'", "''") & "' order by co_dt"
                Else
                    sqstr = "select co_dt,co_vn,co_vtyp,co_bno le_rn ,co_bdt  le_chdt ,co_amt from col with (nolock) " & _
                                       "where co_vn=" & Val(LblVouno.Text) & " and co_vtyp='" & Replace(Trim(Lblvtyp.Text), "'", "''") & "'  " & _
                                       " and co_cod='" & Replace(Trim(TxtCode.Tag), "'", "''") & "' order by co_dt"

                End If
            End If

            ds = Srv.fvGetAQUERY(m_Constring, sqstr, "SERVICE_USER_PLACEHOLDER", "SERVICE_PASSWORD_PLACEHOLDER")
            dt = ds.Tables(0)


            For Each objRd In dt.Rows
                ' co_dt is stored as dd-MM-yyyy text, so the Date column sorts as text, not by
                ' date; RefDate keeps the raw date value.
                m_Stock.Rows.Add(Format(objRd("co_dt"), "dd-MM-yyyy"), RnullS(objRd("co_vn")), RnullS(objRd("co_vtyp")), RnullS(objRd("le_rn")), objRd("le_chdt"), rnull(objRd("co_amt")))
            Next

            ' Columns are cleared so the grid regenerates them from the new m_Stock schema when
            ' Gridv rebinds.
            LedView.Columns.Clear()
            GridView1.Columns.Clear()

            Gridv()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'bind grid columns to grid control
    Private Sub Gridv()
        GridView1.Columns.Clear()
        ' Setting the source to Nothing first forces a full rebind even though the same m_Stock
        ' object is assigned again.
        GridControl1.DataSource = Nothing
        GridControl1.DataSource = m_Stock

        Try

            GridControl1.MainView = GridView1

            ' Any type other than SC takes the Else branch, where the debit amount decides the
            ' captions, matching the query choice in LoadDgvStock.
            If LblUntyp.Text = "SC" Then 'Collection  
                If Val(LblCramt.Text) <> 0 Then
                    GridView1.Columns("RefNo").Caption = "ChequeNo"
                    GridView1.Columns("RefDate").Caption = "ChequeDate"
                Else
                    GridView1.Columns("RefNo").Caption = "BillNo"
                    GridView1.Columns("RefDate").Caption = "BillDate"
                End If
            Else
                If Val(Lbldramt.Text) <> 0 Then
                    GridView1.Columns("RefNo").Caption = "ChequeNo"
                    GridView1.Columns("RefDate").Caption = "ChequeDate"
                Else
                    GridView1.Columns("RefNo").Caption = "BillNo"
                    GridView1.Columns("RefDate").Caption = "BillDate"
                End If

            End If


            GridView1.Columns("Amount").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            ' Str returns a number with a leading space for the sign, so LTrim is needed: with
            ' m_IDecpos = 2 this gives "N2", and 1234.5 shows as 1,234.50.
            GridView1.Columns("Amount").DisplayFormat.FormatString = "N" & LTrim(Str(m_IDecpos))

            GridView1.GroupSummary.Clear()
            Dim summaryItem1 As New GridGroupSummaryItem
            summaryItem1.FieldName = "Amount"
            summaryItem1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            ' Group sums appear under the Amount column in group footers, and the column footer
            ' carries the overall total, both using the same decimal count.
            summaryItem1.ShowInGroupColumnFooter = GridView1.Columns("Amount")
            summaryItem1.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            GridView1.GroupSummary.Add(summaryItem1)
            GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            GridView1.ExpandAllGroups()

            GridView1.Appearance.GroupPanel.BackColor = Color.Yellow
            GridView1.FocusedRowHandle = Mrow
            GridView1.Focus()

        Catch Ex As Exception

        End Try
    End Sub

    Private Sub Stock_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disabling validation stops closing the form from raising TxtCode validation, which would
        ' otherwise reload the data.
        Me.AutoValidate = AutoValidate.Disable
    End Sub

    Private Sub Stock_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced rather than passed on.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub Stock_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape

                If Ledflg = False Then
                    Me.Close()
                End If

        End Select
    End Sub

    Private Sub btnexit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try

            ' Only the display text changes, so zero amounts show blank while sums still include
            ' them.
            If e.Column.Name = "colAmount" Or e.Column.Name = "colFree" Or e.Column.Name = "colDisPer" Or e.Column.Name = "colDisAmt" Or _
                  e.Column.Name = "colTax" Or e.Column.Name = "colTaxPer" Or e.Column.Name = "colAdditions" Or e.Column.Name = "colTaxAmt" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter records the focused row so the next Gridv call returns focus there.
                Mrow = Crow
        End Select
    End Sub

    Private Sub LedView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        Select Case e.KeyCode
            ' Escape in the ledger view clears Ledflg, so a later Escape can close the form, and
            ' rebinds the main grid.
            Case Keys.Escape
                Ledflg = False
                GridView1.ExpandAllGroups()
                Gridv()
                GridView1.Focus()
        End Select
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                ' F3 opens the account search for the code box.
                m_SrchAcmas(TxtCode, "")
        End Select
    End Sub


    Private Sub TxtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' Leaving the code box reloads the entries, so a changed code takes effect without
        ' pressing OK.
        LoadDgvStock()
    End Sub

    Private Sub GridControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The printed page header is the firm name and a title on two lines, joined by CR LF.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "Adjustment details"
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        LoadDgvStock()

    End Sub
End Class
End Namespace
