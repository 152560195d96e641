' Stand-in for the mail server the program sends through (Module1's MailSend: SMTP on port 587 with
' STARTTLS at m_MailHost, which Mail_Frm takes from the setting MailHost): a small SMTP listener,
' started with the web-service stand-in, that keeps each message it receives as a .eml file in the
' folder ALLANIA_MAILDIR (default /tmp/allania-mail). Its certificate is made once for the user and
' kept beside Mono's user trust store (~/.config/.mono), so that every listener of that user, whatever
' its mail folder, has the same one; it is added to that store with cert-sync, so that the program's
' client accepts it, and the ones made before with the same subject are taken out of it.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Authentication
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading

Namespace allaNia.DBService
Public Module Mail
    Private Dir As String
    Private Cert As X509Certificate2

    ''' <summary>Starts listening on 127.0.0.1:587 in the background; does nothing when the port is taken.</summary>
    Public Sub Start()
        Try
            Dir = If(Environment.GetEnvironmentVariable("ALLANIA_MAILDIR"), "/tmp/allania-mail")
            Directory.CreateDirectory(Dir)
            Cert = Certificate()
            Dim L As New TcpListener(IPAddress.Loopback, 587)
            L.Start()
            Dim T As New Thread(Sub()
                                    Do
                                        Dim C As TcpClient = L.AcceptTcpClient()
                                        ThreadPool.QueueUserWorkItem(Sub(o) Serve(C))
                                    Loop
                                End Sub)
            T.IsBackground = True
            T.Start()
        Catch ex As Exception
            Console.Error.WriteLine("Mail: not listening: " & ex.Message)
        End Try
    End Sub

    ''' <summary>The listener's certificate for 127.0.0.1, made on first use and trusted for Mono.</summary>
    Private Function Certificate() As X509Certificate2
        ' cert-sync --user leaves in the store the certificates it is given and no other, so a
        ' certificate of each mail folder would put the others' listeners out of trust.
        Dim Mono As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), ".mono")
        Dim Pfx As String = Path.Combine(Mono, "allania-smtp.pfx")
        If Not File.Exists(Pfx) Then
            Directory.CreateDirectory(Mono)
            Using Key As RSA = RSA.Create(2048)
                Dim Req As New CertificateRequest("CN=127.0.0.1", Key, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
                Dim San As New SubjectAlternativeNameBuilder()
                San.AddIpAddress(IPAddress.Loopback)
                Req.CertificateExtensions.Add(San.Build())
                Req.CertificateExtensions.Add(New X509BasicConstraintsExtension(True, False, 0, False))
                Using C As X509Certificate2 = Req.CreateSelfSigned(DateTimeOffset.Now.AddDays(-1), DateTimeOffset.Now.AddYears(10))
                    File.WriteAllBytes(Pfx, C.Export(X509ContentType.Pfx))
                    File.WriteAllText(Path.ChangeExtension(Pfx, "pem"), C.ExportCertificatePem())
                End Using
            End Using
        End If
        Dim Mine As X509Certificate2 = X509CertificateLoader.LoadPkcs12FromFile(Pfx, Nothing)
        Try
            ' A certificate made before with the same subject leaves both stores: in new-certs (the one
            ' Mono's client reads) its file has this one's name, and cert-sync would neither replace it
            ' nor keep this one when it takes that one out.
            For Each Trust As String In {Path.Combine(Mono, "certs", "Trust"), Path.Combine(Mono, "new-certs", "Trust")}
                If Not Directory.Exists(Trust) Then Continue For
                For Each F As String In Directory.GetFiles(Trust)
                    Using Old As X509Certificate2 = X509CertificateLoader.LoadCertificateFromFile(F)
                        If Old.Subject = Mine.Subject AndAlso Old.Thumbprint <> Mine.Thumbprint Then File.Delete(F)
                    End Using
                Next
            Next
            Using P As Process = Process.Start(New ProcessStartInfo("cert-sync", "--user " & Path.ChangeExtension(Pfx, "pem")) With {.RedirectStandardOutput = True, .UseShellExecute = False})
                P.StandardOutput.ReadToEnd()
                P.WaitForExit()
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("Mail: cert-sync: " & ex.Message)
        End Try
        Return Mine
    End Function

    ''' <summary>One SMTP session: EHLO, STARTTLS, MAIL, RCPT, DATA (kept as a file), QUIT.</summary>
    Private Sub Serve(ByVal C As TcpClient)
        Try
            Using C
                Dim S As Stream = C.GetStream()
                Dim R As New StreamReader(S, Encoding.ASCII)
                Dim W As New StreamWriter(S, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
                W.WriteLine("220 127.0.0.1 ESMTP")
                Do
                    Dim Line As String = R.ReadLine()
                    If Line Is Nothing Then Exit Do
                    Dim Cmd As String = Line.ToUpperInvariant()
                    If Cmd.StartsWith("EHLO") Then
                        W.WriteLine("250-127.0.0.1")
                        W.WriteLine("250 STARTTLS")
                    ElseIf Cmd.StartsWith("STARTTLS") Then
                        W.WriteLine("220 Ready to start TLS")
                        Dim Ssl As New SslStream(S, False)
                        Ssl.AuthenticateAsServer(Cert, False, SslProtocols.Tls Or SslProtocols.Tls11 Or SslProtocols.Tls12 Or SslProtocols.Tls13, False)
                        S = Ssl
                        R = New StreamReader(S, Encoding.ASCII)
                        W = New StreamWriter(S, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
                    ElseIf Cmd.StartsWith("DATA") Then
                        W.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim Msg As New StringBuilder()
                        Do
                            Dim D As String = R.ReadLine()
                            If D Is Nothing OrElse D = "." Then Exit Do
                            Msg.Append(If(D.StartsWith(".."), D.Substring(1), D)).Append(vbCrLf)
                        Loop
                        File.WriteAllText(Path.Combine(Dir, DateTime.Now.ToString("yyyyMMddHHmmssfff") & "-" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".eml"), Msg.ToString())
                        W.WriteLine("250 OK")
                    ElseIf Cmd.StartsWith("QUIT") Then
                        W.WriteLine("221 Bye")
                        Exit Do
                    Else
                        W.WriteLine("250 OK")
                    End If
                Loop
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("Mail: " & ex.Message)
        End Try
    End Sub
End Module
End Namespace
