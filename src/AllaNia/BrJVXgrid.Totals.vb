Namespace allaNia
Partial Public Class BrJVXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums the credit and debit amounts of GridView2's voucher lines into two labels; an exception
    ''' inside the loop leaves both labels unchanged.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim ArAmt As Double
            Dim DrTotal As Double = 0
            Dim CrTotal As Double = 0
            Dim i As Int64 = 0
            Dim k As Long
            k = GridView2.DataRowCount
            For i = 0 To k
                ' Lines with a blank account code are skipped, so an empty entry row adds nothing
                ' to either total.
                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    ArAmt = rnull(GridView2.GetRowCellValue(i, "CrAmount"))
                    CrTotal = CrTotal + ArAmt
                    ArAmt = rnull(GridView2.GetRowCellValue(i, "DrAmount"))
                    DrTotal = DrTotal + ArAmt
                End If
            Next
            ' The credit total goes to LblTotal and the debit total to LblDrTotal, each using
            ' m_IDecpos decimals.
            LblTotal.Text = TransformN(CrTotal, 12, m_IDecpos, True, "")
            LblDrTotal.Text = TransformN(DrTotal, 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub

End Class
End Namespace
