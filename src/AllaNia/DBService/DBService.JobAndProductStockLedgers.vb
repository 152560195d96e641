' Client-side proxy calls to a SOAP web service whose report and lookup operations each return a
' DataSet. Blocking functions pass their arguments to Invoke and cast the first returned value to
' DataSet. Each operation also has two Async overloads: the shorter passes Nothing as userState to
' the longer one. The longer one creates a completion delegate for that operation the first time
' it is needed and starts InvokeAsync. When the call ends, the matching private On...Completed
' handler wraps the outcome in an event-args object and raises that operation's Completed event,
' but only if a handler is attached. The delegate fields, events and args types belong to the
' wider partial DBService class.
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
        Public Overloads Sub fvGetStockLEDGERAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' With Nothing as userState, the completed event's UserState is Nothing. Callers that
            ' run several fvGetStockLEDGER calls at once cannot tell the results apart by state
            ' and should use the nine-argument overload.
            Me.fvGetStockLEDGERAsync(Scon, Dt, dtf, dtt, Code, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetStockLEDGERAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is built only while the field is still Nothing, so every later
            ' fvGetStockLEDGER call on this proxy instance reuses the same callback.
            If (Me.fvGetStockLEDGEROperationCompleted Is Nothing) Then
                Me.fvGetStockLEDGEROperationCompleted = AddressOf Me.OnfvGetStockLEDGEROperationCompleted
            End If
            ' InvokeAsync finds the operation by the name "fvGetStockLEDGER" on this class. It
            ' serializes the array elements by position as the request parameters, so all eight
            ' values must stay in the declared order. It returns at once, and the callback runs
            ' when the response or an error arrives. userState comes back unchanged in the event
            ' args and can be given to CancelAsync to cancel this call.
            Me.InvokeAsync("fvGetStockLEDGER", New Object() {Scon, Dt, dtf, dtt, Code, Brcod, wusr, wpwd}, Me.fvGetStockLEDGEROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs that InvokeAsync hands to its callback. It carries
        ''' the response values, any exception, the cancelled flag and the caller's userState.
        ''' </summary>
        Private Sub OnfvGetStockLEDGEROperationCompleted(ByVal arg As Object)
            ' fvGetStockLEDGERCompletedEvent is the backing field VB creates for the
            ' fvGetStockLEDGERCompleted event, and it is Nothing when no handler is attached. In
            ' that case the result, including any error, is dropped without notice.
            If (Not (Me.fvGetStockLEDGERCompletedEvent) Is Nothing) Then
                ' The cast holds for calls started by the method above, because InvokeAsync passes
                ' this args type to its callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A server fault or a cancellation does not throw here; it arrives in Error and
                ' Cancelled. Handlers should check those before reading any result.
                RaiseEvent fvGetStockLEDGERCompleted(Me, New fvGetStockLEDGERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProdStockLEDGER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProdStockLEDGER(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Invoke blocks until the response arrives. It sends the eight values as elements
            ' named after this function's parameters, inside a wrapper element named
            ' fvGetProdStockLEDGER, using the SOAPAction and namespaces from the attribute.
            ' Renaming a parameter therefore changes the XML the server receives. A SOAP fault
            ' surfaces as a thrown SoapException rather than as a return value.
            Dim results() As Object = Me.Invoke("fvGetProdStockLEDGER", New Object() {Scon, Dt, dtf, dtt, Code, Brcod, wusr, wpwd})
            ' Element 0 holds the operation's return value, deserialized as a DataSet. CType
            ' passes Nothing through, so an empty result reaches the caller as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetProdStockLEDGERAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' This overload has exactly the same parameter list as fvGetStockLEDGERAsync, so the
            ' compiler will not catch one being called for the other; only the operation name
            ' differs.
            Me.fvGetProdStockLEDGERAsync(Scon, Dt, dtf, dtt, Code, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetProdStockLEDGERAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' This delegate field is separate from the fvGetStockLEDGER one, so completions of
            ' these two look-alike operations raise different events.
            If (Me.fvGetProdStockLEDGEROperationCompleted Is Nothing) Then
                Me.fvGetProdStockLEDGEROperationCompleted = AddressOf Me.OnfvGetProdStockLEDGEROperationCompleted
            End If
            ' The array order must match fvGetProdStockLEDGER's declared parameters, because names
            ' come from that function and values are taken by position. If Dt and dtf were swapped
            ' in the array, the server would receive each date under the other's element name.
            Me.InvokeAsync("fvGetProdStockLEDGER", New Object() {Scon, Dt, dtf, dtt, Code, Brcod, wusr, wpwd}, Me.fvGetProdStockLEDGEROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync posts this callback through the synchronization context captured when the
        ''' call started. In a Windows Forms or WPF caller, handlers therefore run on the thread
        ''' that began the call.
        ''' </summary>
        Private Sub OnfvGetProdStockLEDGEROperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the DataSet returned by the server is discarded.
            If (Not (Me.fvGetProdStockLEDGERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed, not just element 0, so the return value sits
                ' at position 0 exactly as in the blocking function.
                RaiseEvent fvGetProdStockLEDGERCompleted(Me, New fvGetProdStockLEDGERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProdSaleMovement", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProdSaleMovement(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal Cucod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Unlike the ledger calls, this operation has no Dt argument and adds Cucod after
            ' Brcod. The eight values Scon, dtf, dtt, Code, Brcod, Cucod, wusr, wpwd must stay
            ' aligned with the parameter list above.
            Dim results() As Object = Me.Invoke("fvGetProdSaleMovement", New Object() {Scon, dtf, dtt, Code, Brcod, Cucod, wusr, wpwd})
            ' The result is cast the same way as fvGetProdStockLEDGER: position 0 to DataSet, with
            ' Nothing passed through.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetProdSaleMovementAsync(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal Cucod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Cucod is forwarded in sixth position, matching the blocking function.
            Me.fvGetProdSaleMovementAsync(Scon, dtf, dtt, Code, Brcod, Cucod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetProdSaleMovementAsync(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal Cucod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazy creation here keeps one callback per proxy instance for fvGetProdSaleMovement.
            If (Me.fvGetProdSaleMovementOperationCompleted Is Nothing) Then
                Me.fvGetProdSaleMovementOperationCompleted = AddressOf Me.OnfvGetProdSaleMovementOperationCompleted
            End If
            ' Any of the eight strings may be Nothing. No argument is checked here; values go to
            ' the server unchanged.
            Me.InvokeAsync("fvGetProdSaleMovement", New Object() {Scon, dtf, dtt, Code, Brcod, Cucod, wusr, wpwd}, Me.fvGetProdSaleMovementOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetProdSaleMovementOperationCompleted(ByVal arg As Object)
            ' Cancellation through CancelAsync still reaches this handler, with Cancelled set in
            ' the args.
            If (Not (Me.fvGetProdSaleMovementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy, so one handler attached to several proxy instances can
                ' tell them apart.
                RaiseEvent fvGetProdSaleMovementCompleted(Me, New fvGetProdSaleMovementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCOMBOLEDGER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCOMBOLEDGER(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' fvGetCOMBOLEDGER takes no product code, only the dtf and dtt bounds with Brcod and
            ' the credentials: six values in all.
            Dim results() As Object = Me.Invoke("fvGetCOMBOLEDGER", New Object() {Scon, dtf, dtt, Brcod, wusr, wpwd})
            ' A DataSet holding no tables or rows is returned as received; only the cast happens
            ' here.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCOMBOLEDGERAsync(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Nothing as userState, as in the other short overloads.
            Me.fvGetCOMBOLEDGERAsync(Scon, dtf, dtt, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCOMBOLEDGERAsync(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The check-then-assign is not locked. Two threads starting their first
            ' fvGetCOMBOLEDGER call together may each build a delegate, and both point to the same
            ' handler.
            If (Me.fvGetCOMBOLEDGEROperationCompleted Is Nothing) Then
                Me.fvGetCOMBOLEDGEROperationCompleted = AddressOf Me.OnfvGetCOMBOLEDGEROperationCompleted
            End If
            ' Six values in the order Scon, dtf, dtt, Brcod, wusr, wpwd, matching
            ' fvGetCOMBOLEDGER.
            Me.InvokeAsync("fvGetCOMBOLEDGER", New Object() {Scon, dtf, dtt, Brcod, wusr, wpwd}, Me.fvGetCOMBOLEDGEROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCOMBOLEDGEROperationCompleted(ByVal arg As Object)
            ' With no subscriber, nothing further happens for this completion.
            If (Not (Me.fvGetCOMBOLEDGERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is passed along unchanged, so a handler that reads the result without
                ' checking it will encounter the failure there instead.
                RaiseEvent fvGetCOMBOLEDGERCompleted(Me, New fvGetCOMBOLEDGERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetjobStocksLEDGER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetjobStocksLEDGER(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Sucod As String, ByVal Pmcod As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' At nine values this is the longest list in this file. Sucod and Pmcod sit between
            ' dtt and Brcod, and both are strings, so swapping them compiles without warning and
            ' sends each under the other's element name.
            Dim results() As Object = Me.Invoke("fvGetjobStocksLEDGER", New Object() {Scon, Dt, dtf, dtt, Sucod, Pmcod, Brcod, wusr, wpwd})
            ' The result is cast from position 0 as in the other blocking functions.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetjobStocksLEDGERAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Sucod As String, ByVal Pmcod As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' All nine arguments pass through in order, plus Nothing as state.
            Me.fvGetjobStocksLEDGERAsync(Scon, Dt, dtf, dtt, Sucod, Pmcod, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetjobStocksLEDGERAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Sucod As String, ByVal Pmcod As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate field is specific to fvGetjobStocksLEDGER and is created once.
            If (Me.fvGetjobStocksLEDGEROperationCompleted Is Nothing) Then
                Me.fvGetjobStocksLEDGEROperationCompleted = AddressOf Me.OnfvGetjobStocksLEDGEROperationCompleted
            End If
            ' The array repeats the nine-value order of fvGetjobStocksLEDGER, with Sucod before
            ' Pmcod.
            Me.InvokeAsync("fvGetjobStocksLEDGER", New Object() {Scon, Dt, dtf, dtt, Sucod, Pmcod, Brcod, wusr, wpwd}, Me.fvGetjobStocksLEDGEROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetjobStocksLEDGEROperationCompleted(ByVal arg As Object)
            ' Only attached handlers cause event args to be built.
            If (Not (Me.fvGetjobStocksLEDGERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object is built here from the four parts of invokeArgs.
                RaiseEvent fvGetjobStocksLEDGERCompleted(Me, New fvGetjobStocksLEDGERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetjobStockstatement", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetjobStockstatement(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' fvGetjobStockstatement and fvGetBULLIONStockstatement share the same seven-string
            ' parameter list. Only the operation name and SOAPAction differ, so a mix-up between
            ' them compiles silently.
            Dim results() As Object = Me.Invoke("fvGetjobStockstatement", New Object() {Scon, Dt, dtf, dtt, Brcod, wusr, wpwd})
            ' Element 0 is cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetjobStockstatementAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards the seven arguments with Nothing as userState.
            Me.fvGetjobStockstatementAsync(Scon, Dt, dtf, dtt, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetjobStockstatementAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Each operation keeps its own callback field, so completions never cross between the
            ' two statement calls.
            If (Me.fvGetjobStockstatementOperationCompleted Is Nothing) Then
                Me.fvGetjobStockstatementOperationCompleted = AddressOf Me.OnfvGetjobStockstatementOperationCompleted
            End If
            ' Seven values: Scon, Dt, dtf, dtt, Brcod, wusr, wpwd.
            Me.InvokeAsync("fvGetjobStockstatement", New Object() {Scon, Dt, dtf, dtt, Brcod, wusr, wpwd}, Me.fvGetjobStockstatementOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetjobStockstatementOperationCompleted(ByVal arg As Object)
            ' With no subscriber to fvGetjobStockstatementCompleted, the completion is ignored.
            If (Not (Me.fvGetjobStockstatementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation's own args
                ' type.
                RaiseEvent fvGetjobStockstatementCompleted(Me, New fvGetjobStockstatementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBULLIONStockstatement", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBULLIONStockstatement(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Apart from the operation name, this request is built exactly like the
            ' fvGetjobStockstatement one.
            Dim results() As Object = Me.Invoke("fvGetBULLIONStockstatement", New Object() {Scon, Dt, dtf, dtt, Brcod, wusr, wpwd})
            ' The return value is taken from position 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBULLIONStockstatementAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' The short overload leaves UserState as Nothing in the completed event.
            Me.fvGetBULLIONStockstatementAsync(Scon, Dt, dtf, dtt, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBULLIONStockstatementAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is built on first use and then reused.
            If (Me.fvGetBULLIONStockstatementOperationCompleted Is Nothing) Then
                Me.fvGetBULLIONStockstatementOperationCompleted = AddressOf Me.OnfvGetBULLIONStockstatementOperationCompleted
            End If
            ' The array order must stay identical to fvGetBULLIONStockstatement's parameter list.
            Me.InvokeAsync("fvGetBULLIONStockstatement", New Object() {Scon, Dt, dtf, dtt, Brcod, wusr, wpwd}, Me.fvGetBULLIONStockstatementOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBULLIONStockstatementOperationCompleted(ByVal arg As Object)
            ' No handler means no notification and no error report.
            If (Not (Me.fvGetBULLIONStockstatementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives this proxy as sender, along with the wrapped outcome.
                RaiseEvent fvGetBULLIONStockstatementCompleted(Me, New fvGetBULLIONStockstatementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetJOBOUTWARDREPORT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetJOBOUTWARDREPORT(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Five values only: Scon, the dtf and dtt bounds, and the credentials. Neither a
            ' branch code nor a Dt value is sent.
            Dim results() As Object = Me.Invoke("fvGetJOBOUTWARDREPORT", New Object() {Scon, dtf, dtt, wusr, wpwd})
            ' The cast to DataSet is as elsewhere.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetJOBOUTWARDREPORTAsync(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal wusr As String, ByVal wpwd As String)
            ' Passes the five arguments on, with Nothing as state.
            Me.fvGetJOBOUTWARDREPORTAsync(Scon, dtf, dtt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetJOBOUTWARDREPORTAsync(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' This field is separate from the other operations' callbacks.
            If (Me.fvGetJOBOUTWARDREPORTOperationCompleted Is Nothing) Then
                Me.fvGetJOBOUTWARDREPORTOperationCompleted = AddressOf Me.OnfvGetJOBOUTWARDREPORTOperationCompleted
            End If
            ' The five values go out in declared order.
            Me.InvokeAsync("fvGetJOBOUTWARDREPORT", New Object() {Scon, dtf, dtt, wusr, wpwd}, Me.fvGetJOBOUTWARDREPORTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetJOBOUTWARDREPORTOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the report result is dropped.
            If (Not (Me.fvGetJOBOUTWARDREPORTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors arrive in the args rather than being thrown.
                RaiseEvent fvGetJOBOUTWARDREPORTCompleted(Me, New fvGetJOBOUTWARDREPORTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBatchStock", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBatchStock(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Opt and List are sent as plain strings, and nothing here checks their format or
            ' content. The seven values must follow the declared order: Scon, Dt, Opt, List,
            ' Brcod, wusr, wpwd.
            Dim results() As Object = Me.Invoke("fvGetBatchStock", New Object() {Scon, Dt, Opt, List, Brcod, wusr, wpwd})
            ' The DataSet comes from position 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBatchStockAsync(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Nothing is supplied as userState.
            Me.fvGetBatchStockAsync(Scon, Dt, Opt, List, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBatchStockAsync(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback is created once per proxy instance.
            If (Me.fvGetBatchStockOperationCompleted Is Nothing) Then
                Me.fvGetBatchStockOperationCompleted = AddressOf Me.OnfvGetBatchStockOperationCompleted
            End If
            ' Opt comes before List in the array, as in fvGetBatchStock.
            Me.InvokeAsync("fvGetBatchStock", New Object() {Scon, Dt, Opt, List, Brcod, wusr, wpwd}, Me.fvGetBatchStockOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBatchStockOperationCompleted(ByVal arg As Object)
            ' The result is ignored when fvGetBatchStockCompleted has no handlers.
            If (Not (Me.fvGetBatchStockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is set when the call was stopped with CancelAsync.
                RaiseEvent fvGetBatchStockCompleted(Me, New fvGetBatchStockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCUSRATE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCUSRATE(ByVal Scon As String, ByVal PMID As Double, ByVal CUID As Double, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' This is the only operation here with numeric parameters. PMID and CUID are Double
            ' and are written as numbers in the request: PMID 15 and CUID 3 go out as 15 and 3,
            ' and a fractional value such as 15.5 is sent as-is rather than rounded.
            Dim results() As Object = Me.Invoke("fvGetCUSRATE", New Object() {Scon, PMID, CUID, wusr, wpwd})
            ' The return value is cast from position 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCUSRATEAsync(ByVal Scon As String, ByVal PMID As Double, ByVal CUID As Double, ByVal wusr As String, ByVal wpwd As String)
            ' The two Double values pass through unchanged, with Nothing as userState.
            Me.fvGetCUSRATEAsync(Scon, PMID, CUID, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCUSRATEAsync(ByVal Scon As String, ByVal PMID As Double, ByVal CUID As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is built only on the first async fvGetCUSRATE call.
            If (Me.fvGetCUSRATEOperationCompleted Is Nothing) Then
                Me.fvGetCUSRATEOperationCompleted = AddressOf Me.OnfvGetCUSRATEOperationCompleted
            End If
            ' PMID and CUID are boxed into the Object array as Double, matching the declared types
            ' of fvGetCUSRATE.
            Me.InvokeAsync("fvGetCUSRATE", New Object() {Scon, PMID, CUID, wusr, wpwd}, Me.fvGetCUSRATEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCUSRATEOperationCompleted(ByVal arg As Object)
            ' No subscriber means the result is not delivered anywhere.
            If (Not (Me.fvGetCUSRATECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets the caller match this completion to the PMID and CUID it sent.
                RaiseEvent fvGetCUSRATECompleted(Me, New fvGetCUSRATECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProGpQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProGpQuery(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' A four-value request: Scon, Pmcod and the credentials, with no dates or branch.
            Dim results() As Object = Me.Invoke("fvGetProGpQuery", New Object() {Scon, Pmcod, wusr, wpwd})
            ' Element 0 is cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetProGpQueryAsync(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as state.
            Me.fvGetProGpQueryAsync(Scon, Pmcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetProGpQueryAsync(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback for fvGetProGpQuery is created once and reused.
            If (Me.fvGetProGpQueryOperationCompleted Is Nothing) Then
                Me.fvGetProGpQueryOperationCompleted = AddressOf Me.OnfvGetProGpQueryOperationCompleted
            End If
            ' Pmcod sits in second position, matching fvGetProGpQuery.
            Me.InvokeAsync("fvGetProGpQuery", New Object() {Scon, Pmcod, wusr, wpwd}, Me.fvGetProGpQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetProGpQueryOperationCompleted(ByVal arg As Object)
            ' Only attached handlers are notified.
            If (Not (Me.fvGetProGpQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Its args type is separate from fvGetProSal's even though the request shape is
                ' the same.
                RaiseEvent fvGetProGpQueryCompleted(Me, New fvGetProGpQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProSal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProSal(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' This has the same four-parameter shape as fvGetProGpQuery and differs only in the
            ' operation name sent.
            Dim results() As Object = Me.Invoke("fvGetProSal", New Object() {Scon, Pmcod, wusr, wpwd})
            ' The DataSet is read from position 0; Nothing stays Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetProSalAsync(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' userState is Nothing for this short overload.
            Me.fvGetProSalAsync(Scon, Pmcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetProSalAsync(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The fvGetProSal delegate is created on first use.
            If (Me.fvGetProSalOperationCompleted Is Nothing) Then
                Me.fvGetProSalOperationCompleted = AddressOf Me.OnfvGetProSalOperationCompleted
            End If
            ' The four values go out in declared order: Scon, Pmcod, wusr, wpwd.
            Me.InvokeAsync("fvGetProSal", New Object() {Scon, Pmcod, wusr, wpwd}, Me.fvGetProSalOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetProSalOperationCompleted(ByVal arg As Object)
            ' Without a handler on fvGetProSalCompleted, the completion is dropped.
            If (Not (Me.fvGetProSalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should test Error and Cancelled before reading the DataSet from the
                ' args.
                RaiseEvent fvGetProSalCompleted(Me, New fvGetProSalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
