Imports System.IO

Namespace allaNia
Partial Public Class RFP
    Inherits System.Windows.Forms.Form

    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        ' Holds the proposal: the grid lines go into an XML file in the hold folder, which
        ' ListHold_KeyDown reads back, and the screen is cleared for the next one.
        If Val(LblNet.Text) = 0 Then KtFlex1.Focus() : Exit Sub
        SetGrid()
        SpDt.TableName = "Table"
        Directory.CreateDirectory(Application.StartupPath & "\hold")
        ' A proposal recalled from the hold list is written back under its own file name.
        If Len(Trim(Hfil)) = 0 Then Hfil = Trim(txtBranch.Text) & Format(Now, "ddMMyyHHmmss") & ".xml"
        SpDt.WriteXml(Application.StartupPath & "\hold\" & Hfil)
        ClearAll()
        ClearFlex()
        ClearItems()
    End Sub
End Class
End Namespace
