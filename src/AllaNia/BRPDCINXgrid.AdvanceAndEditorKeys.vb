' Handles the advance-adjustment panel and the editor key routing for a bill collection form. The
' advance button reads the focused bill in ColGrid and fetches unadjusted receipts for the entered
' code from the web service. It loads them into DgvAdv with a Sel checkbox column, shows FraAdv
' and locks FraCol. Clicks on DgvAdv toggle Sel and rerun Calc_Advtotal, which caps selected
' amounts at the remaining bill balance; saving or exiting hides the panel and re-enables FraCol.
' The constructor hooks GridView2's ShownEditor so that each active editor forwards F2, F3 and F8
' to GridView2_KeyDown.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.DataRow
Imports System.Windows.Forms.DataGridViewCell
Imports System.Windows.Forms.DataGridView
Imports System.Drawing.Color
Imports DevExpress.XtraGrid.Views.Base
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository


Namespace allaNia
Partial Public Class BRPDCINXgrid
    Inherits System.Windows.Forms.Form

    Dim EditDt As New DataTable
    Dim RtcOUtdt As New DataTable

    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn


    Dim RctData As New ClassRctVou
    Dim RctDataFn As New ClassRctVouFn

    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn

    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn

    Dim SpDt As New DataTable

    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    Dim M_VehRDt As New DataTable

    ''ADV
    Private Sub BtnAdv_Click(sender As Object, e As EventArgs) Handles BtnAdv.Click
        Dim Advdt As New DataTable
        Dim Coldt As New DataTable
        Dim dc As DataColumn
        Dim drow As DataRow
        Dim dsMst As DataSet

        ' Without a current row there is no bill to adjust, and the method leaves before FraCol is
        ' disabled, so the form stays usable.
        If ColGrid.CurrentRow Is Nothing Then Exit Sub
        FraCol.Enabled = False
        Dim TotCredMst As Double = 0

        ' The outstanding amount is billamt minus adjamt minus disamt, e.g. 1000 - 200 - 50 = 750;
        ' Calc_Advtotal uses this label as its starting balance.
        Lbladvbill.Tag = Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billno").Value))
        LblBillamt.Text = rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("adjamt").Value) - rnull(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("disamt").Value)
        LblBillamt.Text = TransformN(Val(LblBillamt.Text), 12, m_IDecpos, True, "")
        ' CDate throws if billdt is empty or not a date, so the row must carry a valid bill date.
        LblBillamt.Tag = Format(CDate(Trim(RnullS(ColGrid.Rows(ColGrid.CurrentRow.Index).Cells("billdt").Value))), "yyyy-MM-dd")
        DbService1.Url = m_URL
        Dim dsXML As String
        ''CREDITOR
        dsXML = DbService1.GetUNADJRCT(m_Constring, "2000-01-01", Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBc.Text), Trim(Lblslno.Tag), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        dsMst = XMLToDataSet(dsXML, "")

        Advdt = New DataTable
        Advdt.Columns.Add(New DataColumn("Date", GetType(String)))
        Advdt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        Advdt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        Advdt.Columns.Add(New DataColumn("Amount", GetType(String)))
        Advdt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        Advdt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        Advdt.Columns.Add(New DataColumn("Adjamt", GetType(String)))
        Advdt.Columns.Add(New DataColumn("lesn", GetType(String)))
        Coldt = dsMst.Tables(0)
        For Each drow In Coldt.Rows
            TotCredMst = TotCredMst + rnull(drow("co_amt"))
            Dim VtypChar As String

            VtypChar = RnullS(drow("co_vtyp"))

            ' Two-digit voucher type codes become short display prefixes; any other code keeps its
            ' raw value, so type "05" with voucher 123 shows as "Jv 123".
            Select Case RnullS(drow("co_vtyp"))
                Case "01"
                    VtypChar = "Rv"
                Case "02"
                    VtypChar = "Sv"
                Case "03"
                    VtypChar = "Pv"
                Case "04"
                    VtypChar = "Pu"
                Case "05"
                    VtypChar = "Jv"
                Case "06"
                    VtypChar = "Pr"
                Case "07"
                    VtypChar = "Sr"
            End Select

            ' Only the first 10 characters of co_dt are parsed as the date. Adjamt starts at 0,
            ' and the raw type and voucher number sit in hidden columns to identify the receipt.
            Advdt.Rows.Add(Format(CDate(Mid(RnullS(drow("co_dt")), 1, 10)), "yyyy/MM/dd"),
                           VtypChar & " " & RnullS(drow("co_vn")),
                            RnullS(drow("le_rn")),
                           TransformN(rnull(drow("co_amt")), 13, m_IDecpos, True, ""),
                           RnullS(drow("co_vtyp")),
                           RnullS(drow("co_vn")),
                           0, rnull(drow("le_sn")))

        Next
        ' Calc_Advtotal and DgvAdv_MouseClick compare this Boolean column with True to decide
        ' which receipts are adjusted.
        dc = New DataColumn("Sel")
        dc.DataType = System.Type.GetType("System.Boolean")
        dc.DefaultValue = False
        Advdt.Columns.Add(dc)

        DgvAdv.DataSource = Advdt
        DgvAdv.EnableHeadersVisualStyles = False
        DgvAdv.ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
        DgvAdv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgvAdv.Columns
            .Item("s_VOU").Visible = False
            .Item("S_VTYP").Visible = False
            .Item("adjamt").Visible = False
            .Item("lesn").Visible = False
            .Item("sel").Width = 40
        End With
        ' The grid is read-only, so Sel changes only through DgvAdv_MouseClick setting the cell in
        ' code.
        DgvAdv.ReadOnly = True
        FraAdv.Visible = True
        ' The first calculation runs with nothing selected, so the balance shows the full
        ' outstanding amount.
        Calc_Advtotal()
    End Sub

    ''' <summary>
    ''' Rows are walked in grid order, and each selected receipt's amount is capped at the balance
    ''' still left. Example: bill 750 with receipts 500 and 400 selected gives 500 then 250, leaving
    ''' a balance of 0; any later selected row is capped to 0.
    ''' </summary>
    Private Sub Calc_Advtotal()
        Try
            Dim cnt As Integer = 0
            Dim total As Double = 0
            Dim AdjSum As Double
            Dim row As DataGridViewRow

            ' The balance restarts from the outstanding amount on every call, so each toggle
            ' recomputes all rows from scratch.
            LblBillbal.Text = LblBillamt.Text
            For Each row In DgvAdv.Rows
                cnt += 1
                If row.Cells("sel").Value = True Then
                    row.Cells("adjamt").Value = rnull(row.Cells("amount").Value)
                Else
                    row.Cells("adjamt").Value = 0
                End If
                AdjSum = rnull(row.Cells("adjamt").Value)
                If AdjSum > 0 Then
                    If AdjSum > Val(LblBillbal.Text) Then
                        AdjSum = Val(LblBillbal.Text)
                        row.Cells("adjamt").Value = AdjSum
                    End If
                End If
                total += AdjSum
                LblBilladjust.Text = TransformN(total, 13, m_IDecpos, True, "")
                ' The balance label is refreshed inside the loop so that the next row's cap sees
                ' the reduced balance.
                LblBillbal.Text = TransformN(Val(LblBillamt.Text) - Val(LblBilladjust.Text), 12, m_IDecpos, True, "")
            Next
        Catch
            ' On any error the message is shown, and the labels keep whatever the loop had
            ' reached.
            MessageBox.Show(Err.Description)
        End Try

    End Sub
    ''' <summary>
    ''' Closes the panel without reloading bills and returns control to the collection grid.
    ''' </summary>
    Private Sub BtnAdvExit_Click(sender As Object, e As EventArgs) Handles BtnAdvExit.Click
        FraAdv.Visible = False
        FraCol.Enabled = True
        ColGrid.Focus()
    End Sub
    ''' <summary>
    ''' The advance table is written to XML under the name "Table", then the bills for the focused
    ''' GridView2 row (handle plus one) are reloaded through Get_Bills.
    ''' </summary>
    Private Sub BtnAdvsave_Click(sender As Object, e As EventArgs) Handles BtnAdvsave.Click
        Dim tw As New System.IO.StringWriter
        Dim tw1 As New System.IO.StringWriter
        Dim dt As New DataTable

        ' DataSource is the Advdt table built by BtnAdv_Click.
        dt = DgvAdv.DataSource
        dt.TableName = "Table"
        dt.WriteXml(tw)

        FraAdv.Visible = False
        FraCol.Enabled = True
        Get_Bills(GridView2.FocusedRowHandle + 1, Trim(Lblslno.Tag), Trim(TxtBc.Text), Val(LblCabank.Tag), Val(TxtBc.Tag))
        ColGrid.Focus()
    End Sub


    Private Sub DgvAdv_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvAdv.MouseClick
        If DgvAdv.CurrentRow Is Nothing Then Exit Sub
        ' Clicks on headers or on empty space give a negative RowIndex and are ignored, so only a
        ' hit on a row toggles Sel.
        If DgvAdv.HitTest(e.X, e.Y).RowIndex < 0 Then Exit Sub
        If DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = False
        Else

            DgvAdv.Rows(DgvAdv.CurrentRow.Index).Cells("Sel").Value = True

        End If

        Calc_Advtotal()

    End Sub


    Private Sub ColGrid_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
      Handles ColGrid.CellMouseClick

        ' Column index 11 is treated as the Sel column. When Sel is already true the click clears
        ' Adjamt; otherwise Adjamt takes the full BillAmt. RefreshEdit redisplays the cell before
        ' Calc_Coltotal sums.
        If e.ColumnIndex = 11 AndAlso e.RowIndex >= 0 Then
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
            Else
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ColGrid.RefreshEdit()
            Calc_Coltotal()
        End If
    End Sub
    Private Sub txtcode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles CmdDelete.Click

    End Sub

    ''' <summary>
    ''' With the flag set to "A", F3 runs the account search, which returns its result in LblError.
    ''' That result is copied into the focused row's AcCode and the sender's text. F4 goes straight
    ''' to GridView2_KeyDown.
    ''' </summary>
    Private Sub CellKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "A" Then
                LblError.Text = ""
                m_SrchAcmas(LblError, "")
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), LblError.Text)
                sender.text = LblError.Text
            End If
            ' Cleared after every F3, so the next search runs only if Editor_KeyDown sets the flag
            ' again.
            sSrchFlg = ""
        ElseIf e.KeyCode = Keys.F4 Then

            GridView2_KeyDown(Me, e)

        End If

    End Sub
    Private Sub CellKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    Public Sub New()
        InitializeComponent()

        ' Attached after InitializeComponent so that GridView2 already exists.
        AddHandler GridView2.ShownEditor, AddressOf GridView2_ShownEditor
    End Sub

    Private Sub GridView2_ShownEditor(ByVal sender As Object, ByVal e As EventArgs)
        Dim gridView As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If gridView IsNot Nothing Then
            Dim edit = gridView.ActiveEditor
            If edit IsNot Nothing Then
                ' Removing before adding keeps exactly one subscription when the same editor is
                ' shown again, so a key is not handled twice.
                RemoveHandler edit.KeyDown, AddressOf Editor_KeyDown
                AddHandler edit.KeyDown, AddressOf Editor_KeyDown


            End If
        End If
    End Sub
    ''' <summary>
    ''' F3 sets sSrchFlg to "A" before forwarding, which enables the search path for that key; F8
    ''' and F2 are forwarded unchanged.
    ''' </summary>
    Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            sSrchFlg = "A"
            GridView2_KeyDown(Me, e)
        End If
        If e.KeyCode = Keys.F8 Then

            GridView2_KeyDown(Me, e)
        End If
        If e.KeyCode = Keys.F2 Then
            GridView2_KeyDown(Me, e)
        End If
    End Sub
    Private Sub GridView2_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView2.FocusedRowChanged
        ' Totals are recomputed whenever focus moves to another row.
        Calc_Total()

    End Sub
End Class
End Namespace
