''' <summary>
''' Runs the program from its entry point, as mono runs allaNia.exe (its application framework raises
''' Startup and shows UnitSel), on a thread of its own; logs in through UnitSel and AppLogin as ADMIN
''' and closes the main window: the program must end there, so "ALIVE" is never written.
''' </summary>
Module EndTest
    Sub Main()
        Dim app As New Threading.Thread(Sub() GetType(allaNia.UnitSel).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
        app.SetApartmentState(Threading.ApartmentState.STA)
        app.Start()
        Dim u As allaNia.UnitSel = Nothing
        Until(Function() [On](Of allaNia.UnitSel)(u))
        Until(Function() u.Invoke(Function() u.DgvVehicle.Rows.Count > 0))
        u.Invoke(Sub() u.cmdSave.PerformClick())
        Until(Function() u.Invoke(Function() u.DgvYear.Rows.Count > 0))
        u.BeginInvoke(Sub() u.CmdYok.PerformClick())
        Dim l As allaNia.AppLogin = Nothing
        Until(Function() [On](Of allaNia.AppLogin)(l))
        l.Invoke(Sub()
                     l.txtName.Text = "ADMIN"
                     l.txtPassword.Text = "admin"
                 End Sub)
        l.BeginInvoke(Sub() l.CmdYok.PerformClick())
        Dim m As allaNia.Mainform = Nothing
        Until(Function() [On](Of allaNia.Mainform)(m) AndAlso m.Invoke(Function() m.Visible))
        Console.WriteLine("MAIN")
        m.BeginInvoke(Sub() m.Close())
        If app.Join(5000) Then Environment.Exit(0)
        Console.WriteLine("ALIVE")
        Environment.Exit(3)
    End Sub

    ''' <summary>True once a form of type T is open; f is set to it.</summary>
    Private Function [On](Of T As Form)(ByRef f As T) As Boolean
        Try
            f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
        Catch ex As InvalidOperationException ' the list changed while it was read from this thread
            Return False
        End Try
        Return f IsNot Nothing AndAlso f.IsHandleCreated
    End Function

    Private Sub Until(cond As Func(Of Boolean))
        Dim stopAt = DateTime.Now.AddSeconds(30)
        Do Until cond()
            If DateTime.Now > stopAt Then
                Console.WriteLine("TIMEOUT")
                Environment.Exit(4)
            End If
            Threading.Thread.Sleep(50)
        Loop
    End Sub
End Module
