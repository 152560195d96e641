' Client-side proxy members that call remote SOAP operations which update bills, quotes, job
' records and related documents, plus one call that fetches a bill as a DataSet. Each operation
' has three parts: a blocking function that sends its arguments through Invoke and unpacks the
' reply array, an Async pair that starts the same request through InvokeAsync, and a private
' handler that turns the completion into a public typed event. Each Async pair keeps its
' completion delegate in its own SendOrPostCallback field, which it creates on first use and then
' reuses. Most update calls take a ByRef Ts string, and the server returns its new value as the
' second reply element.
Namespace allaNia.DBService

    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion delegate for fsUpdateTFRBill. It stays Nothing until the first
        ''' fsUpdateTFRBillAsync call sets it, and every later async call on this instance reuses
        ''' it.
        ''' </summary>
        Private fsUpdateTFRBillOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion delegate for fsUpdateQUOTE. fsUpdateQUOTEAsync sets it on first use.
        ''' </summary>
        Private fsUpdateQUOTEOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion delegate for fsUpdateRFP. fsUpdateRFPAsync sets it on first use.
        ''' </summary>
        Private fsUpdateRFPOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion delegate for fvGetrecallBillFORSRT. fvGetrecallBillFORSRTAsync sets it on
        ''' first use.
        ''' </summary>
        Private fvGetrecallBillFORSRTOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion delegate for fsUpdateOfferBill. fsUpdateOfferBillAsync sets it on first use.
        ''' </summary>
        Private fsUpdateOfferBillOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion delegate for fsUpdateJOBBill. fsUpdateJOBBillAsync sets it on first use.
        ''' </summary>
        Private fsUpdateJOBBillOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion delegate for fsUpdateJOBISSUE. fsUpdateJOBISSUEAsync sets it on first use.
        ''' </summary>
        Private fsUpdateJOBISSUEOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion delegate for fsUpdateEDITBill. fsUpdateEDITBillAsync sets it on first use.
        ''' </summary>
        Private fsUpdateEDITBillOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion delegate for UpdateBillApp. UpdateBillAppAsync sets it on first use.
        ''' </summary>
        Private UpdateBillAppOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion handler for fsUpdateBill requests. It casts the untyped callback argument to
        ''' InvokeCompletedEventArgs and re-raises it as the typed fsUpdateBillCompleted event,
        ''' carrying the reply array, any error, the cancelled flag and the caller's user state.
        ''' </summary>
        Private Sub OnfsUpdateBillOperationCompleted(ByVal arg As Object)
            ' fsUpdateBillCompletedEvent is the hidden delegate behind the VB event, so Nothing
            ' here means no handler is attached and the reply is dropped.
            If (Not (Me.fsUpdateBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cast relies on the base class always passing an InvokeCompletedEventArgs to
                ' this callback; any other argument type would throw InvalidCastException here.
                RaiseEvent fsUpdateBillCompleted(Me, New fsUpdateBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call to the fsUpdateTFRBill operation. The attribute binds it as a
        ''' document/literal SOAP action with wrapped parameters, so the request elements take the
        ''' parameter names and order. Renaming or reordering the parameters therefore changes the
        ''' message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateTFRBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fsUpdateTFRBill(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' The Object array must follow the signature order exactly. Invoke returns the reply
            ' values with the return value at index 0, followed by each ByRef parameter in
            ' declaration order. A SOAP fault surfaces here as an exception, so in that case
            ' neither Ts nor the return value is assigned.
            Dim results() As Object = Me.Invoke("fsUpdateTFRBill", New Object() {Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, wusr, wpwd})
            ' Ts is overwritten with the server's value before the function returns. For example,
            ' a caller that passes its own Ts afterwards holds whatever the reply carried in
            ' element 1.
            Ts = CType(results(1), String)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Overload without user state. It forwards Nothing, so the completed event cannot tell
        ''' overlapping fsUpdateTFRBill calls apart.
        ''' </summary>
        Public Overloads Sub fsUpdateTFRBillAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fsUpdateTFRBillAsync(Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Starts fsUpdateTFRBill without blocking. Ts is ByVal here, so the server's updated Ts is
        ''' never written back to the caller's variable. It reaches the caller only inside the
        ''' results carried by the fsUpdateTFRBillCompleted event arguments.
        ''' </summary>
        Public Overloads Sub fsUpdateTFRBillAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Creates the completion delegate once per instance instead of allocating a new one on
            ' every call.
            If (Me.fsUpdateTFRBillOperationCompleted Is Nothing) Then
                Me.fsUpdateTFRBillOperationCompleted = AddressOf Me.OnfsUpdateTFRBillOperationCompleted
            End If
            ' userState travels unchanged to the completion arguments. The base class requires
            ' distinct userState objects when several calls are outstanding at once, so callers
            ' running parallel requests must supply their own.
            Me.InvokeAsync("fsUpdateTFRBill", New Object() {Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, wusr, wpwd}, Me.fsUpdateTFRBillOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Bridges the base-class completion callback to fsUpdateTFRBillCompleted. Errors and
        ''' cancellation are not thrown here; they arrive inside the event arguments for the
        ''' subscriber to check.
        ''' </summary>
        Private Sub OnfsUpdateTFRBillOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed, the finished call's result and any error are silently
            ' discarded.
            If (Not (Me.fsUpdateTFRBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateTFRBillCompleted(Me, New fsUpdateTFRBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call to the fsUpdateQUOTE operation. It sends ten values, drops the account
        ''' parameters used by the bill calls, and adds AddlessDet after Orddet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateQUOTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fsUpdateQUOTE(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' The argument order here must match the server's wrapped element order: Ts, sCons,
            ' DT, Usr, Decpos, Incl, Orddet, AddlessDet, wusr, wpwd.
            Dim results() As Object = Me.Invoke("fsUpdateQUOTE", New Object() {Ts, sCons, DT, Usr, Decpos, Incl, Orddet, AddlessDet, wusr, wpwd})
            ' The reply's second element replaces the caller's Ts, and element 0 is returned as
            ' the string result.
            Ts = CType(results(1), String)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub fsUpdateQUOTEAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fsUpdateQUOTEAsync(Ts, sCons, DT, Usr, Decpos, Incl, Orddet, AddlessDet, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of fsUpdateQUOTE. As with the other async calls, the ByVal Ts means the
        ''' returned Ts is visible only through fsUpdateQUOTECompleted.
        ''' </summary>
        Public Overloads Sub fsUpdateQUOTEAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazily binds the handler below so that every fsUpdateQUOTE completion is routed
            ' through one shared delegate.
            If (Me.fsUpdateQUOTEOperationCompleted Is Nothing) Then
                Me.fsUpdateQUOTEOperationCompleted = AddressOf Me.OnfsUpdateQUOTEOperationCompleted
            End If
            ' Returns immediately. The completion later runs through the synchronization context
            ' captured by InvokeAsync, so a call started on a UI thread raises its event on that
            ' thread.
            Me.InvokeAsync("fsUpdateQUOTE", New Object() {Ts, sCons, DT, Usr, Decpos, Incl, Orddet, AddlessDet, wusr, wpwd}, Me.fsUpdateQUOTEOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Re-raises the generic completion as fsUpdateQUOTECompleted with the reply array
        ''' unchanged.
        ''' </summary>
        Private Sub OnfsUpdateQUOTEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateQUOTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateQUOTECompleted(Me, New fsUpdateQUOTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call to fsUpdateRFP. Unlike the other update calls, its primary result is a
        ''' DataSet rather than a string, while Ts still comes back by reference.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateRFP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fsUpdateRFP(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Orddet As String, ByVal SupDet As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The nine arguments are ordered as Ts, sCons, DT, Usr, Decpos, Orddet, SupDet, wusr,
            ' wpwd. This call sends no Incl value.
            Dim results() As Object = Me.Invoke("fsUpdateRFP", New Object() {Ts, sCons, DT, Usr, Decpos, Orddet, SupDet, wusr, wpwd})
            Ts = CType(results(1), String)
            ' Element 0 is cast to DataSet. If the reply carries no result element, CType yields
            ' Nothing and the caller receives Nothing rather than an empty DataSet.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub fsUpdateRFPAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Orddet As String, ByVal SupDet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fsUpdateRFPAsync(Ts, sCons, DT, Usr, Decpos, Orddet, SupDet, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of fsUpdateRFP. The DataSet and the updated Ts both reach the subscriber only
        ''' through the results in fsUpdateRFPCompleted.
        ''' </summary>
        Public Overloads Sub fsUpdateRFPAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Orddet As String, ByVal SupDet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds the RFP completion handler on first use.
            If (Me.fsUpdateRFPOperationCompleted Is Nothing) Then
                Me.fsUpdateRFPOperationCompleted = AddressOf Me.OnfsUpdateRFPOperationCompleted
            End If
            ' Starts the request. Completion is reported by raising fsUpdateRFPCompleted, never by
            ' a return value.
            Me.InvokeAsync("fsUpdateRFP", New Object() {Ts, sCons, DT, Usr, Decpos, Orddet, SupDet, wusr, wpwd}, Me.fsUpdateRFPOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the RFP completion into the typed fsUpdateRFPCompleted event when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnfsUpdateRFPOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateRFPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateRFPCompleted(Me, New fsUpdateRFPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call to fvGetrecallBillFORSRT. It only reads data: it sends three strings and
        ''' has no ByRef parameter, so nothing is written back to the caller's variables.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetrecallBillFORSRT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvGetrecallBillFORSRT(ByVal sc As String, ByVal sBillno As String, ByVal sBrcod As String) As System.Data.DataSet
            ' The reply array here holds only the return value, so only element 0 is read.
            Dim results() As Object = Me.Invoke("fvGetrecallBillFORSRT", New Object() {sc, sBillno, sBrcod})
            ' Returns the reply's DataSet, or Nothing if the reply carried none.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub fvGetrecallBillFORSRTAsync(ByVal sc As String, ByVal sBillno As String, ByVal sBrcod As String)
            Me.fvGetrecallBillFORSRTAsync(sc, sBillno, sBrcod, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of fvGetrecallBillFORSRT. The DataSet is delivered through
        ''' fvGetrecallBillFORSRTCompleted.
        ''' </summary>
        Public Overloads Sub fvGetrecallBillFORSRTAsync(ByVal sc As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal userState As Object)
            ' Binds the completion handler on first use.
            If (Me.fvGetrecallBillFORSRTOperationCompleted Is Nothing) Then
                Me.fvGetrecallBillFORSRTOperationCompleted = AddressOf Me.OnfvGetrecallBillFORSRTOperationCompleted
            End If
            ' Passes the three arguments in signature order together with the cached callback and
            ' the caller's state.
            Me.InvokeAsync("fvGetrecallBillFORSRT", New Object() {sc, sBillno, sBrcod}, Me.fvGetrecallBillFORSRTOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Re-raises the completion as fvGetrecallBillFORSRTCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnfvGetrecallBillFORSRTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetrecallBillFORSRTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetrecallBillFORSRTCompleted(Me, New fvGetrecallBillFORSRTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call to fsUpdateOfferBill. It takes the fsUpdateTFRBill argument list with
        ''' Offerdet and AddlessDet inserted after Paydet. fsUpdateJOBBill and fsUpdateEDITBill take
        ''' this identical fourteen-argument list and differ only in the operation name they send.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateOfferBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fsUpdateOfferBill(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Invoke serialises the fourteen values in signature order. Swapping two of the string
            ' detail arguments would compile but send each value under the wrong element.
            Dim results() As Object = Me.Invoke("fsUpdateOfferBill", New Object() {Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, Offerdet, AddlessDet, wusr, wpwd})
            ' Writes the server's Ts back to the caller before returning element 0.
            Ts = CType(results(1), String)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub fsUpdateOfferBillAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fsUpdateOfferBillAsync(Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, Offerdet, AddlessDet, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of fsUpdateOfferBill. Because Ts is ByVal, the returned Ts arrives only in
        ''' the fsUpdateOfferBillCompleted results.
        ''' </summary>
        Public Overloads Sub fsUpdateOfferBillAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds the offer-bill completion handler on first use.
            If (Me.fsUpdateOfferBillOperationCompleted Is Nothing) Then
                Me.fsUpdateOfferBillOperationCompleted = AddressOf Me.OnfsUpdateOfferBillOperationCompleted
            End If
            ' Starts the request with the same fourteen-value array as the blocking call.
            Me.InvokeAsync("fsUpdateOfferBill", New Object() {Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, Offerdet, AddlessDet, wusr, wpwd}, Me.fsUpdateOfferBillOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises fsUpdateOfferBillCompleted from the generic completion arguments.
        ''' </summary>
        Private Sub OnfsUpdateOfferBillOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateOfferBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateOfferBillCompleted(Me, New fsUpdateOfferBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call to fsUpdateJOBBill. Its arguments and reply handling match
        ''' fsUpdateOfferBill; only the action name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateJOBBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fsUpdateJOBBill(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' The operation name string must match the action in the attribute above, because
            ' Invoke uses it to find that metadata.
            Dim results() As Object = Me.Invoke("fsUpdateJOBBill", New Object() {Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, Offerdet, AddlessDet, wusr, wpwd})
            ' Copies the returned Ts into the caller's variable.
            Ts = CType(results(1), String)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub fsUpdateJOBBillAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fsUpdateJOBBillAsync(Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, Offerdet, AddlessDet, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of fsUpdateJOBBill. The result and Ts reach the caller through
        ''' fsUpdateJOBBillCompleted.
        ''' </summary>
        Public Overloads Sub fsUpdateJOBBillAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds the job-bill completion handler on first use.
            If (Me.fsUpdateJOBBillOperationCompleted Is Nothing) Then
                Me.fsUpdateJOBBillOperationCompleted = AddressOf Me.OnfsUpdateJOBBillOperationCompleted
            End If
            ' Starts the request and returns at once.
            Me.InvokeAsync("fsUpdateJOBBill", New Object() {Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, Offerdet, AddlessDet, wusr, wpwd}, Me.fsUpdateJOBBillOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Re-raises the completion as fsUpdateJOBBillCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnfsUpdateJOBBillOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateJOBBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateJOBBillCompleted(Me, New fsUpdateJOBBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call to fsUpdateJOBISSUE. It sends only order details with no payment, offer or
        ''' add/less data, and returns a string plus Ts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateJOBISSUE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fsUpdateJOBISSUE(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' The nine values go in the order Ts, sCons, DT, Usr, Decpos, Incl, Orddet, wusr,
            ' wpwd.
            Dim results() As Object = Me.Invoke("fsUpdateJOBISSUE", New Object() {Ts, sCons, DT, Usr, Decpos, Incl, Orddet, wusr, wpwd})
            ' Replaces the caller's Ts with the reply's second element.
            Ts = CType(results(1), String)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub fsUpdateJOBISSUEAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fsUpdateJOBISSUEAsync(Ts, sCons, DT, Usr, Decpos, Incl, Orddet, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of fsUpdateJOBISSUE. The returned Ts is visible only through
        ''' fsUpdateJOBISSUECompleted.
        ''' </summary>
        Public Overloads Sub fsUpdateJOBISSUEAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds the handler on first use.
            If (Me.fsUpdateJOBISSUEOperationCompleted Is Nothing) Then
                Me.fsUpdateJOBISSUEOperationCompleted = AddressOf Me.OnfsUpdateJOBISSUEOperationCompleted
            End If
            ' Starts the request with the cached callback.
            Me.InvokeAsync("fsUpdateJOBISSUE", New Object() {Ts, sCons, DT, Usr, Decpos, Incl, Orddet, wusr, wpwd}, Me.fsUpdateJOBISSUEOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Re-raises the completion as fsUpdateJOBISSUECompleted.
        ''' </summary>
        Private Sub OnfsUpdateJOBISSUEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateJOBISSUECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateJOBISSUECompleted(Me, New fsUpdateJOBISSUECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call to fsUpdateEDITBill. It has the same fourteen-argument shape as
        ''' fsUpdateOfferBill and fsUpdateJOBBill, so only the operation name sets it apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateEDITBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fsUpdateEDITBill(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Sends the request under the fsUpdateEDITBill name, and the reply is unpacked the
            ' same way as the other bill updates.
            Dim results() As Object = Me.Invoke("fsUpdateEDITBill", New Object() {Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, Offerdet, AddlessDet, wusr, wpwd})
            ' Returns the server's Ts through the ByRef parameter.
            Ts = CType(results(1), String)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub fsUpdateEDITBillAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fsUpdateEDITBillAsync(Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, Offerdet, AddlessDet, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of fsUpdateEDITBill. Results arrive via fsUpdateEDITBillCompleted.
        ''' </summary>
        Public Overloads Sub fsUpdateEDITBillAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds the handler on first use.
            If (Me.fsUpdateEDITBillOperationCompleted Is Nothing) Then
                Me.fsUpdateEDITBillOperationCompleted = AddressOf Me.OnfsUpdateEDITBillOperationCompleted
            End If
            ' Starts the request with the same fourteen-value array as the blocking call.
            Me.InvokeAsync("fsUpdateEDITBill", New Object() {Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, Offerdet, AddlessDet, wusr, wpwd}, Me.fsUpdateEDITBillOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Re-raises the completion as fsUpdateEDITBillCompleted.
        ''' </summary>
        Private Sub OnfsUpdateEDITBillOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateEDITBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateEDITBillCompleted(Me, New fsUpdateEDITBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call to UpdateBillApp. Instead of a packed order string for totals, it passes
        ''' the bill's amounts as separate Double values alongside Orddet. It has no Ts parameter,
        ''' so the reply yields only the string result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateBillApp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function UpdateBillApp(ByVal sCons As String, ByVal DT As String, ByVal Brcod As String, ByVal Repcod As String, ByVal Totamt As Double, ByVal Disamt As Double, ByVal Taxamt As Double, ByVal NetAmt As Double, ByVal PaidAmt As Double, ByVal Balamt As Double, ByVal CrCode As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' The seventeen values must keep signature order. The six Double amounts sit between
            ' Repcod and CrCode and are sent as numbers rather than text.
            Dim results() As Object = Me.Invoke("UpdateBillApp", New Object() {sCons, DT, Brcod, Repcod, Totamt, Disamt, Taxamt, NetAmt, PaidAmt, Balamt, CrCode, Usr, Decpos, Incl, Orddet, wusr, wpwd})
            ' Only element 0 exists to read, because no parameter is ByRef.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub UpdateBillAppAsync(ByVal sCons As String, ByVal DT As String, ByVal Brcod As String, ByVal Repcod As String, ByVal Totamt As Double, ByVal Disamt As Double, ByVal Taxamt As Double, ByVal NetAmt As Double, ByVal PaidAmt As Double, ByVal Balamt As Double, ByVal CrCode As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.UpdateBillAppAsync(sCons, DT, Brcod, Repcod, Totamt, Disamt, Taxamt, NetAmt, PaidAmt, Balamt, CrCode, Usr, Decpos, Incl, Orddet, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of UpdateBillApp. The string result is delivered through
        ''' UpdateBillAppCompleted.
        ''' </summary>
        Public Overloads Sub UpdateBillAppAsync(ByVal sCons As String, ByVal DT As String, ByVal Brcod As String, ByVal Repcod As String, ByVal Totamt As Double, ByVal Disamt As Double, ByVal Taxamt As Double, ByVal NetAmt As Double, ByVal PaidAmt As Double, ByVal Balamt As Double, ByVal CrCode As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds the handler on first use.
            If (Me.UpdateBillAppOperationCompleted Is Nothing) Then
                Me.UpdateBillAppOperationCompleted = AddressOf Me.OnUpdateBillAppOperationCompleted
            End If
            ' Starts the request with the cached callback and the caller's user state.
            Me.InvokeAsync("UpdateBillApp", New Object() {sCons, DT, Brcod, Repcod, Totamt, Disamt, Taxamt, NetAmt, PaidAmt, Balamt, CrCode, Usr, Decpos, Incl, Orddet, wusr, wpwd}, Me.UpdateBillAppOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Re-raises the completion as UpdateBillAppCompleted with the reply, error, cancelled flag
        ''' and user state.
        ''' </summary>
        Private Sub OnUpdateBillAppOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateBillAppCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateBillAppCompleted(Me, New UpdateBillAppCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
