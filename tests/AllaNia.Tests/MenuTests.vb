Imports allaNia

''' <summary>Every screen the build holds opens from its menu item without an exception.</summary>
Public Class MenuTests
    ''' <summary>
    ''' Failures are collected instead of asserted one at a time, so a single run reports every menu
    ''' item that breaks.
    ''' </summary>
    <Fact>
    Public Sub Every_menu_item_opens_its_screen()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim failures As New List(Of String)
                   ' CloseModalForms makes dialogs that a screen opens get closed instead of
                   ' holding the loop.
                   Ui.CloseModalForms = True
                   ' Leaves flattens the menu to the items that have no drop-down of their own,
                   ' which are the ones that open screens.
                   Dim items = m.MainMenuStrip.Items.OfType(Of ToolStripMenuItem)().SelectMany(Function(t) Leaves(t)).ToList()
                   For Each item In items
                       ' Unit Selection starts the program over: its own tests cover it.
                       If item.Text.Contains("Unit Selection") Then Continue For
                       ' Help > Contents starts the Windows calculator, which isn't here.
                       If item Is m.ContentsToolStripMenuItem Then Continue For
                       ' Errors is cleared per item, so each recorded exception is blamed on the
                       ' item clicked just before it.
                       Ui.Errors.Clear()
                       Try
                           item.PerformClick()
                           ' Five DoEvents passes give the opened screen time to run its load
                           ' handlers, where errors land in Ui.Errors.
                           For i = 1 To 5
                               Application.DoEvents()
                           Next
                       Catch ex As Exception
                           failures.Add(Describe(item, ex))
                       End Try
                       For Each ex In Ui.Errors
                           failures.Add(Describe(item, ex))
                       Next
                       ' ToList copies the children first, so closing them does not change the
                       ' collection being looped over.
                       For Each child In m.MdiChildren.ToList()
                           child.Close()
                           child.Dispose()
                       Next
                       ' Other visible program forms, such as dialogs, are closed too. The main
                       ' form itself stays open.
                       For Each f In Application.OpenForms.OfType(Of Form)().Where(Function(x) x IsNot m AndAlso x.Visible AndAlso x.GetType().Namespace = "allaNia").ToList()
                           f.Close()
                       Next
                   Next
                   Ui.CloseModalForms = False
                   Assert.True(failures.Count = 0, String.Join(Environment.NewLine, failures))
               End Sub)
    End Sub

    ''' <summary>The item, the message and the program's line that raised it.</summary>
    Private Shared Function Describe(item As ToolStripMenuItem, ex As Exception) As String
        ' The base exception is used, so an exception wrapped by another still reports its own
        ' message.
        Dim b = ex.GetBaseException()
        ' The first stack line that mentions "allaNia." is the program's own frame. With no stack
        ' trace the text is empty.
        Dim at = If(b.StackTrace, "").Split(ControlChars.Lf).FirstOrDefault(Function(l) l.Contains("allaNia."))
        Return item.Text & ": " & b.Message & " " & Trim(at)
    End Function

    ''' <summary>
    ''' Walks the menu depth first in menu order and yields only items without sub-items.
    ''' </summary>
    Private Shared Iterator Function Leaves(item As ToolStripMenuItem) As IEnumerable(Of ToolStripMenuItem)
        Dim subs = item.DropDownItems.OfType(Of ToolStripMenuItem)().ToList()
        If subs.Count = 0 Then
            Yield item
        Else
            For Each s In subs
                For Each l In Leaves(s)
                    Yield l
                Next
            Next
        End If
    End Function
End Class
