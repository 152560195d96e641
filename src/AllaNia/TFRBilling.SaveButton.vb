Imports System.IO

Namespace allaNia
Partial Public Class TFRBilling
    Inherits System.Windows.Forms.Form

    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        ' Holds the transfer: the item table goes into an XML file in the hold folder, and the
        ' screen is cleared for the next one.
        If DgvItem.Rows.Count = 0 Then Exit Sub
        Dim Hdt As DataTable = CType(DgvItem.DataSource, DataTable).Copy()
        Hdt.TableName = "Table"
        Directory.CreateDirectory(Application.StartupPath & "\hold")
        ' A transfer recalled from the hold list is written back under its own file name.
        If Len(Trim(Hfil)) = 0 Then Hfil = Trim(m_DefaultBranch) & Format(Now, "ddMMyyHHmmss") & ".xml"
        Hdt.WriteXml(Application.StartupPath & "\hold\" & Hfil)
        ClearAll()
        ClearFlex()
        ClearItems()
        TxtPc.Focus()
    End Sub
End Class
End Namespace
