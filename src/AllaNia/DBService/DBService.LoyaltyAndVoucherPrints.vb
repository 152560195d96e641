' Declares blocking and event-based asynchronous SOAP calls to loyalty report and voucher print
' operations of a web service, each returning a DataSet. A blocking call packs its arguments into
' an object array in declared order, passes it to the base class Invoke, and casts the first
' returned element to a DataSet. An asynchronous call creates one callback delegate per operation
' on first use and keeps it in a private field. It then passes that delegate to InvokeAsync, and
' the callback raises the matching Completed event only when a handler is attached. The DVn
' argument of the voucher calls travels as a Double; all other request arguments are strings.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DBServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for asynchronous fvGetRPTLOYALTYMAS calls; it stays
        ''' Nothing until the first such call, and every later call on this proxy instance reuses
        ''' it.
        ''' </summary>
        Private fvGetRPTLOYALTYMASOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvRptLoyaltySummaryAsync, filled on first use and then reused.
        ''' </summary>
        Private fvRptLoyaltySummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvGetLoyaltyReportAsync, filled on first use.
        ''' </summary>
        Private fvGetLoyaltyReportOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvRptredeemAsync, filled on first use.
        ''' </summary>
        Private fvRptredeemOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvGetLOYALTYLEDGERAsync, filled on first use.
        ''' </summary>
        Private fvGetLOYALTYLEDGEROperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvGetRPTODRVouAsync, filled on first use.
        ''' </summary>
        Private fvGetRPTODRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvGetRPTOCRVouAsync, filled on first use.
        ''' </summary>
        Private fvGetRPTOCRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvGetRPTJvVouAsync, filled on first use.
        ''' </summary>
        Private fvGetRPTJvVouOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvGetRPTMJvVouAsync, filled on first use.
        ''' </summary>
        Private fvGetRPTMJvVouOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvGetRPTMPvVouAsync, filled on first use.
        ''' </summary>
        Private fvGetRPTMPvVouOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvGetRPTMRvVouAsync, filled on first use.
        ''' </summary>
        Private fvGetRPTMRvVouOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for fvGetRPTMRvVouZENNOMEXAsync, filled on first use.
        ''' </summary>
        Private fvGetRPTMRvVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Blocking call that sends sc, dtf and dtt as child elements of a wrapped request element.
        ''' In wrapped literal style the element names come from the parameter names, so renaming a
        ''' parameter changes the XML the server receives even though callers still compile. The
        ''' calling thread waits until a response or a fault arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTLOYALTYMAS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTLOYALTYMAS(ByVal sc As String, ByVal dtf As String, ByVal dtt As String) As System.Data.DataSet
            ' The string must equal this function's own name, because the base class looks up this
            ' method's SOAP metadata by that name. The array must list the arguments in parameter
            ' order, since they are matched by position. A SOAP fault or transport failure
            ' surfaces here as an exception rather than a return value.
            Dim results() As Object = Me.Invoke("fvGetRPTLOYALTYMAS", New Object() {sc, dtf, dtt})
            ' Index 0 of the result array carries the return value; a null return from the server
            ' comes back as Nothing, so callers need to test for it before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPTLOYALTYMASAsync(ByVal sc As String, ByVal dtf As String, ByVal dtt As String)
            ' Forwards with userState Nothing; callers running several fvGetRPTLOYALTYMAS requests
            ' at once should use the other overload so each completion can be matched to its
            ' request.
            Me.fvGetRPTLOYALTYMASAsync(sc, dtf, dtt, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRPTLOYALTYMASAsync(ByVal sc As String, ByVal dtf As String, ByVal dtt As String, ByVal userState As Object)
            ' The delegate is created only once per proxy instance; the check avoids building a
            ' new callback on every asynchronous call.
            If (Me.fvGetRPTLOYALTYMASOperationCompleted Is Nothing) Then
                Me.fvGetRPTLOYALTYMASOperationCompleted = AddressOf Me.OnfvGetRPTLOYALTYMASOperationCompleted
            End If
            ' Returns at once. The base class performs the request and later invokes the cached
            ' callback with an InvokeCompletedEventArgs holding the results, any error, the
            ' cancelled flag and this userState.
            Me.InvokeAsync("fvGetRPTLOYALTYMAS", New Object() {sc, dtf, dtt}, Me.fvGetRPTLOYALTYMASOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync; the base class passes an
        ''' InvokeCompletedEventArgs, which is why the cast below is not checked.
        ''' </summary>
        Private Sub OnfvGetRPTLOYALTYMASOperationCompleted(ByVal arg As Object)
            ' fvGetRPTLOYALTYMASCompletedEvent is the hidden delegate field behind the
            ' fvGetRPTLOYALTYMASCompleted event. With no handler attached, the outcome, including
            ' any Error, is dropped silently.
            If (Not (Me.fvGetRPTLOYALTYMASCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the four parts into the operation-specific args type. A failed call
                ' therefore reaches handlers through Error instead of as a thrown exception.
                RaiseEvent fvGetRPTLOYALTYMASCompleted(Me, New fvGetRPTLOYALTYMASCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern with two elements, sC then Dt; the mixed-case parameter names are
        ''' the element names sent in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptLoyaltySummary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptLoyaltySummary(ByVal sC As String, ByVal Dt As String) As System.Data.DataSet
            ' Array order sC, Dt must match the declared parameter order; swapping them would send
            ' each value under the wrong element.
            Dim results() As Object = Me.Invoke("fvRptLoyaltySummary", New Object() {sC, Dt})
            ' Nothing here validates the DataSet; an empty or null result is passed straight back
            ' to the caller.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvRptLoyaltySummaryAsync(ByVal sC As String, ByVal Dt As String)
            ' Forwards with userState Nothing.
            Me.fvRptLoyaltySummaryAsync(sC, Dt, Nothing)
        End Sub
        
        Public Overloads Sub fvRptLoyaltySummaryAsync(ByVal sC As String, ByVal Dt As String, ByVal userState As Object)
            ' Lazy one-time creation of the completion delegate, shared by every later
            ' fvRptLoyaltySummaryAsync call.
            If (Me.fvRptLoyaltySummaryOperationCompleted Is Nothing) Then
                Me.fvRptLoyaltySummaryOperationCompleted = AddressOf Me.OnfvRptLoyaltySummaryOperationCompleted
            End If
            ' Starts the request without blocking; completion arrives through
            ' OnfvRptLoyaltySummaryOperationCompleted.
            Me.InvokeAsync("fvRptLoyaltySummary", New Object() {sC, Dt}, Me.fvRptLoyaltySummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptLoyaltySummaryOperationCompleted(ByVal arg As Object)
            ' Raises fvRptLoyaltySummaryCompleted only when at least one handler is attached;
            ' otherwise the result is discarded.
            If (Not (Me.fvRptLoyaltySummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvRptLoyaltySummaryCompleted(Me, New fvRptLoyaltySummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends six string elements in the order Scon, dtf, dtt, Brcod, wusr, wpwd. The last two
        ''' travel inside the SOAP body as ordinary parameters, independent of any Credentials set
        ''' on the proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLoyaltyReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLoyaltyReport(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' All six values are boxed into the array in declared order; a Nothing argument is
            ' still sent, in whatever form the serializer gives a null string.
            Dim results() As Object = Me.Invoke("fvGetLoyaltyReport", New Object() {Scon, dtf, dtt, Brcod, wusr, wpwd})
            ' The first element is cast to DataSet; any other result elements are ignored.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetLoyaltyReportAsync(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with userState Nothing.
            Me.fvGetLoyaltyReportAsync(Scon, dtf, dtt, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLoyaltyReportAsync(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Builds the fvGetLoyaltyReport callback once and caches it in its field.
            If (Me.fvGetLoyaltyReportOperationCompleted Is Nothing) Then
                Me.fvGetLoyaltyReportOperationCompleted = AddressOf Me.OnfvGetLoyaltyReportOperationCompleted
            End If
            ' Same six arguments in the same order as the blocking call, so both paths send
            ' identical request bodies.
            Me.InvokeAsync("fvGetLoyaltyReport", New Object() {Scon, dtf, dtt, Brcod, wusr, wpwd}, Me.fvGetLoyaltyReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLoyaltyReportOperationCompleted(ByVal arg As Object)
            ' Raises fvGetLoyaltyReportCompleted only when handlers exist; Error set in the args
            ' means the request failed.
            If (Not (Me.fvGetLoyaltyReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLoyaltyReportCompleted(Me, New fvGetLoyaltyReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three string elements, sC, Billno and Brcod. Billno is sent as text, so any formatting
        ''' it carries, such as leading zeros, reaches the server unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptredeem", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptredeem(ByVal sC As String, ByVal Billno As String, ByVal Brcod As String) As System.Data.DataSet
            ' Arguments packed in declared order for positional matching by the base class.
            Dim results() As Object = Me.Invoke("fvRptredeem", New Object() {sC, Billno, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvRptredeemAsync(ByVal sC As String, ByVal Billno As String, ByVal Brcod As String)
            ' Forwards with userState Nothing.
            Me.fvRptredeemAsync(sC, Billno, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvRptredeemAsync(ByVal sC As String, ByVal Billno As String, ByVal Brcod As String, ByVal userState As Object)
            ' One-time creation of the fvRptredeem completion delegate.
            If (Me.fvRptredeemOperationCompleted Is Nothing) Then
                Me.fvRptredeemOperationCompleted = AddressOf Me.OnfvRptredeemOperationCompleted
            End If
            ' Non-blocking variant of fvRptredeem with the same three elements.
            Me.InvokeAsync("fvRptredeem", New Object() {sC, Billno, Brcod}, Me.fvRptredeemOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptredeemOperationCompleted(ByVal arg As Object)
            ' Skips raising fvRptredeemCompleted when nothing is subscribed.
            If (Not (Me.fvRptredeemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvRptredeemCompleted(Me, New fvRptredeemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four string elements, C, FromDt, ToDt and Cf. The dates are strings, so their format is
        ''' whatever the caller passes; the proxy does not parse or check the range.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLOYALTYLEDGER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLOYALTYLEDGER(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Cf As String) As System.Data.DataSet
            ' Order C, FromDt, ToDt, Cf must follow the parameter list.
            Dim results() As Object = Me.Invoke("fvGetLOYALTYLEDGER", New Object() {C, FromDt, ToDt, Cf})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetLOYALTYLEDGERAsync(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Cf As String)
            ' Forwards with userState Nothing.
            Me.fvGetLOYALTYLEDGERAsync(C, FromDt, ToDt, Cf, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLOYALTYLEDGERAsync(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Cf As String, ByVal userState As Object)
            ' One-time creation of the fvGetLOYALTYLEDGER completion delegate.
            If (Me.fvGetLOYALTYLEDGEROperationCompleted Is Nothing) Then
                Me.fvGetLOYALTYLEDGEROperationCompleted = AddressOf Me.OnfvGetLOYALTYLEDGEROperationCompleted
            End If
            ' Non-blocking variant of fvGetLOYALTYLEDGER with the same four elements.
            Me.InvokeAsync("fvGetLOYALTYLEDGER", New Object() {C, FromDt, ToDt, Cf}, Me.fvGetLOYALTYLEDGEROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLOYALTYLEDGEROperationCompleted(ByVal arg As Object)
            ' Raises fvGetLOYALTYLEDGERCompleted only when a handler is attached.
            If (Not (Me.fvGetLOYALTYLEDGERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLOYALTYLEDGERCompleted(Me, New fvGetLOYALTYLEDGERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' First of the voucher calls sharing one signature: sCons, DVn, Vtyp, Usr and Pwd. DVn is
        ''' a Double, so a value such as 1025 is boxed into the array and written as the XML number
        ''' 1025, not as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTODRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTODRVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' The boxed Double keeps its exact value; this code neither rounds nor range-checks it
            ' before sending.
            Dim results() As Object = Me.Invoke("fvGetRPTODRVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPTODRVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with userState Nothing.
            Me.fvGetRPTODRVouAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRPTODRVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' One-time creation of the fvGetRPTODRVou completion delegate.
            If (Me.fvGetRPTODRVouOperationCompleted Is Nothing) Then
                Me.fvGetRPTODRVouOperationCompleted = AddressOf Me.OnfvGetRPTODRVouOperationCompleted
            End If
            ' Non-blocking variant with the same five elements in the same order.
            Me.InvokeAsync("fvGetRPTODRVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTODRVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTODRVouOperationCompleted(ByVal arg As Object)
            ' Raises fvGetRPTODRVouCompleted only when a handler is attached.
            If (Not (Me.fvGetRPTODRVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPTODRVouCompleted(Me, New fvGetRPTODRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same five-element signature as fvGetRPTODRVou; only the operation name differs. Calling
        ''' the wrong one reaches a different server operation with no client-side error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTOCRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTOCRVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Operation name string and function name must stay identical for the metadata lookup.
            Dim results() As Object = Me.Invoke("fvGetRPTOCRVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPTOCRVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with userState Nothing.
            Me.fvGetRPTOCRVouAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRPTOCRVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' One-time creation of the fvGetRPTOCRVou completion delegate.
            If (Me.fvGetRPTOCRVouOperationCompleted Is Nothing) Then
                Me.fvGetRPTOCRVouOperationCompleted = AddressOf Me.OnfvGetRPTOCRVouOperationCompleted
            End If
            ' Non-blocking variant of fvGetRPTOCRVou.
            Me.InvokeAsync("fvGetRPTOCRVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTOCRVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTOCRVouOperationCompleted(ByVal arg As Object)
            ' Raises fvGetRPTOCRVouCompleted only when a handler is attached.
            If (Not (Me.fvGetRPTOCRVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPTOCRVouCompleted(Me, New fvGetRPTOCRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same five-element voucher signature, sent as the fvGetRPTJvVou operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTJvVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTJvVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Positional packing: sCons, DVn, Vtyp, Usr, Pwd.
            Dim results() As Object = Me.Invoke("fvGetRPTJvVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPTJvVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with userState Nothing.
            Me.fvGetRPTJvVouAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRPTJvVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' One-time creation of the fvGetRPTJvVou completion delegate.
            If (Me.fvGetRPTJvVouOperationCompleted Is Nothing) Then
                Me.fvGetRPTJvVouOperationCompleted = AddressOf Me.OnfvGetRPTJvVouOperationCompleted
            End If
            ' Non-blocking variant of fvGetRPTJvVou.
            Me.InvokeAsync("fvGetRPTJvVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTJvVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTJvVouOperationCompleted(ByVal arg As Object)
            ' Raises fvGetRPTJvVouCompleted only when a handler is attached.
            If (Not (Me.fvGetRPTJvVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPTJvVouCompleted(Me, New fvGetRPTJvVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same five-element voucher signature, sent as the fvGetRPTMJvVou operation, distinct from
        ''' fvGetRPTJvVou by its action name alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTMJvVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTMJvVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Positional packing in declared order.
            Dim results() As Object = Me.Invoke("fvGetRPTMJvVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPTMJvVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with userState Nothing.
            Me.fvGetRPTMJvVouAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRPTMJvVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' One-time creation of the fvGetRPTMJvVou completion delegate.
            If (Me.fvGetRPTMJvVouOperationCompleted Is Nothing) Then
                Me.fvGetRPTMJvVouOperationCompleted = AddressOf Me.OnfvGetRPTMJvVouOperationCompleted
            End If
            ' Non-blocking variant of fvGetRPTMJvVou.
            Me.InvokeAsync("fvGetRPTMJvVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTMJvVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTMJvVouOperationCompleted(ByVal arg As Object)
            ' Raises fvGetRPTMJvVouCompleted only when a handler is attached.
            If (Not (Me.fvGetRPTMJvVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPTMJvVouCompleted(Me, New fvGetRPTMJvVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same five-element voucher signature, sent as the fvGetRPTMPvVou operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTMPvVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTMPvVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Positional packing in declared order.
            Dim results() As Object = Me.Invoke("fvGetRPTMPvVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPTMPvVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with userState Nothing.
            Me.fvGetRPTMPvVouAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRPTMPvVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' One-time creation of the fvGetRPTMPvVou completion delegate.
            If (Me.fvGetRPTMPvVouOperationCompleted Is Nothing) Then
                Me.fvGetRPTMPvVouOperationCompleted = AddressOf Me.OnfvGetRPTMPvVouOperationCompleted
            End If
            ' Non-blocking variant of fvGetRPTMPvVou.
            Me.InvokeAsync("fvGetRPTMPvVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTMPvVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTMPvVouOperationCompleted(ByVal arg As Object)
            ' Raises fvGetRPTMPvVouCompleted only when a handler is attached.
            If (Not (Me.fvGetRPTMPvVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPTMPvVouCompleted(Me, New fvGetRPTMPvVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same five-element voucher signature, sent as the fvGetRPTMRvVou operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTMRvVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTMRvVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Positional packing in declared order.
            Dim results() As Object = Me.Invoke("fvGetRPTMRvVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPTMRvVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with userState Nothing.
            Me.fvGetRPTMRvVouAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRPTMRvVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' One-time creation of the fvGetRPTMRvVou completion delegate.
            If (Me.fvGetRPTMRvVouOperationCompleted Is Nothing) Then
                Me.fvGetRPTMRvVouOperationCompleted = AddressOf Me.OnfvGetRPTMRvVouOperationCompleted
            End If
            ' Non-blocking variant of fvGetRPTMRvVou.
            Me.InvokeAsync("fvGetRPTMRvVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTMRvVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTMRvVouOperationCompleted(ByVal arg As Object)
            ' Raises fvGetRPTMRvVouCompleted only when a handler is attached.
            If (Not (Me.fvGetRPTMRvVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPTMRvVouCompleted(Me, New fvGetRPTMRvVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same five elements. The action URI ends in ZENNOMEX and selects a separate server operation
        ''' from fvGetRPTMRvVou.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTMRvVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTMRvVouZENNOMEX(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' The name string must match this function's full name, suffix included, or the
            ' metadata lookup fails.
            Dim results() As Object = Me.Invoke("fvGetRPTMRvVouZENNOMEX", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            ' Result handling matches the other voucher calls: element 0 cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPTMRvVouZENNOMEXAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with userState Nothing.
            Me.fvGetRPTMRvVouZENNOMEXAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRPTMRvVouZENNOMEXAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' Uses its own callback field, separate from fvGetRPTMRvVou, so each operation raises
            ' its own Completed event.
            If (Me.fvGetRPTMRvVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fvGetRPTMRvVouZENNOMEXOperationCompleted = AddressOf Me.OnfvGetRPTMRvVouZENNOMEXOperationCompleted
            End If
            ' Non-blocking variant of fvGetRPTMRvVouZENNOMEX.
            Me.InvokeAsync("fvGetRPTMRvVouZENNOMEX", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTMRvVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTMRvVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' Raises fvGetRPTMRvVouZENNOMEXCompleted only when a handler is attached.
            If (Not (Me.fvGetRPTMRvVouZENNOMEXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPTMRvVouZENNOMEXCompleted(Me, New fvGetRPTMRvVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same five elements as fvGetRPTMPvVou. The action name ends in ZENNOMEX, so this reaches
        ''' a separate server operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTMPvVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTMPvVouZENNOMEX(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Positional packing in declared order under the suffixed operation name.
            Dim results() As Object = Me.Invoke("fvGetRPTMPvVouZENNOMEX", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            ' Element 0 cast to DataSet; a null return yields Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPTMPvVouZENNOMEXAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards to the overload that takes a userState, passing Nothing.
            Me.fvGetRPTMPvVouZENNOMEXAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
    End Class
    
End Namespace
