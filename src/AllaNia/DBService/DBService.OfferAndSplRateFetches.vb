' Calls remote SOAP operations and returns each result as a DataSet, with the XML serialization,
' HTTP transport and completion marshaling all inherited from SoapHttpClientProtocol. Each
' operation follows one pattern. A synchronous function passes its arguments to Invoke and casts
' the first returned element. A short async overload forwards to a longer one that takes a
' userState. That longer overload caches a completion delegate in a per-operation field and calls
' InvokeAsync. A private handler then turns the completed arguments into a typed event that
' carries the results, error, cancel flag and userState.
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
        ''' Sets the SOAPAction header and the XML namespaces for this call. Literal use with the
        ''' Wrapped style nests the arguments inside an element named after the operation, and each
        ''' child element takes its name from a VB parameter name. Renaming a parameter here
        ''' therefore changes the request the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTRctVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTRctVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Invoke finds this method by the name string, so the string must stay equal to the
            ' method name. The array is serialized in order, so its order must match the declared
            ' parameters. A SOAP fault or transport failure comes back to the caller as an
            ' exception, not as an empty result.
            Dim results() As Object = Me.Invoke("fvGetRPTRctVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            ' Element 0 of the results is the return value, and any later elements would be out
            ' parameters. If the server returns no DataSet, CType yields Nothing, so callers
            ' should be ready for Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the same request with no userState. The completion
        ''' event then carries Nothing as its UserState, so a caller cannot use it to tell
        ''' overlapping calls apart.
        ''' </summary>
        Public Overloads Sub fvGetRPTRctVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            ' Delegates to the full overload so the delegate caching and the InvokeAsync call live
            ' in one place.
            Me.fvGetRPTRctVouAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request without blocking and returns at once. The result arrives later
        ''' through the fvGetRPTRctVouCompleted event, and userState comes back untouched in the
        ''' event arguments so the caller can match a reply to its request.
        ''' </summary>
        Public Overloads Sub fvGetRPTRctVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The callback delegate is built only on the first async call and reused after that. A
            ' check that finds the field already set skips the allocation.
            If (Me.fvGetRPTRctVouOperationCompleted Is Nothing) Then
                Me.fvGetRPTRctVouOperationCompleted = AddressOf Me.OnfvGetRPTRctVouOperationCompleted
            End If
            ' Same operation name and argument order as the synchronous call. InvokeAsync runs the
            ' request in the background and calls the cached delegate when it finishes, posting it
            ' through the synchronization context captured when the call began, which is the UI
            ' thread for a caller on that thread.
            Me.InvokeAsync("fvGetRPTRctVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTRctVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync. arg is always an InvokeCompletedEventArgs
        ''' from the base class, which is why the plain Object can be cast directly.
        ''' </summary>
        Private Sub OnfvGetRPTRctVouOperationCompleted(ByVal arg As Object)
            ' fvGetRPTRctVouCompletedEvent is the backing field VB creates for the event, and it
            ' is Nothing while no handler is attached. Testing it first skips building the event
            ' arguments when nobody listens, and the completed result is then dropped.
            If (Not (Me.fvGetRPTRctVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState through unchanged. A failed or
                ' cancelled call still raises the event, so a handler should check Error and
                ' Cancelled before reading the result.
                RaiseEvent fvGetRPTRctVouCompleted(Me, New fvGetRPTRctVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding settings as the other operations. This one sends four arguments, and their
        ''' element names come from the parameter names sC, Code, Usr and Pwd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetVIEWBRSTOCK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetVIEWBRSTOCK(ByVal sC As String, ByVal Code As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Four arguments in declared order. The name string must match the method name for
            ' Invoke to find this method's metadata.
            Dim results() As Object = Me.Invoke("fvGetVIEWBRSTOCK", New Object() {sC, Code, Usr, Pwd})
            ' Returns the first result element as a DataSet, or Nothing when the response holds
            ' none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the call with a Nothing userState, leaving the completed event without a
        ''' caller-supplied marker.
        ''' </summary>
        Public Overloads Sub fvGetVIEWBRSTOCKAsync(ByVal sC As String, ByVal Code As String, ByVal Usr As String, ByVal Pwd As String)
            Me.fvGetVIEWBRSTOCKAsync(sC, Code, Usr, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of fvGetVIEWBRSTOCK. The result is delivered only through
        ''' fvGetVIEWBRSTOCKCompleted, never as a return value.
        ''' </summary>
        Public Overloads Sub fvGetVIEWBRSTOCKAsync(ByVal sC As String, ByVal Code As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.fvGetVIEWBRSTOCKOperationCompleted Is Nothing) Then
                Me.fvGetVIEWBRSTOCKOperationCompleted = AddressOf Me.OnfvGetVIEWBRSTOCKOperationCompleted
            End If
            ' Reuses the delegate cached just above, so repeated calls do not allocate a new
            ' callback each time.
            Me.InvokeAsync("fvGetVIEWBRSTOCK", New Object() {sC, Code, Usr, Pwd}, Me.fvGetVIEWBRSTOCKOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base-class completion data into the operation's typed event, and does so only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnfvGetVIEWBRSTOCKOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetVIEWBRSTOCKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetVIEWBRSTOCKCompleted(Me, New fvGetVIEWBRSTOCKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same five parameters, in the same order and types, as fvGetRPTRctVou, but
        ''' targets a different remote operation through its own action string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTPDCINVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTPDCINVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' DVn is a Double, so it is sent as an XML double. With Option Strict Off, callers may
            ' pass an Integer or similar value, which widens or converts implicitly before the
            ' call.
            Dim results() As Object = Me.Invoke("fvGetRPTPDCINVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' No-userState overload; forwards Nothing as the state object.
        ''' </summary>
        Public Overloads Sub fvGetRPTPDCINVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            Me.fvGetRPTPDCINVouAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate once, then starts the background request for
        ''' fvGetRPTPDCINVou.
        ''' </summary>
        Public Overloads Sub fvGetRPTPDCINVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.fvGetRPTPDCINVouOperationCompleted Is Nothing) Then
                Me.fvGetRPTPDCINVouOperationCompleted = AddressOf Me.OnfvGetRPTPDCINVouOperationCompleted
            End If
            ' The argument array mirrors the synchronous call so both paths send identical
            ' requests.
            Me.InvokeAsync("fvGetRPTPDCINVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTPDCINVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The event is raised even when invokeArgs.Error is set, so the error reaches the handler
        ''' instead of being thrown.
        ''' </summary>
        Private Sub OnfvGetRPTPDCINVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRPTPDCINVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPTPDCINVouCompleted(Me, New fvGetRPTPDCINVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter shape as the other two voucher calls; only the action string and
        ''' operation name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTPDCOUTVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTPDCOUTVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Sends the five values in declared order and blocks until the response or an
            ' exception arrives.
            Dim results() As Object = Me.Invoke("fvGetRPTPDCOUTVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPTPDCOUTVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            Me.fvGetRPTPDCOUTVouAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for fvGetRPTPDCOUTVou, with the lazily created callback stored in
        ''' fvGetRPTPDCOUTVouOperationCompleted.
        ''' </summary>
        Public Overloads Sub fvGetRPTPDCOUTVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.fvGetRPTPDCOUTVouOperationCompleted Is Nothing) Then
                Me.fvGetRPTPDCOUTVouOperationCompleted = AddressOf Me.OnfvGetRPTPDCOUTVouOperationCompleted
            End If
            Me.InvokeAsync("fvGetRPTPDCOUTVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTPDCOUTVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' No handler attached means the completed result is discarded without any error.
        ''' </summary>
        Private Sub OnfvGetRPTPDCOUTVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRPTPDCOUTVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPTPDCOUTVouCompleted(Me, New fvGetRPTPDCOUTVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three-argument shape shared by getProData, getOffermasData, getcomData, getProGrpData
        ''' and getSgData. The element names S, wusr and wpwd go on the wire, so they must match
        ''' what the server expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getProData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getProData(ByVal S As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' A single string S plus the two trailing strings; order matters because serialization
            ' is positional.
            Dim results() As Object = Me.Invoke("getProData", New Object() {S, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getProDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String)
            Me.getProDataAsync(S, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts getProData in the background. The outcome, including any error, surfaces only
        ''' through getProDataCompleted.
        ''' </summary>
        Public Overloads Sub getProDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.getProDataOperationCompleted Is Nothing) Then
                Me.getProDataOperationCompleted = AddressOf Me.OngetProDataOperationCompleted
            End If
            Me.InvokeAsync("getProData", New Object() {S, wusr, wpwd}, Me.getProDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Cast and raise follow the same pattern as the other operations; only the event and
        ''' argument types differ.
        ''' </summary>
        Private Sub OngetProDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.getProDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getProDataCompleted(Me, New getProDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three-string signature as getProData, but its own action string selects a different
        ''' server operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getOffermasData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getOffermasData(ByVal S As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Blocking call that returns element 0 of the response as a DataSet.
            Dim results() As Object = Me.Invoke("getOffermasData", New Object() {S, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getOffermasDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String)
            Me.getOffermasDataAsync(S, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The first async call sets getOffermasDataOperationCompleted, and later calls reuse it.
        ''' </summary>
        Public Overloads Sub getOffermasDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.getOffermasDataOperationCompleted Is Nothing) Then
                Me.getOffermasDataOperationCompleted = AddressOf Me.OngetOffermasDataOperationCompleted
            End If
            Me.InvokeAsync("getOffermasData", New Object() {S, wusr, wpwd}, Me.getOffermasDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises getOffermasDataCompleted with the raw result array, so the typed arguments object
        ''' decides how to expose the DataSet.
        ''' </summary>
        Private Sub OngetOffermasDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.getOffermasDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getOffermasDataCompleted(Me, New getOffermasDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another three-string operation; its action and request element name both use getcomData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getcomData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getcomData(ByVal S As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("getcomData", New Object() {S, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getcomDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String)
            Me.getcomDataAsync(S, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both overloads end here, so the delegate caching happens on every async path for
        ''' getcomData.
        ''' </summary>
        Public Overloads Sub getcomDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.getcomDataOperationCompleted Is Nothing) Then
                Me.getcomDataOperationCompleted = AddressOf Me.OngetcomDataOperationCompleted
            End If
            Me.InvokeAsync("getcomData", New Object() {S, wusr, wpwd}, Me.getcomDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips all work when no handler listens, which also means a failed call goes unnoticed in
        ''' that case.
        ''' </summary>
        Private Sub OngetcomDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.getcomDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getcomDataCompleted(Me, New getcomDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three-string request sent under the getProGrpData action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getProGrpData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getProGrpData(ByVal S As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("getProGrpData", New Object() {S, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getProGrpDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String)
            Me.getProGrpDataAsync(S, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OngetProGrpDataOperationCompleted, then hands the argument array and
        ''' userState to InvokeAsync.
        ''' </summary>
        Public Overloads Sub getProGrpDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.getProGrpDataOperationCompleted Is Nothing) Then
                Me.getProGrpDataOperationCompleted = AddressOf Me.OngetProGrpDataOperationCompleted
            End If
            Me.InvokeAsync("getProGrpData", New Object() {S, wusr, wpwd}, Me.getProGrpDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion into getProGrpDataCompleted, carrying Cancelled so a handler can
        ''' ignore a cancelled request.
        ''' </summary>
        Private Sub OngetProGrpDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.getProGrpDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getProGrpDataCompleted(Me, New getProGrpDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three-string request sent under the getSgData action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getSgData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getSgData(ByVal S As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("getSgData", New Object() {S, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getSgDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String)
            Me.getSgDataAsync(S, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for getSgData. Overlapping calls should pass distinct userState values so
        ''' their completions can be told apart.
        ''' </summary>
        Public Overloads Sub getSgDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.getSgDataOperationCompleted Is Nothing) Then
                Me.getSgDataOperationCompleted = AddressOf Me.OngetSgDataOperationCompleted
            End If
            Me.InvokeAsync("getSgData", New Object() {S, wusr, wpwd}, Me.getSgDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes UserState through so the handler can tie this completion back to its request.
        ''' </summary>
        Private Sub OngetSgDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSgDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getSgDataCompleted(Me, New getSgDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes types: Id is sent as an XML double and Typ as an XML int, in that order after
        ''' sCons.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetOfferlinked", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetOfferlinked(ByVal sCons As String, ByVal Id As Double, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The Integer Typ must stay in third position; swapping it with Id would send each
            ' value under the wrong element.
            Dim results() As Object = Me.Invoke("fvGetOfferlinked", New Object() {sCons, Id, Typ, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetOfferlinkedAsync(ByVal sCons As String, ByVal Id As Double, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetOfferlinkedAsync(sCons, Id, Typ, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of fvGetOfferlinked, with the same five values in the same order as the
        ''' blocking call.
        ''' </summary>
        Public Overloads Sub fvGetOfferlinkedAsync(ByVal sCons As String, ByVal Id As Double, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetOfferlinkedOperationCompleted Is Nothing) Then
                Me.fvGetOfferlinkedOperationCompleted = AddressOf Me.OnfvGetOfferlinkedOperationCompleted
            End If
            Me.InvokeAsync("fvGetOfferlinked", New Object() {sCons, Id, Typ, wusr, wpwd}, Me.fvGetOfferlinkedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetOfferlinkedCompleted only when subscribed, wrapping Results, Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Private Sub OnfvGetOfferlinkedOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetOfferlinkedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetOfferlinkedCompleted(Me, New fvGetOfferlinkedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four-argument call: sCons and BRCOD, then the two trailing strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSPLRATE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSPLRATE(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Element names come from the parameter names, so BRCOD is sent under that exact name.
            Dim results() As Object = Me.Invoke("fvGetSPLRATE", New Object() {sCons, BRCOD, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetSPLRATEAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetSPLRATEAsync(sCons, BRCOD, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts fvGetSPLRATE in the background.
        ''' </summary>
        Public Overloads Sub fvGetSPLRATEAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetSPLRATEOperationCompleted Is Nothing) Then
                Me.fvGetSPLRATEOperationCompleted = AddressOf Me.OnfvGetSPLRATEOperationCompleted
            End If
            Me.InvokeAsync("fvGetSPLRATE", New Object() {sCons, BRCOD, wusr, wpwd}, Me.fvGetSPLRATEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The typed event receives the error as data; nothing is thrown on this path.
        ''' </summary>
        Private Sub OnfvGetSPLRATEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSPLRATECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSPLRATECompleted(Me, New fvGetSPLRATECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six string arguments. DT is a String, not a Date, so the caller controls its text format
        ''' and the server must accept it as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSPLRATECODE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSPLRATECODE(ByVal sCons As String, ByVal BRCOD As String, ByVal PMCOD As String, ByVal DT As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Order is sCons, BRCOD, PMCOD, DT, then the trailing pair; the positional
            ' serialization depends on it.
            Dim results() As Object = Me.Invoke("fvGetSPLRATECODE", New Object() {sCons, BRCOD, PMCOD, DT, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetSPLRATECODEAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal PMCOD As String, ByVal DT As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetSPLRATECODEAsync(sCons, BRCOD, PMCOD, DT, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for fvGetSPLRATECODE, with the same six strings plus userState.
        ''' </summary>
        Public Overloads Sub fvGetSPLRATECODEAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal PMCOD As String, ByVal DT As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetSPLRATECODEOperationCompleted Is Nothing) Then
                Me.fvGetSPLRATECODEOperationCompleted = AddressOf Me.OnfvGetSPLRATECODEOperationCompleted
            End If
            Me.InvokeAsync("fvGetSPLRATECODE", New Object() {sCons, BRCOD, PMCOD, DT, wusr, wpwd}, Me.fvGetSPLRATECODEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvGetSPLRATECODE, following the same raise-only-if-subscribed pattern as
        ''' every other handler here.
        ''' </summary>
        Private Sub OnfvGetSPLRATECODEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSPLRATECODECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSPLRATECODECompleted(Me, New fvGetSPLRATECODECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eight arguments: Dtf and Dtt are strings whose format is left to the caller, and Opt is
        ''' sent as an XML int.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetExpList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetExpList(ByVal sCons As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal sCode As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' The array order must follow the declared parameters exactly, or values land under
            ' the wrong element names.
            Dim results() As Object = Me.Invoke("fvGetExpList", New Object() {sCons, Dtf, Dtt, Opt, sCode, Brcod, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetExpListAsync(ByVal sCons As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal sCode As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetExpListAsync(sCons, Dtf, Dtt, Opt, sCode, Brcod, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches fvGetExpListOperationCompleted on first use and starts the eight-argument
        ''' request.
        ''' </summary>
        Public Overloads Sub fvGetExpListAsync(ByVal sCons As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal sCode As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetExpListOperationCompleted Is Nothing) Then
                Me.fvGetExpListOperationCompleted = AddressOf Me.OnfvGetExpListOperationCompleted
            End If
            Me.InvokeAsync("fvGetExpList", New Object() {sCons, Dtf, Dtt, Opt, sCode, Brcod, Wusr, Wpwd}, Me.fvGetExpListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion in fvGetExpListCompletedEventArgs and raises it only when a handler
        ''' is attached.
        ''' </summary>
        Private Sub OnfvGetExpListOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetExpListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetExpListCompleted(Me, New fvGetExpListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like fvGetExpList but with an extra Integer Sopt between sCode and Brcod, which shifts
        ''' every later element by one position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetExprpt", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetExprpt(ByVal sCons As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal sCode As String, ByVal Sopt As Integer, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Nine arguments in declared order; the Invoke name string must match this method's
            ' name for its metadata to be found.
            Dim results() As Object = Me.Invoke("fvGetExprpt", New Object() {sCons, Dtf, Dtt, Opt, sCode, Sopt, Brcod, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
    End Class
    
End Namespace
