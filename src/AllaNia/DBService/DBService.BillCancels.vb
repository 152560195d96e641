' Forwards calls to a remote SOAP web service: each operation sends its arguments in order and
' turns the single reply value into a Boolean, Double, String or DataSet. Each operation has up to
' three parts. A blocking function calls Invoke. A pair of Async overloads calls InvokeAsync and
' returns at once. A private completion handler raises a typed Completed event. The Async path
' relies on two pieces of per-operation state: a callback delegate field that is filled in on
' first use and then reused, and the event's backing delegate. Callers must attach a Completed
' handler before starting an Async call, because a reply that arrives with no handler attached
' raises nothing.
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
        ''' Called by the protocol library when an asynchronous call to the sales-man add operation
        ''' finishes. The result arrives as a plain Object and is repackaged into the operation's
        ''' own event arguments, so subscribers receive a typed result.
        ''' </summary>
        Private Sub OnfbAddSalesManOperationCompleted(ByVal arg As Object)
            ' fbAddSalesManCompletedEvent is the hidden delegate field that VB creates for the
            ' fbAddSalesManCompleted event. It stays Nothing while no handler is attached, and in
            ' that case the finished call's result and error go nowhere.
            If (Not (Me.fbAddSalesManCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, so this cast
                ' holds for callbacks registered by this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. A SOAP fault or
                ' transport failure arrives in Error instead of being thrown, and UserState is
                ' whatever object the caller gave the starting overload.
                RaiseEvent fbAddSalesManCompleted(Me, New fbAddSalesManCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddDELMAS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddDELMAS(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' Invoke blocks until the reply arrives. The string must name a SOAP-attributed method
            ' of this class, because the library takes the action and the wrapper namespaces from
            ' that method's attribute. The array must list the arguments in the same order as the
            ' parameters. A server fault surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("fbAddDELMAS", New Object() {Ts, sCons, wusr, wpwd})
            ' results holds the return value at index 0; no ByRef outputs follow it here. If the
            ' element were Nothing, VB's CType would yield False rather than fail, so a missing
            ' value reads the same as a false reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddDELMASAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Supplies Nothing as the user state. The library tracks outstanding calls by that
            ' state object, so starting a second call through this overload while one is still
            ' pending is rejected with an InvalidOperationException.
            Me.fbAddDELMASAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddDELMASAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback delegate is created on the first Async call and cached in the field, so
            ' later calls reuse the same instance.
            If (Me.fbAddDELMASOperationCompleted Is Nothing) Then
                Me.fbAddDELMASOperationCompleted = AddressOf Me.OnfbAddDELMASOperationCompleted
            End If
            ' Returns immediately. The reply is delivered to OnfbAddDELMASOperationCompleted
            ' through the synchronization context captured at this call, so in a UI application
            ' the Completed event fires on the thread that started the call.
            Me.InvokeAsync("fbAddDELMAS", New Object() {Ts, sCons, wusr, wpwd}, Me.fbAddDELMASOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddDELMASOperationCompleted(ByVal arg As Object)
            ' With no handler attached to fbAddDELMASCompleted, the Boolean reply from an
            ' asynchronous call is discarded.
            If (Not (Me.fbAddDELMASCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean outcome is not unpacked here; it stays inside invokeArgs.Results for
                ' the event arguments class to expose.
                RaiseEvent fbAddDELMASCompleted(Me, New fbAddDELMASCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSalesManMas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSalesManMas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
            ' Sends sCons, sCode, wusr and wpwd as four elements in that order. Element names on
            ' the wire come from this method's parameter names, so renaming a parameter changes
            ' the request XML.
            Dim results() As Object = Me.Invoke("fvGetSalesManMas", New Object() {sCons, sCode, wusr, wpwd})
            ' The DataSet is rebuilt from the reply XML. If the reply carries no value, CType of
            ' Nothing gives Nothing, so callers must check it before reading Tables.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSalesManMasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            ' Delegates to the five-argument overload with no user state, which carries the same
            ' single-pending-call limit described for fbAddDELMASAsync.
            Me.fvGetSalesManMasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSalesManMasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazily binds this operation's own completion handler. Each operation keeps a
            ' separate delegate field, so replies are never routed to another operation's event.
            If (Me.fvGetSalesManMasOperationCompleted Is Nothing) Then
                Me.fvGetSalesManMasOperationCompleted = AddressOf Me.OnfvGetSalesManMasOperationCompleted
            End If
            ' The argument array must match the one built in fvGetSalesManMas exactly, because the
            ' same operation metadata serializes both paths.
            Me.InvokeAsync("fvGetSalesManMas", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetSalesManMasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSalesManMasOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing delegate rather than the event itself, since VB exposes
            ' only that hidden field for a null test.
            If (Not (Me.fvGetSalesManMasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers can tell parallel fvGetSalesManMas calls apart only through
                ' UserState, which is passed along as given.
                RaiseEvent fvGetSalesManMasCompleted(Me, New fvGetSalesManMasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDelmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDelmas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
            ' Same shape and argument order as fvGetSalesManMas; the two differ only in the
            ' operation name, which selects a different SOAP action.
            Dim results() As Object = Me.Invoke("fvGetDelmas", New Object() {sCons, sCode, wusr, wpwd})
            ' Returns Nothing when the reply holds no DataSet, as in fvGetSalesManMas.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDelmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            ' Uses a Nothing user state, so only one such call may be pending at a time.
            Me.fvGetDelmasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDelmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' First use stores the delegate; later calls skip the assignment.
            If (Me.fvGetDelmasOperationCompleted Is Nothing) Then
                Me.fvGetDelmasOperationCompleted = AddressOf Me.OnfvGetDelmasOperationCompleted
            End If
            ' Returns immediately; the outcome reaches callers only through fvGetDelmasCompleted.
            Me.InvokeAsync("fvGetDelmas", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetDelmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDelmasOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completed DataSet is dropped.
            If (Not (Me.fvGetDelmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is set, and Results should not be relied on, when the call failed.
                RaiseEvent fvGetDelmasCompleted(Me, New fvGetDelmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetBillno", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetBillno(ByVal sCons As String, ByVal Sep As Integer, ByVal Typ As Integer, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Sep and Typ are boxed Integers and are serialized by position. Both have the same
            ' type, so swapping them raises no error but sends each value in the other's slot. For
            ' example, Sep=1 and Typ=2 would go out as Sep 2 and Typ 1.
            Dim results() As Object = Me.Invoke("fDGetBillno", New Object() {sCons, Sep, Typ, brcod, wusr, wpwd})
            ' The reply is converted to Double. A reply with no value converts to 0, which is
            ' indistinguishable from a real zero.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fDGetBillnoAsync(ByVal sCons As String, ByVal Sep As Integer, ByVal Typ As Integer, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards all six values unchanged, with no user state.
            Me.fDGetBillnoAsync(sCons, Sep, Typ, brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fDGetBillnoAsync(ByVal sCons As String, ByVal Sep As Integer, ByVal Typ As Integer, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Caches the completion delegate on the first asynchronous request.
            If (Me.fDGetBillnoOperationCompleted Is Nothing) Then
                Me.fDGetBillnoOperationCompleted = AddressOf Me.OnfDGetBillnoOperationCompleted
            End If
            ' The array must match fDGetBillno's order: sCons, Sep, Typ, brcod, wusr, wpwd.
            Me.InvokeAsync("fDGetBillno", New Object() {sCons, Sep, Typ, brcod, wusr, wpwd}, Me.fDGetBillnoOperationCompleted, userState)
        End Sub
        
        Private Sub OnfDGetBillnoOperationCompleted(ByVal arg As Object)
            ' Only raises fDGetBillnoCompleted when a handler exists; otherwise the Double reply
            ' is lost.
            If (Not (Me.fDGetBillnoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw result array through; the typed Double is read later from the
                ' event arguments.
                RaiseEvent fDGetBillnoCompleted(Me, New fDGetBillnoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetLastDmcod", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetLastDmcod(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Sends only three arguments; unlike the other operations here, no code or number
            ' selects a record.
            Dim results() As Object = Me.Invoke("fDGetLastDmcod", New Object() {sCons, wusr, wpwd})
            ' A String reply of Nothing stays Nothing after CType, so callers should test for it
            ' before using string members.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fDGetLastDmcodAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Calls the four-argument overload with Nothing as state.
            Me.fDGetLastDmcodAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fDGetLastDmcodAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds OnfDGetLastDmcodOperationCompleted the first time an asynchronous call is
            ' made.
            If (Me.fDGetLastDmcodOperationCompleted Is Nothing) Then
                Me.fDGetLastDmcodOperationCompleted = AddressOf Me.OnfDGetLastDmcodOperationCompleted
            End If
            ' The argument list matches fDGetLastDmcod, in the same order.
            Me.InvokeAsync("fDGetLastDmcod", New Object() {sCons, wusr, wpwd}, Me.fDGetLastDmcodOperationCompleted, userState)
        End Sub
        
        Private Sub OnfDGetLastDmcodOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the returned code is discarded.
            If (Not (Me.fDGetLastDmcodCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any failure; Cancelled is copied as the library reports it.
                RaiseEvent fDGetLastDmcodCompleted(Me, New fDGetLastDmcodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetCurrencyAmt", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetCurrencyAmt(ByVal sCons As String, ByVal Code As String, ByVal BaseAmt As Double, ByVal WUSR As String, ByVal wpwd As String) As Double
            ' Request element names come from this method's parameter names, so the user value
            ' goes out as WUSR here, while the other operations use wusr. Keep the parameter name
            ' as it is unless the service changes.
            Dim results() As Object = Me.Invoke("fDGetCurrencyAmt", New Object() {sCons, Code, BaseAmt, WUSR, wpwd})
            ' The converted amount comes back as a Double. A reply with no value becomes 0 after
            ' CType.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fDGetCurrencyAmtAsync(ByVal sCons As String, ByVal Code As String, ByVal BaseAmt As Double, ByVal WUSR As String, ByVal wpwd As String)
            ' Passes BaseAmt straight through as a Double; no rounding happens on this side.
            Me.fDGetCurrencyAmtAsync(sCons, Code, BaseAmt, WUSR, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fDGetCurrencyAmtAsync(ByVal sCons As String, ByVal Code As String, ByVal BaseAmt As Double, ByVal WUSR As String, ByVal wpwd As String, ByVal userState As Object)
            ' Reuses the cached delegate after the first call.
            If (Me.fDGetCurrencyAmtOperationCompleted Is Nothing) Then
                Me.fDGetCurrencyAmtOperationCompleted = AddressOf Me.OnfDGetCurrencyAmtOperationCompleted
            End If
            ' WUSR keeps its position in the array; only the element name differs from the other
            ' operations.
            Me.InvokeAsync("fDGetCurrencyAmt", New Object() {sCons, Code, BaseAmt, WUSR, wpwd}, Me.fDGetCurrencyAmtOperationCompleted, userState)
        End Sub
        
        Private Sub OnfDGetCurrencyAmtOperationCompleted(ByVal arg As Object)
            ' The reply is dropped if fDGetCurrencyAmtCompleted has no handlers.
            If (Not (Me.fDGetCurrencyAmtCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the unconverted result array to the event arguments.
                RaiseEvent fDGetCurrencyAmtCompleted(Me, New fDGetCurrencyAmtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsCancelBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsCancelBill(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Ten arguments in fixed order. DSalid at index 5 is the only numeric one, and sBdt is
            ' sent as a string, so its date format is whatever the caller builds.
            Dim results() As Object = Me.Invoke("fsCancelBill", New Object() {sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd})
            ' The String reply is returned as received; this method does not interpret it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsCancelBillAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards all ten values with no user state.
            Me.fsCancelBillAsync(sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsCancelBillAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds the cancel-bill completion handler once and keeps it in its field.
            If (Me.fsCancelBillOperationCompleted Is Nothing) Then
                Me.fsCancelBillOperationCompleted = AddressOf Me.OnfsCancelBillOperationCompleted
            End If
            ' The array must stay identical to fsCancelBill's, index for index, because the same
            ' operation metadata serializes both.
            Me.InvokeAsync("fsCancelBill", New Object() {sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd}, Me.fsCancelBillOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsCancelBillOperationCompleted(ByVal arg As Object)
            ' With no fsCancelBillCompleted handler, the outcome of an asynchronous cancellation
            ' is not reported anywhere.
            If (Not (Me.fsCancelBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed call shows up in Error here rather than as an exception on the calling
                ' thread.
                RaiseEvent fsCancelBillCompleted(Me, New fsCancelBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsCancelPRET", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsCancelPRET(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Same as fsCancelBill without sTyp, so DSalid moves to index 4 and acbase to index 6.
            Dim results() As Object = Me.Invoke("fsCancelPRET", New Object() {sCons, sBillno, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd})
            ' Returns the service's String reply unchanged, or Nothing if none was sent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsCancelPRETAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String)
            ' Calls the ten-parameter overload with Nothing as state.
            Me.fsCancelPRETAsync(sCons, sBillno, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsCancelPRETAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Delegate creation happens only on the first asynchronous call.
            If (Me.fsCancelPRETOperationCompleted Is Nothing) Then
                Me.fsCancelPRETOperationCompleted = AddressOf Me.OnfsCancelPRETOperationCompleted
            End If
            ' Keeps the nine-element order used by fsCancelPRET.
            Me.InvokeAsync("fsCancelPRET", New Object() {sCons, sBillno, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd}, Me.fsCancelPRETOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsCancelPRETOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached.
            If (Not (Me.fsCancelPRETCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion data into the typed event arguments.
                RaiseEvent fsCancelPRETCompleted(Me, New fsCancelPRETCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsCancelVANBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsCancelVANBill(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Only five arguments: no user, amount or date values are sent for this operation.
            Dim results() As Object = Me.Invoke("fsCancelVANBill", New Object() {sCons, sBillno, sBrcod, wusr, wpwd})
            ' A String reply of Nothing passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsCancelVANBillAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with no user state, so only one such call may be pending at a time.
            Me.fsCancelVANBillAsync(sCons, sBillno, sBrcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsCancelVANBillAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Caches OnfsCancelVANBillOperationCompleted for reuse.
            If (Me.fsCancelVANBillOperationCompleted Is Nothing) Then
                Me.fsCancelVANBillOperationCompleted = AddressOf Me.OnfsCancelVANBillOperationCompleted
            End If
            ' The order sCons, sBillno, sBrcod, wusr, wpwd must match fsCancelVANBill.
            Me.InvokeAsync("fsCancelVANBill", New Object() {sCons, sBillno, sBrcod, wusr, wpwd}, Me.fsCancelVANBillOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsCancelVANBillOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no subscriber exists.
            If (Not (Me.fsCancelVANBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a subscriber match this reply to the call that started it.
                RaiseEvent fsCancelVANBillCompleted(Me, New fsCancelVANBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsCancelQUOTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsCancelQUOTE(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Same list as fsCancelBill minus acbase: nine values, with sTyp at index 2 and DSalid
            ' at index 5.
            Dim results() As Object = Me.Invoke("fsCancelQUOTE", New Object() {sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, wusr, wpwd})
            ' Returns the reply text or Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsCancelQUOTEAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal wusr As String, ByVal wpwd As String)
            ' Supplies Nothing as the state object.
            Me.fsCancelQUOTEAsync(sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsCancelQUOTEAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Stores the delegate on first use.
            If (Me.fsCancelQUOTEOperationCompleted Is Nothing) Then
                Me.fsCancelQUOTEOperationCompleted = AddressOf Me.OnfsCancelQUOTEOperationCompleted
            End If
            ' Must mirror fsCancelQUOTE's argument order.
            Me.InvokeAsync("fsCancelQUOTE", New Object() {sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, wusr, wpwd}, Me.fsCancelQUOTEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsCancelQUOTEOperationCompleted(ByVal arg As Object)
            ' No handler means the reply is discarded.
            If (Not (Me.fsCancelQUOTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures arrive in Error, not as thrown exceptions.
                RaiseEvent fsCancelQUOTECompleted(Me, New fsCancelQUOTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsCancelRFP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsCancelRFP(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Eight arguments: fsCancelQUOTE's list without sTyp, which puts DSalid at index 4 and
            ' sBdt at index 5.
            Dim results() As Object = Me.Invoke("fsCancelRFP", New Object() {sCons, sBillno, sBrcod, SUser, DSalid, sBdt, wusr, wpwd})
            ' The String reply is passed back as received.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsCancelRFPAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal wusr As String, ByVal wpwd As String)
            ' Calls the nine-parameter overload with no user state.
            Me.fsCancelRFPAsync(sCons, sBillno, sBrcod, SUser, DSalid, sBdt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsCancelRFPAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds OnfsCancelRFPOperationCompleted the first time it is needed.
            If (Me.fsCancelRFPOperationCompleted Is Nothing) Then
                Me.fsCancelRFPOperationCompleted = AddressOf Me.OnfsCancelRFPOperationCompleted
            End If
            ' Keeps the same eight-element order as fsCancelRFP.
            Me.InvokeAsync("fsCancelRFP", New Object() {sCons, sBillno, sBrcod, SUser, DSalid, sBdt, wusr, wpwd}, Me.fsCancelRFPOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsCancelRFPOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached.
            If (Not (Me.fsCancelRFPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packages the raw results for fsCancelRFPCompleted subscribers.
                RaiseEvent fsCancelRFPCompleted(Me, New fsCancelRFPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsCancelTFRBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsCancelTFRBill(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Takes the same ten arguments in the same order as fsCancelBill. Only the operation
            ' name sent here decides which cancellation the service performs.
            Dim results() As Object = Me.Invoke("fsCancelTFRBill", New Object() {sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd})
            ' Returns the String reply or Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsCancelTFRBillAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards all ten values with Nothing as state.
            Me.fsCancelTFRBillAsync(sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsCancelTFRBillAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Caches the transfer-bill completion delegate on the first asynchronous call.
            If (Me.fsCancelTFRBillOperationCompleted Is Nothing) Then
                Me.fsCancelTFRBillOperationCompleted = AddressOf Me.OnfsCancelTFRBillOperationCompleted
            End If
            ' The array must match fsCancelTFRBill index for index. The reply is handed to
            ' OnfsCancelTFRBillOperationCompleted once the call finishes.
            Me.InvokeAsync("fsCancelTFRBill", New Object() {sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd}, Me.fsCancelTFRBillOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
