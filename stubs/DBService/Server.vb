' Stand-in for the DBService ASMX web service that the program's SOAP client
' (allaNia.DBService.DBService) calls. This file is the HTTP side: it answers SOAP 1.1
' document/literal wrapped requests (namespace and action http://tempuri.org/<method>) by calling
' the method of that name on the DBService class, with the arguments read by XmlSerializer, and
' writes <methodResponse><methodResult>..</methodResult><byRefParam>..</byRefParam></methodResponse>.
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Namespace allaNia.DBService
Module Program
    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Const Tns As String = "http://tempuri.org/"
    Private Serializers As New ConcurrentDictionary(Of String, XmlSerializer)

    Sub Main(ByVal args() As String)
        Dim Prefix As String = "http://127.0.0.1:8085/"
        If args.Length > 0 Then Prefix = args(0)
        If Not Prefix.EndsWith("/") Then Prefix = Prefix & "/"
        Dim Listener As New HttpListener
        Listener.Prefixes.Add(Prefix)
        Listener.Start()
        Console.WriteLine("DBService stand-in listening on " & Prefix & "DBService.asmx")
        Mail.Start()
        Do
            Dim Ctx As HttpListenerContext = Listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub(o) Answer(Ctx))
        Loop
    End Sub

    Private Sub Answer(ByVal Ctx As HttpListenerContext)
        Dim Reply As String
        Dim Status As Integer = 200
        Try
            ' Any request that is not a POST, on any path, gets JSON from Translate or a line of
            ' plain text here. An ASMX service instead answers a GET on its .asmx address with an
            ' HTML help page.
            If Ctx.Request.HttpMethod <> "POST" Then
                Reply = Translate.Answer(Ctx.Request.Url.AbsolutePath, Ctx.Request.QueryString)
                If Reply IsNot Nothing Then
                    Send(Ctx, 200, "application/json; charset=utf-8", Reply)
                    Return
                End If
                Reply = "DBService stand-in: POST SOAP 1.1 requests to this address."
                Send(Ctx, 200, "text/plain; charset=utf-8", Reply)
                Return
            End If
            Dim Body As String
            Using Rd As New StreamReader(Ctx.Request.InputStream, Encoding.UTF8)
                Body = Rd.ReadToEnd()
            End Using
            Reply = EInvoice.Answer(Ctx.Request.Url.AbsolutePath, Body)
            If Reply IsNot Nothing Then
                Send(Ctx, 200, "application/json; charset=utf-8", Reply)
                Return
            End If
            Try
                Reply = Dispatch(Body)
            Catch ex As Exception
                Dim Inner As Exception = ex
                While TypeOf Inner Is TargetInvocationException AndAlso Inner.InnerException IsNot Nothing
                    Inner = Inner.InnerException
                End While
                Console.Error.WriteLine(DateTime.Now.ToString("HH:mm:ss") & " fault: " & Inner.ToString())
                Reply = Fault(Inner.Message)
                Status = 500
            End Try
            Send(Ctx, Status, "text/xml; charset=utf-8", Reply)
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
            Try
                Ctx.Response.Abort()
            Catch
            End Try
        End Try
    End Sub

    Private Sub Send(ByVal Ctx As HttpListenerContext, ByVal Status As Integer, ByVal ContentType As String, ByVal Text As String)
        Dim Bytes() As Byte = New UTF8Encoding(False).GetBytes(Text)
        Ctx.Response.StatusCode = Status
        Ctx.Response.ContentType = ContentType
        Ctx.Response.ContentLength64 = Bytes.Length
        Ctx.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Ctx.Response.OutputStream.Close()
    End Sub

    ''' <summary>
    ''' Reads the call element of the SOAP body, calls the web method of that name and returns the
    ''' whole response envelope.
    ''' </summary>
    Function Dispatch(ByVal Body As String) As String
        Dim Doc As New XmlDocument
        Doc.PreserveWhitespace = True
        Doc.LoadXml(Body)
        Dim MethodCall As XmlElement = Nothing
        For Each N As XmlNode In Doc.DocumentElement.ChildNodes
            If TypeOf N Is XmlElement AndAlso N.LocalName = "Body" Then
                For Each C As XmlNode In N.ChildNodes
                    If TypeOf C Is XmlElement Then
                        MethodCall = C
                        Exit For
                    End If
                Next
            End If
        Next
        If MethodCall Is Nothing Then Throw New ArgumentException("The SOAP body holds no method call")

        ' The web method is chosen by the local name of the body's first element, with a
        ' case-insensitive second try if that fails. The SOAPAction header is never read, whereas
        ' ASMX by default routes SOAP 1.1 requests by that header.
        Dim Name As String = MethodCall.LocalName
        Dim Mi As MethodInfo = GetType(DBService).GetMethod(Name, BindingFlags.Public Or BindingFlags.Instance)
        If Mi Is Nothing Then
            Mi = GetType(DBService).GetMethod(Name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        End If
        If Mi Is Nothing Then Throw New MissingMethodException("Web method " & Name & " is not served by this stand-in")

        Dim Pars() As ParameterInfo = Mi.GetParameters()
        Dim Args(Pars.Length - 1) As Object
        For i As Integer = 0 To Pars.Length - 1
            Dim T As Type = Pars(i).ParameterType
            If T.IsByRef Then T = T.GetElementType()
            Dim El As XmlElement = FindChild(MethodCall, Pars(i).Name)
            If El Is Nothing Then
                Args(i) = If(T.IsValueType, Activator.CreateInstance(T), Nothing)
            Else
                Args(i) = ReadValue(El, T)
            End If
        Next

        Dim Svc As New DBService
        Dim Result As Object = Mi.Invoke(Svc, Args)

        Dim Sb As New StringBuilder
        Dim Settings As New XmlWriterSettings
        Settings.OmitXmlDeclaration = True
        Settings.Encoding = New UTF8Encoding(False)
        Using W As XmlWriter = XmlWriter.Create(Sb, Settings)
            W.WriteStartDocument()
            W.WriteStartElement("soap", "Envelope", SoapNs)
            W.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
            W.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
            W.WriteStartElement("Body", SoapNs)
            W.WriteStartElement(Name & "Response", Tns)
            If Mi.ReturnType IsNot GetType(Void) Then
                WriteValue(W, Name & "Result", Mi.ReturnType, Result)
            End If
            For i As Integer = 0 To Pars.Length - 1
                If Pars(i).ParameterType.IsByRef Then
                    WriteValue(W, Pars(i).Name, Pars(i).ParameterType.GetElementType(), Args(i))
                End If
            Next
            W.WriteEndElement()
            W.WriteEndElement()
            W.WriteEndElement()
            W.WriteEndDocument()
        End Using
        Return "<?xml version=""1.0"" encoding=""utf-8""?>" & Sb.ToString()
    End Function

    Private Function FindChild(ByVal Parent As XmlElement, ByVal Name As String) As XmlElement
        For Each N As XmlNode In Parent.ChildNodes
            If TypeOf N Is XmlElement AndAlso N.LocalName = Name Then Return N
        Next
        For Each N As XmlNode In Parent.ChildNodes
            If TypeOf N Is XmlElement AndAlso String.Equals(N.LocalName, Name, StringComparison.OrdinalIgnoreCase) Then Return N
        Next
        Return Nothing
    End Function

    Private Function SerializerFor(ByVal T As Type, ByVal ElementName As String, ByVal Ns As String) As XmlSerializer
        Return Serializers.GetOrAdd(T.FullName & "|" & ElementName & "|" & Ns,
            Function(k) New XmlSerializer(T, New XmlRootAttribute(ElementName) With {.Namespace = Ns}))
    End Function

    Private Function ReadValue(ByVal El As XmlElement, ByVal T As Type) As Object
        Dim Ser As XmlSerializer = SerializerFor(T, El.LocalName, El.NamespaceURI)
        If T Is GetType(DataSet) Then
            ' A ByRef DataSet arrives as an empty DataSet document; one that cannot be read is
            ' taken as empty.
            Try
                Dim Ds As DataSet = Ser.Deserialize(New XmlNodeReader(El))
                If Ds Is Nothing Then Ds = New DataSet
                Return Ds
            Catch ex As Exception
                Return New DataSet
            End Try
        End If
        Return Ser.Deserialize(New XmlNodeReader(El))
    End Function

    Private Sub WriteValue(ByVal W As XmlWriter, ByVal ElementName As String, ByVal T As Type, ByVal Value As Object)
        If Value Is Nothing Then
            W.WriteStartElement(ElementName, Tns)
            W.WriteAttributeString("nil", "http://www.w3.org/2001/XMLSchema-instance", "true")
            W.WriteEndElement()
            Return
        End If
        Dim Ns As New XmlSerializerNamespaces
        Ns.Add("", Tns)
        SerializerFor(T, ElementName, Tns).Serialize(W, Value, Ns)
    End Sub

    Private Function Fault(ByVal Message As String) As String
        Dim Sb As New StringBuilder
        Dim Settings As New XmlWriterSettings
        Settings.OmitXmlDeclaration = True
        Using W As XmlWriter = XmlWriter.Create(Sb, Settings)
            W.WriteStartElement("soap", "Envelope", SoapNs)
            W.WriteStartElement("Body", SoapNs)
            W.WriteStartElement("Fault", SoapNs)
            W.WriteElementString("faultcode", "", "soap:Server")
            W.WriteElementString("faultstring", "", Message)
            W.WriteElementString("detail", "", "")
            W.WriteEndElement()
            W.WriteEndElement()
            W.WriteEndElement()
        End Using
        Return "<?xml version=""1.0"" encoding=""utf-8""?>" & Sb.ToString()
    End Function
End Module
End Namespace
