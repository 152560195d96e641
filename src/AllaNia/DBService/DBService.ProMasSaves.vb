' Client-side SOAP proxy calls for a group of remote service operations, each exposed in two
' forms: a blocking call and an event-based asynchronous call. A blocking function packs its
' arguments into an object array in parameter order, passes it to Invoke with the operation name,
' and casts the first element of the reply to Boolean or String. The asynchronous path runs from
' the short XxxAsync overload to the overload that takes userState, then to InvokeAsync, then to
' the private OnXxxOperationCompleted callback, which raises the public XxxCompleted event. The
' only state the methods share is one completion delegate field per operation, filled on the first
' async call and reused afterwards. Handlers must be attached to XxxCompleted before the reply
' arrives, or the result is lost.
Option Strict On
Option Explicit On


Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the fbUPD_EntrySet operation. InvokeAsync calls it once the
        ''' request finishes, whether it succeeded, faulted or was cancelled.
        ''' </summary>
        Private Sub OnfbUPD_EntrySetOperationCompleted(ByVal arg As Object)
            ' Tests the backing field that VB creates for the event. With no handler attached, the
            ' completion is dropped silently, including any error it carries.
            If (Not (Me.fbUPD_EntrySetCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs to its callback, so this cast
                ' holds for calls routed through InvokeAsync; any other object passed here would
                ' throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so the handler
                ' receives the same userState object the caller gave to the Async overload and can
                ' match the reply to its request.
                RaiseEvent fbUPD_EntrySetCompleted(Me, New fbUPD_EntrySetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddRctVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddRctVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' Blocking call. Invoke serializes the six strings, in exactly this order, as the
            ' wrapped request body and waits for the reply. The name string must match this
            ' function's name, because Invoke finds the method's SOAP metadata by that name.
            Dim results() As Object = Me.Invoke("fbAddRctVou", New Object() {Ts, Det, sCons, Comp, Wusr, Wpwd})
            ' The first element of the reply holds the Boolean return value. A SOAP fault is
            ' raised as an exception from Invoke and never reaches this line. An element of
            ' Nothing would convert to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddRctVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Convenience overload that passes Nothing as userState. Without a state object,
            ' overlapping calls cannot be told apart in the completed handler.
            Me.fbAddRctVouAsync(Ts, Det, sCons, Comp, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddRctVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' The completion delegate is created lazily on the first async call. Every later call
            ' reuses the same instance stored in the field.
            If (Me.fbAddRctVouOperationCompleted Is Nothing) Then
                Me.fbAddRctVouOperationCompleted = AddressOf Me.OnfbAddRctVouOperationCompleted
            End If
            ' Returns at once without waiting. The reply arrives later through
            ' OnfbAddRctVouOperationCompleted, and server errors come back in the event's Error
            ' property instead of being thrown here.
            Me.InvokeAsync("fbAddRctVou", New Object() {Ts, Det, sCons, Comp, Wusr, Wpwd}, Me.fbAddRctVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddRctVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddRctVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw Results array in fbAddRctVouCompletedEventArgs. The Boolean reply
                ' is its first element, just as in the blocking fbAddRctVou.
                RaiseEvent fbAddRctVouCompleted(Me, New fbAddRctVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPDCIN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPDCIN(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' Same argument list and order as fbAddRctVou, sent under a different operation name.
            ' All six parameters are String, so swapping two arguments still compiles but puts the
            ' values in the wrong request elements.
            Dim results() As Object = Me.Invoke("fbAddPDCIN", New Object() {Ts, Det, sCons, Comp, Wusr, Wpwd})
            ' Under Option Strict, converting Object to Boolean uses the runtime conversion, so a
            ' boxed Boolean unboxes directly and Nothing becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddPDCINAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Forwards with Nothing as userState. All six arguments pass through in the same
            ' order.
            Me.fbAddPDCINAsync(Ts, Det, sCons, Comp, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddPDCINAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Lazily sets the fbAddPDCIN completion delegate, so repeated async calls share one
            ' delegate instance.
            If (Me.fbAddPDCINOperationCompleted Is Nothing) Then
                Me.fbAddPDCINOperationCompleted = AddressOf Me.OnfbAddPDCINOperationCompleted
            End If
            ' Starts the request and returns. Completion is reported only through the
            ' fbAddPDCINCompleted event.
            Me.InvokeAsync("fbAddPDCIN", New Object() {Ts, Det, sCons, Comp, Wusr, Wpwd}, Me.fbAddPDCINOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddPDCINOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddPDCINCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if a handler is attached. The Error and Cancelled flags from the
                ' framework reach the handler as they are.
                RaiseEvent fbAddPDCINCompleted(Me, New fbAddPDCINCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddProMasNEW", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddProMasNEW(ByVal Ts As String, ByVal sCons As String, ByVal SUBXS As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' Five strings in the order Ts, sCons, SUBXS, wusr, wpwd. The array mirrors the
            ' signature, which differs from fbAddRctVou by having SUBXS in place of Det and Comp.
            Dim results() As Object = Me.Invoke("fbAddProMasNEW", New Object() {Ts, sCons, SUBXS, wusr, wpwd})
            ' The reply's first element is cast to Boolean. Faults surface as exceptions from
            ' Invoke.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddProMasNEWAsync(ByVal Ts As String, ByVal sCons As String, ByVal SUBXS As String, ByVal wusr As String, ByVal wpwd As String)
            ' Short overload that supplies Nothing for userState before delegating.
            Me.fbAddProMasNEWAsync(Ts, sCons, SUBXS, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddProMasNEWAsync(ByVal Ts As String, ByVal sCons As String, ByVal SUBXS As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' First use stores the callback in fbAddProMasNEWOperationCompleted. Later calls skip
            ' this assignment.
            If (Me.fbAddProMasNEWOperationCompleted Is Nothing) Then
                Me.fbAddProMasNEWOperationCompleted = AddressOf Me.OnfbAddProMasNEWOperationCompleted
            End If
            ' Hands the callback and userState to InvokeAsync, which completes the call on a
            ' worker and later runs OnfbAddProMasNEWOperationCompleted.
            Me.InvokeAsync("fbAddProMasNEW", New Object() {Ts, sCons, SUBXS, wusr, wpwd}, Me.fbAddProMasNEWOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddProMasNEWOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddProMasNEWCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args carry the raw Results, so the Boolean is still at index
                ' zero.
                RaiseEvent fbAddProMasNEWCompleted(Me, New fbAddProMasNEWCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddProMasXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddProMasXML(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Editdata is boxed as an Integer and serialized as an integer element, unlike the
            ' string arguments. For example, a value of 1 is written as the text 1 in the request.
            Dim results() As Object = Me.Invoke("fbAddProMasXML", New Object() {Ts, sCons, Editdata, Code, wusr, wpwd})
            ' Returns text rather than a flag. CType leaves an element of Nothing as Nothing, so a
            ' caller reading the text must allow for Nothing as well as an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddProMasXMLAsync(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String, ByVal wusr As String, ByVal wpwd As String)
            ' Passes Nothing as userState. Editdata keeps its third position.
            Me.fbAddProMasXMLAsync(Ts, sCons, Editdata, Code, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddProMasXMLAsync(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Creates the fbAddProMasXML completion delegate once and keeps it for reuse.
            If (Me.fbAddProMasXMLOperationCompleted Is Nothing) Then
                Me.fbAddProMasXMLOperationCompleted = AddressOf Me.OnfbAddProMasXMLOperationCompleted
            End If
            ' The argument order here must match the blocking fbAddProMasXML, because both send
            ' the same operation with the same wrapped parameters.
            Me.InvokeAsync("fbAddProMasXML", New Object() {Ts, sCons, Editdata, Code, wusr, wpwd}, Me.fbAddProMasXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddProMasXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddProMasXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the string result inside Results, together with any error, to
                ' fbAddProMasXMLCompleted handlers.
                RaiseEvent fbAddProMasXMLCompleted(Me, New fbAddProMasXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbupdSettingsXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbupdSettingsXML(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Four strings only, with no Editdata or Code. The reply is text, cast from the first
            ' element.
            Dim results() As Object = Me.Invoke("fbupdSettingsXML", New Object() {Ts, sCons, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbupdSettingsXMLAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Convenience overload that passes Nothing as userState.
            Me.fbupdSettingsXMLAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbupdSettingsXMLAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazy one-time assignment of the fbupdSettingsXML completion delegate.
            If (Me.fbupdSettingsXMLOperationCompleted Is Nothing) Then
                Me.fbupdSettingsXMLOperationCompleted = AddressOf Me.OnfbupdSettingsXMLOperationCompleted
            End If
            ' Returns immediately. The reply is delivered only if a handler is attached to
            ' fbupdSettingsXMLCompleted when the call completes.
            Me.InvokeAsync("fbupdSettingsXML", New Object() {Ts, sCons, wusr, wpwd}, Me.fbupdSettingsXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbupdSettingsXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbupdSettingsXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion in fbupdSettingsXMLCompletedEventArgs, keeping the caller's
                ' userState.
                RaiseEvent fbupdSettingsXMLCompleted(Me, New fbupdSettingsXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fSADDJOBMASXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fSADDJOBMASXML(ByVal Ts As String, ByVal sC As String, ByVal Editdata As Integer, ByVal Jobno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Seven arguments, the widest of the string-returning calls here. Editdata sits third
            ' as an Integer, between sC and Jobno, and Brcod follows Jobno.
            Dim results() As Object = Me.Invoke("fSADDJOBMASXML", New Object() {Ts, sC, Editdata, Jobno, Brcod, wusr, wpwd})
            ' Casts the first reply element to String. A fault is raised by Invoke before this
            ' point.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fSADDJOBMASXMLAsync(ByVal Ts As String, ByVal sC As String, ByVal Editdata As Integer, ByVal Jobno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Supplies Nothing for userState. The other seven arguments keep their order.
            Me.fSADDJOBMASXMLAsync(Ts, sC, Editdata, Jobno, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fSADDJOBMASXMLAsync(ByVal Ts As String, ByVal sC As String, ByVal Editdata As Integer, ByVal Jobno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Stores the callback on the first async call so later calls reuse it.
            If (Me.fSADDJOBMASXMLOperationCompleted Is Nothing) Then
                Me.fSADDJOBMASXMLOperationCompleted = AddressOf Me.OnfSADDJOBMASXMLOperationCompleted
            End If
            ' The object array has seven elements in signature order. Adding or reordering a
            ' parameter requires changing this array and the blocking call together.
            Me.InvokeAsync("fSADDJOBMASXML", New Object() {Ts, sC, Editdata, Jobno, Brcod, wusr, wpwd}, Me.fSADDJOBMASXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnfSADDJOBMASXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.fSADDJOBMASXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when handlers exist. The raw Results array travels inside the typed
                ' event args.
                RaiseEvent fSADDJOBMASXMLCompleted(Me, New fSADDJOBMASXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddProMasCOMMON", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddProMasCOMMON(ByVal Ts As String, ByVal sCons As String, ByVal SUBXS As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' Same parameter list and Boolean reply as fbAddProMasNEW, but sent under a separate
            ' operation name, so the service handles it as a distinct method.
            Dim results() As Object = Me.Invoke("fbAddProMasCOMMON", New Object() {Ts, sCons, SUBXS, wusr, wpwd})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddProMasCOMMONAsync(ByVal Ts As String, ByVal sCons As String, ByVal SUBXS As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState.
            Me.fbAddProMasCOMMONAsync(Ts, sCons, SUBXS, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddProMasCOMMONAsync(ByVal Ts As String, ByVal sCons As String, ByVal SUBXS As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Sets the fbAddProMasCOMMON completion delegate once.
            If (Me.fbAddProMasCOMMONOperationCompleted Is Nothing) Then
                Me.fbAddProMasCOMMONOperationCompleted = AddressOf Me.OnfbAddProMasCOMMONOperationCompleted
            End If
            ' Starts the request without blocking. The result arrives through
            ' OnfbAddProMasCOMMONOperationCompleted.
            Me.InvokeAsync("fbAddProMasCOMMON", New Object() {Ts, sCons, SUBXS, wusr, wpwd}, Me.fbAddProMasCOMMONOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddProMasCOMMONOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddProMasCOMMONCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState through unchanged to the typed
                ' event.
                RaiseEvent fbAddProMasCOMMONCompleted(Me, New fbAddProMasCOMMONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddProMas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddProMas(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' Four strings in the order Ts, sCons, wusr, wpwd, with a Boolean reply.
            Dim results() As Object = Me.Invoke("fbAddProMas", New Object() {Ts, sCons, wusr, wpwd})
            ' Nothing would convert to False here, so False by itself cannot distinguish an
            ' explicit failure reply from a missing value.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddProMasAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Convenience overload that passes Nothing as userState.
            Me.fbAddProMasAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddProMasAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddProMasOperationCompleted Is Nothing) Then
                ' The delegate is built from the private callback only once per proxy instance.
                Me.fbAddProMasOperationCompleted = AddressOf Me.OnfbAddProMasOperationCompleted
            End If
            ' Returns at once. The outcome, including any server error, is reported only through
            ' fbAddProMasCompleted.
            Me.InvokeAsync("fbAddProMas", New Object() {Ts, sCons, wusr, wpwd}, Me.fbAddProMasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddProMasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddProMasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if handlers are attached. Otherwise the async result is discarded.
                RaiseEvent fbAddProMasCompleted(Me, New fbAddProMasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddProMasGrct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddProMasGrct(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Same inputs as fbAddProMas, but the reply is read as a String from the first
            ' element.
            Dim results() As Object = Me.Invoke("fbAddProMasGrct", New Object() {Ts, sCons, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddProMasGrctAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState.
            Me.fbAddProMasGrctAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddProMasGrctAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' One-time assignment of the fbAddProMasGrct completion delegate.
            If (Me.fbAddProMasGrctOperationCompleted Is Nothing) Then
                Me.fbAddProMasGrctOperationCompleted = AddressOf Me.OnfbAddProMasGrctOperationCompleted
            End If
            ' Sends the same four-element array as the blocking form, under the fbAddProMasGrct
            ' operation name.
            Me.InvokeAsync("fbAddProMasGrct", New Object() {Ts, sCons, wusr, wpwd}, Me.fbAddProMasGrctOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddProMasGrctOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddProMasGrctCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply stays inside Results, wrapped in
                ' fbAddProMasGrctCompletedEventArgs.
                RaiseEvent fbAddProMasGrctCompleted(Me, New fbAddProMasGrctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fSGetNewpmcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fSGetNewpmcode(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' The only call here without Ts: three strings in the order sCons, wusr, wpwd. The
            ' reply is text.
            Dim results() As Object = Me.Invoke("fSGetNewpmcode", New Object() {sCons, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fSGetNewpmcodeAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Passes Nothing as userState.
            Me.fSGetNewpmcodeAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fSGetNewpmcodeAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazily creates the fbSGetNewpmcode completion delegate on first use.
            If (Me.fSGetNewpmcodeOperationCompleted Is Nothing) Then
                Me.fSGetNewpmcodeOperationCompleted = AddressOf Me.OnfSGetNewpmcodeOperationCompleted
            End If
            ' Non-blocking request. A caller awaiting the returned text must attach a handler to
            ' fSGetNewpmcodeCompleted before the reply arrives.
            Me.InvokeAsync("fSGetNewpmcode", New Object() {sCons, wusr, wpwd}, Me.fSGetNewpmcodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnfSGetNewpmcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.fSGetNewpmcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion, with its error or cancellation state, to the typed
                ' event.
                RaiseEvent fSGetNewpmcodeCompleted(Me, New fSGetNewpmcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbEditStomas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbEditStomas(ByVal God As String, ByVal Srt As Double, ByVal Mrp As Double, ByVal Tps As Double, ByVal Ptax As Double, ByVal Flg As String, ByVal Id As Double, ByVal Cod As String, ByVal sCons As String, ByVal mbarcode As String, ByVal crt As Double, ByVal wrt As Double, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' Fourteen arguments mixing String and Double. The Doubles are boxed in place, so a
            ' rate such as 12.5 goes into the array as a boxed Double. The order is God, Srt, Mrp,
            ' Tps, Ptax, Flg, Id, Cod, sCons, mbarcode, crt, wrt, wusr, wpwd, with Srt before Mrp.
            Dim results() As Object = Me.Invoke("fbEditStomas", New Object() {God, Srt, Mrp, Tps, Ptax, Flg, Id, Cod, sCons, mbarcode, crt, wrt, wusr, wpwd})
            ' The Boolean reply is read from the first element. Faults surface as exceptions from
            ' Invoke.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbEditStomasAsync(ByVal God As String, ByVal Srt As Double, ByVal Mrp As Double, ByVal Tps As Double, ByVal Ptax As Double, ByVal Flg As String, ByVal Id As Double, ByVal Cod As String, ByVal sCons As String, ByVal mbarcode As String, ByVal crt As Double, ByVal wrt As Double, ByVal wusr As String, ByVal wpwd As String)
            ' Passes all fourteen arguments through in order and adds Nothing as userState.
            Me.fbEditStomasAsync(God, Srt, Mrp, Tps, Ptax, Flg, Id, Cod, sCons, mbarcode, crt, wrt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbEditStomasAsync(ByVal God As String, ByVal Srt As Double, ByVal Mrp As Double, ByVal Tps As Double, ByVal Ptax As Double, ByVal Flg As String, ByVal Id As Double, ByVal Cod As String, ByVal sCons As String, ByVal mbarcode As String, ByVal crt As Double, ByVal wrt As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The fbEditStomas completion delegate is created once and reused.
            If (Me.fbEditStomasOperationCompleted Is Nothing) Then
                Me.fbEditStomasOperationCompleted = AddressOf Me.OnfbEditStomasOperationCompleted
            End If
            ' This array must list the same fourteen values in the same order as the blocking
            ' call. Swapping two Double arguments still compiles but sends the wrong values.
            Me.InvokeAsync("fbEditStomas", New Object() {God, Srt, Mrp, Tps, Ptax, Flg, Id, Cod, sCons, mbarcode, crt, wrt, wusr, wpwd}, Me.fbEditStomasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbEditStomasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbEditStomasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when handlers exist. The Boolean remains at index zero of Results.
                RaiseEvent fbEditStomasCompleted(Me, New fbEditStomasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUpdSTORate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUpdSTORate(ByVal Code As String, ByVal MRP As Double, ByVal SRT As Double, ByVal crt As Double, ByVal wrt As Double, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' MRP comes before SRT here, the opposite of fbEditStomas, where Srt precedes Mrp.
            ' Both are Double, so the compiler cannot catch a swap.
            Dim results() As Object = Me.Invoke("fbUpdSTORate", New Object() {Code, MRP, SRT, crt, wrt, sCons, wusr, wpwd})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbUpdSTORateAsync(ByVal Code As String, ByVal MRP As Double, ByVal SRT As Double, ByVal crt As Double, ByVal wrt As Double, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState, keeping the MRP, SRT, crt, wrt order.
            Me.fbUpdSTORateAsync(Code, MRP, SRT, crt, wrt, sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbUpdSTORateAsync(ByVal Code As String, ByVal MRP As Double, ByVal SRT As Double, ByVal crt As Double, ByVal wrt As Double, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Stores the callback on the first async call so later calls reuse it.
            If (Me.fbUpdSTORateOperationCompleted Is Nothing) Then
                Me.fbUpdSTORateOperationCompleted = AddressOf Me.OnfbUpdSTORateOperationCompleted
            End If
            ' Returns immediately. The outcome arrives through OnfbUpdSTORateOperationCompleted.
            Me.InvokeAsync("fbUpdSTORate", New Object() {Code, MRP, SRT, crt, wrt, sCons, wusr, wpwd}, Me.fbUpdSTORateOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbUpdSTORateOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbUpdSTORateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion in fbUpdSTORateCompletedEventArgs, passing the raw Results,
                ' error, cancellation flag and userState.
                RaiseEvent fbUpdSTORateCompleted(Me, New fbUpdSTORateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
