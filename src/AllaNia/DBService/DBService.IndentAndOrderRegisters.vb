' Calls a remote SOAP web service for indent creation and saving, indent lookups, and a set of
' register and analysis reports. Reports come back as DataSets and the two write operations return
' a Double. Each operation has three entry points: a blocking function that hands its arguments to
' Invoke and casts the first result, an Async overload without userState that forwards Nothing,
' and an Async overload with userState that starts InvokeAsync with a per-operation callback. When
' an async call ends, the matching private On...OperationCompleted handler repackages the base
' class's InvokeCompletedEventArgs into the operation's own event args and raises that operation's
' Completed event. The callback fields are the only state this code keeps between calls, and a
' handler must be attached before the call finishes or the outcome is lost.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the delegate handed to InvokeAsync for fvcreateINDENT. It stays Nothing until the
        ''' first async call, then every later fvcreateINDENTAsync call on this instance reuses it,
        ''' so all completions for that operation go through OnfvcreateINDENTOperationCompleted.
        ''' </summary>
        Private fvcreateINDENTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same role as the field above, for fbAddINDENT. Each field here is only ever assigned its
        ''' own operation's On...Completed handler, so mixing fields between operations would raise
        ''' the wrong Completed event.
        ''' </summary>
        Private fbAddINDENTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetrecallIndentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetIndentPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDCregOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetJOBregOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTfrregOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetQuotregOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRPTPOANALYSISOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSalesordregOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the last of the per-operation callback fields. All of them are assigned lazily
        ''' and never cleared, so one instance keeps at most one delegate per operation for its
        ''' lifetime.
        ''' </summary>
        Private fDUpdpackchangeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Document/literal with wrapped parameters: the request body is one element named after
        ''' the operation, with one child element per parameter named after that parameter. Renaming
        ''' a parameter here therefore changes the XML the server receives, even though Visual Basic
        ''' callers would not notice.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvcreateINDENT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvcreateINDENT(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String) As System.Data.DataSet
            ' Invoke looks up this method by the name it is given to read the SOAP and XML
            ' attributes, so the string must match the method name. The array must list all 23
            ' parameters in declared order. Brcod sits between Dtf and Dtt, so reordering the
            ' array to pair the dates would send each value under the wrong element.
            Dim results() As Object = Me.Invoke("fvcreateINDENT", New Object() {sc, Dtf, Brcod, Dtt, range, into, Lev, Sup, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code})
            ' results(0) holds the deserialized return value; output parameters would follow it,
            ' but this operation has none. A SOAP fault makes Invoke throw before this line, so
            ' the cast runs only on a real response.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards every argument with userState set to Nothing. Completions from calls made
        ''' through this overload cannot be told apart by UserState when several run at once.
        ''' </summary>
        Public Overloads Sub fvcreateINDENTAsync(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String)
            Me.fvcreateINDENTAsync(sc, Dtf, Brcod, Dtt, range, into, Lev, Sup, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code, Nothing)
        End Sub
        
        Public Overloads Sub fvcreateINDENTAsync(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String, ByVal userState As Object)
            ' The callback is created on the first async call and then reused, so later calls do
            ' not allocate a new delegate.
            If (Me.fvcreateINDENTOperationCompleted Is Nothing) Then
                Me.fvcreateINDENTOperationCompleted = AddressOf Me.OnfvcreateINDENTOperationCompleted
            End If
            ' Returns at once; the base class sends the request in the background and later
            ' invokes the callback. userState is carried through unchanged so the handler can
            ' match the reply to its call.
            Me.InvokeAsync("fvcreateINDENT", New Object() {sc, Dtf, Brcod, Dtt, range, into, Lev, Sup, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code}, Me.fvcreateINDENTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs built by the base class when the async request
        ''' ends, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnfvcreateINDENTOperationCompleted(ByVal arg As Object)
            ' fvcreateINDENTCompletedEvent is the backing delegate of the fvcreateINDENTCompleted
            ' event. With no handler attached, the result, including any error, is dropped without
            ' notice.
            If (Not (Me.fvcreateINDENTCompletedEvent) Is Nothing) Then
                ' The argument is typed Object by SendOrPostCallback, so it is cast back to the
                ' InvokeCompletedEventArgs that InvokeAsync passes in.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Nothing is thrown in this handler; an error or cancellation travels inside the
                ' new event args, so subscribers must check Error and Cancelled themselves.
                RaiseEvent fvcreateINDENTCompleted(Me, New fvcreateINDENTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the report operations, this one returns a Double rather than a DataSet. It takes
        ''' four strings: Ts, Tdet, sc and Usr.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddINDENT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddINDENT(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String) As Double
            ' Four values in declared order. Swapping Ts and Tdet would still compile because both
            ' are strings, but each would land in the other's element.
            Dim results() As Object = Me.Invoke("fbAddINDENT", New Object() {Ts, Tdet, sc, Usr})
            ' Because the method's return type is Double, the serializer already produced a Double
            ' from the response, so this cast only unboxes it.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fbAddINDENTAsync(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String)
            ' Passing Nothing as userState means the Completed event cannot identify which of
            ' several overlapping fbAddINDENT calls it belongs to.
            Me.fbAddINDENTAsync(Ts, Tdet, sc, Usr, Nothing)
        End Sub
        
        Public Overloads Sub fbAddINDENTAsync(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String, ByVal userState As Object)
            If (Me.fbAddINDENTOperationCompleted Is Nothing) Then
                Me.fbAddINDENTOperationCompleted = AddressOf Me.OnfbAddINDENTOperationCompleted
            End If
            ' Uses the fbAddINDENT callback created just above, so completions never reach another
            ' operation's handler.
            Me.InvokeAsync("fbAddINDENT", New Object() {Ts, Tdet, sc, Usr}, Me.fbAddINDENTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddINDENTOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to fbAddINDENTCompleted, the returned Double and any error
            ' are discarded.
            If (Not (Me.fbAddINDENTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddINDENTCompleted(Me, New fbAddINDENTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes four strings and returns the server's DataSet as received. The proxy does not
        ''' check for empty or Nothing values and passes them on as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetrecallIndent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetrecallIndent(ByVal sc As String, ByVal Ino As String, ByVal sCucode As String, ByVal sBrcod As String) As System.Data.DataSet
            ' Order sc, Ino, sCucode, sBrcod must match the declared parameters, because Invoke
            ' pairs array slots with parameters by position.
            Dim results() As Object = Me.Invoke("fvGetrecallIndent", New Object() {sc, Ino, sCucode, sBrcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetrecallIndentAsync(ByVal sc As String, ByVal Ino As String, ByVal sCucode As String, ByVal sBrcod As String)
            Me.fvGetrecallIndentAsync(sc, Ino, sCucode, sBrcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetrecallIndentAsync(ByVal sc As String, ByVal Ino As String, ByVal sCucode As String, ByVal sBrcod As String, ByVal userState As Object)
            If (Me.fvGetrecallIndentOperationCompleted Is Nothing) Then
                Me.fvGetrecallIndentOperationCompleted = AddressOf Me.OnfvGetrecallIndentOperationCompleted
            End If
            ' Shares the same four-value array shape as the blocking call; a parameter added to
            ' one must be added to both arrays.
            Me.InvokeAsync("fvGetrecallIndent", New Object() {sc, Ino, sCucode, sBrcod}, Me.fvGetrecallIndentOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetrecallIndentOperationCompleted(ByVal arg As Object)
            ' Raises fvGetrecallIndentCompleted only when a handler is attached.
            If (Not (Me.fvGetrecallIndentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetrecallIndentCompleted(Me, New fvGetrecallIndentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The smallest request here: two strings, sc and BRCOD, with a DataSet in return.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetIndentPending", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetIndentPending(ByVal sc As String, ByVal BRCOD As String) As System.Data.DataSet
            ' The element name BRCOD comes from the parameter's spelling, which differs in case
            ' from the Brcod used by other operations.
            Dim results() As Object = Me.Invoke("fvGetIndentPending", New Object() {sc, BRCOD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetIndentPendingAsync(ByVal sc As String, ByVal BRCOD As String)
            Me.fvGetIndentPendingAsync(sc, BRCOD, Nothing)
        End Sub
        
        Public Overloads Sub fvGetIndentPendingAsync(ByVal sc As String, ByVal BRCOD As String, ByVal userState As Object)
            If (Me.fvGetIndentPendingOperationCompleted Is Nothing) Then
                Me.fvGetIndentPendingOperationCompleted = AddressOf Me.OnfvGetIndentPendingOperationCompleted
            End If
            ' Starts the request and returns; the DataSet reaches callers only through
            ' fvGetIndentPendingCompleted.
            Me.InvokeAsync("fvGetIndentPending", New Object() {sc, BRCOD}, Me.fvGetIndentPendingOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetIndentPendingOperationCompleted(ByVal arg As Object)
            ' Without a handler on fvGetIndentPendingCompleted, the pending result is lost.
            If (Not (Me.fvGetIndentPendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetIndentPendingCompleted(Me, New fvGetIndentPendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares its six-parameter shape with fvGetJOBreg and fvGetTfrreg; only the operation name
        ''' differs. Swapping one for another compiles cleanly and only changes which server
        ''' operation runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDCreg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDCreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Dtfr and Dtto are sent as plain strings, so date formatting is left entirely to the
            ' caller. Wsname and WsPwd travel as ordinary body elements after Brcod.
            Dim results() As Object = Me.Invoke("fvGetDCreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetDCregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            ' Forwards all six values plus Nothing, keeping the same order as the blocking call.
            Me.fvGetDCregAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetDCregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetDCregOperationCompleted Is Nothing) Then
                Me.fvGetDCregOperationCompleted = AddressOf Me.OnfvGetDCregOperationCompleted
            End If
            ' The arguments are packed into a new array for each call, so concurrent calls do not
            ' share argument storage.
            Me.InvokeAsync("fvGetDCreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetDCregOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDCregOperationCompleted(ByVal arg As Object)
            ' Results, Error, Cancelled and UserState are passed through only when
            ' fvGetDCregCompleted has a subscriber.
            If (Not (Me.fvGetDCregCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetDCregCompleted(Me, New fvGetDCregCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same six-string request as fvGetDCreg, aimed at the fvGetJOBreg operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetJOBreg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetJOBreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Invoke uses the name "fvGetJOBreg" both as the method to inspect and to build the
            ' request, so it must stay in step with the attribute's action.
            Dim results() As Object = Me.Invoke("fvGetJOBreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetJOBregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetJOBregAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetJOBregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetJOBregOperationCompleted Is Nothing) Then
                Me.fvGetJOBregOperationCompleted = AddressOf Me.OnfvGetJOBregOperationCompleted
            End If
            ' Reuses the lazily created fvGetJOBreg callback, so overlapping calls all finish
            ' through OnfvGetJOBregOperationCompleted.
            Me.InvokeAsync("fvGetJOBreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetJOBregOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetJOBregOperationCompleted(ByVal arg As Object)
            ' Any error from the server stays in the event args; it is not thrown here.
            If (Not (Me.fvGetJOBregCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetJOBregCompleted(Me, New fvGetJOBregCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another six-string register call, this time for the fvGetTfrreg operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTfrreg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTfrreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Position matters: Brcod is fourth and the two credential strings are fifth and
            ' sixth.
            Dim results() As Object = Me.Invoke("fvGetTfrreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetTfrregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetTfrregAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetTfrregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetTfrregOperationCompleted Is Nothing) Then
                Me.fvGetTfrregOperationCompleted = AddressOf Me.OnfvGetTfrregOperationCompleted
            End If
            ' userState goes through unchanged and comes back as UserState on
            ' fvGetTfrregCompleted.
            Me.InvokeAsync("fvGetTfrreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetTfrregOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetTfrregOperationCompleted(ByVal arg As Object)
            ' No subscriber means the DataSet and any error are dropped.
            If (Not (Me.fvGetTfrregCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetTfrregCompleted(Me, New fvGetTfrregCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as the register calls but with Code inserted fifth, before Wsname. A call copied
        ''' from fvGetDCreg must add Code at that spot, or the credentials shift by one element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetQuotreg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetQuotreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Code As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Seven values, and Code precedes Wsname and WsPwd, matching the declared order.
            Dim results() As Object = Me.Invoke("fvGetQuotreg", New Object() {Scon, Dtfr, Dtto, Brcod, Code, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetQuotregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Code As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetQuotregAsync(Scon, Dtfr, Dtto, Brcod, Code, Wsname, WsPwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetQuotregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Code As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetQuotregOperationCompleted Is Nothing) Then
                Me.fvGetQuotregOperationCompleted = AddressOf Me.OnfvGetQuotregOperationCompleted
            End If
            ' Holds the same seven values as the blocking call, plus the callback and userState.
            Me.InvokeAsync("fvGetQuotreg", New Object() {Scon, Dtfr, Dtto, Brcod, Code, Wsname, WsPwd}, Me.fvGetQuotregOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetQuotregOperationCompleted(ByVal arg As Object)
            ' Raises fvGetQuotregCompleted only when someone listens.
            If (Not (Me.fvGetQuotregCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetQuotregCompleted(Me, New fvGetQuotregCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same parameters as fvcreateINDENT minus Lev and Sup, giving 21 values instead
        ''' of 23. For example, slot seven is Lev in fvcreateINDENT but All here, so argument lists
        ''' cannot be copied between the two unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRPTPOANALYSIS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRPTPOANALYSIS(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String) As System.Data.DataSet
            ' Invoke pairs each of the 21 array slots with a parameter by position; range is
            ' Integer and into is Double, and they are boxed as such.
            Dim results() As Object = Me.Invoke("fvRPTPOANALYSIS", New Object() {sc, Dtf, Brcod, Dtt, range, into, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvRPTPOANALYSISAsync(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String)
            ' Forwards the 21 arguments with Nothing as userState.
            Me.fvRPTPOANALYSISAsync(sc, Dtf, Brcod, Dtt, range, into, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code, Nothing)
        End Sub
        
        Public Overloads Sub fvRPTPOANALYSISAsync(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String, ByVal userState As Object)
            If (Me.fvRPTPOANALYSISOperationCompleted Is Nothing) Then
                Me.fvRPTPOANALYSISOperationCompleted = AddressOf Me.OnfvRPTPOANALYSISOperationCompleted
            End If
            ' Keep this array identical in order to the blocking call; the two are not derived
            ' from each other.
            Me.InvokeAsync("fvRPTPOANALYSIS", New Object() {sc, Dtf, Brcod, Dtt, range, into, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code}, Me.fvRPTPOANALYSISOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRPTPOANALYSISOperationCompleted(ByVal arg As Object)
            ' Raises fvRPTPOANALYSISCompleted only when a handler is attached; otherwise the
            ' report is discarded.
            If (Not (Me.fvRPTPOANALYSISCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvRPTPOANALYSISCompleted(Me, New fvRPTPOANALYSISCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like fvGetDCreg but with an Integer Opt fifth, so its shape differs from fvGetQuotreg,
        ''' whose fifth value is a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSalesordreg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSalesordreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Opt is boxed as an Integer. Under Option Strict Off a string passed by a caller
            ' would be converted at the call site, not here.
            Dim results() As Object = Me.Invoke("fvGetSalesordreg", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetSalesordregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetSalesordregAsync(Scon, Dtfr, Dtto, Brcod, Opt, Wsname, WsPwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetSalesordregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetSalesordregOperationCompleted Is Nothing) Then
                Me.fvGetSalesordregOperationCompleted = AddressOf Me.OnfvGetSalesordregOperationCompleted
            End If
            ' The request goes out on a background path; the result arrives only through
            ' fvGetSalesordregCompleted.
            Me.InvokeAsync("fvGetSalesordreg", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Wsname, WsPwd}, Me.fvGetSalesordregOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSalesordregOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the DataSet is discarded.
            If (Not (Me.fvGetSalesordregCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSalesordregCompleted(Me, New fvGetSalesordregCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes types: newpack is Double, while chkstock and chkrate are Integer, and the call
        ''' returns a Double instead of a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDUpdpackchange", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDUpdpackchange(ByVal Brcod As String, ByVal s As String, ByVal sUser As String, ByVal pmcod As String, ByVal newpack As Double, ByVal chkstock As Integer, ByVal chkrate As Integer) As Double
            ' Seven values in declared order; Brcod comes first here, unlike the report calls,
            ' where it is third or fourth.
            Dim results() As Object = Me.Invoke("fDUpdpackchange", New Object() {Brcod, s, sUser, pmcod, newpack, chkstock, chkrate})
            ' The return value is already a Double from deserialization; this cast only unboxes
            ' it.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fDUpdpackchangeAsync(ByVal Brcod As String, ByVal s As String, ByVal sUser As String, ByVal pmcod As String, ByVal newpack As Double, ByVal chkstock As Integer, ByVal chkrate As Integer)
            ' Forwards the seven values with Nothing, so completions from this overload carry no
            ' identifying state.
            Me.fDUpdpackchangeAsync(Brcod, s, sUser, pmcod, newpack, chkstock, chkrate, Nothing)
        End Sub
        
        Public Overloads Sub fDUpdpackchangeAsync(ByVal Brcod As String, ByVal s As String, ByVal sUser As String, ByVal pmcod As String, ByVal newpack As Double, ByVal chkstock As Integer, ByVal chkrate As Integer, ByVal userState As Object)
            If (Me.fDUpdpackchangeOperationCompleted Is Nothing) Then
                Me.fDUpdpackchangeOperationCompleted = AddressOf Me.OnfDUpdpackchangeOperationCompleted
            End If
            ' Starts the update asynchronously; the returned Double reaches callers only through
            ' fDUpdpackchangeCompleted.
            Me.InvokeAsync("fDUpdpackchange", New Object() {Brcod, s, sUser, pmcod, newpack, chkstock, chkrate}, Me.fDUpdpackchangeOperationCompleted, userState)
        End Sub
        
        Private Sub OnfDUpdpackchangeOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to fDUpdpackchangeCompleted, the update result and any
            ' error are lost.
            If (Not (Me.fDUpdpackchangeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fDUpdpackchangeCompleted(Me, New fDUpdpackchangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
