' Exposes remote SOAP operations as typed client calls on a class derived from
' SoapHttpClientProtocol. For each operation, a blocking function packs its arguments into an
' object array in declared order, sends it through the base-class Invoke, and casts the first
' element of the reply to the string it returns. A pair of Async subs starts the same request
' without blocking; the shorter overload only forwards Nothing as the user state. The base class
' calls back into the operation's private completion handler, which wraps the outcome and raises
' that operation's Completed event only when a handler is attached.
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
        ''' Each operation has one completion delegate of this kind. It stays Nothing until the
        ''' first asynchronous call of that operation, then is reused for every later call, so
        ''' InvokeAsync keeps receiving the same delegate.
        ''' </summary>
        Private fvRptSalesreturnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateOpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateRateNRackOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateVERIFYOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdatePurchaseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateJOBINWARDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fsUpdateJOBIMPORT and fsUpdateJOBIMPORTOUTWARD take identical parameter lists, so their
        ''' callbacks and name strings are the only thing keeping the two operations apart.
        ''' </summary>
        Private fsUpdateJOBIMPORTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateJOBIMPORTOUTWARDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateJOBPRODUCTIONOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateJOBOUTWARDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The completion callback for fsUpdateRedeem. Its handler passes on the whole Results
        ''' array, which for this operation carries the reply's second value as well as the return
        ''' string.
        ''' </summary>
        Private fsUpdateRedeemOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Overloads Sub fvRptSalesreturnAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal WUSR As String, ByVal WPWD As String, ByVal userState As Object)
            ' The delegate is built here on first use, bound to this instance's handler, instead
            ' of being allocated on every call.
            If (Me.fvRptSalesreturnOperationCompleted Is Nothing) Then
                Me.fvRptSalesreturnOperationCompleted = AddressOf Me.OnfvRptSalesreturnOperationCompleted
            End If
            ' InvokeAsync returns at once and runs the request in the background. The string must
            ' match the name of a SOAP-attributed method of this class, and the array must follow
            ' that method's parameter order. A non-Nothing userState is handed back in the event
            ' and is the key CancelAsync uses, so it must not be reused while another call with it
            ' is still running.
            Me.InvokeAsync("fvRptSalesreturn", New Object() {sConnStr, Billno, Brcod, Typ, WUSR, WPWD}, Me.fvRptSalesreturnOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptSalesreturnOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing delegate is Nothing when no handler is attached; in that
            ' case the reply is dropped without building an args object.
            If (Not (Me.fvRptSalesreturnCompletedEvent) Is Nothing) Then
                ' The base class hands these callbacks an InvokeCompletedEventArgs, so the cast
                ' from Object succeeds for calls started by InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so a failed or cancelled
                ' request still raises the event, and a handler must check them before using the
                ' results.
                RaiseEvent fvRptSalesreturnCompleted(Me, New fvRptSalesreturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateOp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateOp(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Invoke blocks until the reply arrives, and a SOAP fault from the server surfaces
            ' here as a thrown SoapException. The six values go out in the order listed, matching
            ' the parameter order of this method.
            Dim results() As Object = Me.Invoke("fsUpdateOp", New Object() {Ts, sCons, Usr, Dt, wusr, wpwd})
            ' Element 0 of the reply is the operation's return value. CType turns a Nothing reply
            ' into Nothing instead of failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateOpAsync(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String)
            ' This overload passes Nothing as the user state, so the caller gets no token to tell
            ' replies apart or to hand to CancelAsync.
            Me.fsUpdateOpAsync(Ts, sCons, Usr, Dt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateOpAsync(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback is cached on first use; later calls skip the AddressOf and reuse the
            ' stored delegate.
            If (Me.fsUpdateOpOperationCompleted Is Nothing) Then
                Me.fsUpdateOpOperationCompleted = AddressOf Me.OnfsUpdateOpOperationCompleted
            End If
            ' Same six values and order as the blocking fsUpdateOp; its reply is delivered later
            ' through fsUpdateOpCompleted, not returned.
            Me.InvokeAsync("fsUpdateOp", New Object() {Ts, sCons, Usr, Dt, wusr, wpwd}, Me.fsUpdateOpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class finishes an fsUpdateOp request started by the Async overloads,
        ''' whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnfsUpdateOpOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateOpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed to the args type, which is where the returned
                ' string is read from on the asynchronous path.
                RaiseEvent fsUpdateOpCompleted(Me, New fsUpdateOpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateRateNRack", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateRateNRack(ByVal sCons As String, ByVal Brcod As String, ByVal Pmcod As String, ByVal Srt As String, ByVal Wrt As String, ByVal Crt As String, ByVal Tps As Double, ByVal Ptax As Double, ByVal Rack As String, ByVal Usr As String, ByVal MRP As Double, ByVal wusr As String, ByVal wpwd As String) As String
            ' Thirteen values are sent. Srt, Wrt and Crt travel as strings, while Tps, Ptax and
            ' MRP are boxed Doubles, and the serializer writes each according to its declared
            ' type. Changing a parameter type here changes the XML that is sent.
            Dim results() As Object = Me.Invoke("fsUpdateRateNRack", New Object() {sCons, Brcod, Pmcod, Srt, Wrt, Crt, Tps, Ptax, Rack, Usr, MRP, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateRateNRackAsync(ByVal sCons As String, ByVal Brcod As String, ByVal Pmcod As String, ByVal Srt As String, ByVal Wrt As String, ByVal Crt As String, ByVal Tps As Double, ByVal Ptax As Double, ByVal Rack As String, ByVal Usr As String, ByVal MRP As Double, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards all thirteen arguments unchanged and adds Nothing as the user state.
            Me.fsUpdateRateNRackAsync(sCons, Brcod, Pmcod, Srt, Wrt, Crt, Tps, Ptax, Rack, Usr, MRP, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateRateNRackAsync(ByVal sCons As String, ByVal Brcod As String, ByVal Pmcod As String, ByVal Srt As String, ByVal Wrt As String, ByVal Crt As String, ByVal Tps As Double, ByVal Ptax As Double, ByVal Rack As String, ByVal Usr As String, ByVal MRP As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is created once per client instance and then shared by every
            ' fsUpdateRateNRack asynchronous call.
            If (Me.fsUpdateRateNRackOperationCompleted Is Nothing) Then
                Me.fsUpdateRateNRackOperationCompleted = AddressOf Me.OnfsUpdateRateNRackOperationCompleted
            End If
            ' The array must list the same thirteen values in the same order as the blocking
            ' fsUpdateRateNRack, or the server receives mismatched fields.
            Me.InvokeAsync("fsUpdateRateNRack", New Object() {sCons, Brcod, Pmcod, Srt, Wrt, Crt, Tps, Ptax, Rack, Usr, MRP, wusr, wpwd}, Me.fsUpdateRateNRackOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateRateNRackOperationCompleted(ByVal arg As Object)
            ' No handler attached means no args object and no event; the completed request is
            ' simply ignored.
            If (Not (Me.fsUpdateRateNRackCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateRateNRackCompleted(Me, New fsUpdateRateNRackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateVERIFY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateVERIFY(ByVal sCons As String, ByVal XS As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Five string values are sent in declared order, and the reply's first element becomes
            ' the result.
            Dim results() As Object = Me.Invoke("fsUpdateVERIFY", New Object() {sCons, XS, Usr, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateVERIFYAsync(ByVal sCons As String, ByVal XS As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String)
            ' The short overload only adds a Nothing user state, so its calls cannot be singled
            ' out for cancellation.
            Me.fsUpdateVERIFYAsync(sCons, XS, Usr, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateVERIFYAsync(ByVal sCons As String, ByVal XS As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The fsUpdateVERIFY callback is bound lazily and reused across calls on this
            ' instance.
            If (Me.fsUpdateVERIFYOperationCompleted Is Nothing) Then
                Me.fsUpdateVERIFYOperationCompleted = AddressOf Me.OnfsUpdateVERIFYOperationCompleted
            End If
            ' Non-blocking counterpart of fsUpdateVERIFY. The result reaches callers only through
            ' the fsUpdateVERIFYCompleted event.
            Me.InvokeAsync("fsUpdateVERIFY", New Object() {sCons, XS, Usr, wusr, wpwd}, Me.fsUpdateVERIFYOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateVERIFYOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler has subscribed to
            ' fsUpdateVERIFYCompleted.
            If (Not (Me.fsUpdateVERIFYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateVERIFYCompleted(Me, New fsUpdateVERIFYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdatePurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdatePurchase(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Ten values are sent. Decpos is the only Integer and sits fourth, and the order must
            ' match this method's parameter list for the server to read each field correctly.
            Dim results() As Object = Me.Invoke("fsUpdatePurchase", New Object() {Ts, sCons, Usr, Decpos, Dt, Acpupro, Acbasepro, Orddet, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdatePurchaseAsync(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            ' Delegates to the full overload with Nothing as the user state.
            Me.fsUpdatePurchaseAsync(Ts, sCons, Usr, Decpos, Dt, Acpupro, Acbasepro, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdatePurchaseAsync(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The fsUpdatePurchase completion delegate is created here once and kept for later
            ' requests.
            If (Me.fsUpdatePurchaseOperationCompleted Is Nothing) Then
                Me.fsUpdatePurchaseOperationCompleted = AddressOf Me.OnfsUpdatePurchaseOperationCompleted
            End If
            ' Queues the same ten values as the blocking call, and the reply is routed to
            ' OnfsUpdatePurchaseOperationCompleted.
            Me.InvokeAsync("fsUpdatePurchase", New Object() {Ts, sCons, Usr, Decpos, Dt, Acpupro, Acbasepro, Orddet, wusr, wpwd}, Me.fsUpdatePurchaseOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdatePurchaseOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing listens to fsUpdatePurchaseCompleted.
            If (Not (Me.fsUpdatePurchaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdatePurchaseCompleted(Me, New fsUpdatePurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateJOBINWARD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateJOBINWARD(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Eight values in declared order. This matches fsUpdatePurchase minus its Acpupro and
            ' Acbasepro fields.
            Dim results() As Object = Me.Invoke("fsUpdateJOBINWARD", New Object() {Ts, sCons, Usr, Decpos, Dt, Orddet, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateJOBINWARDAsync(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            ' Adds Nothing as the user state and otherwise passes the arguments straight through.
            Me.fsUpdateJOBINWARDAsync(Ts, sCons, Usr, Decpos, Dt, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateJOBINWARDAsync(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback is bound once per instance, on the first fsUpdateJOBINWARD asynchronous
            ' call.
            If (Me.fsUpdateJOBINWARDOperationCompleted Is Nothing) Then
                Me.fsUpdateJOBINWARDOperationCompleted = AddressOf Me.OnfsUpdateJOBINWARDOperationCompleted
            End If
            ' The order here must stay identical to the blocking fsUpdateJOBINWARD array, because
            ' both serialize against the same parameter list.
            Me.InvokeAsync("fsUpdateJOBINWARD", New Object() {Ts, sCons, Usr, Decpos, Dt, Orddet, wusr, wpwd}, Me.fsUpdateJOBINWARDOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateJOBINWARDOperationCompleted(ByVal arg As Object)
            ' Builds fsUpdateJOBINWARDCompletedEventArgs only when a subscriber exists.
            If (Not (Me.fsUpdateJOBINWARDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateJOBINWARDCompleted(Me, New fsUpdateJOBINWARDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateJOBIMPORT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateJOBIMPORT(ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal Orddet As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Seven values are sent with BRCOD fifth. The list matches fsUpdateJOBIMPORTOUTWARD
            ' exactly, so only the operation name string decides which server operation runs.
            Dim results() As Object = Me.Invoke("fsUpdateJOBIMPORT", New Object() {sCons, Usr, Dt, Orddet, BRCOD, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateJOBIMPORTAsync(ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal Orddet As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with a Nothing user state.
            Me.fsUpdateJOBIMPORTAsync(sCons, Usr, Dt, Orddet, BRCOD, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateJOBIMPORTAsync(ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal Orddet As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fsUpdateJOBIMPORTOperationCompleted Is Nothing) Then
                Me.fsUpdateJOBIMPORTOperationCompleted = AddressOf Me.OnfsUpdateJOBIMPORTOperationCompleted
            End If
            ' The name string and the array must agree with fsUpdateJOBIMPORT; a wrong string
            ' would still compile and call another operation.
            Me.InvokeAsync("fsUpdateJOBIMPORT", New Object() {sCons, Usr, Dt, Orddet, BRCOD, wusr, wpwd}, Me.fsUpdateJOBIMPORTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateJOBIMPORTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateJOBIMPORTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fsUpdateJOBIMPORTCompleted, including any error or
                ' cancellation flag.
                RaiseEvent fsUpdateJOBIMPORTCompleted(Me, New fsUpdateJOBIMPORTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateJOBIMPORTOUTWARD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateJOBIMPORTOUTWARD(ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal Orddet As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Same seven values and order as fsUpdateJOBIMPORT, sent under a different operation
            ' name.
            Dim results() As Object = Me.Invoke("fsUpdateJOBIMPORTOUTWARD", New Object() {sCons, Usr, Dt, Orddet, BRCOD, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateJOBIMPORTOUTWARDAsync(ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal Orddet As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as the user state.
            Me.fsUpdateJOBIMPORTOUTWARDAsync(sCons, Usr, Dt, Orddet, BRCOD, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateJOBIMPORTOUTWARDAsync(ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal Orddet As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fsUpdateJOBIMPORTOUTWARDOperationCompleted Is Nothing) Then
                Me.fsUpdateJOBIMPORTOUTWARDOperationCompleted = AddressOf Me.OnfsUpdateJOBIMPORTOUTWARDOperationCompleted
            End If
            ' Uses its own callback field, so its completions never raise the fsUpdateJOBIMPORT
            ' event even though the arguments look the same.
            Me.InvokeAsync("fsUpdateJOBIMPORTOUTWARD", New Object() {sCons, Usr, Dt, Orddet, BRCOD, wusr, wpwd}, Me.fsUpdateJOBIMPORTOUTWARDOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateJOBIMPORTOUTWARDOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateJOBIMPORTOUTWARDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if fsUpdateJOBIMPORTOUTWARDCompleted has a handler.
                RaiseEvent fsUpdateJOBIMPORTOUTWARDCompleted(Me, New fsUpdateJOBIMPORTOUTWARDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateJOBPRODUCTION", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateJOBPRODUCTION(ByVal Ts As String, ByVal sCons As String, ByVal PMCOD As String, ByVal PMID As Double, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Ten values are sent. PMID is boxed as a Double and Decpos as an Integer, and both
            ' are serialized by their declared types in the positions shown.
            Dim results() As Object = Me.Invoke("fsUpdateJOBPRODUCTION", New Object() {Ts, sCons, PMCOD, PMID, Usr, Decpos, Dt, Orddet, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateJOBPRODUCTIONAsync(ByVal Ts As String, ByVal sCons As String, ByVal PMCOD As String, ByVal PMID As Double, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            ' The short overload passes Nothing for the user state.
            Me.fsUpdateJOBPRODUCTIONAsync(Ts, sCons, PMCOD, PMID, Usr, Decpos, Dt, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateJOBPRODUCTIONAsync(ByVal Ts As String, ByVal sCons As String, ByVal PMCOD As String, ByVal PMID As Double, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The fsUpdateJOBPRODUCTION callback is created on first asynchronous use and then
            ' reused.
            If (Me.fsUpdateJOBPRODUCTIONOperationCompleted Is Nothing) Then
                Me.fsUpdateJOBPRODUCTIONOperationCompleted = AddressOf Me.OnfsUpdateJOBPRODUCTIONOperationCompleted
            End If
            ' Keeps the blocking call's order, with PMCOD and PMID third and fourth, ahead of Usr.
            Me.InvokeAsync("fsUpdateJOBPRODUCTION", New Object() {Ts, sCons, PMCOD, PMID, Usr, Decpos, Dt, Orddet, wusr, wpwd}, Me.fsUpdateJOBPRODUCTIONOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateJOBPRODUCTIONOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateJOBPRODUCTIONCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState unchanged to
                ' fsUpdateJOBPRODUCTIONCompletedEventArgs.
                RaiseEvent fsUpdateJOBPRODUCTIONCompleted(Me, New fsUpdateJOBPRODUCTIONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateJOBOUTWARD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateJOBOUTWARD(ByVal Ts As String, ByVal EDBILLNO As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Nine values are sent, with EDBILLNO second, between Ts and sCons. Inserting or
            ' moving a parameter shifts every later field on the wire.
            Dim results() As Object = Me.Invoke("fsUpdateJOBOUTWARD", New Object() {Ts, EDBILLNO, sCons, Usr, Decpos, Dt, Orddet, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateJOBOUTWARDAsync(ByVal Ts As String, ByVal EDBILLNO As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            ' Adds a Nothing user state and forwards everything else.
            Me.fsUpdateJOBOUTWARDAsync(Ts, EDBILLNO, sCons, Usr, Decpos, Dt, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateJOBOUTWARDAsync(ByVal Ts As String, ByVal EDBILLNO As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is bound once and reused for all fsUpdateJOBOUTWARD asynchronous calls
            ' on this instance.
            If (Me.fsUpdateJOBOUTWARDOperationCompleted Is Nothing) Then
                Me.fsUpdateJOBOUTWARDOperationCompleted = AddressOf Me.OnfsUpdateJOBOUTWARDOperationCompleted
            End If
            ' Queues the same nine values as the blocking fsUpdateJOBOUTWARD, in the same order.
            Me.InvokeAsync("fsUpdateJOBOUTWARD", New Object() {Ts, EDBILLNO, sCons, Usr, Decpos, Dt, Orddet, wusr, wpwd}, Me.fsUpdateJOBOUTWARDOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateJOBOUTWARDOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateJOBOUTWARDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the event args only when fsUpdateJOBOUTWARDCompleted has subscribers.
                RaiseEvent fsUpdateJOBOUTWARDCompleted(Me, New fsUpdateJOBOUTWARDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateRedeem", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateRedeem(ByRef lmcod As String, ByVal Amt As Double, ByVal Brcod As String, ByVal Dt As String, ByVal Rmcod As String, ByVal Sc As String) As String
            ' lmcod is sent with its current value. Because it is ByRef, the reply array holds the
            ' return value at index 0 and the updated lmcod at index 1. This operation takes
            ' neither wusr nor wpwd.
            Dim results() As Object = Me.Invoke("fsUpdateRedeem", New Object() {lmcod, Amt, Brcod, Dt, Rmcod, Sc})
            ' Writes the server's value back into the caller's variable, so after the call lmcod
            ' holds the reply value, not the one passed in.
            lmcod = CType(results(1),String)
            ' The return string is read only after lmcod has been updated. If Invoke throws,
            ' neither step runs and the caller's lmcod is unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateRedeemAsync(ByVal lmcod As String, ByVal Amt As Double, ByVal Brcod As String, ByVal Dt As String, ByVal Rmcod As String, ByVal Sc As String)
            ' lmcod is ByVal on the asynchronous path, so the caller's variable is never updated;
            ' the new value is only available through the event.
            Me.fsUpdateRedeemAsync(lmcod, Amt, Brcod, Dt, Rmcod, Sc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateRedeemAsync(ByVal lmcod As String, ByVal Amt As Double, ByVal Brcod As String, ByVal Dt As String, ByVal Rmcod As String, ByVal Sc As String, ByVal userState As Object)
            ' The fsUpdateRedeem callback is created on first use and kept for later calls.
            If (Me.fsUpdateRedeemOperationCompleted Is Nothing) Then
                Me.fsUpdateRedeemOperationCompleted = AddressOf Me.OnfsUpdateRedeemOperationCompleted
            End If
            ' Sends the same six values as the blocking call; the reply, including the returned
            ' lmcod, comes back later in the callback's Results.
            Me.InvokeAsync("fsUpdateRedeem", New Object() {lmcod, Amt, Brcod, Dt, Rmcod, Sc}, Me.fsUpdateRedeemOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateRedeemOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateRedeemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results still holds both reply values here, the return string and the new lmcod,
                ' so fsUpdateRedeemCompletedEventArgs can expose both.
                RaiseEvent fsUpdateRedeemCompleted(Me, New fsUpdateRedeemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
