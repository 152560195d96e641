' Calls operations of a remote SOAP web service through the client protocol base class, giving
' each operation one blocking method and two Async overloads. The blocking method passes its
' arguments in parameter order to Invoke and casts the first reply element to the declared return
' type. The Async overloads send the same request through InvokeAsync, using a completion callback
' that is created once per instance and stored in a field. That callback wraps the base class's
' completion arguments in an event args object specific to the operation, and raises the matching
' Completed event only when a handler is attached. Operations with a ByRef DataSet send that
' DataSet and read it back from the second reply element.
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddTjobOUTWARD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddTjobOUTWARD(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Invoke finds this method by the string name, so the string and the VB method name
            ' must stay identical. The array is matched to the parameters by position. Under
            ' wrapped literal style, each value is sent as an element named after its VB
            ' parameter, so renaming Ts or wpwd changes the request the server receives. A SOAP
            ' fault or a transport failure comes out of Invoke as an exception, and nothing here
            ' catches it.
            Dim results() As Object = Me.Invoke("fbAddTjobOUTWARD", New Object() {Ts, sCons, Orddet, wusr, wpwd})
            ' Element 0 is the operation's return value. There are no ByRef parameters, so no
            ' other element is read.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddTjobOUTWARDAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            ' Passes Nothing as userState. Completions of overlapping calls made through this
            ' overload therefore carry the same state, and a handler cannot tell them apart by
            ' UserState.
            Me.fbAddTjobOUTWARDAsync(Ts, sCons, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddTjobOUTWARDAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback delegate is built on the first async call and reused for every later
            ' call on this instance. The Is Nothing test keeps a new delegate from being allocated
            ' each time.
            If (Me.fbAddTjobOUTWARDOperationCompleted Is Nothing) Then
                Me.fbAddTjobOUTWARDOperationCompleted = AddressOf Me.OnfbAddTjobOUTWARDOperationCompleted
            End If
            ' Returns without waiting for the reply. The reply later reaches the stored callback
            ' as an InvokeCompletedEventArgs, and userState comes back in it unchanged. The
            ' argument order here must match the blocking method's order.
            Me.InvokeAsync("fbAddTjobOUTWARD", New Object() {Ts, sCons, Orddet, wusr, wpwd}, Me.fbAddTjobOUTWARDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an async call of this operation ends, whether it succeeded, failed or was
        ''' cancelled. All three outcomes reach it through the same argument.
        ''' </summary>
        Private Sub OnfbAddTjobOUTWARDOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing field, which is Nothing while no handler is
            ' subscribed. With no subscriber the reply, and any error it carries, is dropped.
            If (Not (Me.fbAddTjobOUTWARDCompletedEvent) Is Nothing) Then
                ' The parameter is typed Object because the callback fits the base class's
                ' delegate signature. InvokeAsync passes it an InvokeCompletedEventArgs, so the
                ' cast matches.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied as they are. When Error is set or
                ' Cancelled is True, Results does not hold a reply, so handlers should check those
                ' before reading a result.
                RaiseEvent fbAddTjobOUTWARDCompleted(Me, New fbAddTjobOUTWARDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddLOCISSUE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddLOCISSUE(ByVal Vn As Double, ByVal sCons As String, ByVal Orddet As String, ByVal Locno As String, ByVal Rc As String, ByVal Bdt As String, ByVal Brcod As String, ByVal Edit As Integer, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Ten values go in the order Vn, sCons, Orddet, Locno, Rc, Bdt, Brcod, Edit, wusr,
            ' wpwd. Vn is sent as a Double and Edit as an Integer, so the server sees their
            ' numeric forms, not text.
            Dim results() As Object = Me.Invoke("fbAddLOCISSUE", New Object() {Vn, sCons, Orddet, Locno, Rc, Bdt, Brcod, Edit, wusr, wpwd})
            ' The reply's element 0 becomes the Double result. A failed call throws from Invoke
            ' before this line runs, so no default value is ever returned.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddLOCISSUEAsync(ByVal Vn As Double, ByVal sCons As String, ByVal Orddet As String, ByVal Locno As String, ByVal Rc As String, ByVal Bdt As String, ByVal Brcod As String, ByVal Edit As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards all ten values unchanged, with Nothing as the state.
            Me.fbAddLOCISSUEAsync(Vn, sCons, Orddet, Locno, Rc, Bdt, Brcod, Edit, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddLOCISSUEAsync(ByVal Vn As Double, ByVal sCons As String, ByVal Orddet As String, ByVal Locno As String, ByVal Rc As String, ByVal Bdt As String, ByVal Brcod As String, ByVal Edit As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Same lazy, one-time creation of the callback as the other operations, kept in this
            ' operation's own field.
            If (Me.fbAddLOCISSUEOperationCompleted Is Nothing) Then
                Me.fbAddLOCISSUEOperationCompleted = AddressOf Me.OnfbAddLOCISSUEOperationCompleted
            End If
            ' Sends the same ten-element array as the blocking call. A change to the parameter
            ' order must be made in both places.
            Me.InvokeAsync("fbAddLOCISSUE", New Object() {Vn, sCons, Orddet, Locno, Rc, Bdt, Brcod, Edit, wusr, wpwd}, Me.fbAddLOCISSUEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddLOCISSUEOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to fbAddLOCISSUECompleted, the completion is ignored.
            If (Not (Me.fbAddLOCISSUECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply's Double sits in invokeArgs.Results. The event args object gets the
                ' whole array together with the error and cancellation flags.
                RaiseEvent fbAddLOCISSUECompleted(Me, New fbAddLOCISSUECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddCUSORDER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddCUSORDER(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Differs from the outward call by an extra Usr value between Orddet and wusr, sent in
            ' that position.
            Dim results() As Object = Me.Invoke("fbAddCUSORDER", New Object() {Ts, sCons, Orddet, Usr, wusr, wpwd})
            ' The reply is cast to String, so a reply with no value comes back as Nothing rather
            ' than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddCUSORDERAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String)
            ' Nothing is passed as the state, as in the other short overloads.
            Me.fbAddCUSORDERAsync(Ts, sCons, Orddet, Usr, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddCUSORDERAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Keeps its own callback field, so completions of this operation never go through
            ' another operation's handler.
            If (Me.fbAddCUSORDEROperationCompleted Is Nothing) Then
                Me.fbAddCUSORDEROperationCompleted = AddressOf Me.OnfbAddCUSORDEROperationCompleted
            End If
            ' Sends the same six values, in the same order, as the blocking fbAddCUSORDER.
            Me.InvokeAsync("fbAddCUSORDER", New Object() {Ts, sCons, Orddet, Usr, wusr, wpwd}, Me.fbAddCUSORDEROperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddCUSORDEROperationCompleted(ByVal arg As Object)
            ' Drops the completion when nothing has subscribed.
            If (Not (Me.fbAddCUSORDERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String reply reaches subscribers only through the Results array held by the
                ' event args.
                RaiseEvent fbAddCUSORDERCompleted(Me, New fbAddCUSORDERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAPPROVECUSORDER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAPPROVECUSORDER(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Has the same parameter list as fbAddCUSORDER but names a different SOAP operation.
            ' Only the name string and the action attribute tell the two apart.
            Dim results() As Object = Me.Invoke("fbAPPROVECUSORDER", New Object() {Ts, sCons, Orddet, Usr, wusr, wpwd})
            ' A reply with no value becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAPPROVECUSORDERAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with a Nothing state.
            Me.fbAPPROVECUSORDERAsync(Ts, sCons, Orddet, Usr, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAPPROVECUSORDERAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback is created once and then reused by every later call.
            If (Me.fbAPPROVECUSORDEROperationCompleted Is Nothing) Then
                Me.fbAPPROVECUSORDEROperationCompleted = AddressOf Me.OnfbAPPROVECUSORDEROperationCompleted
            End If
            ' The name string here must match the blocking method's name string, or the reply is
            ' read against the wrong method.
            Me.InvokeAsync("fbAPPROVECUSORDER", New Object() {Ts, sCons, Orddet, Usr, wusr, wpwd}, Me.fbAPPROVECUSORDEROperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAPPROVECUSORDEROperationCompleted(ByVal arg As Object)
            ' Drops the completion silently when no handler is attached.
            If (Not (Me.fbAPPROVECUSORDERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fbAPPROVECUSORDERCompleted on the callback's context with the copied
                ' results and status.
                RaiseEvent fbAPPROVECUSORDERCompleted(Me, New fbAPPROVECUSORDERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetTOpVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetTOpVou(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Sends only three values: sCons, wusr and wpwd.
            Dim results() As Object = Me.Invoke("fDGetTOpVou", New Object() {sCons, wusr, wpwd})
            ' The Double in element 0 is returned as is.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fDGetTOpVouAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Nothing becomes the state.
            Me.fDGetTOpVouAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fDGetTOpVouAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fDGetTOpVouOperationCompleted Is Nothing) Then
                ' Bound once, on the first call.
                Me.fDGetTOpVouOperationCompleted = AddressOf Me.OnfDGetTOpVouOperationCompleted
            End If
            ' Sends the same three values as the blocking call.
            Me.InvokeAsync("fDGetTOpVou", New Object() {sCons, wusr, wpwd}, Me.fDGetTOpVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfDGetTOpVouOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when it has no subscriber.
            If (Not (Me.fDGetTOpVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState on to the event args.
                RaiseEvent fDGetTOpVouCompleted(Me, New fDGetTOpVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetTRctVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetTRctVou(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Follows the same three-value pattern as fDGetTOpVou but names a separate operation.
            Dim results() As Object = Me.Invoke("fDGetTRctVou", New Object() {sCons, wusr, wpwd})
            ' Returns the Double from element 0.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fDGetTRctVouAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fDGetTRctVouAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fDGetTRctVouAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fDGetTRctVouOperationCompleted Is Nothing) Then
                Me.fDGetTRctVouOperationCompleted = AddressOf Me.OnfDGetTRctVouOperationCompleted
            End If
            ' Both the request array and the name string must match fDGetTRctVou.
            Me.InvokeAsync("fDGetTRctVou", New Object() {sCons, wusr, wpwd}, Me.fDGetTRctVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfDGetTRctVouOperationCompleted(ByVal arg As Object)
            ' With no subscriber, nothing is raised.
            If (Not (Me.fDGetTRctVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fDGetTRctVouCompleted(Me, New fDGetTRctVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetTJINWARDVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetTJINWARDVou(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Sends four values, with BRCOD between sCons and wusr.
            Dim results() As Object = Me.Invoke("fDGetTJINWARDVou", New Object() {sCons, BRCOD, wusr, wpwd})
            ' The Double reply is returned.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fDGetTJINWARDVouAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fDGetTJINWARDVouAsync(sCons, BRCOD, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fDGetTJINWARDVouAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fDGetTJINWARDVouOperationCompleted Is Nothing) Then
                Me.fDGetTJINWARDVouOperationCompleted = AddressOf Me.OnfDGetTJINWARDVouOperationCompleted
            End If
            ' BRCOD keeps second place here as well.
            Me.InvokeAsync("fDGetTJINWARDVou", New Object() {sCons, BRCOD, wusr, wpwd}, Me.fDGetTJINWARDVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfDGetTJINWARDVouOperationCompleted(ByVal arg As Object)
            ' Completions without a handler are dropped.
            If (Not (Me.fDGetTJINWARDVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fDGetTJINWARDVouCompleted(Me, New fDGetTJINWARDVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetTJOUTWARDVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetTJOUTWARDVou(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Has the same four-value shape as fDGetTJINWARDVou, sent under a different operation
            ' name.
            Dim results() As Object = Me.Invoke("fDGetTJOUTWARDVou", New Object() {sCons, BRCOD, wusr, wpwd})
            ' Returns the Double from element 0.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fDGetTJOUTWARDVouAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fDGetTJOUTWARDVouAsync(sCons, BRCOD, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fDGetTJOUTWARDVouAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fDGetTJOUTWARDVouOperationCompleted Is Nothing) Then
                Me.fDGetTJOUTWARDVouOperationCompleted = AddressOf Me.OnfDGetTJOUTWARDVouOperationCompleted
            End If
            ' Sends the same array as the blocking call.
            Me.InvokeAsync("fDGetTJOUTWARDVou", New Object() {sCons, BRCOD, wusr, wpwd}, Me.fDGetTJOUTWARDVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfDGetTJOUTWARDVouOperationCompleted(ByVal arg As Object)
            ' The event is raised only when it has a subscriber.
            If (Not (Me.fDGetTJOUTWARDVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fDGetTJOUTWARDVouCompleted(Me, New fDGetTJOUTWARDVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetTJPRODUCTIONVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetTJPRODUCTIONVou(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Sends sCons, BRCOD, wusr and wpwd, in that order.
            Dim results() As Object = Me.Invoke("fDGetTJPRODUCTIONVou", New Object() {sCons, BRCOD, wusr, wpwd})
            ' Returns the Double from element 0.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fDGetTJPRODUCTIONVouAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fDGetTJPRODUCTIONVouAsync(sCons, BRCOD, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fDGetTJPRODUCTIONVouAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fDGetTJPRODUCTIONVouOperationCompleted Is Nothing) Then
                Me.fDGetTJPRODUCTIONVouOperationCompleted = AddressOf Me.OnfDGetTJPRODUCTIONVouOperationCompleted
            End If
            ' The name string must stay equal to the blocking method's name.
            Me.InvokeAsync("fDGetTJPRODUCTIONVou", New Object() {sCons, BRCOD, wusr, wpwd}, Me.fDGetTJPRODUCTIONVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfDGetTJPRODUCTIONVouOperationCompleted(ByVal arg As Object)
            ' Drops the result when no handler is attached.
            If (Not (Me.fDGetTJPRODUCTIONVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fDGetTJPRODUCTIONVouCompleted(Me, New fDGetTJPRODUCTIONVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRctAdj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRctAdj(ByVal sCons As String, ByVal DVn As Double, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' DVn is sent as a Double in second place.
            Dim results() As Object = Me.Invoke("fvGetRctAdj", New Object() {sCons, DVn, wusr, wpwd})
            ' The reply is cast to DataSet, so a reply with no value comes back as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRctAdjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetRctAdjAsync(sCons, DVn, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRctAdjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetRctAdjOperationCompleted Is Nothing) Then
                Me.fvGetRctAdjOperationCompleted = AddressOf Me.OnfvGetRctAdjOperationCompleted
            End If
            ' Sends the same four values as the blocking call.
            Me.InvokeAsync("fvGetRctAdj", New Object() {sCons, DVn, wusr, wpwd}, Me.fvGetRctAdjOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRctAdjOperationCompleted(ByVal arg As Object)
            ' Completions without a subscriber are ignored.
            If (Not (Me.fvGetRctAdjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRctAdjCompleted(Me, New fvGetRctAdjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTOp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTOp(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' RsDet is sent in third place as part of the request, even though it is also read
            ' back.
            Dim results() As Object = Me.Invoke("fvGetTOp", New Object() {sCons, DVn, RsDet, wusr, wpwd})
            ' Element 1 holds the returned RsDet. Assigning it replaces the caller's variable
            ' through ByRef, so the DataSet the caller passed is not filled in place.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Element 0 is the main DataSet result and is independent of RsDet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetTOpAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            ' RsDet is ByVal in the async overloads. The returned value never reaches the caller's
            ' variable and is available only in the event's Results.
            Me.fvGetTOpAsync(sCons, DVn, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetTOpAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetTOpOperationCompleted Is Nothing) Then
                Me.fvGetTOpOperationCompleted = AddressOf Me.OnfvGetTOpOperationCompleted
            End If
            ' Sends the same five values as the blocking call.
            Me.InvokeAsync("fvGetTOp", New Object() {sCons, DVn, RsDet, wusr, wpwd}, Me.fvGetTOpOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetTOpOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, both DataSets in the reply are dropped.
            If (Not (Me.fvGetTOpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds both DataSets, at index 0 and index 1.
                RaiseEvent fvGetTOpCompleted(Me, New fvGetTOpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTRct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTRct(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Has the same layout as fvGetTOp: RsDet is sent in third place and also read back.
            Dim results() As Object = Me.Invoke("fvGetTRct", New Object() {sCons, DVn, RsDet, wusr, wpwd})
            ' Replaces the caller's RsDet with element 1 of the reply.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Returns the main DataSet from element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetTRctAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            ' Because RsDet is ByVal here, the returned detail DataSet arrives only through the
            ' event.
            Me.fvGetTRctAsync(sCons, DVn, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetTRctAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetTRctOperationCompleted Is Nothing) Then
                Me.fvGetTRctOperationCompleted = AddressOf Me.OnfvGetTRctOperationCompleted
            End If
            ' The array matches the blocking method's array.
            Me.InvokeAsync("fvGetTRct", New Object() {sCons, DVn, RsDet, wusr, wpwd}, Me.fvGetTRctOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetTRctOperationCompleted(ByVal arg As Object)
            ' The event is raised only when it has a subscriber.
            If (Not (Me.fvGetTRctCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetTRctCompleted(Me, New fvGetTRctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTjobinward", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTjobinward(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Brcod is sent third and RsDet fourth, so RsDet's position differs from fvGetTOp.
            ' Element 1 still holds its returned value.
            Dim results() As Object = Me.Invoke("fvGetTjobinward", New Object() {sCons, DVn, Brcod, RsDet, wusr, wpwd})
            ' Writes the returned detail DataSet back through ByRef.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Returns the main DataSet from element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetTjobinwardAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards all six values, passing Nothing as the state.
            Me.fvGetTjobinwardAsync(sCons, DVn, Brcod, RsDet, wusr, wpwd, Nothing)
        End Sub
        
    End Class
    
End Namespace
