' Forwards calls to remote SOAP operations through the SoapHttpClientProtocol base class, with one
' group of members per operation. Each blocking function packs its arguments, in declared order,
' into an Object array for Invoke and casts the first element of the reply array to its result
' type. Each asynchronous pair funnels into one overload. That overload creates a shared
' completion delegate on first use and hands the same array to InvokeAsync. When the call ends, a
' private handler wraps the base class's completion data in a typed argument and raises that
' operation's Completed event. Option Strict Off lets the Object-to-result casts narrow at run
' time.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Supplies Nothing as userState, so the completion event reports Nothing in UserState and
        ''' the call has no key of its own for CancelAsync.
        ''' </summary>
        Public Overloads Sub fvGetSpAdjTempAsync(ByVal s As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet)
            Me.fvGetSpAdjTempAsync(s, DVn, RsDet, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three values are sent to fvGetSpAdjTemp in this order, and the wrapped request binds
        ''' them by position to its parameter elements.
        ''' </summary>
        Public Overloads Sub fvGetSpAdjTempAsync(ByVal s As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal userState As Object)
            ' The completion delegate is built once, on the first asynchronous call, and every
            ' later call to this operation reuses it.
            If (Me.fvGetSpAdjTempOperationCompleted Is Nothing) Then
                Me.fvGetSpAdjTempOperationCompleted = AddressOf Me.OnfvGetSpAdjTempOperationCompleted
            End If
            ' InvokeAsync returns at once; the delegate runs when the reply or a failure arrives,
            ' and userState is carried unchanged to the event argument.
            Me.InvokeAsync("fvGetSpAdjTemp", New Object() {s, DVn, RsDet}, Me.fvGetSpAdjTempOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion data typed as Object and turns it into the
        ''' operation's own event.
        ''' </summary>
        Private Sub OnfvGetSpAdjTempOperationCompleted(ByVal arg As Object)
            ' VB's hidden backing field for the event is Nothing while no handler is subscribed,
            ' so in that case the outcome is dropped instead of raising an event nobody hears.
            If (Not (Me.fvGetSpAdjTempCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync reporting completion with an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled pass through untouched, so a failed or cancelled
                ' call still raises the event, and handlers must check Error and Cancelled before
                ' using results.
                RaiseEvent fvGetSpAdjTempCompleted(Me, New fvGetSpAdjTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction and namespaces here must match the service. With Literal use and Wrapped
        ''' style, each parameter travels as a child element named after it, so renaming a parameter
        ''' changes what goes on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fdGetStockID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fdGetStockID(ByVal sC As String, ByVal Spcod As String, ByVal Brcod As String, ByVal Id As Double) As Double
            ' Invoke blocks until the reply arrives and throws on a SOAP fault or transport error;
            ' the array it returns holds the return value first, then any ByRef values.
            Dim results() As Object = Me.Invoke("fdGetStockID", New Object() {sC, Spcod, Brcod, Id})
            ' Should results(0) be Nothing, CType yields 0 instead of throwing, so a zero here
            ' cannot be told apart from an empty reply.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Shortcut overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub fdGetStockIDAsync(ByVal sC As String, ByVal Spcod As String, ByVal Brcod As String, ByVal Id As Double)
            Me.fdGetStockIDAsync(sC, Spcod, Brcod, Id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other asynchronous overloads: the delegate is created once and
        ''' reused, and the four values keep the order used by the blocking call.
        ''' </summary>
        Public Overloads Sub fdGetStockIDAsync(ByVal sC As String, ByVal Spcod As String, ByVal Brcod As String, ByVal Id As Double, ByVal userState As Object)
            If (Me.fdGetStockIDOperationCompleted Is Nothing) Then
                Me.fdGetStockIDOperationCompleted = AddressOf Me.OnfdGetStockIDOperationCompleted
            End If
            ' The argument array must mirror fdGetStockID's array exactly, because both reach the
            ' same remote operation.
            Me.InvokeAsync("fdGetStockID", New Object() {sC, Spcod, Brcod, Id}, Me.fdGetStockIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous fdGetStockID call completes, successfully or not.
        ''' </summary>
        Private Sub OnfdGetStockIDOperationCompleted(ByVal arg As Object)
            ' Skips the work when no one has subscribed to fdGetStockIDCompleted.
            If (Not (Me.fdGetStockIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Double result is not extracted here; it stays in the Results array the event
                ' argument receives.
                RaiseEvent fdGetStockIDCompleted(Me, New fdGetStockIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' adjxml is declared as a String, so it is serialized as text: any markup it holds is
        ''' escaped, not embedded as XML elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddSpAdjdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddSpAdjdet(ByVal Ts As String, ByVal adjxml As String, ByVal sC As String) As Double
            ' Ts, adjxml and sC are sent in that order as the wrapped request's children.
            Dim results() As Object = Me.Invoke("fbAddSpAdjdet", New Object() {Ts, adjxml, sC})
            ' The reply is read as a Double, and a Nothing element becomes 0.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Delegates to the full overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fbAddSpAdjdetAsync(ByVal Ts As String, ByVal adjxml As String, ByVal sC As String)
            Me.fbAddSpAdjdetAsync(Ts, adjxml, sC, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses one lazily created delegate for every asynchronous fbAddSpAdjdet call.
        ''' </summary>
        Public Overloads Sub fbAddSpAdjdetAsync(ByVal Ts As String, ByVal adjxml As String, ByVal sC As String, ByVal userState As Object)
            If (Me.fbAddSpAdjdetOperationCompleted Is Nothing) Then
                Me.fbAddSpAdjdetOperationCompleted = AddressOf Me.OnfbAddSpAdjdetOperationCompleted
            End If
            ' The call is queued and this method returns before any reply arrives.
            Me.InvokeAsync("fbAddSpAdjdet", New Object() {Ts, adjxml, sC}, Me.fbAddSpAdjdetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class callback to the fbAddSpAdjdetCompleted event.
        ''' </summary>
        Private Sub OnfbAddSpAdjdetOperationCompleted(ByVal arg As Object)
            ' Without subscribers the completed call leaves no trace.
            If (Not (Me.fbAddSpAdjdetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded as they are, alongside the raw results.
                RaiseEvent fbAddSpAdjdetCompleted(Me, New fbAddSpAdjdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A single string argument is sent, and a Double comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fdGetSpAdjVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fdGetSpAdjVou(ByVal Pwds As String) As Double
            ' Pwds is the only element in the wrapped request.
            Dim results() As Object = Me.Invoke("fdGetSpAdjVou", New Object() {Pwds})
            ' A missing value converts to 0 rather than raising an error.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Shortcut with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fdGetSpAdjVouAsync(ByVal Pwds As String)
            Me.fdGetSpAdjVouAsync(Pwds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of fdGetSpAdjVou that shares one completion delegate across calls.
        ''' </summary>
        Public Overloads Sub fdGetSpAdjVouAsync(ByVal Pwds As String, ByVal userState As Object)
            If (Me.fdGetSpAdjVouOperationCompleted Is Nothing) Then
                Me.fdGetSpAdjVouOperationCompleted = AddressOf Me.OnfdGetSpAdjVouOperationCompleted
            End If
            ' userState may later be passed to CancelAsync to abandon this particular pending
            ' call.
            Me.InvokeAsync("fdGetSpAdjVou", New Object() {Pwds}, Me.fdGetSpAdjVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion data into the fdGetSpAdjVouCompleted event.
        ''' </summary>
        Private Sub OnfdGetSpAdjVouOperationCompleted(ByVal arg As Object)
            ' No handler means no event and no work.
            If (Not (Me.fdGetSpAdjVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event argument receives the untyped Results array as it stands.
                RaiseEvent fdGetSpAdjVouCompleted(Me, New fdGetSpAdjVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Vn goes out as a Double and idecpos as an Integer; these declared types fix the XML
        ''' schema types sent, so changing them must match the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDUpdSpAdj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDUpdSpAdj(ByVal Vn As Double, ByVal Brcod As String, ByVal ss As String, ByVal sUser As String, ByVal idecpos As Integer) As String
            ' The five values are packed in the order of the parameter list.
            Dim results() As Object = Me.Invoke("fDUpdSpAdj", New Object() {Vn, Brcod, ss, sUser, idecpos})
            ' CType to String keeps a Nothing reply as Nothing, unlike the Double-returning calls,
            ' which turn it into 0.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fDUpdSpAdjAsync(ByVal Vn As Double, ByVal Brcod As String, ByVal ss As String, ByVal sUser As String, ByVal idecpos As Integer)
            Me.fDUpdSpAdjAsync(Vn, Brcod, ss, sUser, idecpos, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fDUpdSpAdj, with the same argument order as the blocking form.
        ''' </summary>
        Public Overloads Sub fDUpdSpAdjAsync(ByVal Vn As Double, ByVal Brcod As String, ByVal ss As String, ByVal sUser As String, ByVal idecpos As Integer, ByVal userState As Object)
            ' Creates the shared completion delegate the first time only.
            If (Me.fDUpdSpAdjOperationCompleted Is Nothing) Then
                Me.fDUpdSpAdjOperationCompleted = AddressOf Me.OnfDUpdSpAdjOperationCompleted
            End If
            ' Returns immediately; the result arrives through fDUpdSpAdjCompleted.
            Me.InvokeAsync("fDUpdSpAdj", New Object() {Vn, Brcod, ss, sUser, idecpos}, Me.fDUpdSpAdjOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for finished fDUpdSpAdj calls.
        ''' </summary>
        Private Sub OnfDUpdSpAdjOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before allocating the event argument.
            If (Not (Me.fDUpdSpAdjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result is passed on still inside the Results array.
                RaiseEvent fDUpdSpAdjCompleted(Me, New fDUpdSpAdjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DT is a Date and is serialized as an XML dateTime, so its Kind decides whether an offset
        ''' is sent: a Local value carries the client's offset, and a Utc value is marked as UTC.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Updminus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Updminus(ByVal Brcod As String, ByVal ss As String, ByVal sUser As String, ByVal XS As String, ByVal DT As Date) As String
            ' Brcod, ss, sUser, XS and DT are sent in that order.
            Dim results() As Object = Me.Invoke("Updminus", New Object() {Brcod, ss, sUser, XS, DT})
            ' A Nothing reply stays Nothing after the cast.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub UpdminusAsync(ByVal Brcod As String, ByVal ss As String, ByVal sUser As String, ByVal XS As String, ByVal DT As Date)
            Me.UpdminusAsync(Brcod, ss, sUser, XS, DT, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous Updminus that reuses one completion delegate.
        ''' </summary>
        Public Overloads Sub UpdminusAsync(ByVal Brcod As String, ByVal ss As String, ByVal sUser As String, ByVal XS As String, ByVal DT As Date, ByVal userState As Object)
            If (Me.UpdminusOperationCompleted Is Nothing) Then
                Me.UpdminusOperationCompleted = AddressOf Me.OnUpdminusOperationCompleted
            End If
            ' The Date value is serialized when the request is sent, using the same rules as the
            ' blocking call.
            Me.InvokeAsync("Updminus", New Object() {Brcod, ss, sUser, XS, DT}, Me.UpdminusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdminusCompleted once the call ends.
        ''' </summary>
        Private Sub OnUpdminusOperationCompleted(ByVal arg As Object)
            ' Does nothing when nobody listens.
            If (Not (Me.UpdminusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancellation and errors reach the handler through the event argument, not as
                ' exceptions.
                RaiseEvent UpdminusCompleted(Me, New UpdminusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply carries a DataSet, which XmlSerializer rebuilds from its schema and data into
        ''' a new DataSet on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGETSpAdjCOPY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGETSpAdjCOPY(ByVal s As String, ByVal Brcod As String) As System.Data.DataSet
            ' s and Brcod form the whole request.
            Dim results() As Object = Me.Invoke("fvGETSpAdjCOPY", New Object() {s, Brcod})
            ' The cast only checks the runtime type here; a Nothing reply stays Nothing, and a
            ' reply of another type throws InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fvGETSpAdjCOPYAsync(ByVal s As String, ByVal Brcod As String)
            Me.fvGETSpAdjCOPYAsync(s, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fvGETSpAdjCOPY sharing one lazily created delegate.
        ''' </summary>
        Public Overloads Sub fvGETSpAdjCOPYAsync(ByVal s As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGETSpAdjCOPYOperationCompleted Is Nothing) Then
                Me.fvGETSpAdjCOPYOperationCompleted = AddressOf Me.OnfvGETSpAdjCOPYOperationCompleted
            End If
            ' The DataSet result reaches subscribers through fvGETSpAdjCOPYCompleted.
            Me.InvokeAsync("fvGETSpAdjCOPY", New Object() {s, Brcod}, Me.fvGETSpAdjCOPYOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fvGETSpAdjCOPY.
        ''' </summary>
        Private Sub OnfvGETSpAdjCOPYOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when it has no subscribers.
            If (Not (Me.fvGETSpAdjCOPYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event argument holds the raw Results array along with the error and cancel
                ' flags.
                RaiseEvent fvGETSpAdjCOPYCompleted(Me, New fvGETSpAdjCOPYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameter names become element names, so BRCOD is sent with that exact casing, which
        ''' differs from the Brcod element used by the other operations; XML names are
        ''' case-sensitive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockforADJ", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockforADJ(ByVal ss As String, ByVal code As String, ByVal BRCOD As String) As System.Data.DataSet
            ' ss, code and BRCOD are sent in that order.
            Dim results() As Object = Me.Invoke("fvGetStockforADJ", New Object() {ss, code, BRCOD})
            ' The returned DataSet is cast without conversion.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fvGetStockforADJAsync(ByVal ss As String, ByVal code As String, ByVal BRCOD As String)
            Me.fvGetStockforADJAsync(ss, code, BRCOD, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fvGetStockforADJ with a single shared completion delegate.
        ''' </summary>
        Public Overloads Sub fvGetStockforADJAsync(ByVal ss As String, ByVal code As String, ByVal BRCOD As String, ByVal userState As Object)
            If (Me.fvGetStockforADJOperationCompleted Is Nothing) Then
                Me.fvGetStockforADJOperationCompleted = AddressOf Me.OnfvGetStockforADJOperationCompleted
            End If
            ' The arguments mirror the blocking call, including the BRCOD casing.
            Me.InvokeAsync("fvGetStockforADJ", New Object() {ss, code, BRCOD}, Me.fvGetStockforADJOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class callback into fvGetStockforADJCompleted.
        ''' </summary>
        Private Sub OnfvGetStockforADJOperationCompleted(ByVal arg As Object)
            ' Without handlers the result is discarded.
            If (Not (Me.fvGetStockforADJCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation are passed on, not thrown.
                RaiseEvent fvGetStockforADJCompleted(Me, New fvGetStockforADJCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here DVn is a String, while other operations take DVn as a Double, so callers must pass
        ''' text, and the service receives it as a string element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGRNForPret", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGRNForPret(ByVal sCons As String, ByVal DVn As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' The five strings are sent in the declared order.
            Dim results() As Object = Me.Invoke("fvGetGRNForPret", New Object() {sCons, DVn, Brcod, WsName, WsPwd})
            ' A DataSet reply is cast directly, and a Nothing reply stays Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fvGetGRNForPretAsync(ByVal sCons As String, ByVal DVn As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String)
            Me.fvGetGRNForPretAsync(sCons, DVn, Brcod, WsName, WsPwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fvGetGRNForPret sharing one completion delegate.
        ''' </summary>
        Public Overloads Sub fvGetGRNForPretAsync(ByVal sCons As String, ByVal DVn As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetGRNForPretOperationCompleted Is Nothing) Then
                Me.fvGetGRNForPretOperationCompleted = AddressOf Me.OnfvGetGRNForPretOperationCompleted
            End If
            ' The request matches the blocking call field for field.
            Me.InvokeAsync("fvGetGRNForPret", New Object() {sCons, DVn, Brcod, WsName, WsPwd}, Me.fvGetGRNForPretOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fvGetGRNForPret.
        ''' </summary>
        Private Sub OnfvGetGRNForPretOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached.
            If (Not (Me.fvGetGRNForPretCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event argument receives the Results array unchanged.
                RaiseEvent fvGetGRNForPretCompleted(Me, New fvGetGRNForPretCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six strings go out and a Double comes back; Tdet and Adjdet are sent as plain text
        ''' elements, so any markup inside them is escaped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPret", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPret(ByVal Ts As String, ByVal sCons As String, ByVal Tdet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' The argument order must stay Ts, sCons, Tdet, Adjdet, wusr, wpwd.
            Dim results() As Object = Me.Invoke("fbAddPret", New Object() {Ts, sCons, Tdet, Adjdet, wusr, wpwd})
            ' A Nothing reply becomes 0 through CType.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fbAddPretAsync(ByVal Ts As String, ByVal sCons As String, ByVal Tdet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddPretAsync(Ts, sCons, Tdet, Adjdet, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fbAddPret reusing one completion delegate.
        ''' </summary>
        Public Overloads Sub fbAddPretAsync(ByVal Ts As String, ByVal sCons As String, ByVal Tdet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddPretOperationCompleted Is Nothing) Then
                Me.fbAddPretOperationCompleted = AddressOf Me.OnfbAddPretOperationCompleted
            End If
            ' Returns before the service replies; the outcome arrives through fbAddPretCompleted.
            Me.InvokeAsync("fbAddPret", New Object() {Ts, sCons, Tdet, Adjdet, wusr, wpwd}, Me.fbAddPretOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges completion of fbAddPret to its event.
        ''' </summary>
        Private Sub OnfbAddPretOperationCompleted(ByVal arg As Object)
            ' Skips the event when no one subscribes.
            If (Not (Me.fbAddPretCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded together with the raw results.
                RaiseEvent fbAddPretCompleted(Me, New fbAddPretCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Dt is a String here, unlike DT in Updminus, so the caller's text is sent as is with no
        ''' date conversion. Decpos is the only Integer among the eleven values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdatePurchaseReturn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdatePurchaseReturn(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal Acdb As String, ByVal Wusr As String, ByVal Acpostdet As String, ByVal Wpwd As String) As String
            ' All eleven values are packed in declaration order, which the wrapped request depends
            ' on.
            Dim results() As Object = Me.Invoke("fsUpdatePurchaseReturn", New Object() {Ts, sCons, Usr, Decpos, Dt, Acpupro, Acbasepro, Acdb, Wusr, Acpostdet, Wpwd})
            ' A Nothing reply stays Nothing after the String cast.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the eleven values with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fsUpdatePurchaseReturnAsync(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal Acdb As String, ByVal Wusr As String, ByVal Acpostdet As String, ByVal Wpwd As String)
            Me.fsUpdatePurchaseReturnAsync(Ts, sCons, Usr, Decpos, Dt, Acpupro, Acbasepro, Acdb, Wusr, Acpostdet, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fsUpdatePurchaseReturn with one shared completion delegate.
        ''' </summary>
        Public Overloads Sub fsUpdatePurchaseReturnAsync(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal Acdb As String, ByVal Wusr As String, ByVal Acpostdet As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fsUpdatePurchaseReturnOperationCompleted Is Nothing) Then
                Me.fsUpdatePurchaseReturnOperationCompleted = AddressOf Me.OnfsUpdatePurchaseReturnOperationCompleted
            End If
            ' The array must list the values in the same order as the blocking call.
            Me.InvokeAsync("fsUpdatePurchaseReturn", New Object() {Ts, sCons, Usr, Decpos, Dt, Acpupro, Acbasepro, Acdb, Wusr, Acpostdet, Wpwd}, Me.fsUpdatePurchaseReturnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fsUpdatePurchaseReturn.
        ''' </summary>
        Private Sub OnfsUpdatePurchaseReturnOperationCompleted(ByVal arg As Object)
            ' With no subscribers the completion is ignored.
            If (Not (Me.fsUpdatePurchaseReturnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the String result inside Results, plus the error and cancel
                ' flags.
                RaiseEvent fsUpdatePurchaseReturnCompleted(Me, New fsUpdatePurchaseReturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three strings are sent and a Double is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetTpretVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetTpretVou(ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Double
            ' sCons, Wusr and Wpwd are sent in that order.
            Dim results() As Object = Me.Invoke("fDGetTpretVou", New Object() {sCons, Wusr, Wpwd})
            ' A Nothing reply converts to 0.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fDGetTpretVouAsync(ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fDGetTpretVouAsync(sCons, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fDGetTpretVou with one reusable delegate.
        ''' </summary>
        Public Overloads Sub fDGetTpretVouAsync(ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fDGetTpretVouOperationCompleted Is Nothing) Then
                Me.fDGetTpretVouOperationCompleted = AddressOf Me.OnfDGetTpretVouOperationCompleted
            End If
            ' Returns at once; the Double result comes through fDGetTpretVouCompleted.
            Me.InvokeAsync("fDGetTpretVou", New Object() {sCons, Wusr, Wpwd}, Me.fDGetTpretVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns completion of fDGetTpretVou into its event.
        ''' </summary>
        Private Sub OnfDGetTpretVouOperationCompleted(ByVal arg As Object)
            ' No handler means nothing is raised.
            If (Not (Me.fDGetTpretVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is passed on without being unpacked.
                RaiseEvent fDGetTpretVouCompleted(Me, New fDGetTpretVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RsDet is ByRef, so with Wrapped style it is sent in the request and read back from the
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetacctempPret", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetacctempPret(ByVal sCons As String, ByVal DVn As Double, ByVal Acbase As String, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' RsDet travels in the fourth slot of the request array like any other input.
            Dim results() As Object = Me.Invoke("fvGetacctempPret", New Object() {sCons, DVn, Acbase, RsDet, wusr, wpwd})
            ' With one return value and one ByRef parameter, the reply array has two slots. The
            ' returned DataSet is at index 0 and the updated RsDet at index 1; swapping the
            ' indices would exchange the two sets.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Here RsDet is ByVal, so the caller's variable is never updated; the DataSet sent back
        ''' for it is only in the Results array handed to the completion event.
        ''' </summary>
        Public Overloads Sub fvGetacctempPretAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Acbase As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetacctempPretAsync(sCons, DVn, Acbase, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fvGetacctempPret sharing one completion delegate.
        ''' </summary>
        Public Overloads Sub fvGetacctempPretAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Acbase As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetacctempPretOperationCompleted Is Nothing) Then
                Me.fvGetacctempPretOperationCompleted = AddressOf Me.OnfvGetacctempPretOperationCompleted
            End If
            ' The same six values are sent as in the blocking call, including RsDet.
            Me.InvokeAsync("fvGetacctempPret", New Object() {sCons, DVn, Acbase, RsDet, wusr, wpwd}, Me.fvGetacctempPretOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fvGetacctempPret.
        ''' </summary>
        Private Sub OnfvGetacctempPretOperationCompleted(ByVal arg As Object)
            ' Skips the event if it has no subscribers.
            If (Not (Me.fvGetacctempPretCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Both returned DataSets stay in the Results array given to the event argument.
                RaiseEvent fvGetacctempPretCompleted(Me, New fvGetacctempPretCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Opt is sent as an Integer and the rest as strings; the reply is a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockforPret", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockforPret(ByVal sCons As String, ByVal code As String, ByVal Sup As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The six values are sent in declaration order.
            Dim results() As Object = Me.Invoke("fvGetStockforPret", New Object() {sCons, code, Sup, Opt, wusr, wpwd})
            ' The first reply element is cast to DataSet, and a Nothing reply stays Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
    End Class
    
End Namespace
