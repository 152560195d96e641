Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' form work on one long-lived UI thread (WinForms wants every form on the thread
''' that made it), starts the program the way its Startup event does, and answers message boxes,
''' keeping their texts.
''' </summary>
Public NotInheritable Class Ui
    Private Shared ReadOnly Ready As New ManualResetEvent(False)
    Private Shared Marshal As Control
    Private Shared Started As Boolean
    Public Shared ReadOnly Messages As New List(Of String)
    ''' <summary>When set, a modal window of the program is closed as soon as it shows.</summary>
    Public Shared CloseModalForms As Boolean
    ''' <summary>When set, a message box asking Yes or No (or OK or Cancel) is answered Yes (OK).</summary>
    Public Shared AnswerYes As Boolean
    ''' <summary>When set, a Save dialog is answered with this file name.</summary>
    Public Shared SaveAs As String
    ''' <summary>Exceptions that WinForms routed to Application.ThreadException (a form's Load, say).</summary>
    Public Shared ReadOnly Errors As New List(Of Exception)
    Private Shared ReadOnly SearchSeen As New Dictionary(Of Form, DateTime) ' a search list's or file dialog's first sight

    Private Shared Sub EnsureThread()
        If Marshal IsNot Nothing Then Return
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        AddHandler Application.ThreadException, Sub(o, e) Errors.Add(e.Exception)
        Dim t As New Thread(Sub()
                                Dim c As New Control()
                                Dim h = c.Handle
                                Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler answer.Tick, AddressOf AnswerMessageBoxes
                                answer.Start()
                                Marshal = c
                                Ready.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Ready.WaitOne()
    End Sub

    Private Shared Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" Then
                Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                SyncLock Messages
                    Messages.Add(CStr(fi?.GetValue(f)))
                End SyncLock
                Dim yes = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes" OrElse b.Text.Replace("&", "") = "OK")
                If AnswerYes AndAlso yes IsNot Nothing Then
                    yes.PerformClick()
                    Exit For
                End If
                f.Close()
                Exit For
            ElseIf SaveAs IsNot Nothing AndAlso f.Modal AndAlso f.Controls.OfType(Of Button)().Any(Function(b) b.Text = "Save") Then
                ' Mono's file dialog makes thumbnails of the folder's images on a thread that stops
                ' only when it is done; Save pressed meanwhile deadlocks, so the dialog is answered
                ' after a while.
                If Not SearchSeen.ContainsKey(f) Then SearchSeen(f) = DateTime.Now
                If DateTime.Now - SearchSeen(f) < TimeSpan.FromSeconds(2) Then Exit For
                SearchSeen.Remove(f)
                Dim name = f.Controls.OfType(Of ComboBox)().Last(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                name.Text = SaveAs
                SaveAs = Nothing
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                Exit For
            ElseIf CloseModalForms AndAlso f.Modal Then
                f.Close()
                Exit For
            ElseIf TypeOf f Is allaNia.Search_FrmNew AndAlso f.Visible Then
                ' A search list that no test picks from (a box validated again on a focus change under
                ' Mono) is closed after a while, so that it fails its test instead of stopping the run.
                If Not SearchSeen.ContainsKey(f) Then SearchSeen(f) = DateTime.Now
                If DateTime.Now - SearchSeen(f) > TimeSpan.FromSeconds(15) Then
                    SearchSeen.Remove(f)
                    SyncLock Messages
                        Messages.Add("search list left open: " & f.Text)
                    End SyncLock
                    f.Close()
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>Runs body on the UI thread; an exception there fails the test.</summary>
    Public Shared Sub Run(body As Action)
        Dim err As Exception = Nothing
        EnsureThread()
        Marshal.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 If Not Started Then
                                                     Start()
                                                     Started = True
                                                 End If
                                                 body()
                                             Catch ex As Exception
                                                 err = ex
                                             End Try
                                         End Sub))
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>The program's own Startup event: service URL, master catalog and m_MasCode.</summary>
    Private Shared Sub Start()
        Dim app = GetType(allaNia.UnitSel).Assembly.GetType("My.MyApplication")
        Dim inst = Activator.CreateInstance(app, True)
        app.GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(inst, New Object() {Nothing, Nothing})
    End Sub

    ''' <summary>Lets the forms work until cond holds (or fails after seconds).</summary>
    Public Shared Sub Until(cond As Func(Of Boolean), Optional seconds As Integer = 60)
        Dim stopAt = DateTime.Now.AddSeconds(seconds)
        Do Until cond()
            If DateTime.Now > stopAt Then Throw New TimeoutException("condition not met")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Public Shared Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    Public Shared Function LastMessage() As String
        SyncLock Messages
            Return If(Messages.Count = 0, Nothing, Messages(Messages.Count - 1))
        End SyncLock
    End Function

    ''' <summary>UnitSel → company DEMO TRADERS → its year → AppLogin as the program opens them.</summary>
    Public Shared Function OpenLogin() As allaNia.AppLogin
        Dim u As New allaNia.UnitSel()
        u.Show()
        Until(Function() u.DgvVehicle.Rows.Count > 0)
        u.DgvVehicle.CurrentCell = u.DgvVehicle.Rows(0).Cells("FM_NM")
        u.cmdSave.PerformClick()
        Until(Function() u.DgvYear.Rows.Count > 0)
        u.CmdYok.PerformClick()
        Until(Function() Open(Of allaNia.AppLogin)() IsNot Nothing)
        Return Open(Of allaNia.AppLogin)()
    End Function

    ''' <summary>Logs in through AppLogin and waits for the main window.</summary>
    Public Shared Function Login(user As String, pwd As String) As allaNia.Mainform
        Dim l = OpenLogin()
        l.txtName.Text = user
        l.txtPassword.Text = pwd
        l.CmdYok.PerformClick()
        Until(Function() Open(Of allaNia.Mainform)() IsNot Nothing AndAlso Open(Of allaNia.Mainform)().Visible)
        Return Open(Of allaNia.Mainform)()
    End Function
End Class
