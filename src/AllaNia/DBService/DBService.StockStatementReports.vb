' Client-side SOAP proxy calls for stock, sales, report and lock data, each sending its arguments
' to a remote operation of the same name and handing back the server's answer. Every operation
' follows one pattern. A blocking function calls Invoke and casts the first element of the
' returned array. A short Async overload forwards to a longer one with Nothing as user state, and
' the longer overload caches a callback delegate in a field on first use before calling
' InvokeAsync. When the call finishes, the matching private On...OperationCompleted handler
' repackages the base-class completion data into an operation-specific event-args object and
' raises the matching Completed event, but only if a handler is attached.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an asynchronous fSGetNewSGcode call ends; if no handler is subscribed, the
        ''' result, any error and the cancel flag are dropped silently.
        ''' </summary>
        Private Sub OnfSGetNewSGcodeOperationCompleted(ByVal arg As Object)
            ' The hidden ...Event backing field of a VB event stays Nothing until a handler is
            ' added, so this test skips building event args that nobody would read.
            If (Not (Me.fSGetNewSGcodeCompletedEvent) Is Nothing) Then
                ' InvokeAsync's callback is a SendOrPostCallback, so the argument is typed Object;
                ' the base class passes an InvokeCompletedEventArgs here, which is why this cast
                ' holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so subscribers
                ' get back the userState they supplied and should check Error and Cancelled before
                ' reading any result.
                RaiseEvent fSGetNewSGcodeCompleted(Me, New fSGetNewSGcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Literal use with Wrapped style means the seven arguments travel as child elements named
        ''' after these parameters inside one element named after the operation, so renaming a
        ''' parameter here changes the XML that is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSalesManwiseDetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSalesManwiseDetail(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Opt As String, ByVal RepList As String, ByVal List As String, ByVal Brcod As String) As System.Data.DataSet
            ' Invoke looks this method up by name and serialises the array positionally against
            ' its parameters, so the array order must match the signature; a SOAP fault surfaces
            ' as a thrown SoapException, not as a return value.
            Dim results() As Object = Me.Invoke("fvGetSalesManwiseDetail", New Object() {Scon, Dtfr, Dtto, Opt, RepList, List, Brcod})
            ' Element 0 of the results array holds the operation's return value; if the response
            ' carries no DataSet it deserialises to Nothing, and CType passes Nothing through.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload. A Nothing user state means this call cannot later be singled out
        ''' by CancelAsync.
        ''' </summary>
        Public Overloads Sub fvGetSalesManwiseDetailAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Opt As String, ByVal RepList As String, ByVal List As String, ByVal Brcod As String)
            Me.fvGetSalesManwiseDetailAsync(Scon, Dtfr, Dtto, Opt, RepList, List, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately; the DataSet is delivered later through
        ''' fvGetSalesManwiseDetailCompleted rather than returned here.
        ''' </summary>
        Public Overloads Sub fvGetSalesManwiseDetailAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Opt As String, ByVal RepList As String, ByVal List As String, ByVal Brcod As String, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and kept in a field, so later
            ' calls reuse the same callback instead of allocating a new one each time.
            If (Me.fvGetSalesManwiseDetailOperationCompleted Is Nothing) Then
                Me.fvGetSalesManwiseDetailOperationCompleted = AddressOf Me.OnfvGetSalesManwiseDetailOperationCompleted
            End If
            ' A non-Nothing userState must differ from every other outstanding call on this
            ' instance, because the base class tracks pending operations by that object.
            Me.InvokeAsync("fvGetSalesManwiseDetail", New Object() {Scon, Dtfr, Dtto, Opt, RepList, List, Brcod}, Me.fvGetSalesManwiseDetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSalesManwiseDetailOperationCompleted(ByVal arg As Object)
            ' Same delivery rule as the other handlers: with no subscriber, the DataSet produced
            ' by the server is discarded.
            If (Not (Me.fvGetSalesManwiseDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSalesManwiseDetailCompleted(Me, New fvGetSalesManwiseDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes four strings and returns a DataSet. Like every operation here, it uses this proxy
        ''' instance's Url, credentials and Timeout settings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTLIST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTLIST(ByVal sCons As String, ByVal Opt As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Arguments go in declaration order sCons, Opt, Wusr, Wpwd. Swapping two of them in
            ' the array would still compile and serialise, but each value would be sent under the
            ' wrong element name.
            Dim results() As Object = Me.Invoke("fvGetRPTLIST", New Object() {sCons, Opt, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState, so completion can only be matched to the call by the
        ''' event itself.
        ''' </summary>
        Public Overloads Sub fvGetRPTLISTAsync(ByVal sCons As String, ByVal Opt As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetRPTLISTAsync(sCons, Opt, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Several fvGetRPTLIST calls may be in flight at once if each is given its own userState;
        ''' they complete in whatever order the server answers.
        ''' </summary>
        Public Overloads Sub fvGetRPTLISTAsync(ByVal sCons As String, ByVal Opt As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetRPTLISTOperationCompleted Is Nothing) Then
                Me.fvGetRPTLISTOperationCompleted = AddressOf Me.OnfvGetRPTLISTOperationCompleted
            End If
            ' The same cached callback serves every outstanding fvGetRPTLIST call, and the
            ' userState passed here is what tells the completions apart.
            Me.InvokeAsync("fvGetRPTLIST", New Object() {sCons, Opt, Wusr, Wpwd}, Me.fvGetRPTLISTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetRPTLISTCompleted only when a handler is attached; the event is raised
        ''' through the synchronisation context captured when the call started, so UI handlers run
        ''' on the UI thread.
        ''' </summary>
        Private Sub OnfvGetRPTLISTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRPTLISTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPTLISTCompleted(Me, New fvGetRPTLISTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ID is declared Double, so it is serialised as a double element. Its type here has to
        ''' agree with what the service expects for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCHART", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCHART(ByVal sCons As String, ByVal ID As Double, ByVal DTF As String, ByVal DTT As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Mixing the Double with strings in one Object array is fine, since each element is
            ' serialised by the type of the matching parameter. For example, ID = 5 goes out as a
            ' double value, not as the string "5".
            Dim results() As Object = Me.Invoke("fvGetCHART", New Object() {sCons, ID, DTF, DTT, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with a Nothing user state.
        ''' </summary>
        Public Overloads Sub fvGetCHARTAsync(ByVal sCons As String, ByVal ID As Double, ByVal DTF As String, ByVal DTT As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetCHARTAsync(sCons, ID, DTF, DTT, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts fvGetCHART without blocking the caller. Results arrive through
        ''' fvGetCHARTCompleted.
        ''' </summary>
        Public Overloads Sub fvGetCHARTAsync(ByVal sCons As String, ByVal ID As Double, ByVal DTF As String, ByVal DTT As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetCHARTOperationCompleted Is Nothing) Then
                Me.fvGetCHARTOperationCompleted = AddressOf Me.OnfvGetCHARTOperationCompleted
            End If
            ' The argument order here must match the synchronous fvGetCHART above, because both go
            ' through the same operation description.
            Me.InvokeAsync("fvGetCHART", New Object() {sCons, ID, DTF, DTT, Wusr, Wpwd}, Me.fvGetCHARTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion data into fvGetCHARTCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnfvGetCHARTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetCHARTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetCHARTCompleted(Me, New fvGetCHARTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes five strings, Scon, Lis, Opt, wusr and wpwd, and returns a DataSet. The lowercase
        ''' wusr and wpwd are the exact element names sent on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProductlistCRY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProductlistCRY(ByVal Scon As String, ByVal Lis As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Invoke blocks the calling thread until the server answers or Timeout elapses; a
            ' timeout raises a WebException.
            Dim results() As Object = Me.Invoke("fvGetProductlistCRY", New Object() {Scon, Lis, Opt, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetProductlistCRYAsync(ByVal Scon As String, ByVal Lis As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetProductlistCRYAsync(Scon, Lis, Opt, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is filled on first use only; assigning it again would be harmless but
        ''' is avoided.
        ''' </summary>
        Public Overloads Sub fvGetProductlistCRYAsync(ByVal Scon As String, ByVal Lis As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetProductlistCRYOperationCompleted Is Nothing) Then
                Me.fvGetProductlistCRYOperationCompleted = AddressOf Me.OnfvGetProductlistCRYOperationCompleted
            End If
            Me.InvokeAsync("fvGetProductlistCRY", New Object() {Scon, Lis, Opt, wusr, wpwd}, Me.fvGetProductlistCRYOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no subscriber attached, both a successful DataSet and any error from
        ''' fvGetProductlistCRY go unseen.
        ''' </summary>
        Private Sub OnfvGetProductlistCRYOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetProductlistCRYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetProductlistCRYCompleted(Me, New fvGetProductlistCRYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single date Dt rather than a from/to pair. Every value, the date included,
        ''' travels as a string, so the date format is whatever the server parses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockSum", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockSum(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The seven values are sent in the order Scon, Dt, Opt, List, Brcod, wusr, wpwd,
            ' matching the parameter list.
            Dim results() As Object = Me.Invoke("fvGetStockSum", New Object() {Scon, Dt, Opt, List, Brcod, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetStockSumAsync(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetStockSumAsync(Scon, Dt, Opt, List, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. A later fvGetStockSumCompleted event carries the DataSet, or the error
        ''' if the call failed.
        ''' </summary>
        Public Overloads Sub fvGetStockSumAsync(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetStockSumOperationCompleted Is Nothing) Then
                Me.fvGetStockSumOperationCompleted = AddressOf Me.OnfvGetStockSumOperationCompleted
            End If
            Me.InvokeAsync("fvGetStockSum", New Object() {Scon, Dt, Opt, List, Brcod, wusr, wpwd}, Me.fvGetStockSumOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetStockSumCompleted with the unchanged Results array, error, cancel flag and
        ''' user state.
        ''' </summary>
        Private Sub OnfvGetStockSumOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetStockSumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetStockSumCompleted(Me, New fvGetStockSumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Opt is an Integer here, whereas the other operations take Opt as a String, so it is
        ''' serialised as an int element and a caller cannot pass the string option values used
        ''' elsewhere.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProdmovement", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProdmovement(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal List As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The Integer Opt is boxed into the Object array in fifth position, matching its place
            ' in the signature.
            Dim results() As Object = Me.Invoke("fvGetProdmovement", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, List, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetProdmovementAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal List As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetProdmovementAsync(Scon, Dtfr, Dtto, Brcod, Opt, List, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Integer Opt keeps its type through the asynchronous path as well, so both call forms
        ''' send the same XML.
        ''' </summary>
        Public Overloads Sub fvGetProdmovementAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal List As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetProdmovementOperationCompleted Is Nothing) Then
                Me.fvGetProdmovementOperationCompleted = AddressOf Me.OnfvGetProdmovementOperationCompleted
            End If
            Me.InvokeAsync("fvGetProdmovement", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, List, wusr, wpwd}, Me.fvGetProdmovementOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the results in fvGetProdmovementCompletedEventArgs before raising the event.
        ''' </summary>
        Private Sub OnfvGetProdmovementOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetProdmovementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetProdmovementCompleted(Me, New fvGetProdmovementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single string argument, sc, and returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLockMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLockMaster(ByVal sc As String) As System.Data.DataSet
            ' A one-element argument array is still required, because Invoke always takes an
            ' Object array even for one parameter.
            Dim results() As Object = Me.Invoke("fvGetLockMaster", New Object() {sc})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetLockMasterAsync(ByVal sc As String)
            Me.fvGetLockMasterAsync(sc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the completion delegate, then starts the call without blocking.
        ''' </summary>
        Public Overloads Sub fvGetLockMasterAsync(ByVal sc As String, ByVal userState As Object)
            If (Me.fvGetLockMasterOperationCompleted Is Nothing) Then
                Me.fvGetLockMasterOperationCompleted = AddressOf Me.OnfvGetLockMasterOperationCompleted
            End If
            Me.InvokeAsync("fvGetLockMaster", New Object() {sc}, Me.fvGetLockMasterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetLockMasterCompleted only if it has a subscriber.
        ''' </summary>
        Private Sub OnfvGetLockMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLockMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLockMasterCompleted(Me, New fvGetLockMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the report calls, this one returns a Boolean rather than a DataSet, with Keyno
        ''' sent as a double element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddLmaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddLmaster(ByVal Keyno As Double, ByVal sc As String) As Boolean
            ' Keyno goes first and sc second, in the same order as the parameters.
            Dim results() As Object = Me.Invoke("fbAddLmaster", New Object() {Keyno, sc})
            ' If the response element were absent, results(0) would be Nothing, and CType(Nothing,
            ' Boolean) yields False, so a missing value looks the same as a False answer.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fbAddLmasterAsync(ByVal Keyno As Double, ByVal sc As String)
            Me.fbAddLmasterAsync(Keyno, sc, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Boolean result reaches the caller through fbAddLmasterCompleted instead of a return
        ''' value.
        ''' </summary>
        Public Overloads Sub fbAddLmasterAsync(ByVal Keyno As Double, ByVal sc As String, ByVal userState As Object)
            If (Me.fbAddLmasterOperationCompleted Is Nothing) Then
                Me.fbAddLmasterOperationCompleted = AddressOf Me.OnfbAddLmasterOperationCompleted
            End If
            Me.InvokeAsync("fbAddLmaster", New Object() {Keyno, sc}, Me.fbAddLmasterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A failed fbAddLmaster call is reported only through the event's Error property, so with
        ''' no subscriber its failure goes unnoticed.
        ''' </summary>
        Private Sub OnfbAddLmasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddLmasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddLmasterCompleted(Me, New fbAddLmasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes both a single date Dt and a range dtf to dtt, plus the option, list and branch
        ''' values, nine strings in all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockstatement", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockstatement(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Nine arguments in declaration order. Dt, dtf and dtt are adjacent strings, so
            ' putting them out of order would send each date under the wrong element.
            Dim results() As Object = Me.Invoke("fvGetStockstatement", New Object() {Scon, Dt, dtf, dtt, Opt, List, Brcod, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetStockstatementAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetStockstatementAsync(Scon, Dt, dtf, dtt, Opt, List, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of fvGetStockstatement, with the same nine arguments in the same
        ''' order.
        ''' </summary>
        Public Overloads Sub fvGetStockstatementAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetStockstatementOperationCompleted Is Nothing) Then
                Me.fvGetStockstatementOperationCompleted = AddressOf Me.OnfvGetStockstatementOperationCompleted
            End If
            Me.InvokeAsync("fvGetStockstatement", New Object() {Scon, Dt, dtf, dtt, Opt, List, Brcod, wusr, wpwd}, Me.fvGetStockstatementOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the fvGetStockstatement outcome to subscribers through its own event-args type.
        ''' </summary>
        Private Sub OnfvGetStockstatementOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetStockstatementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetStockstatementCompleted(Me, New fvGetStockstatementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String rather than a DataSet; Ts is sent before sc.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FsUpdateInitDocno", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FsUpdateInitDocno(ByVal Ts As String, ByVal sc As String) As String
            ' Two-element argument array matching Ts and sc in that order.
            Dim results() As Object = Me.Invoke("FsUpdateInitDocno", New Object() {Ts, sc})
            ' CType to String leaves Nothing as Nothing, so a missing return element reaches the
            ' caller as Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub FsUpdateInitDocnoAsync(ByVal Ts As String, ByVal sc As String)
            Me.FsUpdateInitDocnoAsync(Ts, sc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnFsUpdateInitDocnoOperationCompleted on first use, then queues the call.
        ''' </summary>
        Public Overloads Sub FsUpdateInitDocnoAsync(ByVal Ts As String, ByVal sc As String, ByVal userState As Object)
            If (Me.FsUpdateInitDocnoOperationCompleted Is Nothing) Then
                Me.FsUpdateInitDocnoOperationCompleted = AddressOf Me.OnFsUpdateInitDocnoOperationCompleted
            End If
            Me.InvokeAsync("FsUpdateInitDocno", New Object() {Ts, sc}, Me.FsUpdateInitDocnoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises FsUpdateInitDocnoCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnFsUpdateInitDocnoOperationCompleted(ByVal arg As Object)
            If (Not (Me.FsUpdateInitDocnoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FsUpdateInitDocnoCompleted(Me, New FsUpdateInitDocnoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same nine-argument shape as fvGetStockstatement, except that Code takes the place of
        ''' List, so that element goes out named Code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockMovement", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockMovement(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Opt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Code is in sixth position, exactly where List sits in fvGetStockstatement. The two
            ' calls look alike but are not interchangeable, because the element names differ.
            Dim results() As Object = Me.Invoke("fvGetStockMovement", New Object() {Scon, Dt, dtf, dtt, Opt, Code, Brcod, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetStockMovementAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Opt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetStockMovementAsync(Scon, Dt, dtf, dtt, Opt, Code, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts fvGetStockMovement without blocking; the cached delegate is shared by every
        ''' outstanding call of this operation on this instance.
        ''' </summary>
        Public Overloads Sub fvGetStockMovementAsync(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Opt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetStockMovementOperationCompleted Is Nothing) Then
                Me.fvGetStockMovementOperationCompleted = AddressOf Me.OnfvGetStockMovementOperationCompleted
            End If
            Me.InvokeAsync("fvGetStockMovement", New Object() {Scon, Dt, dtf, dtt, Opt, Code, Brcod, wusr, wpwd}, Me.fvGetStockMovementOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion data for fvGetStockMovementCompleted subscribers.
        ''' </summary>
        Private Sub OnfvGetStockMovementOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetStockMovementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetStockMovementCompleted(Me, New fvGetStockMovementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes six strings with no branch argument, so it differs in arity from fvGetStockSum
        ''' even though both take a single date.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBranchStockstatement", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBranchStockstatement(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The six values go in the order Scon, Dt, Opt, List, wusr, wpwd.
            Dim results() As Object = Me.Invoke("fvGetBranchStockstatement", New Object() {Scon, Dt, Opt, List, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetBranchStockstatementAsync(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetBranchStockstatementAsync(Scon, Dt, Opt, List, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of fvGetBranchStockstatement; completion goes through the cached
        ''' delegate.
        ''' </summary>
        Public Overloads Sub fvGetBranchStockstatementAsync(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetBranchStockstatementOperationCompleted Is Nothing) Then
                Me.fvGetBranchStockstatementOperationCompleted = AddressOf Me.OnfvGetBranchStockstatementOperationCompleted
            End If
            Me.InvokeAsync("fvGetBranchStockstatement", New Object() {Scon, Dt, Opt, List, wusr, wpwd}, Me.fvGetBranchStockstatementOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetBranchStockstatementCompleted with the unchanged completion data.
        ''' </summary>
        Private Sub OnfvGetBranchStockstatementOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBranchStockstatementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBranchStockstatementCompleted(Me, New fvGetBranchStockstatementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes Code rather than Opt or List, with eight string arguments in all. It blocks the
        ''' calling thread until the server answers, faults, or Timeout elapses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockLEDGER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockLEDGER(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Eight values in declaration order: Scon, Dt, dtf, dtt, Code, Brcod, wusr, wpwd.
            Dim results() As Object = Me.Invoke("fvGetStockLEDGER", New Object() {Scon, Dt, dtf, dtt, Code, Brcod, wusr, wpwd})
            ' As with the other DataSet calls, a response with no DataSet returns Nothing, so
            ' callers should check for Nothing before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
    End Class
    
End Namespace
