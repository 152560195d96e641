' Client-side SOAP proxy calls for one web service, with three entry points per operation. The
' synchronous method sends the argument array through Invoke and converts the first result to the
' declared return type. The short async overload forwards to the long one with a Nothing user
' state. The long one lazily builds the shared completion delegate and starts InvokeAsync. The
' completion handler turns the base class's InvokeCompletedEventArgs into the typed event args and
' raises the matching Completed event. Each operation keeps its own delegate field and event, so
' operations do not share completion state with each other.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDeleteSalesManMas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDeleteSalesManMas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
            ' Invoke finds this method by name on the class, reads its SOAP attribute, and
            ' serializes the array positionally against the method's parameters. The array must
            ' list sCons, sCode, wusr, wpwd in exactly the declared order, or values land in the
            ' wrong request elements.
            Dim results() As Object = Me.Invoke("fiDeleteSalesManMas", New Object() {sCons, sCode, wusr, wpwd})
            ' results(0) holds the operation's return value. A SOAP fault surfaces as an exception
            ' from Invoke rather than as a returned code, so this line only runs on a successful
            ' response.
            Return CType(results(0),Short)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fiDeleteSalesManMasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            ' Passing Nothing means the completion args carry no caller state. The protocol base
            ' tracks pending async calls by user state, so overlapping calls made through this
            ' overload can collide. Use the long overload with distinct state objects for
            ' concurrent requests.
            Me.fiDeleteSalesManMasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fiDeleteSalesManMasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback delegate is created on the first async call and then reused for every
            ' later call on this proxy instance.
            If (Me.fiDeleteSalesManMasOperationCompleted Is Nothing) Then
                Me.fiDeleteSalesManMasOperationCompleted = AddressOf Me.OnfiDeleteSalesManMasOperationCompleted
            End If
            ' InvokeAsync returns at once. Transport errors and faults are not thrown here; they
            ' arrive in the completion args' Error property.
            Me.InvokeAsync("fiDeleteSalesManMas", New Object() {sCons, sCode, wusr, wpwd}, Me.fiDeleteSalesManMasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The signature matches the SendOrPostCallback shape that InvokeAsync expects. Its
        ''' argument is always the InvokeCompletedEventArgs built by the base class.
        ''' </summary>
        Private Sub OnfiDeleteSalesManMasOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing delegate, so the typed args object is built only when at
            ' least one handler is attached.
            If (Not (Me.fiDeleteSalesManMasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so
                ' handlers must check Error and Cancelled before reading the result.
                RaiseEvent fiDeleteSalesManMasCompleted(Me, New fiDeleteSalesManMasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetbalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetbalance(ByVal sCons As String, ByVal sCode As String, ByVal Dt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Six values go out in declared order, with the branch argument Brcod ahead of wusr
            ' and wpwd. Dt is sent as text, so its format is whatever the caller built.
            Dim results() As Object = Me.Invoke("fDGetbalance", New Object() {sCons, sCode, Dt, Brcod, wusr, wpwd})
            ' The first result is converted to Double. A missing or non-numeric value fails here
            ' with a cast exception, not with a zero.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fDGetbalanceAsync(ByVal sCons As String, ByVal sCode As String, ByVal Dt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Same forwarding as the other short overloads: the user state becomes Nothing.
            Me.fDGetbalanceAsync(sCons, sCode, Dt, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fDGetbalanceAsync(ByVal sCons As String, ByVal sCode As String, ByVal Dt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazy, one-time creation of this operation's own callback, which is separate from
            ' every other operation's field.
            If (Me.fDGetbalanceOperationCompleted Is Nothing) Then
                Me.fDGetbalanceOperationCompleted = AddressOf Me.OnfDGetbalanceOperationCompleted
            End If
            ' The argument array must mirror the synchronous call's order exactly, since both feed
            ' the same operation.
            Me.InvokeAsync("fDGetbalance", New Object() {sCons, sCode, Dt, Brcod, wusr, wpwd}, Me.fDGetbalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnfDGetbalanceOperationCompleted(ByVal arg As Object)
            ' No subscriber means the finished call is silently dropped.
            If (Not (Me.fDGetbalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fDGetbalanceCompleted(Me, New fDGetbalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDeleteDelMas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDeleteDelMas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
            ' Same four-argument shape as fiDeleteSalesManMas. Only the operation name decides
            ' which server routine runs.
            Dim results() As Object = Me.Invoke("fiDeleteDelMas", New Object() {sCons, sCode, wusr, wpwd})
            ' The Short result is handed back uninterpreted. Callers decide what each returned
            ' value means.
            Return CType(results(0),Short)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fiDeleteDelMasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fiDeleteDelMasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fiDeleteDelMasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fiDeleteDelMasOperationCompleted Is Nothing) Then
                Me.fiDeleteDelMasOperationCompleted = AddressOf Me.OnfiDeleteDelMasOperationCompleted
            End If
            Me.InvokeAsync("fiDeleteDelMas", New Object() {sCons, sCode, wusr, wpwd}, Me.fiDeleteDelMasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfiDeleteDelMasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fiDeleteDelMasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fiDeleteDelMasCompleted(Me, New fiDeleteDelMasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStomas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStomas(ByVal sCons As String, ByVal sCode As String, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' RsDet is sent as request content and also comes back, because it is declared ByRef.
            Dim results() As Object = Me.Invoke("fvGetStomas", New Object() {sCons, sCode, RsDet, wusr, wpwd})
            ' For a ByRef parameter the response array holds the return value first and the ref
            ' values after it. results(1) is therefore the updated RsDet, and the caller's
            ' variable is replaced with the deserialized set rather than the DataSet object it
            ' passed in.
            RsDet = CType(results(1),System.Data.DataSet)
            ' The primary DataSet is still results(0). For example, a call returns two sets: the
            ' return value here and the replaced RsDet above.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetStomasAsync(ByVal sCons As String, ByVal sCode As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            ' RsDet is ByVal in both async overloads, so the caller's variable is never updated.
            ' Any returned second set reaches callers only through the completion event's args.
            Me.fvGetStomasAsync(sCons, sCode, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetStomasAsync(ByVal sCons As String, ByVal sCode As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetStomasOperationCompleted Is Nothing) Then
                Me.fvGetStomasOperationCompleted = AddressOf Me.OnfvGetStomasOperationCompleted
            End If
            ' RsDet's current content is serialized into the request just as in the synchronous
            ' call.
            Me.InvokeAsync("fvGetStomas", New Object() {sCons, sCode, RsDet, wusr, wpwd}, Me.fvGetStomasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetStomasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetStomasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array, including the returned RsDet slot, is handed to the
                ' typed args.
                RaiseEvent fvGetStomasCompleted(Me, New fvGetStomasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTotStoQtyoneproduct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTotStoQtyoneproduct(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal BRCODE As String) As System.Data.DataSet
            ' BRCODE comes last, after wusr and wpwd, unlike fDGetbalance where the branch value
            ' precedes them. Swapping to match that pattern would misplace every value from the
            ' third onward.
            Dim results() As Object = Me.Invoke("fvGetTotStoQtyoneproduct", New Object() {sCons, sCode, wusr, wpwd, BRCODE})
            ' The returned DataSet is passed back as-is. An empty set is a valid response and is
            ' not treated as an error.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetTotStoQtyoneproductAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal BRCODE As String)
            ' Forwards with Nothing as user state, keeping BRCODE in last position.
            Me.fvGetTotStoQtyoneproductAsync(sCons, sCode, wusr, wpwd, BRCODE, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetTotStoQtyoneproductAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal BRCODE As String, ByVal userState As Object)
            If (Me.fvGetTotStoQtyoneproductOperationCompleted Is Nothing) Then
                Me.fvGetTotStoQtyoneproductOperationCompleted = AddressOf Me.OnfvGetTotStoQtyoneproductOperationCompleted
            End If
            ' The array order must match the five-argument declaration of the synchronous method.
            Me.InvokeAsync("fvGetTotStoQtyoneproduct", New Object() {sCons, sCode, wusr, wpwd, BRCODE}, Me.fvGetTotStoQtyoneproductOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetTotStoQtyoneproductOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetTotStoQtyoneproductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached.
                RaiseEvent fvGetTotStoQtyoneproductCompleted(Me, New fvGetTotStoQtyoneproductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTrnList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTrnList(ByVal sConnStr As String, ByVal sBrcod As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Vtyp As String, ByVal Vf As Double, ByVal Vt As Double, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Nine values go out. Vf and Vt are boxed Doubles, so for example passing 1 and 50
            ' sends numeric elements, not text. The Usr and Pwd names differ from the wusr/wpwd
            ' used elsewhere, but Invoke still maps them by position and signature.
            Dim results() As Object = Me.Invoke("fvGetTrnList", New Object() {sConnStr, sBrcod, Dtf, Dtt, Vtyp, Vf, Vt, Usr, Pwd})
            ' A single DataSet is read from results(0). No ref values come back for this
            ' operation.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetTrnListAsync(ByVal sConnStr As String, ByVal sBrcod As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Vtyp As String, ByVal Vf As Double, ByVal Vt As Double, ByVal Usr As String, ByVal Pwd As String)
            ' The short overload keeps all nine arguments in order and adds a Nothing user state.
            Me.fvGetTrnListAsync(sConnStr, sBrcod, Dtf, Dtt, Vtyp, Vf, Vt, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetTrnListAsync(ByVal sConnStr As String, ByVal sBrcod As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Vtyp As String, ByVal Vf As Double, ByVal Vt As Double, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' This operation's callback is created once per proxy instance.
            If (Me.fvGetTrnListOperationCompleted Is Nothing) Then
                Me.fvGetTrnListOperationCompleted = AddressOf Me.OnfvGetTrnListOperationCompleted
            End If
            ' Vf and Vt stay Doubles inside the Object array, matching the synchronous call.
            Me.InvokeAsync("fvGetTrnList", New Object() {sConnStr, sBrcod, Dtf, Dtt, Vtyp, Vf, Vt, Usr, Pwd}, Me.fvGetTrnListOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetTrnListOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetTrnListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw DataSet through the typed args.
                RaiseEvent fvGetTrnListCompleted(Me, New fvGetTrnListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPayVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPayVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' Unlike the lookup calls, this operation takes no wusr or wpwd, only four strings:
            ' Ts, Det, sCons, Comp. The Boolean result is the service's own success flag.
            Dim results() As Object = Me.Invoke("fbAddPayVou", New Object() {Ts, Det, sCons, Comp})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddPayVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing user state.
            Me.fbAddPayVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddPayVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of the fbAddPayVou callback.
            If (Me.fbAddPayVouOperationCompleted Is Nothing) Then
                Me.fbAddPayVouOperationCompleted = AddressOf Me.OnfbAddPayVouOperationCompleted
            End If
            ' The four strings keep their synchronous order.
            Me.InvokeAsync("fbAddPayVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddPayVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddPayVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddPayVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the Boolean result together with any Error.
                RaiseEvent fbAddPayVouCompleted(Me, New fbAddPayVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPDCOUTVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPDCOUTVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' Same four-string shape as fbAddPayVou. Only the operation name sent here selects the
            ' other server routine.
            Dim results() As Object = Me.Invoke("fbAddPDCOUTVou", New Object() {Ts, Det, sCons, Comp})
            ' False is a normal reply rather than an exception. Only a fault or transport failure
            ' throws.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddPDCOUTVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing user state.
            Me.fbAddPDCOUTVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddPDCOUTVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' A separate delegate field keeps this operation's completions from firing another
            ' operation's event.
            If (Me.fbAddPDCOUTVouOperationCompleted Is Nothing) Then
                Me.fbAddPDCOUTVouOperationCompleted = AddressOf Me.OnfbAddPDCOUTVouOperationCompleted
            End If
            ' The array order must match fbAddPDCOUTVou's parameters.
            Me.InvokeAsync("fbAddPDCOUTVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddPDCOUTVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddPDCOUTVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddPDCOUTVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached.
                RaiseEvent fbAddPDCOUTVouCompleted(Me, New fbAddPDCOUTVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMPayVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddMPayVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' One of several four-string Boolean operations. The name passed to Invoke must match
            ' the SOAP attribute on this method, or Invoke cannot resolve it.
            Dim results() As Object = Me.Invoke("fbAddMPayVou", New Object() {Ts, Det, sCons, Comp})
            ' Returns the service's Boolean unchanged.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddMPayVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing user state.
            Me.fbAddMPayVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddMPayVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of this operation's callback.
            If (Me.fbAddMPayVouOperationCompleted Is Nothing) Then
                Me.fbAddMPayVouOperationCompleted = AddressOf Me.OnfbAddMPayVouOperationCompleted
            End If
            ' The same four strings in the same order as the synchronous call.
            Me.InvokeAsync("fbAddMPayVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddMPayVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddMPayVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddMPayVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled must be checked before handlers use the result.
                RaiseEvent fbAddMPayVouCompleted(Me, New fbAddMPayVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMPDCOUTVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddMPDCOUTVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' Same argument layout as the other four-string operations; the operation name alone
            ' decides the routine.
            Dim results() As Object = Me.Invoke("fbAddMPDCOUTVou", New Object() {Ts, Det, sCons, Comp})
            ' Returns the service's Boolean unchanged.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddMPDCOUTVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing user state.
            Me.fbAddMPDCOUTVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddMPDCOUTVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of this operation's callback.
            If (Me.fbAddMPDCOUTVouOperationCompleted Is Nothing) Then
                Me.fbAddMPDCOUTVouOperationCompleted = AddressOf Me.OnfbAddMPDCOUTVouOperationCompleted
            End If
            ' The array order must mirror the synchronous call.
            Me.InvokeAsync("fbAddMPDCOUTVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddMPDCOUTVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddMPDCOUTVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddMPDCOUTVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached.
                RaiseEvent fbAddMPDCOUTVouCompleted(Me, New fbAddMPDCOUTVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMJVDEBITVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddMJVDEBITVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' Another four-string Boolean operation. Ts and Det are sent as plain strings, so any
            ' structure inside them is built by the caller.
            Dim results() As Object = Me.Invoke("fbAddMJVDEBITVou", New Object() {Ts, Det, sCons, Comp})
            ' Returns the service's Boolean unchanged.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddMJVDEBITVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing user state.
            Me.fbAddMJVDEBITVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddMJVDEBITVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of this operation's callback.
            If (Me.fbAddMJVDEBITVouOperationCompleted Is Nothing) Then
                Me.fbAddMJVDEBITVouOperationCompleted = AddressOf Me.OnfbAddMJVDEBITVouOperationCompleted
            End If
            ' Order must match the synchronous call.
            Me.InvokeAsync("fbAddMJVDEBITVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddMJVDEBITVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddMJVDEBITVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddMJVDEBITVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results pass through unchanged to the typed args.
                RaiseEvent fbAddMJVDEBITVouCompleted(Me, New fbAddMJVDEBITVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMRctVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddMRctVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' This and fbAddMRctVouZENNOMEX share one signature. Calling the wrong one still serializes
            ' cleanly, because only the operation name tells them apart.
            Dim results() As Object = Me.Invoke("fbAddMRctVou", New Object() {Ts, Det, sCons, Comp})
            ' A cast failure here means the response carried no Boolean in the first slot.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddMRctVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing user state.
            Me.fbAddMRctVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddMRctVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of the fbAddMRctVou callback.
            If (Me.fbAddMRctVouOperationCompleted Is Nothing) Then
                Me.fbAddMRctVouOperationCompleted = AddressOf Me.OnfbAddMRctVouOperationCompleted
            End If
            ' The async path uses the same operation name as the synchronous call; changing one
            ' without the other splits their behaviour.
            Me.InvokeAsync("fbAddMRctVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddMRctVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddMRctVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddMRctVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached.
                RaiseEvent fbAddMRctVouCompleted(Me, New fbAddMRctVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMRctVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddMRctVouZENNOMEX(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' The ZENNOMEX variant differs from fbAddMRctVou only in the operation name and SOAP
            ' action, so both argument lists must keep the same order.
            Dim results() As Object = Me.Invoke("fbAddMRctVouZENNOMEX", New Object() {Ts, Det, sCons, Comp})
            ' Returns the Boolean from results(0) unchanged.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddMRctVouZENNOMEXAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing user state to the full overload below.
            Me.fbAddMRctVouZENNOMEXAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddMRctVouZENNOMEXAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' The ZENNOMEX variant keeps its own callback field, separate from fbAddMRctVou's.
            If (Me.fbAddMRctVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fbAddMRctVouZENNOMEXOperationCompleted = AddressOf Me.OnfbAddMRctVouZENNOMEXOperationCompleted
            End If
            ' Sends the same four strings as the synchronous variant, and completion is routed
            ' through the delegate field set above.
            Me.InvokeAsync("fbAddMRctVouZENNOMEX", New Object() {Ts, Det, sCons, Comp}, Me.fbAddMRctVouZENNOMEXOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
