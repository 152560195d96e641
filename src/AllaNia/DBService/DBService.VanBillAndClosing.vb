' Client-side proxy that forwards calls to a remote SOAP web service, one operation per remote
' method named in its SoapDocumentMethod attribute, and hands back the service's String or DataSet
' reply. Each operation has a blocking function that packs its arguments, in declaration order,
' into an object array for the inherited Invoke and casts element 0 of the reply. Every operation
' except Closingcreation also has a long Async overload, which binds a per-operation
' SendOrPostCallback field on first use and calls InvokeAsync. When that call ends, the matching
' private handler wraps the framework's completion data in the operation's own event arguments and
' raises its Completed event, but only if a handler is subscribed. The short Async overloads
' forward to the long ones with Nothing as the user state, so state is shared only through the
' cached delegate fields.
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
        ''' Completion delegate for UpdateBillAppNEW. It stays Nothing until the first long
        ''' UpdateBillAppNEWAsync call binds it to OnUpdateBillAppNEWOperationCompleted, and that
        ''' one delegate is reused for every later call on this proxy instance.
        ''' </summary>
        Private UpdateBillAppNEWOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate that routes fsUpdateVANBill completions to
        ''' OnfsUpdateVANBillOperationCompleted. The long async overload creates it on first use.
        ''' </summary>
        Private fsUpdateVANBillOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily bound callback for fsUpdateVANBillALL, kept separate from the fsUpdateVANBill
        ''' field so the two operations raise their own events.
        ''' </summary>
        Private fsUpdateVANBillALLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for fsUpdatelocissue, bound on the first asynchronous call and
        ''' reused afterwards.
        ''' </summary>
        Private fsUpdatelocissueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback that turns a finished fvGetBranchall call into a fvGetBranchallCompleted event.
        ''' </summary>
        Private fvGetBranchallOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate for fvGetUPDMASall completions. Its only writer is the long
        ''' fvGetUPDMASallAsync overload.
        ''' </summary>
        Private fvGetUPDMASallOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback field for fvGetUPDMASCS, set the first time that operation is started
        ''' asynchronously.
        ''' </summary>
        Private fvGetUPDMASCSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes fvGetDispDet completions to their handler. The field is Nothing until the first
        ''' long fvGetDispDetAsync call.
        ''' </summary>
        Private fvGetDispDetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for UpdateDispdet, reused across all of its asynchronous calls.
        ''' </summary>
        Private UpdateDispdetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily bound callback for fvGetgroupall.
        ''' </summary>
        Private fvGetgroupallOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for BalTfr. Closingcreation has no such field in this class.
        ''' </summary>
        Private BalTfrOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateBillAppNEW", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateBillAppNEW(ByVal sCons As String, ByVal DT As String, ByVal Brcod As String, ByVal Repcod As String, ByVal Totamt As Double, ByVal Disamt As Double, ByVal Taxamt As Double, ByVal NetAmt As Double, ByVal PaidAmt As Double, ByVal Balamt As Double, ByVal CrCode As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Invoke serializes these 17 values in this exact order as child elements of the
            ' wrapped request, named after the method's parameters. Reordering the array or
            ' renaming a parameter therefore changes the message the service receives. A SOAP
            ' fault from the service surfaces here as an exception.
            Dim results() As Object = Me.Invoke("UpdateBillAppNEW", New Object() {sCons, DT, Brcod, Repcod, Totamt, Disamt, Taxamt, NetAmt, PaidAmt, Balamt, CrCode, Usr, Decpos, Incl, Orddet, wusr, wpwd})
            ' With no ByRef parameters, the reply array carries only the return value, at index 0.
            ' A Nothing result stays Nothing after the cast.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateBillAppNEWAsync(ByVal sCons As String, ByVal DT As String, ByVal Brcod As String, ByVal Repcod As String, ByVal Totamt As Double, ByVal Disamt As Double, ByVal Taxamt As Double, ByVal NetAmt As Double, ByVal PaidAmt As Double, ByVal Balamt As Double, ByVal CrCode As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            ' Passes every argument through unchanged and adds Nothing as userState, so a
            ' completion from this overload carries no caller state.
            Me.UpdateBillAppNEWAsync(sCons, DT, Brcod, Repcod, Totamt, Disamt, Taxamt, NetAmt, PaidAmt, Balamt, CrCode, Usr, Decpos, Incl, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateBillAppNEWAsync(ByVal sCons As String, ByVal DT As String, ByVal Brcod As String, ByVal Repcod As String, ByVal Totamt As Double, ByVal Disamt As Double, ByVal Taxamt As Double, ByVal NetAmt As Double, ByVal PaidAmt As Double, ByVal Balamt As Double, ByVal CrCode As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is built only once; later calls skip this and reuse the cached field.
            If (Me.UpdateBillAppNEWOperationCompleted Is Nothing) Then
                Me.UpdateBillAppNEWOperationCompleted = AddressOf Me.OnUpdateBillAppNEWOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply, error or cancellation later reaches
            ' OnUpdateBillAppNEWOperationCompleted through the cached delegate, and userState
            ' rides along so a handler can match the reply to its call.
            Me.InvokeAsync("UpdateBillAppNEW", New Object() {sCons, DT, Brcod, Repcod, Totamt, Disamt, Taxamt, NetAmt, PaidAmt, Balamt, CrCode, Usr, Decpos, Incl, Orddet, wusr, wpwd}, Me.UpdateBillAppNEWOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Under the event-based async pattern, this is posted through the synchronization context
        ''' captured when InvokeAsync ran, so in a UI application it runs on the thread that started
        ''' the call.
        ''' </summary>
        Private Sub OnUpdateBillAppNEWOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field of the Completed event. With no subscribers, the cast
            ' and the allocation of event arguments are skipped.
            If (Not (Me.UpdateBillAppNEWCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its completion callback an InvokeCompletedEventArgs, which is
                ' why a direct CType is used here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel beside Results, letting subscribers tell a failed or
                ' cancelled call apart from a real reply.
                RaiseEvent UpdateBillAppNEWCompleted(Me, New UpdateBillAppNEWCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateVANBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateVANBill(ByVal sCons As String, ByVal DT As String, ByVal Brcod As String, ByVal Billtype As Integer, ByVal Tdisamt As Double, ByVal Taxamt As Double, ByVal Netamt As Double, ByVal Totamt As Double, ByVal CusCode As String, ByVal Cuname As String, ByVal Locno As String, ByVal Usr As String, ByVal Cusid As Double, ByVal Repcode As String, ByVal Incl As Integer, ByVal Disper As Double, ByVal Orddet As String, ByVal Colamt As Double, ByVal wusr As String, ByVal wpwd As String) As String
            ' Sends 20 values positionally, from sCons at index 0 to wpwd at index 19. Cusid,
            ' Disper and Colamt go over the wire as doubles and Billtype and Incl as integers,
            ' exactly as typed in the signature.
            Dim results() As Object = Me.Invoke("fsUpdateVANBill", New Object() {sCons, DT, Brcod, Billtype, Tdisamt, Taxamt, Netamt, Totamt, CusCode, Cuname, Locno, Usr, Cusid, Repcode, Incl, Disper, Orddet, Colamt, wusr, wpwd})
            ' Only element 0 is read; the service's String reply is returned as is, with no
            ' parsing or status check here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateVANBillAsync(ByVal sCons As String, ByVal DT As String, ByVal Brcod As String, ByVal Billtype As Integer, ByVal Tdisamt As Double, ByVal Taxamt As Double, ByVal Netamt As Double, ByVal Totamt As Double, ByVal CusCode As String, ByVal Cuname As String, ByVal Locno As String, ByVal Usr As String, ByVal Cusid As Double, ByVal Repcode As String, ByVal Incl As Integer, ByVal Disper As Double, ByVal Orddet As String, ByVal Colamt As Double, ByVal wusr As String, ByVal wpwd As String)
            ' Short form of the asynchronous call; all 20 arguments are forwarded along with a
            ' Nothing user state.
            Me.fsUpdateVANBillAsync(sCons, DT, Brcod, Billtype, Tdisamt, Taxamt, Netamt, Totamt, CusCode, Cuname, Locno, Usr, Cusid, Repcode, Incl, Disper, Orddet, Colamt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateVANBillAsync(ByVal sCons As String, ByVal DT As String, ByVal Brcod As String, ByVal Billtype As Integer, ByVal Tdisamt As Double, ByVal Taxamt As Double, ByVal Netamt As Double, ByVal Totamt As Double, ByVal CusCode As String, ByVal Cuname As String, ByVal Locno As String, ByVal Usr As String, ByVal Cusid As Double, ByVal Repcode As String, ByVal Incl As Integer, ByVal Disper As Double, ByVal Orddet As String, ByVal Colamt As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazy binding of the completion delegate, done only on the first asynchronous
            ' fsUpdateVANBill call.
            If (Me.fsUpdateVANBillOperationCompleted Is Nothing) Then
                Me.fsUpdateVANBillOperationCompleted = AddressOf Me.OnfsUpdateVANBillOperationCompleted
            End If
            ' The remote method name given here must match the one in the SoapDocumentMethod
            ' attribute, or the request is built against the wrong operation description.
            Me.InvokeAsync("fsUpdateVANBill", New Object() {sCons, DT, Brcod, Billtype, Tdisamt, Taxamt, Netamt, Totamt, CusCode, Cuname, Locno, Usr, Cusid, Repcode, Incl, Disper, Orddet, Colamt, wusr, wpwd}, Me.fsUpdateVANBillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the framework's completion data for fsUpdateVANBill and republishes it as this
        ''' proxy's own event.
        ''' </summary>
        Private Sub OnfsUpdateVANBillOperationCompleted(ByVal arg As Object)
            ' Skips all work when nobody is listening to fsUpdateVANBillCompleted.
            If (Not (Me.fsUpdateVANBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new fsUpdateVANBillCompletedEventArgs is built for each completion, so
                ' subscribers never share argument objects between calls.
                RaiseEvent fsUpdateVANBillCompleted(Me, New fsUpdateVANBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateVANBillALL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateVANBillALL(ByVal sCons As String, ByVal Dt As String, ByVal Brcod As String, ByVal Locid As Double, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal decpos As Integer, ByVal wusr As String, ByVal wpwd As String) As String
            ' Nine values go out in order. Locid is a Double and decpos an Integer, while the two
            ' String values between them are passed through untouched.
            Dim results() As Object = Me.Invoke("fsUpdateVANBillALL", New Object() {sCons, Dt, Brcod, Locid, Acpupro, Acbasepro, decpos, wusr, wpwd})
            ' Returns the first reply element as a String, as for the other update operations.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateVANBillALLAsync(ByVal sCons As String, ByVal Dt As String, ByVal Brcod As String, ByVal Locid As Double, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal decpos As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards all nine arguments and a Nothing userState to the long overload.
            Me.fsUpdateVANBillALLAsync(sCons, Dt, Brcod, Locid, Acpupro, Acbasepro, decpos, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateVANBillALLAsync(ByVal sCons As String, ByVal Dt As String, ByVal Brcod As String, ByVal Locid As Double, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal decpos As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The same lazy-binding rule as the other operations: a fsUpdateVANBillALL callback is
            ' created once per proxy instance.
            If (Me.fsUpdateVANBillALLOperationCompleted Is Nothing) Then
                Me.fsUpdateVANBillALLOperationCompleted = AddressOf Me.OnfsUpdateVANBillALLOperationCompleted
            End If
            ' Starts the non-blocking call; completion flows to
            ' OnfsUpdateVANBillALLOperationCompleted.
            Me.InvokeAsync("fsUpdateVANBillALL", New Object() {sCons, Dt, Brcod, Locid, Acpupro, Acbasepro, decpos, wusr, wpwd}, Me.fsUpdateVANBillALLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fsUpdateVANBillALL; it does nothing unless the event has
        ''' subscribers.
        ''' </summary>
        Private Sub OnfsUpdateVANBillALLOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateVANBillALLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values into the operation-specific argument type
                ' before raising the event.
                RaiseEvent fsUpdateVANBillALLCompleted(Me, New fsUpdateVANBillALLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdatelocissue", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdatelocissue(ByVal sCons As String, ByVal DT As String, ByVal brcod As String, ByVal Vn As Double, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Seven positional values; Vn is sent as a Double between brcod and Usr, so their
            ' order must match the service.
            Dim results() As Object = Me.Invoke("fsUpdatelocissue", New Object() {sCons, DT, brcod, Vn, Usr, wusr, wpwd})
            ' The String reply is handed back without interpretation.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdatelocissueAsync(ByVal sCons As String, ByVal DT As String, ByVal brcod As String, ByVal Vn As Double, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String)
            ' Convenience overload that supplies Nothing for userState.
            Me.fsUpdatelocissueAsync(sCons, DT, brcod, Vn, Usr, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdatelocissueAsync(ByVal sCons As String, ByVal DT As String, ByVal brcod As String, ByVal Vn As Double, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' On the first asynchronous fsUpdatelocissue call, the callback field is filled and
            ' then kept.
            If (Me.fsUpdatelocissueOperationCompleted Is Nothing) Then
                Me.fsUpdatelocissueOperationCompleted = AddressOf Me.OnfsUpdatelocissueOperationCompleted
            End If
            ' Returns immediately; the outcome arrives later through fsUpdatelocissueCompleted.
            Me.InvokeAsync("fsUpdatelocissue", New Object() {sCons, DT, brcod, Vn, Usr, wusr, wpwd}, Me.fsUpdatelocissueOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion data for fsUpdatelocissue into its typed event.
        ''' </summary>
        Private Sub OnfsUpdatelocissueOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the completion is dropped quietly, including any error it
            ' carried.
            If (Not (Me.fsUpdatelocissueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdatelocissueCompleted(Me, New fsUpdatelocissueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBranchall", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBranchall(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Only three values are sent, and the reply is expected to hold a serialized DataSet
            ' rather than a string.
            Dim results() As Object = Me.Invoke("fvGetBranchall", New Object() {sCons, wusr, wpwd})
            ' XmlSerializer rebuilds the DataSet from the schema and data carried in the reply;
            ' the cast exposes it with its tables as the service sent them.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBranchallAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards to the four-argument overload with Nothing as userState.
            Me.fvGetBranchallAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBranchallAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Builds the fvGetBranchall callback on first use only.
            If (Me.fvGetBranchallOperationCompleted Is Nothing) Then
                Me.fvGetBranchallOperationCompleted = AddressOf Me.OnfvGetBranchallOperationCompleted
            End If
            ' The asynchronous counterpart of fvGetBranchall; the DataSet reaches subscribers
            ' through the completed event rather than a return value.
            Me.InvokeAsync("fvGetBranchall", New Object() {sCons, wusr, wpwd}, Me.fvGetBranchallOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for finished fvGetBranchall calls.
        ''' </summary>
        Private Sub OnfvGetBranchallOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBranchallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is passed on, leaving any DataSet cast to the
                ' event-argument type.
                RaiseEvent fvGetBranchallCompleted(Me, New fvGetBranchallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUPDMASall", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUPDMASall(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Same three-value request shape as fvGetBranchall, sent under the fvGetUPDMASall
            ' method name.
            Dim results() As Object = Me.Invoke("fvGetUPDMASall", New Object() {sCons, wusr, wpwd})
            ' Casts the first reply element to a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUPDMASallAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Short overload; userState is always Nothing on this path.
            Me.fvGetUPDMASallAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUPDMASallAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds the fvGetUPDMASall completion delegate once.
            If (Me.fvGetUPDMASallOperationCompleted Is Nothing) Then
                Me.fvGetUPDMASallOperationCompleted = AddressOf Me.OnfvGetUPDMASallOperationCompleted
            End If
            ' Issues the request without blocking the caller.
            Me.InvokeAsync("fvGetUPDMASall", New Object() {sCons, wusr, wpwd}, Me.fvGetUPDMASallOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Publishes fvGetUPDMASall results as a typed event.
        ''' </summary>
        Private Sub OnfvGetUPDMASallOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetUPDMASallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion values in fvGetUPDMASallCompletedEventArgs.
                RaiseEvent fvGetUPDMASallCompleted(Me, New fvGetUPDMASallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUPDMASCS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUPDMASCS(ByVal sCons As String, ByVal FCOD As Integer, ByVal YCOD As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' FCOD and YCOD are sent as integers in positions 1 and 2, between sCons and the wusr
            ' and wpwd values.
            Dim results() As Object = Me.Invoke("fvGetUPDMASCS", New Object() {sCons, FCOD, YCOD, wusr, wpwd})
            ' The reply's first element is returned as a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUPDMASCSAsync(ByVal sCons As String, ByVal FCOD As Integer, ByVal YCOD As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Supplies Nothing for userState and forwards the five arguments.
            Me.fvGetUPDMASCSAsync(sCons, FCOD, YCOD, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUPDMASCSAsync(ByVal sCons As String, ByVal FCOD As Integer, ByVal YCOD As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback field is set only when still empty.
            If (Me.fvGetUPDMASCSOperationCompleted Is Nothing) Then
                Me.fvGetUPDMASCSOperationCompleted = AddressOf Me.OnfvGetUPDMASCSOperationCompleted
            End If
            ' Non-blocking form of fvGetUPDMASCS; it completes via the cached delegate.
            Me.InvokeAsync("fvGetUPDMASCS", New Object() {sCons, FCOD, YCOD, wusr, wpwd}, Me.fvGetUPDMASCSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetUPDMASCS.
        ''' </summary>
        Private Sub OnfvGetUPDMASCSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetUPDMASCSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed arguments from the framework's completion data and raises the
                ' event.
                RaiseEvent fvGetUPDMASCSCompleted(Me, New fvGetUPDMASCSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDispDet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDispDet(ByVal sCons As String, ByVal dtf As String, ByVal dtt As String, ByVal brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Seven values in order: sCons, dtf, dtt and brcod as strings, Opt as an integer, then
            ' wusr and wpwd. dtf and dtt travel as plain strings, so any date format is left to
            ' the caller and the service.
            Dim results() As Object = Me.Invoke("fvGetDispDet", New Object() {sCons, dtf, dtt, brcod, Opt, wusr, wpwd})
            ' Returns the service's DataSet reply.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDispDetAsync(ByVal sCons As String, ByVal dtf As String, ByVal dtt As String, ByVal brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with a Nothing userState.
            Me.fvGetDispDetAsync(sCons, dtf, dtt, brcod, Opt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDispDetAsync(ByVal sCons As String, ByVal dtf As String, ByVal dtt As String, ByVal brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazily binds the fvGetDispDet callback.
            If (Me.fvGetDispDetOperationCompleted Is Nothing) Then
                Me.fvGetDispDetOperationCompleted = AddressOf Me.OnfvGetDispDetOperationCompleted
            End If
            ' Starts the call in the background; results arrive through fvGetDispDetCompleted.
            Me.InvokeAsync("fvGetDispDet", New Object() {sCons, dtf, dtt, brcod, Opt, wusr, wpwd}, Me.fvGetDispDetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives fvGetDispDet completions.
        ''' </summary>
        Private Sub OnfvGetDispDetOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetDispDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fvGetDispDetCompleted with arguments built from this completion.
                RaiseEvent fvGetDispDetCompleted(Me, New fvGetDispDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateDispdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateDispdet(ByVal Scon As String, ByVal shid As Double, ByVal Dmcod As String, ByVal Dmid As Double, ByVal wusr As String, ByVal wpwd As String) As String
            ' The first argument is named Scon here rather than sCons; since wrapped parameter
            ' names become XML element names, this spelling is what the service sees.
            Dim results() As Object = Me.Invoke("UpdateDispdet", New Object() {Scon, shid, Dmcod, Dmid, wusr, wpwd})
            ' Returns the String reply from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateDispdetAsync(ByVal Scon As String, ByVal shid As Double, ByVal Dmcod As String, ByVal Dmid As Double, ByVal wusr As String, ByVal wpwd As String)
            ' Short overload; passes Nothing as the user state.
            Me.UpdateDispdetAsync(Scon, shid, Dmcod, Dmid, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateDispdetAsync(ByVal Scon As String, ByVal shid As Double, ByVal Dmcod As String, ByVal Dmid As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The UpdateDispdet callback is created once and cached.
            If (Me.UpdateDispdetOperationCompleted Is Nothing) Then
                Me.UpdateDispdetOperationCompleted = AddressOf Me.OnUpdateDispdetOperationCompleted
            End If
            ' Asynchronous send of the six values; completion goes to
            ' OnUpdateDispdetOperationCompleted.
            Me.InvokeAsync("UpdateDispdet", New Object() {Scon, shid, Dmcod, Dmid, wusr, wpwd}, Me.UpdateDispdetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UpdateDispdet.
        ''' </summary>
        Private Sub OnUpdateDispdetOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateDispdetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the completion into UpdateDispdetCompletedEventArgs.
                RaiseEvent UpdateDispdetCompleted(Me, New UpdateDispdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetgroupall", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetgroupall(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Three-value request returning a DataSet, with the same shape as the other
            ' fvGet...all operations.
            Dim results() As Object = Me.Invoke("fvGetgroupall", New Object() {sCons, wusr, wpwd})
            ' Casts the reply's first element to a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetgroupallAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing for userState.
            Me.fvGetgroupallAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetgroupallAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds the fvGetgroupall callback on first use.
            If (Me.fvGetgroupallOperationCompleted Is Nothing) Then
                Me.fvGetgroupallOperationCompleted = AddressOf Me.OnfvGetgroupallOperationCompleted
            End If
            ' Starts fvGetgroupall without blocking.
            Me.InvokeAsync("fvGetgroupall", New Object() {sCons, wusr, wpwd}, Me.fvGetgroupallOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the end of an fvGetgroupall call.
        ''' </summary>
        Private Sub OnfvGetgroupallOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetgroupallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fvGetgroupallCompleted with the typed arguments.
                RaiseEvent fvGetgroupallCompleted(Me, New fvGetgroupallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BalTfr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BalTfr(ByVal Scon As String, ByVal Dt As String, ByVal Grp As String, ByVal Brcod As String, ByVal Fdb As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Seven string values sent in order; the element names come from these parameter
            ' names, including Scon.
            Dim results() As Object = Me.Invoke("BalTfr", New Object() {Scon, Dt, Grp, Brcod, Fdb, wusr, wpwd})
            ' Hands back the service's String reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BalTfrAsync(ByVal Scon As String, ByVal Dt As String, ByVal Grp As String, ByVal Brcod As String, ByVal Fdb As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards all seven values with a Nothing userState.
            Me.BalTfrAsync(Scon, Dt, Grp, Brcod, Fdb, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BalTfrAsync(ByVal Scon As String, ByVal Dt As String, ByVal Grp As String, ByVal Brcod As String, ByVal Fdb As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Creates the BalTfr completion delegate only once.
            If (Me.BalTfrOperationCompleted Is Nothing) Then
                Me.BalTfrOperationCompleted = AddressOf Me.OnBalTfrOperationCompleted
            End If
            ' Non-blocking BalTfr request; its result surfaces through BalTfrCompleted.
            Me.InvokeAsync("BalTfr", New Object() {Scon, Dt, Grp, Brcod, Fdb, wusr, wpwd}, Me.BalTfrOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for BalTfr.
        ''' </summary>
        Private Sub OnBalTfrOperationCompleted(ByVal arg As Object)
            If (Not (Me.BalTfrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in BalTfrCompletedEventArgs and raises the event.
                RaiseEvent BalTfrCompleted(Me, New BalTfrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Closingcreation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Closingcreation(ByVal Scon As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Four values are sent, and the String reply is read from element 0 below.
            Dim results() As Object = Me.Invoke("Closingcreation", New Object() {Scon, Dt, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ClosingcreationAsync(ByVal Scon As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String)
            ' Delegates to the five-argument ClosingcreationAsync overload, with Nothing as
            ' userState.
            Me.ClosingcreationAsync(Scon, Dt, wusr, wpwd, Nothing)
        End Sub
        
    End Class
    
End Namespace
