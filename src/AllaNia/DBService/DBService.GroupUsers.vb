' Exposes a set of remote SOAP operations as methods of a SoapHttpClientProtocol proxy, and every
' operation follows the same three-part path. The blocking function passes the operation name and
' an ordered argument array to Invoke, then casts element 0 of the returned array to its declared
' type. The two Async overloads start the same exchange with InvokeAsync. The shorter overload
' forwards Nothing as user state, and the longer one lazily stores a per-operation callback
' delegate so it is built once per proxy instance. When the call ends, that callback wraps the raw
' InvokeCompletedEventArgs in the operation's typed args and raises the matching Completed event,
' but only when a handler is attached.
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
        ''' Completion callback for the fvGetUserPrevilageALL asynchronous call. InvokeAsync hands
        ''' it a plain Object holding an InvokeCompletedEventArgs, and it re-raises that outcome as
        ''' the operation's own typed event.
        ''' </summary>
        Private Sub OnfvGetUserPrevilageALLOperationCompleted(ByVal arg As Object)
            ' fvGetUserPrevilageALLCompletedEvent is the hidden backing delegate field Visual
            ' Basic creates for the event. Testing it for Nothing skips building an args object
            ' when nobody listens, since RaiseEvent with no handlers does nothing anyway.
            If (Not (Me.fvGetUserPrevilageALLCompletedEvent) Is Nothing) Then
                ' InvokeAsync supplies this exact type, so the narrowing cast holds as long as
                ' this method is wired only through the Async overload.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A handler
                ' therefore sees a failed or cancelled call through these same values, and it sees
                ' UserState as the object given to the Async overload that started the call.
                RaiseEvent fvGetUserPrevilageALLCompleted(Me, New fvGetUserPrevilageALLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGroupYear", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGroupYear(ByVal sCons As String, ByVal Unit As Integer, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Invoke looks up the proxy method by this name string and serializes the array
            ' elements, in order, as the wrapped request parameters. It then blocks until the
            ' reply arrives, and a SOAP fault surfaces here as an exception. For example, Unit = 3
            ' sends sCons, 3, Wsname, WsPwd in that order, so reordering the array or the
            ' parameters breaks the match with the service.
            Dim results() As Object = Me.Invoke("fvGetGroupYear", New Object() {sCons, Unit, Wsname, WsPwd})
            ' Element 0 holds the return value; with no ByRef parameters there are no further
            ' elements to read. CType leaves a Nothing result as Nothing, so callers must allow
            ' for a missing DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetGroupYearAsync(ByVal sCons As String, ByVal Unit As Integer, ByVal Wsname As String, ByVal WsPwd As String)
            ' Passing Nothing as user state means completed events from overlapping fvGetGroupYear
            ' calls cannot be told apart by their UserState.
            Me.fvGetGroupYearAsync(sCons, Unit, Wsname, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetGroupYearAsync(ByVal sCons As String, ByVal Unit As Integer, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The delegate field is Nothing until the first asynchronous call on this instance.
            ' After that, the same delegate serves every later fvGetGroupYear call.
            If (Me.fvGetGroupYearOperationCompleted Is Nothing) Then
                Me.fvGetGroupYearOperationCompleted = AddressOf Me.OnfvGetGroupYearOperationCompleted
            End If
            ' InvokeAsync returns at once while the SOAP exchange runs in the background, and the
            ' stored callback runs when it ends. userState reappears on the completed event args
            ' and can also be given to CancelAsync to abort this particular call.
            Me.InvokeAsync("fvGetGroupYear", New Object() {sCons, Unit, Wsname, WsPwd}, Me.fvGetGroupYearOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished fvGetGroupYear call into the fvGetGroupYearCompleted event. Handlers
        ''' run where InvokeAsync posts the callback, which is normally the synchronization context
        ''' that was current when the call started.
        ''' </summary>
        Private Sub OnfvGetGroupYearOperationCompleted(ByVal arg As Object)
            ' The check on the implicit backing field avoids allocating event args that no handler
            ' would read.
            If (Not (Me.fvGetGroupYearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array, so the DataSet still sits at index
                ' 0 inside it.
                RaiseEvent fvGetGroupYearCompleted(Me, New fvGetGroupYearCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetYearXSB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetYearXSB(ByVal Unit As Integer, ByVal WsName As String, ByVal WsPwd As String) As String
            ' fvGetYearXSB sends only the unit and the two credential strings, in that order, and
            ' unlike fvGetGroupYear it carries no connection-string argument.
            Dim results() As Object = Me.Invoke("fvGetYearXSB", New Object() {Unit, WsName, WsPwd})
            ' A String result stays Nothing under CType, so an absent value reaches the caller as
            ' Nothing rather than as an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetYearXSBAsync(ByVal Unit As Integer, ByVal WsName As String, ByVal WsPwd As String)
            ' Forwards with Nothing user state, so every call started through this overload
            ' reports the same UserState.
            Me.fvGetYearXSBAsync(Unit, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetYearXSBAsync(ByVal Unit As Integer, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The callback delegate is created lazily on the first fvGetYearXSB async call and
            ' then kept for reuse on this proxy.
            If (Me.fvGetYearXSBOperationCompleted Is Nothing) Then
                Me.fvGetYearXSBOperationCompleted = AddressOf Me.OnfvGetYearXSBOperationCompleted
            End If
            ' The argument array here must mirror the three-value order used by the synchronous
            ' fvGetYearXSB, because both forms go through the same operation name.
            Me.InvokeAsync("fvGetYearXSB", New Object() {Unit, WsName, WsPwd}, Me.fvGetYearXSBOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completed fvGetYearXSB exchange and republishes it as
        ''' fvGetYearXSBCompleted.
        ''' </summary>
        Private Sub OnfvGetYearXSBOperationCompleted(ByVal arg As Object)
            ' No handler means no event args are built and the outcome, including any error, is
            ' dropped.
            If (Not (Me.fvGetYearXSBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancellation flags pass through untouched, so a failed call still
                ' raises this event rather than throwing here.
                RaiseEvent fvGetYearXSBCompleted(Me, New fvGetYearXSBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetYearX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetYearX(ByVal sCons As String, ByVal Unit As Integer) As String
            ' This is a two-element request, sCons then Unit, and no service credentials travel
            ' with this operation.
            Dim results() As Object = Me.Invoke("fvGetYearX", New Object() {sCons, Unit})
            ' Same cast rule as the other String results: a Nothing value passes through as
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetYearXAsync(ByVal sCons As String, ByVal Unit As Integer)
            ' The short overload exists only to supply Nothing as user state to the full overload.
            Me.fvGetYearXAsync(sCons, Unit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetYearXAsync(ByVal sCons As String, ByVal Unit As Integer, ByVal userState As Object)
            ' The field is filled once per proxy, so repeated fvGetYearXAsync calls do not
            ' allocate a new delegate.
            If (Me.fvGetYearXOperationCompleted Is Nothing) Then
                Me.fvGetYearXOperationCompleted = AddressOf Me.OnfvGetYearXOperationCompleted
            End If
            ' Both values are boxed into the Object array; Unit travels as an Integer and is
            ' serialized from that boxed value.
            Me.InvokeAsync("fvGetYearX", New Object() {sCons, Unit}, Me.fvGetYearXOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for fvGetYearX, matching the other callbacks step for step.
        ''' </summary>
        Private Sub OnfvGetYearXOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetYearXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed fvGetYearXCompletedEventArgs is built from the same four values
                ' InvokeAsync reported.
                RaiseEvent fvGetYearXCompleted(Me, New fvGetYearXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMasUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMasUser(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String) As System.Data.DataSet
            ' Three values go out, sConnStr, sName and sPwd, and the reply's DataSet is taken
            ' whole from results(0).
            Dim results() As Object = Me.Invoke("fvGetMasUser", New Object() {sConnStr, sName, sPwd})
            ' No copy or validation of the DataSet happens here; the caller gets the deserialized
            ' object directly.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetMasUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String)
            ' With Nothing as state, callers that start several fvGetMasUser lookups at once must
            ' tell the replies apart by other means.
            Me.fvGetMasUserAsync(sConnStr, sName, sPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetMasUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String, ByVal userState As Object)
            ' The lazy assignment happens before InvokeAsync so the callback is never Nothing when
            ' it is passed in.
            If (Me.fvGetMasUserOperationCompleted Is Nothing) Then
                Me.fvGetMasUserOperationCompleted = AddressOf Me.OnfvGetMasUserOperationCompleted
            End If
            ' The array order matches the synchronous fvGetMasUser, and the service reads the
            ' parameters in that order.
            Me.InvokeAsync("fvGetMasUser", New Object() {sConnStr, sName, sPwd}, Me.fvGetMasUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetMasUserCompleted once the background call ends, whether it succeeded, failed
        ''' or was cancelled.
        ''' </summary>
        Private Sub OnfvGetMasUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetMasUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args forward the raw Results array, Error, the Cancelled flag and the
                ' caller's UserState.
                RaiseEvent fvGetMasUserCompleted(Me, New fvGetMasUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGroupUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGroupUser(ByVal sConnStr As String, ByVal sName As String, ByVal WsUser As String, ByVal WsPwd As String) As System.Data.DataSet
            ' The request has four values: the connection string and name first, then the two
            ' service credentials WsUser and WsPwd.
            Dim results() As Object = Me.Invoke("fvGetGroupUser", New Object() {sConnStr, sName, WsUser, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetGroupUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal WsUser As String, ByVal WsPwd As String)
            ' Delegates to the five-argument overload with no user state.
            Me.fvGetGroupUserAsync(sConnStr, sName, WsUser, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetGroupUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal WsUser As String, ByVal WsPwd As String, ByVal userState As Object)
            ' Each operation keeps its own delegate field, so starting fvGetGroupUser never reuses
            ' another operation's callback.
            If (Me.fvGetGroupUserOperationCompleted Is Nothing) Then
                Me.fvGetGroupUserOperationCompleted = AddressOf Me.OnfvGetGroupUserOperationCompleted
            End If
            ' The operation name string passed here must match the one used by the synchronous
            ' form, since it selects both the method metadata and the remote operation.
            Me.InvokeAsync("fvGetGroupUser", New Object() {sConnStr, sName, WsUser, WsPwd}, Me.fvGetGroupUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that routes the fvGetGroupUser outcome to its typed event.
        ''' </summary>
        Private Sub OnfvGetGroupUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetGroupUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Event args are created only after the subscriber check, one object per completed
                ' call.
                RaiseEvent fvGetGroupUserCompleted(Me, New fvGetGroupUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGroupBranches", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGroupBranches(ByVal sConnStr As String, ByVal Code As String, ByVal Y As Integer, ByVal WsUser As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Five parameters including the Integer Y, which is boxed into the array. For example,
            ' Code "A1" with Y 2 yields {sConnStr, "A1", 2, WsUser, WsPwd} on the wire.
            Dim results() As Object = Me.Invoke("fvGetGroupBranches", New Object() {sConnStr, Code, Y, WsUser, WsPwd})
            ' The DataSet is returned as deserialized, and a Nothing result stays Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetGroupBranchesAsync(ByVal sConnStr As String, ByVal Code As String, ByVal Y As Integer, ByVal WsUser As String, ByVal WsPwd As String)
            ' Forwards all five values unchanged and adds Nothing as user state.
            Me.fvGetGroupBranchesAsync(sConnStr, Code, Y, WsUser, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetGroupBranchesAsync(ByVal sConnStr As String, ByVal Code As String, ByVal Y As Integer, ByVal WsUser As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The first fvGetGroupBranchesAsync call stores the callback; later calls find the
            ' field already set.
            If (Me.fvGetGroupBranchesOperationCompleted Is Nothing) Then
                Me.fvGetGroupBranchesOperationCompleted = AddressOf Me.OnfvGetGroupBranchesOperationCompleted
            End If
            ' The call is non-blocking, and the outcome arrives only through
            ' fvGetGroupBranchesCompleted.
            Me.InvokeAsync("fvGetGroupBranches", New Object() {sConnStr, Code, Y, WsUser, WsPwd}, Me.fvGetGroupBranchesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for fvGetGroupBranches, converting InvokeAsync's Object argument into typed
        ''' event args.
        ''' </summary>
        Private Sub OnfvGetGroupBranchesOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetGroupBranchesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler match this reply to the fvGetGroupBranchesAsync call
                ' that asked for it.
                RaiseEvent fvGetGroupBranchesCompleted(Me, New fvGetGroupBranchesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetinfopro", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetinfopro(ByVal sConnStr As String, ByVal Code As String, ByVal Dbase As String, ByVal WsUser As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Sends Code and Dbase as plain strings between the connection string and the
            ' credentials, in that fixed order.
            Dim results() As Object = Me.Invoke("fvGetinfopro", New Object() {sConnStr, Code, Dbase, WsUser, WsPwd})
            ' Element 0 is the only result read, so any extra elements in the results array are
            ' ignored.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetinfoproAsync(ByVal sConnStr As String, ByVal Code As String, ByVal Dbase As String, ByVal WsUser As String, ByVal WsPwd As String)
            ' Same forwarding pattern as the other short overloads, with Nothing as user state.
            Me.fvGetinfoproAsync(sConnStr, Code, Dbase, WsUser, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetinfoproAsync(ByVal sConnStr As String, ByVal Code As String, ByVal Dbase As String, ByVal WsUser As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The test and assignment ensure exactly one stored delegate per proxy for this
            ' operation, unless two threads race the first call.
            If (Me.fvGetinfoproOperationCompleted Is Nothing) Then
                Me.fvGetinfoproOperationCompleted = AddressOf Me.OnfvGetinfoproOperationCompleted
            End If
            ' Starts fvGetinfopro in the background and returns without a result; read it from the
            ' completed event.
            Me.InvokeAsync("fvGetinfopro", New Object() {sConnStr, Code, Dbase, WsUser, WsPwd}, Me.fvGetinfoproOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completed fvGetinfopro call into fvGetinfoproCompleted.
        ''' </summary>
        Private Sub OnfvGetinfoproOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetinfoproCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error, if any, rides inside the event args instead of being thrown on this
                ' path.
                RaiseEvent fvGetinfoproCompleted(Me, New fvGetinfoproCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddGroupUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddGroupUser(ByVal Ts As String, ByVal sCons As String, ByVal WsUser As String, ByVal WsPwd As String) As String
            ' This operation returns a String, unlike the Boolean-returning calls below, so the
            ' caller receives whatever text the service sends.
            Dim results() As Object = Me.Invoke("fbAddGroupUser", New Object() {Ts, sCons, WsUser, WsPwd})
            ' CType on a String result passes Nothing through unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddGroupUserAsync(ByVal Ts As String, ByVal sCons As String, ByVal WsUser As String, ByVal WsPwd As String)
            ' Short form with Nothing as user state.
            Me.fbAddGroupUserAsync(Ts, sCons, WsUser, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddGroupUserAsync(ByVal Ts As String, ByVal sCons As String, ByVal WsUser As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The lazily created callback is shared by all fbAddGroupUserAsync calls on this
            ' instance.
            If (Me.fbAddGroupUserOperationCompleted Is Nothing) Then
                Me.fbAddGroupUserOperationCompleted = AddressOf Me.OnfbAddGroupUserOperationCompleted
            End If
            ' The values are sent in the order Ts, sCons, WsUser, WsPwd, matching the synchronous
            ' form.
            Me.InvokeAsync("fbAddGroupUser", New Object() {Ts, sCons, WsUser, WsPwd}, Me.fbAddGroupUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Republishes the completed fbAddGroupUser call as fbAddGroupUserCompleted.
        ''' </summary>
        Private Sub OnfbAddGroupUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddGroupUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String reply stays inside the Results array handed to the typed args.
                RaiseEvent fbAddGroupUserCompleted(Me, New fbAddGroupUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddGroupUserrights", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddGroupUserrights(ByVal Ts As String, ByVal sCons As String, ByVal WsUser As String, ByVal WsPwd As String) As Boolean
            ' The request has the same four-value shape as fbAddGroupUser, but the reply is
            ' converted to Boolean.
            Dim results() As Object = Me.Invoke("fbAddGroupUserrights", New Object() {Ts, sCons, WsUser, WsPwd})
            ' If results(0) is Nothing, Visual Basic's CType to Boolean gives False, so a missing
            ' value is indistinguishable from a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddGroupUserrightsAsync(ByVal Ts As String, ByVal sCons As String, ByVal WsUser As String, ByVal WsPwd As String)
            ' Forwards with Nothing user state.
            Me.fbAddGroupUserrightsAsync(Ts, sCons, WsUser, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddGroupUserrightsAsync(ByVal Ts As String, ByVal sCons As String, ByVal WsUser As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The delegate is stored on first use so later calls reuse it.
            If (Me.fbAddGroupUserrightsOperationCompleted Is Nothing) Then
                Me.fbAddGroupUserrightsOperationCompleted = AddressOf Me.OnfbAddGroupUserrightsOperationCompleted
            End If
            ' Non-blocking start; the Boolean outcome arrives through
            ' fbAddGroupUserrightsCompleted.
            Me.InvokeAsync("fbAddGroupUserrights", New Object() {Ts, sCons, WsUser, WsPwd}, Me.fbAddGroupUserrightsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fbAddGroupUserrights.
        ''' </summary>
        Private Sub OnfbAddGroupUserrightsOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddGroupUserrightsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error are carried as reported, so handlers can separate an aborted
                ' call from a False reply.
                RaiseEvent fbAddGroupUserrightsCompleted(Me, New fbAddGroupUserrightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbDeleteGroupUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbDeleteGroupUser(ByVal sConnStr As String, ByVal sName As String, ByVal WsUser As String, ByVal WsPwd As String) As Boolean
            ' Sends sConnStr, sName and the two credentials, then reads a Boolean back.
            Dim results() As Object = Me.Invoke("fbDeleteGroupUser", New Object() {sConnStr, sName, WsUser, WsPwd})
            ' A Nothing result converts to False under CType, the same as an explicit False from
            ' the service.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbDeleteGroupUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal WsUser As String, ByVal WsPwd As String)
            ' Overload supplying Nothing as user state.
            Me.fbDeleteGroupUserAsync(sConnStr, sName, WsUser, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbDeleteGroupUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal WsUser As String, ByVal WsPwd As String, ByVal userState As Object)
            ' First-call initialization of the fbDeleteGroupUser callback field.
            If (Me.fbDeleteGroupUserOperationCompleted Is Nothing) Then
                Me.fbDeleteGroupUserOperationCompleted = AddressOf Me.OnfbDeleteGroupUserOperationCompleted
            End If
            ' The argument order must stay in step with the synchronous fbDeleteGroupUser.
            Me.InvokeAsync("fbDeleteGroupUser", New Object() {sConnStr, sName, WsUser, WsPwd}, Me.fbDeleteGroupUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fbDeleteGroupUserCompleted when the background call ends.
        ''' </summary>
        Private Sub OnfbDeleteGroupUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbDeleteGroupUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One args object is built per completion, and only if a handler is attached.
                RaiseEvent fbDeleteGroupUserCompleted(Me, New fbDeleteGroupUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbDeleteUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbDeleteUser(ByVal sConnStr As String, ByVal sName As String, ByVal WsUser As String, ByVal WsPwd As String) As Boolean
            ' Same four-value shape as fbDeleteGroupUser; only the operation name string and its
            ' SOAPAction differ, so that string decides which remote operation runs.
            Dim results() As Object = Me.Invoke("fbDeleteUser", New Object() {sConnStr, sName, WsUser, WsPwd})
            ' The Boolean cast follows the same Nothing-to-False rule as the other fb operations.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbDeleteUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal WsUser As String, ByVal WsPwd As String)
            ' Passes Nothing as state to the full fbDeleteUserAsync overload.
            Me.fbDeleteUserAsync(sConnStr, sName, WsUser, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbDeleteUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal WsUser As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The callback field is set once and kept for the life of the proxy.
            If (Me.fbDeleteUserOperationCompleted Is Nothing) Then
                Me.fbDeleteUserOperationCompleted = AddressOf Me.OnfbDeleteUserOperationCompleted
            End If
            ' Starts fbDeleteUser without blocking; the result is delivered via
            ' fbDeleteUserCompleted.
            Me.InvokeAsync("fbDeleteUser", New Object() {sConnStr, sName, WsUser, WsPwd}, Me.fbDeleteUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fbDeleteUser.
        ''' </summary>
        Private Sub OnfbDeleteUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbDeleteUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four completion values unchanged into the typed args.
                RaiseEvent fbDeleteUserCompleted(Me, New fbDeleteUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbGroupUPDPWD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbGroupUPDPWD(ByVal Ts As String, ByVal sCons As String, ByVal WsUser As String, ByVal WsPwd As String) As Boolean
            ' Ts and sCons lead the request, followed by the credentials, and the reply is read as
            ' Boolean.
            Dim results() As Object = Me.Invoke("fbGroupUPDPWD", New Object() {Ts, sCons, WsUser, WsPwd})
            ' As with the other Boolean results, a Nothing element becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbGroupUPDPWDAsync(ByVal Ts As String, ByVal sCons As String, ByVal WsUser As String, ByVal WsPwd As String)
            ' Short overload supplying Nothing as user state.
            Me.fbGroupUPDPWDAsync(Ts, sCons, WsUser, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbGroupUPDPWDAsync(ByVal Ts As String, ByVal sCons As String, ByVal WsUser As String, ByVal WsPwd As String, ByVal userState As Object)
            ' Lazy, once-per-instance creation of the fbGroupUPDPWD callback.
            If (Me.fbGroupUPDPWDOperationCompleted Is Nothing) Then
                Me.fbGroupUPDPWDOperationCompleted = AddressOf Me.OnfbGroupUPDPWDOperationCompleted
            End If
            ' The same four values and order as the synchronous fbGroupUPDPWD, sent in the
            ' background.
            Me.InvokeAsync("fbGroupUPDPWD", New Object() {Ts, sCons, WsUser, WsPwd}, Me.fbGroupUPDPWDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished fbGroupUPDPWD call into its Completed event.
        ''' </summary>
        Private Sub OnfbGroupUPDPWDOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbGroupUPDPWDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the raw Results array, the error, the cancel flag and the
                ' caller's state.
                RaiseEvent fbGroupUPDPWDCompleted(Me, New fbGroupUPDPWDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetgroupTrnSum", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetgroupTrnSum(ByVal sConnStr As String, ByVal dtf As String, ByVal dtt As String, ByVal Dbase As String, ByVal WsUser As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Six values go out, and dtf and dtt are sent as strings, so any date formatting must
            ' happen before this call. For example, {sConnStr, dtf, dtt, Dbase, WsUser, WsPwd} is
            ' serialized exactly in that order.
            Dim results() As Object = Me.Invoke("fvGetgroupTrnSum", New Object() {sConnStr, dtf, dtt, Dbase, WsUser, WsPwd})
            ' The summary DataSet is read from element 0, and a Nothing result passes through as
            ' Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetgroupTrnSumAsync(ByVal sConnStr As String, ByVal dtf As String, ByVal dtt As String, ByVal Dbase As String, ByVal WsUser As String, ByVal WsPwd As String)
            ' Forwards all six values plus Nothing as user state.
            Me.fvGetgroupTrnSumAsync(sConnStr, dtf, dtt, Dbase, WsUser, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetgroupTrnSumAsync(ByVal sConnStr As String, ByVal dtf As String, ByVal dtt As String, ByVal Dbase As String, ByVal WsUser As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The first fvGetgroupTrnSumAsync call creates the callback, and later calls reuse it.
            If (Me.fvGetgroupTrnSumOperationCompleted Is Nothing) Then
                Me.fvGetgroupTrnSumOperationCompleted = AddressOf Me.OnfvGetgroupTrnSumOperationCompleted
            End If
            ' Returns immediately; the DataSet reaches subscribers through
            ' fvGetgroupTrnSumCompleted.
            Me.InvokeAsync("fvGetgroupTrnSum", New Object() {sConnStr, dtf, dtt, Dbase, WsUser, WsPwd}, Me.fvGetgroupTrnSumOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The last completion callback in the file, following the same subscriber check and cast
        ''' as the others.
        ''' </summary>
        Private Sub OnfvGetgroupTrnSumOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetgroupTrnSumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the Results array, so the DataSet sits at index 0 for
                ' whatever reads it there.
                RaiseEvent fvGetgroupTrnSumCompleted(Me, New fvGetgroupTrnSumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
