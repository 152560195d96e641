' Sets up the payment grid on the billing form and keeps its money columns shown with a fixed
' number of decimals. ClearPayFlex replaces Paydt with an empty six-column table of text fields
' and binds it to DgvPay. It then styles the generated columns and subscribes the formatting
' handler. DgvPay_FormatPayText runs as each cell is drawn and rewrites only rate and amount text
' that parses as a number. Both methods take the decimal count from m_IDecpos, so it needs a value
' before the grid draws.
Imports System.Math
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel
Imports QRCoder
Imports System.Drawing.Imaging
Imports Newtonsoft.Json
Namespace allaNia
Partial Public Class TFRBilling
    Inherits System.Windows.Forms.Form

    Private Sub ClearPayFlex()
        ' A fresh table drops every earlier payment row, so calling this method also empties the
        ' grid.
        Paydt = New DataTable
        Paydt.Clear()
        Paydt.Columns.Add(New DataColumn("PAY_COD", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_NM", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_RATE", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_QTY", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_AMT", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_CARDNO", GetType(String)))
        ' Binding creates one grid column per table column with the same name, and the lookups
        ' below rely on those names.
        DgvPay.DataSource = Paydt
        DgvPay.EnableHeadersVisualStyles = False
        DgvPay.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPay.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgvPay.Columns
            .Item("PAY_COD").Width = 70
            .Item("PAY_COD").HeaderText = "Code"
            .Item("PAY_COD").DisplayIndex = 0
            .Item("PAY_cod").ReadOnly = True
            .Item("PAY_NM").Width = 150
            .Item("PAY_NM").HeaderText = "Description"
            .Item("PAY_NM").DisplayIndex = 1
            .Item("PAY_NM").ReadOnly = True
            .Item("PAY_RATE").Width = 75
            .Item("PAY_RATE").HeaderText = "Rate"
            .Item("PAY_RATE").DisplayIndex = 2
            .Item("PAY_RATE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Str puts a leading space before a positive number, so LTrim removes it; with
            ' m_IDecpos of 2 this gives "N2".
            .Item("PAY_RATE").DefaultCellStyle.Format = "N" & (LTrim(Str(m_IDecpos)))
            .Item("PAY_QTY").Width = 45
            .Item("PAY_QTY").HeaderText = "Nos"
            .Item("PAY_QTY").DisplayIndex = 3
            .Item("PAY_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("PAY_QTY").DefaultCellStyle.Format = "N0"
            .Item("PAY_AMT").Width = 90
            .Item("PAY_AMT").HeaderText = "Amount"
            .Item("PAY_AMT").DisplayIndex = 4
            .Item("PAY_AMT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("PAY_AMT").DefaultCellStyle.Format = "N" & (LTrim(Str(m_IDecpos)))
            .Item("PAY_AMT").ReadOnly = True

            ' The card number stays in each row of the table but is hidden in the grid.
            .Item("PAY_CARDNO").Visible = False

        End With
        ' The rate and amount columns hold text, so their decimals are applied when each cell is
        ' drawn.
        RemoveHandler DgvPay.CellFormatting, AddressOf DgvPay_FormatPayText
        ' Removing the handler first keeps a single subscription when this method runs again.
        AddHandler DgvPay.CellFormatting, AddressOf DgvPay_FormatPayText
    End Sub

    Private Sub DgvPay_FormatPayText(sender As Object, e As DataGridViewCellFormattingEventArgs)
        ' Header cells report an index of -1 and are left alone.
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Exit Sub
        Dim colName As String = DgvPay.Columns(e.ColumnIndex).Name
        If colName <> "PAY_RATE" AndAlso colName <> "PAY_AMT" Then Exit Sub
        ' Non-text values such as DBNull give Nothing here and keep the grid's default formatting.
        Dim txt As String = TryCast(e.Value, String)
        Dim num As Decimal
        If txt IsNot Nothing AndAlso Decimal.TryParse(txt, num) Then
            ' Fixed decimals with no thousands separator: the shown text is what an edit starts from
            ' and stores back, and rnull (Val) stops reading at a comma.
            e.Value = num.ToString("F" & LTrim(Str(m_IDecpos)))
            ' Marks the value as final so the grid does not convert it again; "1234.5" with two
            ' decimals shows as "1234.50".
            e.FormattingApplied = True
        End If
    End Sub
End Class
End Namespace
