Imports System.IO

Namespace allaNia
Partial Public Class JOBISSUE
    Inherits System.Windows.Forms.Form

    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Holds the issue (F4, Alt+C): the grid lines go into an XML file in the hold folder, and
        ' the screen is cleared for the next job. BtnCashOk_Click removes the held file once the
        ' issue is saved.
        If Totqty = 0 Then KtFlex1.Focus() : Exit Sub
        SetGrid()
        SpDt.TableName = "Table"
        Directory.CreateDirectory(Application.StartupPath & "\hold")
        If Len(Trim(Hfil)) = 0 Then Hfil = Trim(txtBranch.Text) & Format(Now, "ddMMyyHHmmss") & ".xml"
        SpDt.WriteXml(Application.StartupPath & "\hold\" & Hfil)
        ClearAll()
        ClearFlex()
        ClearItems()
        TxtJob.Focus()
    End Sub
End Class
End Namespace
