' Client methods that call remote SOAP operations and return their replies, mostly as DataSets and
' once as a String. Each operation has a blocking method that calls Invoke and casts the first
' reply value, plus Async overloads that start InvokeAsync and return at once. For the Async path,
' a private callback field per operation is bound on first use to a private handler; the base
' class calls that handler when the request ends, and it wraps the outcome in an
' operation-specific event args object and raises the matching Completed event. Callers must
' attach their Completed handler before starting an Async call, because the handler drops the
' outcome when no one is listening. The short Async overloads forward Nothing as userState to the
' longer overload.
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
        ''' Completion callback for ClosingcreationAsync. It stays Nothing until the first Async
        ''' call on this instance, then that one delegate is reused for every later call.
        ''' </summary>
        Private ClosingcreationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These fields play the same role for the operation in their names. Each one is shared by
        ''' all Async calls of that operation on this proxy instance.
        ''' </summary>
        Private LEDGERCLOSINGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ADD_PDCSETOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBillHeadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLOCRETURNOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RPT_LOCISSUEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RPT_VANCOLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RPT_VANBILLREGISTEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetQUOTEHeadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CHECK_LPOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetimportPurchaseDetailedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetImportPurregOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Overloads Sub ClosingcreationAsync(ByVal Scon As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binding only when the field is Nothing creates one delegate per instance instead of
            ' a new one per call. Later calls pass the same callback to InvokeAsync.
            If (Me.ClosingcreationOperationCompleted Is Nothing) Then
                Me.ClosingcreationOperationCompleted = AddressOf Me.OnClosingcreationOperationCompleted
            End If
            ' InvokeAsync finds the operation's SOAP metadata by this name string on the proxy
            ' type, so the string must match the method name exactly. The array must follow the
            ' declared order Scon, Dt, wusr, wpwd, because values are serialized by position.
            ' userState comes back unchanged in the completed event, which lets callers tell
            ' overlapping requests apart.
            Me.InvokeAsync("Closingcreation", New Object() {Scon, Dt, wusr, wpwd}, Me.ClosingcreationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this when an InvokeAsync request finishes. It passes an
        ''' InvokeCompletedEventArgs as arg, which is why the cast below is made without a check.
        ''' </summary>
        Private Sub OnClosingcreationOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply, including any error, is discarded without
            ' notice. Attach a handler before calling the Async method so that a fast reply is not
            ' lost.
            If (Not (Me.ClosingcreationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any fault or transport exception instead of throwing it, Cancelled
                ' marks a cancelled call, and Results holds the reply values. All four are passed
                ' on so the event handler sees the same outcome the base class recorded.
                RaiseEvent ClosingcreationCompleted(Me, New ClosingcreationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LEDGERCLOSING", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LEDGERCLOSING(ByVal Scon As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Invoke blocks the calling thread until the reply arrives. A fault returned by the
            ' server is thrown as a SoapException, and network failures are thrown as well, so
            ' callers need their own error handling here.
            Dim results() As Object = Me.Invoke("LEDGERCLOSING", New Object() {Scon, Dt, wusr, wpwd})
            ' A wrapped response with one return value gives a one-element array, so results(0) is
            ' the DataSet. A nil reply yields Nothing, and a value of another type raises
            ' InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LEDGERCLOSINGAsync(ByVal Scon As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String)
            ' Passing Nothing as userState means the completed event cannot tell this call apart
            ' from another LEDGERCLOSING call still in progress on the same proxy.
            Me.LEDGERCLOSINGAsync(Scon, Dt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LEDGERCLOSINGAsync(ByVal Scon As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.LEDGERCLOSINGOperationCompleted Is Nothing) Then
                Me.LEDGERCLOSINGOperationCompleted = AddressOf Me.OnLEDGERCLOSINGOperationCompleted
            End If
            ' Returns immediately. The DataSet, or the error, arrives later through
            ' LEDGERCLOSINGCompleted, raised by the handler below.
            Me.InvokeAsync("LEDGERCLOSING", New Object() {Scon, Dt, wusr, wpwd}, Me.LEDGERCLOSINGOperationCompleted, userState)
        End Sub
        
        Private Sub OnLEDGERCLOSINGOperationCompleted(ByVal arg As Object)
            ' The same guard as in the other handlers applies: without a subscriber, the
            ' LEDGERCLOSING outcome is discarded.
            If (Not (Me.LEDGERCLOSINGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LEDGERCLOSINGCompleted(Me, New LEDGERCLOSINGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ADD_PDCSET", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ADD_PDCSET(ByVal X As String, ByVal BNKCOD As String, ByVal BNKID As Double, ByVal INCOD As String, ByVal INID As Double, ByVal OUTCOD As String, ByVal OUTID As Double, ByVal wusr As String, ByVal wpwd As String) As String
            ' Five strings and three Doubles go into the array in declared order. If BNKID and
            ' INID, both Double, were swapped here, the code would still compile and send, but
            ' each value would travel under the other's element name.
            Dim results() As Object = Me.Invoke("ADD_PDCSET", New Object() {X, BNKCOD, BNKID, INCOD, INID, OUTCOD, OUTID, wusr, wpwd})
            ' Unlike the DataSet-returning operations, this reply is cast to String. A nil reply
            ' gives Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ADD_PDCSETAsync(ByVal X As String, ByVal BNKCOD As String, ByVal BNKID As Double, ByVal INCOD As String, ByVal INID As Double, ByVal OUTCOD As String, ByVal OUTID As Double, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState. Completion is reported only through the
            ' ADD_PDCSETCompleted event.
            Me.ADD_PDCSETAsync(X, BNKCOD, BNKID, INCOD, INID, OUTCOD, OUTID, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ADD_PDCSETAsync(ByVal X As String, ByVal BNKCOD As String, ByVal BNKID As Double, ByVal INCOD As String, ByVal INID As Double, ByVal OUTCOD As String, ByVal OUTID As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.ADD_PDCSETOperationCompleted Is Nothing) Then
                Me.ADD_PDCSETOperationCompleted = AddressOf Me.OnADD_PDCSETOperationCompleted
            End If
            ' The nine values are sent in the same order as the blocking call, so both forms send
            ' identical requests.
            Me.InvokeAsync("ADD_PDCSET", New Object() {X, BNKCOD, BNKID, INCOD, INID, OUTCOD, OUTID, wusr, wpwd}, Me.ADD_PDCSETOperationCompleted, userState)
        End Sub
        
        Private Sub OnADD_PDCSETOperationCompleted(ByVal arg As Object)
            If (Not (Me.ADD_PDCSETCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args built here are what subscribers read for the String reply or for
                ' Error.
                RaiseEvent ADD_PDCSETCompleted(Me, New ADD_PDCSETCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBillHead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBillHead(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' sCons, sBillno, sType and sBrcod are sent as text without checks on this side. For
            ' example, an empty sBillno is still sent, and the server decides what comes back.
            Dim results() As Object = Me.Invoke("fvGetBillHead", New Object() {sCons, sBillno, sType, sBrcod, wusr, wpwd})
            ' A nil reply gives Nothing here. Callers should check for Nothing before reading
            ' Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBillHeadAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Short form with Nothing as userState. Use the longer overload when several bill-head
            ' requests may be in progress at once.
            Me.fvGetBillHeadAsync(sCons, sBillno, sType, sBrcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBillHeadAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetBillHeadOperationCompleted Is Nothing) Then
                Me.fvGetBillHeadOperationCompleted = AddressOf Me.OnfvGetBillHeadOperationCompleted
            End If
            ' The array order sCons, sBillno, sType, sBrcod, wusr, wpwd must stay in step with the
            ' blocking method above, because both map values to elements by position.
            Me.InvokeAsync("fvGetBillHead", New Object() {sCons, sBillno, sType, sBrcod, wusr, wpwd}, Me.fvGetBillHeadOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBillHeadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBillHeadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the thread or context captured by InvokeAsync, so a UI subscriber can
                ' normally touch controls directly.
                RaiseEvent fvGetBillHeadCompleted(Me, New fvGetBillHeadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLOCRETURN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLOCRETURN(ByVal sCons As String, ByVal Locid As Double, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Locid is a Double, so a whole number such as 5 is written as the XML double 5. A
            ' fractional value is sent as it is, not rounded.
            Dim results() As Object = Me.Invoke("fvGetLOCRETURN", New Object() {sCons, Locid, sBrcod, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLOCRETURNAsync(ByVal sCons As String, ByVal Locid As Double, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState, like the other short overloads.
            Me.fvGetLOCRETURNAsync(sCons, Locid, sBrcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLOCRETURNAsync(ByVal sCons As String, ByVal Locid As Double, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetLOCRETURNOperationCompleted Is Nothing) Then
                Me.fvGetLOCRETURNOperationCompleted = AddressOf Me.OnfvGetLOCRETURNOperationCompleted
            End If
            ' Same values and order as the blocking fvGetLOCRETURN, so the async request matches
            ' the synchronous one.
            Me.InvokeAsync("fvGetLOCRETURN", New Object() {sCons, Locid, sBrcod, wusr, wpwd}, Me.fvGetLOCRETURNOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLOCRETURNOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLOCRETURNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so subscribers should check them before
                ' reading the result.
                RaiseEvent fvGetLOCRETURNCompleted(Me, New fvGetLOCRETURNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RPT_LOCISSUE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RPT_LOCISSUE(ByVal sCons As String, ByVal Vn As Double, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Vn is a Double, like Locid in other operations, and is serialized as an XML double
            ' without conversion here.
            Dim results() As Object = Me.Invoke("RPT_LOCISSUE", New Object() {sCons, Vn, sBrcod, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RPT_LOCISSUEAsync(ByVal sCons As String, ByVal Vn As Double, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.RPT_LOCISSUEAsync(sCons, Vn, sBrcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RPT_LOCISSUEAsync(ByVal sCons As String, ByVal Vn As Double, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.RPT_LOCISSUEOperationCompleted Is Nothing) Then
                Me.RPT_LOCISSUEOperationCompleted = AddressOf Me.OnRPT_LOCISSUEOperationCompleted
            End If
            ' Starts the request and returns. The DataSet is delivered through
            ' RPT_LOCISSUECompleted, or dropped if no one is subscribed.
            Me.InvokeAsync("RPT_LOCISSUE", New Object() {sCons, Vn, sBrcod, wusr, wpwd}, Me.RPT_LOCISSUEOperationCompleted, userState)
        End Sub
        
        Private Sub OnRPT_LOCISSUEOperationCompleted(ByVal arg As Object)
            If (Not (Me.RPT_LOCISSUECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RPT_LOCISSUECompleted(Me, New RPT_LOCISSUECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RPT_VANCOL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RPT_VANCOL(ByVal sCons As String, ByVal Vn As Double, ByVal sBrcod As String, ByVal Locid As Double, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The order here is sCons, Vn, sBrcod, Locid, which differs from fvGetLOCRETURN, where
            ' Locid comes second. Keep this array in this method's own parameter order.
            Dim results() As Object = Me.Invoke("RPT_VANCOL", New Object() {sCons, Vn, sBrcod, Locid, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RPT_VANCOLAsync(ByVal sCons As String, ByVal Vn As Double, ByVal sBrcod As String, ByVal Locid As Double, ByVal wusr As String, ByVal wpwd As String)
            Me.RPT_VANCOLAsync(sCons, Vn, sBrcod, Locid, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RPT_VANCOLAsync(ByVal sCons As String, ByVal Vn As Double, ByVal sBrcod As String, ByVal Locid As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.RPT_VANCOLOperationCompleted Is Nothing) Then
                Me.RPT_VANCOLOperationCompleted = AddressOf Me.OnRPT_VANCOLOperationCompleted
            End If
            ' Must repeat the blocking method's order exactly. Moving Locid before sBrcod would
            ' send the Double under the sBrcod element.
            Me.InvokeAsync("RPT_VANCOL", New Object() {sCons, Vn, sBrcod, Locid, wusr, wpwd}, Me.RPT_VANCOLOperationCompleted, userState)
        End Sub
        
        Private Sub OnRPT_VANCOLOperationCompleted(ByVal arg As Object)
            If (Not (Me.RPT_VANCOLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class outcome for RPT_VANCOLCompleted subscribers.
                RaiseEvent RPT_VANCOLCompleted(Me, New RPT_VANCOLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RPT_VANBILLREGISTER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RPT_VANBILLREGISTER(ByVal sCons As String, ByVal Locid As Double, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Takes the same arguments in the same order as fvGetLOCRETURN but calls a different
            ' operation. Only the name string and the SOAP action tell them apart.
            Dim results() As Object = Me.Invoke("RPT_VANBILLREGISTER", New Object() {sCons, Locid, sBrcod, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RPT_VANBILLREGISTERAsync(ByVal sCons As String, ByVal Locid As Double, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.RPT_VANBILLREGISTERAsync(sCons, Locid, sBrcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RPT_VANBILLREGISTERAsync(ByVal sCons As String, ByVal Locid As Double, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.RPT_VANBILLREGISTEROperationCompleted Is Nothing) Then
                Me.RPT_VANBILLREGISTEROperationCompleted = AddressOf Me.OnRPT_VANBILLREGISTEROperationCompleted
            End If
            ' The callback field is bound before this call, so the handler below always exists by
            ' the time the request completes.
            Me.InvokeAsync("RPT_VANBILLREGISTER", New Object() {sCons, Locid, sBrcod, wusr, wpwd}, Me.RPT_VANBILLREGISTEROperationCompleted, userState)
        End Sub
        
        Private Sub OnRPT_VANBILLREGISTEROperationCompleted(ByVal arg As Object)
            If (Not (Me.RPT_VANBILLREGISTERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Without a subscriber, this report's outcome is discarded without notice.
                RaiseEvent RPT_VANBILLREGISTERCompleted(Me, New RPT_VANBILLREGISTERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetQUOTEHead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetQUOTEHead(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Same argument list as fvGetBillHead, sent to fvGetQUOTEHead. Only the name string
            ' and the SOAP action differ, so a copy-and-paste change must update both.
            Dim results() As Object = Me.Invoke("fvGetQUOTEHead", New Object() {sCons, sBillno, sType, sBrcod, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetQUOTEHeadAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetQUOTEHeadAsync(sCons, sBillno, sType, sBrcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetQUOTEHeadAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetQUOTEHeadOperationCompleted Is Nothing) Then
                Me.fvGetQUOTEHeadOperationCompleted = AddressOf Me.OnfvGetQUOTEHeadOperationCompleted
            End If
            ' The array order matches the blocking call, so both forms send the same request.
            Me.InvokeAsync("fvGetQUOTEHead", New Object() {sCons, sBillno, sType, sBrcod, wusr, wpwd}, Me.fvGetQUOTEHeadOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetQUOTEHeadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetQUOTEHeadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed to the typed args unchanged.
                RaiseEvent fvGetQUOTEHeadCompleted(Me, New fvGetQUOTEHeadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CHECK_LPO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CHECK_LPO(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Sends three strings plus wusr and wpwd, with no sType argument, unlike the head
            ' lookups above. The reply is still a DataSet.
            Dim results() As Object = Me.Invoke("CHECK_LPO", New Object() {sCons, sBillno, sBrcod, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CHECK_LPOAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.CHECK_LPOAsync(sCons, sBillno, sBrcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CHECK_LPOAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.CHECK_LPOOperationCompleted Is Nothing) Then
                Me.CHECK_LPOOperationCompleted = AddressOf Me.OnCHECK_LPOOperationCompleted
            End If
            ' Returns at once. The reply comes through CHECK_LPOCompleted.
            Me.InvokeAsync("CHECK_LPO", New Object() {sCons, sBillno, sBrcod, wusr, wpwd}, Me.CHECK_LPOOperationCompleted, userState)
        End Sub
        
        Private Sub OnCHECK_LPOOperationCompleted(ByVal arg As Object)
            If (Not (Me.CHECK_LPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CHECK_LPOCompleted(Me, New CHECK_LPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetimportPurchaseDetailed", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetimportPurchaseDetailed(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Dtfr and Dtto are plain strings, so the date format the server expects is not
            ' enforced here. Wsname and WsPwd sit in the places that wusr and wpwd hold in the
            ' other operations.
            Dim results() As Object = Me.Invoke("fvGetimportPurchaseDetailed", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            ' As elsewhere, a nil reply gives Nothing and a non-DataSet value raises
            ' InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetimportPurchaseDetailedAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetimportPurchaseDetailedAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetimportPurchaseDetailedAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetimportPurchaseDetailedOperationCompleted Is Nothing) Then
                Me.fvGetimportPurchaseDetailedOperationCompleted = AddressOf Me.OnfvGetimportPurchaseDetailedOperationCompleted
            End If
            ' Same six values in the same order as the blocking method. Scon, Dtfr, Dtto, Brcod,
            ' Wsname, WsPwd is the order the server sees.
            Me.InvokeAsync("fvGetimportPurchaseDetailed", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetimportPurchaseDetailedOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetimportPurchaseDetailedOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetimportPurchaseDetailedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reports the outcome to fvGetimportPurchaseDetailedCompleted subscribers,
                ' including any error.
                RaiseEvent fvGetimportPurchaseDetailedCompleted(Me, New fvGetimportPurchaseDetailedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetImportPurreg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetImportPurreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Same parameters and order as fvGetimportPurchaseDetailed, sent to a different
            ' operation name.
            Dim results() As Object = Me.Invoke("fvGetImportPurreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetImportPurregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetImportPurregAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetImportPurregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetImportPurregOperationCompleted Is Nothing) Then
                Me.fvGetImportPurregOperationCompleted = AddressOf Me.OnfvGetImportPurregOperationCompleted
            End If
            ' The callback field is bound lazily above and reused for later calls on this
            ' instance.
            Me.InvokeAsync("fvGetImportPurreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetImportPurregOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetImportPurregOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetImportPurregCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Without a subscriber, the fvGetImportPurreg outcome is discarded.
                RaiseEvent fvGetImportPurregCompleted(Me, New fvGetImportPurregCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTFRBillHead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTFRBillHead(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Same argument list as fvGetBillHead and fvGetQUOTEHead. Only the operation name and
            ' the SOAP action differ.
            Dim results() As Object = Me.Invoke("fvGetTFRBillHead", New Object() {sCons, sBillno, sType, sBrcod, wusr, wpwd})
            ' A nil reply yields Nothing, so callers should check before using Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetTFRBillHeadAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState, as the other short overloads do, so the
            ' completed notification carries no caller tag.
            Me.fvGetTFRBillHeadAsync(sCons, sBillno, sType, sBrcod, wusr, wpwd, Nothing)
        End Sub
        
    End Class
    
End Namespace
