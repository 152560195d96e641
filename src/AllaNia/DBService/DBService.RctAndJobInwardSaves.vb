' Calls remote web-service operations over SOAP, offering each operation both as a blocking call
' built on Invoke and as a non-blocking call built on InvokeAsync. A blocking call packs its
' arguments into an object array in signature order and waits for the reply. It then reads the
' return value from slot 0 and any ByRef value from slot 1. A non-blocking call creates its
' operation's SendOrPostCallback on first use, starts the request, and later that callback wraps
' the base class's InvokeCompletedEventArgs in an operation-specific args object and raises the
' matching Completed event. These cached callbacks are the only state kept here, and a
' non-blocking result reaches the caller only through the event.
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
        ''' Completion callbacks, one per remote operation, are held in these fields and stay
        ''' Nothing until the first non-blocking call to that operation builds them. Every later
        ''' call on the same instance reuses the same delegate, so overlapping calls are told apart
        ''' only by the userState each one carries.
        ''' </summary>
        Private fvGetLastRctVouOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves every fsUpdateSalesreturnAsync call on this instance; the delegate always targets
        ''' OnfsUpdateSalesreturnOperationCompleted.
        ''' </summary>
        Private fsUpdateSalesreturnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateDCreturnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvCHECKDUPPURCHASEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetacctempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddOpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCOMSUPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLEDLOCKOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddRctOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddRctIMPORTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddTjobinwardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddTjobPRODUCIONOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion event carries no caller token for telling
        ''' overlapping calls apart.
        ''' </summary>
        Public Overloads Sub fvGetLastRctVouAsync(ByVal sCons As String)
            Me.fvGetLastRctVouAsync(sCons, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLastRctVouAsync(ByVal sCons As String, ByVal userState As Object)
            ' Builds the delegate lazily, once per instance. The base class posts it through the
            ' synchronization context captured when the call started, so in a UI application the
            ' completion handler runs on the thread that began the call.
            If (Me.fvGetLastRctVouOperationCompleted Is Nothing) Then
                Me.fvGetLastRctVouOperationCompleted = AddressOf Me.OnfvGetLastRctVouOperationCompleted
            End If
            ' The string, not this method's name, selects the remote operation, and the
            ' one-element array must match that operation's parameter list by position.
            Me.InvokeAsync("fvGetLastRctVou", New Object() {sCons}, Me.fvGetLastRctVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished call, whether it succeeded, failed or was cancelled; arg is
        ''' the InvokeCompletedEventArgs the base class hands back.
        ''' </summary>
        Private Sub OnfvGetLastRctVouOperationCompleted(ByVal arg As Object)
            ' Tests the hidden delegate field behind the fvGetLastRctVouCompleted event. With no
            ' handler attached, the result and any error are silently dropped.
            If (Not (Me.fvGetLastRctVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so a server
                ' fault or transport failure shows up here in Error instead of being thrown.
                RaiseEvent fvGetLastRctVouCompleted(Me, New fvGetLastRctVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The document/literal wrapped binding sends one body element named after the operation,
        ''' with one child per parameter. The SOAP action joins the attribute's namespace with the
        ''' operation name, so renaming either string breaks the match with the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateSalesreturn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateSalesreturn(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Refdt As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Blocks until the reply arrives, and a SOAP fault or transport failure surfaces as an
            ' exception from Invoke. Because Ts is ByRef, it is both sent in the request and read
            ' back from the reply.
            Dim results() As Object = Me.Invoke("fsUpdateSalesreturn", New Object() {Ts, sCons, DT, Refdt, Usr, Decpos, acpro, acebasepro, Orddet, wusr, wpwd})
            ' results holds the return value first and then each ByRef parameter in declaration
            ' order. Ts is the only ByRef parameter, so it sits in slot 1; a reply with return
            ' value A and Ts value B yields {A, B}.
            Ts = CType(results(1),String)
            ' Slot 0 is read after Ts is written back, so by the time the caller sees the return
            ' value its Ts variable already holds the server's version.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The non-blocking form takes Ts ByVal, so the server's updated Ts reaches the caller only
        ''' through the Results carried by fsUpdateSalesreturnCompleted, never through this
        ''' argument.
        ''' </summary>
        Public Overloads Sub fsUpdateSalesreturnAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Refdt As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fsUpdateSalesreturnAsync(Ts, sCons, DT, Refdt, Usr, Decpos, acpro, acebasepro, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fsUpdateSalesreturnAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Refdt As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fsUpdateSalesreturnOperationCompleted Is Nothing) Then
                Me.fsUpdateSalesreturnOperationCompleted = AddressOf Me.OnfsUpdateSalesreturnOperationCompleted
            End If
            ' Array order must stay identical to the synchronous fsUpdateSalesreturn signature,
            ' because the base class maps values to the operation's parameters by position.
            Me.InvokeAsync("fsUpdateSalesreturn", New Object() {Ts, sCons, DT, Refdt, Usr, Decpos, acpro, acebasepro, Orddet, wusr, wpwd}, Me.fsUpdateSalesreturnOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateSalesreturnOperationCompleted(ByVal arg As Object)
            ' With no handler on fsUpdateSalesreturnCompleted, both the returned string and the
            ' new Ts are lost.
            If (Not (Me.fsUpdateSalesreturnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped Results array keeps the same layout as the blocking call: the return
                ' string in slot 0 and Ts in slot 1.
                RaiseEvent fsUpdateSalesreturnCompleted(Me, New fsUpdateSalesreturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same binding and in-out Ts as fsUpdateSalesreturn but drops Refdt, acpro and
        ''' acebasepro, leaving eight parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateDCreturn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateDCreturn(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Decpos is an Integer and is serialized as an XML number; all other inputs travel as
            ' strings exactly as the caller formatted them.
            Dim results() As Object = Me.Invoke("fsUpdateDCreturn", New Object() {Ts, sCons, DT, Usr, Decpos, Orddet, wusr, wpwd})
            ' Ts is again the only ByRef parameter, so its new value sits in slot 1.
            Ts = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Here Ts is passed by value, so the updated Ts is reachable only through the completion
        ''' event.
        ''' </summary>
        Public Overloads Sub fsUpdateDCreturnAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fsUpdateDCreturnAsync(Ts, sCons, DT, Usr, Decpos, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fsUpdateDCreturnAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fsUpdateDCreturnOperationCompleted Is Nothing) Then
                Me.fsUpdateDCreturnOperationCompleted = AddressOf Me.OnfsUpdateDCreturnOperationCompleted
            End If
            ' The eight values must keep the order Ts, sCons, DT, Usr, Decpos, Orddet, wusr, wpwd
            ' to match fsUpdateDCreturn.
            Me.InvokeAsync("fsUpdateDCreturn", New Object() {Ts, sCons, DT, Usr, Decpos, Orddet, wusr, wpwd}, Me.fsUpdateDCreturnOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateDCreturnOperationCompleted(ByVal arg As Object)
            ' Skips building the args object when nobody listens to fsUpdateDCreturnCompleted.
            If (Not (Me.fsUpdateDCreturnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateDCreturnCompleted(Me, New fsUpdateDCreturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has only ByVal parameters, so the reply carries nothing beyond the returned DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvCHECKDUPPURCHASE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvCHECKDUPPURCHASE(ByVal sConnStr As String, ByVal SUPCOD As String, ByVal BDT As String, ByVal BILLNO As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' BDT is sent as a string, so any date format is whatever the caller built, and this
            ' proxy does no conversion.
            Dim results() As Object = Me.Invoke("fvCHECKDUPPURCHASE", New Object() {sConnStr, SUPCOD, BDT, BILLNO, wusr, wpwd})
            ' The DataSet is rebuilt from the reply XML, so it is a new object on the client side.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvCHECKDUPPURCHASEAsync(ByVal sConnStr As String, ByVal SUPCOD As String, ByVal BDT As String, ByVal BILLNO As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with a Nothing userState, like every short overload in this class.
            Me.fvCHECKDUPPURCHASEAsync(sConnStr, SUPCOD, BDT, BILLNO, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvCHECKDUPPURCHASEAsync(ByVal sConnStr As String, ByVal SUPCOD As String, ByVal BDT As String, ByVal BILLNO As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvCHECKDUPPURCHASEOperationCompleted Is Nothing) Then
                Me.fvCHECKDUPPURCHASEOperationCompleted = AddressOf Me.OnfvCHECKDUPPURCHASEOperationCompleted
            End If
            ' Six values in signature order; sConnStr takes the first position that other
            ' operations give to sCons.
            Me.InvokeAsync("fvCHECKDUPPURCHASE", New Object() {sConnStr, SUPCOD, BDT, BILLNO, wusr, wpwd}, Me.fvCHECKDUPPURCHASEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvCHECKDUPPURCHASEOperationCompleted(ByVal arg As Object)
            ' Without a handler, the duplicate-check DataSet is discarded unread.
            If (Not (Me.fvCHECKDUPPURCHASECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvCHECKDUPPURCHASECompleted(Me, New fvCHECKDUPPURCHASECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RsDet is ByRef: the caller's DataSet is serialized into the request, and the variable is
        ''' then pointed at a second DataSet read from the reply. The object originally passed is
        ''' not written to by this method; only the caller's reference is replaced.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetacctemp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetacctemp(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' RsDet is the third input but comes back as the second output, because outputs list
            ' the return value first and then the ByRef parameters.
            Dim results() As Object = Me.Invoke("fvGetacctemp", New Object() {sCons, DVn, RsDet, wusr, wpwd})
            ' Slot 1 is RsDet, the only ByRef parameter, and it is assigned before the return
            ' value is read.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Because RsDet is ByVal here, the caller still holds the DataSet it passed in after
        ''' completion; the server's replacement arrives only in the event's Results.
        ''' </summary>
        Public Overloads Sub fvGetacctempAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetacctempAsync(sCons, DVn, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetacctempAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetacctempOperationCompleted Is Nothing) Then
                Me.fvGetacctempOperationCompleted = AddressOf Me.OnfvGetacctempOperationCompleted
            End If
            ' DVn is a Double and is sent as an XML number; the order sCons, DVn, RsDet, wusr,
            ' wpwd must match fvGetacctemp.
            Me.InvokeAsync("fvGetacctemp", New Object() {sCons, DVn, RsDet, wusr, wpwd}, Me.fvGetacctempOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetacctempOperationCompleted(ByVal arg As Object)
            ' Without a handler, both returned DataSets are dropped.
            If (Not (Me.fvGetacctempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetacctempCompleted(Me, New fvGetacctempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a Double and has no ByRef parameters, so Ts is input only here, unlike in
        ''' fsUpdateSalesreturn and fsUpdateDCreturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddOp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddOp(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' With no ByRef parameters, the reply holds just one value, in slot 0.
            Dim results() As Object = Me.Invoke("fbAddOp", New Object() {Ts, sCons, Orddet, wusr, wpwd})
            ' The deserializer produces a boxed Double, and CType unboxes it.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fbAddOpAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddOpAsync(Ts, sCons, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' A second call started before the first completes reuses the same callback, and the
        ''' handler has to use userState to tell the two Double results apart.
        ''' </summary>
        Public Overloads Sub fbAddOpAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddOpOperationCompleted Is Nothing) Then
                Me.fbAddOpOperationCompleted = AddressOf Me.OnfbAddOpOperationCompleted
            End If
            Me.InvokeAsync("fbAddOp", New Object() {Ts, sCons, Orddet, wusr, wpwd}, Me.fbAddOpOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddOpOperationCompleted(ByVal arg As Object)
            ' With no handler, the Double result of the non-blocking call is lost.
            If (Not (Me.fbAddOpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddOpCompleted(Me, New fbAddOpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same shape as fvGetacctemp except that the key is the string sCode rather than a
        ''' Double, with RsDet again in-out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCOMSUP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCOMSUP(ByVal sCons As String, ByVal sCode As String, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' RsDet is serialized into the request even when the caller only wants the returned
            ' copy.
            Dim results() As Object = Me.Invoke("fvGetCOMSUP", New Object() {sCons, sCode, RsDet, wusr, wpwd})
            ' Replaces the caller's RsDet reference with the reply's second DataSet.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' RsDet is ByVal here, so the returned copy is available only through
        ''' fvGetCOMSUPCompleted.
        ''' </summary>
        Public Overloads Sub fvGetCOMSUPAsync(ByVal sCons As String, ByVal sCode As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetCOMSUPAsync(sCons, sCode, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetCOMSUPAsync(ByVal sCons As String, ByVal sCode As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetCOMSUPOperationCompleted Is Nothing) Then
                Me.fvGetCOMSUPOperationCompleted = AddressOf Me.OnfvGetCOMSUPOperationCompleted
            End If
            ' Keeps the same positional order as the blocking fvGetCOMSUP.
            Me.InvokeAsync("fvGetCOMSUP", New Object() {sCons, sCode, RsDet, wusr, wpwd}, Me.fvGetCOMSUPOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCOMSUPOperationCompleted(ByVal arg As Object)
            ' Results carry the return DataSet in slot 0 and the new RsDet in slot 1.
            If (Not (Me.fvGetCOMSUPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetCOMSUPCompleted(Me, New fvGetCOMSUPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Matches fvGetCOMSUP parameter for parameter; only the operation name in the attribute
        ''' and in the Invoke string tells the two apart on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLEDLOCK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLEDLOCK(ByVal sCons As String, ByVal sCode As String, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Using the wrong name string here would silently call the other operation, since both
            ' accept the same argument list.
            Dim results() As Object = Me.Invoke("fvGetLEDLOCK", New Object() {sCons, sCode, RsDet, wusr, wpwd})
            ' Slot 1 again holds the replacement RsDet.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with userState Nothing.
        ''' </summary>
        Public Overloads Sub fvGetLEDLOCKAsync(ByVal sCons As String, ByVal sCode As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetLEDLOCKAsync(sCons, sCode, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLEDLOCKAsync(ByVal sCons As String, ByVal sCode As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetLEDLOCKOperationCompleted Is Nothing) Then
                Me.fvGetLEDLOCKOperationCompleted = AddressOf Me.OnfvGetLEDLOCKOperationCompleted
            End If
            ' The array matches fvGetLEDLOCK's order, which also matches fvGetCOMSUP.
            Me.InvokeAsync("fvGetLEDLOCK", New Object() {sCons, sCode, RsDet, wusr, wpwd}, Me.fvGetLEDLOCKOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLEDLOCKOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when fvGetLEDLOCKCompleted has no subscriber.
            If (Not (Me.fvGetLEDLOCKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLEDLOCKCompleted(Me, New fvGetLEDLOCKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds the string Adjdet after Orddet; both go to the server as plain strings in whatever
        ''' layout the caller built.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddRct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddRct(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Six inputs, no ByRef parameters, so the reply holds only the Double in slot 0.
            Dim results() As Object = Me.Invoke("fbAddRct", New Object() {Ts, sCons, Orddet, Adjdet, wusr, wpwd})
            ' Unboxes the Double result from slot 0.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so overlapping calls cannot be distinguished in the
        ''' handler.
        ''' </summary>
        Public Overloads Sub fbAddRctAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddRctAsync(Ts, sCons, Orddet, Adjdet, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbAddRctAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddRctOperationCompleted Is Nothing) Then
                Me.fbAddRctOperationCompleted = AddressOf Me.OnfbAddRctOperationCompleted
            End If
            ' Order Ts, sCons, Orddet, Adjdet, wusr, wpwd must stay aligned with fbAddRct.
            Me.InvokeAsync("fbAddRct", New Object() {Ts, sCons, Orddet, Adjdet, wusr, wpwd}, Me.fbAddRctOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddRctOperationCompleted(ByVal arg As Object)
            ' No handler means the Double result of the receipt call is discarded.
            If (Not (Me.fbAddRctCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddRctCompleted(Me, New fbAddRctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has exactly the same signature as fbAddRct, so the choice between them rests only on the
        ''' operation name in the attribute and in the Invoke string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddRctIMPORT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddRctIMPORT(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Invoke is given its own name string even though the argument array is shaped like
            ' fbAddRct's.
            Dim results() As Object = Me.Invoke("fbAddRctIMPORT", New Object() {Ts, sCons, Orddet, Adjdet, wusr, wpwd})
            ' Slot 0 holds the Double return value, and there are no further slots.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fbAddRctIMPORTAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddRctIMPORTAsync(Ts, sCons, Orddet, Adjdet, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily builds the callback for this operation, separate from the one used by fbAddRct.
        ''' </summary>
        Public Overloads Sub fbAddRctIMPORTAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddRctIMPORTOperationCompleted Is Nothing) Then
                Me.fbAddRctIMPORTOperationCompleted = AddressOf Me.OnfbAddRctIMPORTOperationCompleted
            End If
            Me.InvokeAsync("fbAddRctIMPORT", New Object() {Ts, sCons, Orddet, Adjdet, wusr, wpwd}, Me.fbAddRctIMPORTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddRctIMPORTOperationCompleted(ByVal arg As Object)
            ' Raises fbAddRctIMPORTCompleted only when a handler is attached.
            If (Not (Me.fbAddRctIMPORTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddRctIMPORTCompleted(Me, New fbAddRctIMPORTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same five inputs as fbAddOp and returns a Double, with Ts input only.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddTjobinward", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddTjobinward(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' No ByRef parameters, so only slot 0 is filled.
            Dim results() As Object = Me.Invoke("fbAddTjobinward", New Object() {Ts, sCons, Orddet, wusr, wpwd})
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fbAddTjobinwardAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddTjobinwardAsync(Ts, sCons, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own cached callback field, created on the first call.
        ''' </summary>
        Public Overloads Sub fbAddTjobinwardAsync(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddTjobinwardOperationCompleted Is Nothing) Then
                Me.fbAddTjobinwardOperationCompleted = AddressOf Me.OnfbAddTjobinwardOperationCompleted
            End If
            ' Order Ts, sCons, Orddet, wusr, wpwd matches the blocking fbAddTjobinward.
            Me.InvokeAsync("fbAddTjobinward", New Object() {Ts, sCons, Orddet, wusr, wpwd}, Me.fbAddTjobinwardOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddTjobinwardOperationCompleted(ByVal arg As Object)
            ' A missing handler drops the result, including any error.
            If (Not (Me.fbAddTjobinwardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddTjobinwardCompleted(Me, New fbAddTjobinwardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Inserts the string Pmcod and the Double Pmid between sCons and Orddet; both forms must
        ''' keep them in that position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddTjobPRODUCION", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddTjobPRODUCION(ByVal Ts As String, ByVal sCons As String, ByVal Pmcod As String, ByVal Pmid As Double, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As Double
            ' Seven inputs are sent, and Pmid is serialized as an XML number.
            Dim results() As Object = Me.Invoke("fbAddTjobPRODUCION", New Object() {Ts, sCons, Pmcod, Pmid, Orddet, wusr, wpwd})
            ' Unboxes the Double return value from slot 0.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fbAddTjobPRODUCIONAsync(ByVal Ts As String, ByVal sCons As String, ByVal Pmcod As String, ByVal Pmid As Double, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddTjobPRODUCIONAsync(Ts, sCons, Pmcod, Pmid, Orddet, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbAddTjobPRODUCIONAsync(ByVal Ts As String, ByVal sCons As String, ByVal Pmcod As String, ByVal Pmid As Double, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddTjobPRODUCIONOperationCompleted Is Nothing) Then
                Me.fbAddTjobPRODUCIONOperationCompleted = AddressOf Me.OnfbAddTjobPRODUCIONOperationCompleted
            End If
            ' Array order Ts, sCons, Pmcod, Pmid, Orddet, wusr, wpwd must mirror
            ' fbAddTjobPRODUCION, or the base class will bind values to the wrong parameters.
            Me.InvokeAsync("fbAddTjobPRODUCION", New Object() {Ts, sCons, Pmcod, Pmid, Orddet, wusr, wpwd}, Me.fbAddTjobPRODUCIONOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddTjobPRODUCIONOperationCompleted(ByVal arg As Object)
            ' Skips raising fbAddTjobPRODUCIONCompleted when no handler is attached.
            If (Not (Me.fbAddTjobPRODUCIONCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged, so a handler has to check
                ' Error and Cancelled before reading the Double result.
                RaiseEvent fbAddTjobPRODUCIONCompleted(Me, New fbAddTjobPRODUCIONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
