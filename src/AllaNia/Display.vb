Namespace allaNia
''' <summary>
''' The customer display that POSNEW drives when m_Wsport is "F" (no pole display on a port): the
''' bill's lines in DgvDisp, and its net, paid, balance and saving below.
''' </summary>
Public Class Display
    Dim Dt As New DataTable

    Private Sub Display_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetGrid()
    End Sub

    Private Sub SetGrid()
        If Dt.Columns.Count > 0 Then Exit Sub
        Dt.Columns.Add(New DataColumn("SL", GetType(Integer)))
        Dt.Columns.Add(New DataColumn("ITEM", GetType(String)))
        Dt.Columns.Add(New DataColumn("UNIT", GetType(String)))
        Dt.Columns.Add(New DataColumn("QTY", GetType(Double)))
        Dt.Columns.Add(New DataColumn("AMOUNT", GetType(Double)))
        Dt.Columns.Add(New DataColumn("RMK", GetType(String)))
        DgvDisp.DataSource = Dt
        With DgvDisp.Columns
            .Item("SL").HeaderText = "Sl"
            .Item("SL").Width = 40
            .Item("ITEM").HeaderText = "Item"
            .Item("ITEM").Width = 300
            .Item("UNIT").Visible = False
            .Item("QTY").HeaderText = "Qty"
            .Item("QTY").Width = 90
            .Item("AMOUNT").HeaderText = "Amount"
            .Item("AMOUNT").Width = 150
            .Item("AMOUNT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            .Item("AMOUNT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("RMK").Visible = False
        End With
    End Sub

    ''' <summary>Empties the lines and the totals for the next bill.</summary>
    Public Sub ClearFlex()
        SetGrid()
        Dt.Clear()
        LblNet.Text = ""
        Lblpaid.Text = ""
        LblBalance.Text = ""
        LblOffer.Text = ""
    End Sub

    ''' <summary>Adds one bill line (serial, item, unit, quantity, amount, remark) and brings it into view.</summary>
    Public Sub Addtogrid(ByVal Sl As Integer, ByVal Item As String, ByVal Unit As String, ByVal Qty As Double, ByVal Amt As Double, ByVal Rmk As String)
        SetGrid()
        Dt.Rows.Add(Sl, Item, Unit, Qty, Amt, Rmk)
        If DgvDisp.Visible AndAlso DgvDisp.Rows.Count > 0 Then DgvDisp.FirstDisplayedScrollingRowIndex = DgvDisp.Rows.Count - 1
    End Sub
End Class
End Namespace
