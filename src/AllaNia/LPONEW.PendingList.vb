' Shows pending orders for the branch in txtBranch in place of the main panel, copying rows that
' RctdataFn.GetTLPOPending loads into Dt into a string table bound to DgvPend.
Namespace allaNia
Partial Public Class LPONEW
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

#Region "PENDING"
    Private Sub Get_Pending()
        ' Nothing here enables these controls again, so they stay disabled while the pending frame
        ' shows.
        PnlTop.Enabled = False
        PnlBottom.Enabled = False
        KtFlex1.Enabled = False
        FraPending.Visible = True
        PnlMain.Visible = False
        Dim Dtp As New Data.DataTable
        Dtp = New DataTable
        Dtp.Clear()
        ' All columns hold strings, so dates are stored pre-formatted and the grid sorts them as
        ' text.
        Dtp.Columns.Add(New Data.DataColumn("Date", GetType(String)))
        Dtp.Columns.Add(New Data.DataColumn("VouNo", GetType(String)))
        Dtp.Columns.Add(New Data.DataColumn("Supplier", GetType(String)))
        Dtp.Columns.Add(New Data.DataColumn("Remark", GetType(String)))
        ' Dt is held outside this method; the loop reads whatever rows this call leaves in it.
        RctdataFn.GetTLPOPending(Trim(txtBranch.Text), Dt)
        For Each Dr As DataRow In Dt.Rows
            Dtp.Rows.Add(Format(Rnulld(Dr.Item("BI_DT")), "dd/MM/yyyy"),
                         RnullS(Dr.Item("BI_VNO")),
                         RnullS(Dr.Item("SU_NM")),
                         RnullS(Dr.Item("Bi_rem")))
        Next

        DgvPend.DataSource = Dtp
        DgvPend.EnableHeadersVisualStyles = False
        DgvPend.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPend.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' The lookups below name the columns as the table above makes them (Mono's lookup is case-sensitive).
        With DgvPend.Columns
            .Item("Supplier").Width = 200
            .Item("Remark").Width = 250
            .Item("VouNo").Width = 50
            ' Only the caption changes; code still finds the column as VouNo.
            .Item("VouNo").HeaderText = "Order No."
        End With
        DgvPend.Focus()
    End Sub
#End Region
End Class
End Namespace
