Imports System.Reflection

''' <summary>
''' Runs the program's start (its Startup event, UnitSel, AppLogin as ADMIN) in this process and
''' closes the main window: the program must end there, so "ALIVE" is never written.
''' </summary>
Module EndTest
    Sub Main()
        Dim app = GetType(allaNia.UnitSel).Assembly.GetType("My.MyApplication")
        app.GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Activator.CreateInstance(app, True), New Object() {Nothing, Nothing})
        Dim u As New allaNia.UnitSel()
        u.Show()
        Until(Function() u.DgvVehicle.Rows.Count > 0)
        u.cmdSave.PerformClick()
        Until(Function() u.DgvYear.Rows.Count > 0)
        u.CmdYok.PerformClick()
        Until(Function() Application.OpenForms.OfType(Of allaNia.AppLogin)().Any())
        Dim l = Application.OpenForms.OfType(Of allaNia.AppLogin)().First()
        l.txtName.Text = "ADMIN"
        l.txtPassword.Text = "admin"
        l.CmdYok.PerformClick()
        Until(Function() Application.OpenForms.OfType(Of allaNia.Mainform)().Any(Function(m) m.Visible))
        Console.WriteLine("MAIN")
        Application.OpenForms.OfType(Of allaNia.Mainform)().First().Close()
        Dim stopAt = DateTime.Now.AddSeconds(5)
        Do While DateTime.Now < stopAt
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Console.WriteLine("ALIVE")
        Environment.Exit(3)
    End Sub

    Private Sub Until(cond As Func(Of Boolean))
        Dim stopAt = DateTime.Now.AddSeconds(30)
        Do Until cond()
            If DateTime.Now > stopAt Then
                Console.WriteLine("TIMEOUT")
                Environment.Exit(4)
            End If
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub
End Module
