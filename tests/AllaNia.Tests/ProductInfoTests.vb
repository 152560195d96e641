Imports System.ComponentModel
Imports allaNia

''' <summary>Inventory > Product Info (Pquery): a product's master and rates on its code.</summary>
Public Class ProductInfoTests
    Private Shared Sub Seed()
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Dim s = "insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_prt) select 'T15Q', 'T15 QUERY INK', 1, 24, 18 where not exists (select 1 from promas where pm_cod = 'T15Q')"
        Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
    End Sub

    <Fact>
    Public Sub A_product_s_code_shows_its_name_and_rates_and_an_empty_code_is_held()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = OpenFrom(Of Pquery)(m.ProductInfoToolStripMenuItem)
                   Dim e As New CancelEventArgs()
                   f.txtcode.Text = ""
                   Call_(f, "txtcode_Validating", f.txtcode, e)
                   Assert.True(e.Cancel)
                   f.txtcode.Text = "T15Q"
                   e = New CancelEventArgs()
                   Call_(f, "txtcode_Validating", f.txtcode, e)
                   Assert.False(e.Cancel)
                   Assert.Equal("T15 QUERY INK", f.LblProduct.Text.Trim())
                   Assert.Equal(24.0, Val(f.txtmrp.Text))
                   Assert.Equal(18.0, Val(f.txtbyrate.Text))
                   f.Close()
               End Sub)
    End Sub
End Class
