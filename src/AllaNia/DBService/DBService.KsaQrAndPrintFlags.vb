Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' These attributes form the wire contract, and every method below follows the same
        ''' pattern. The SOAP action URI and the request and response namespaces must match what the
        ''' service publishes. With Literal use and the Wrapped style, the request element is named
        ''' after the method and each child element is named after a parameter. Renaming a method or
        ''' a parameter changes the XML sent, so the service would no longer bind it, even though
        ''' the Visual Basic still compiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptEINVbillKSA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptEINVbillKSA(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Unit As Integer) As System.Data.DataSet
            ' Invoke looks up this method by the name string and serializes the object array by
            ' position against this method's parameter list. The array must keep the exact order
            ' and count of the signature. A server fault surfaces here as a SoapException, and a
            ' transport failure as a WebException. The call blocks the calling thread until the
            ' reply arrives or the Timeout elapses, so on a Windows Forms UI thread the form stops
            ' responding meanwhile.
            Dim results() As Object = Me.Invoke("fvRptEINVbillKSA", New Object() {sConnStr, Billno, Brcod, Typ, Unit})
            ' The DataSet is rebuilt from the response XML as a new object. Edits made to it stay
            ' local and never reach the service.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Neither Async overload for fvRptEINVbillKSA carries a SoapDocumentMethodAttribute.
        ''' InvokeAsync finds the operation through the name string "fvRptEINVbillKSA" and uses the
        ''' attributes on the synchronous method of that name. Because of that, the action URI,
        ''' namespaces and element names on the wire are the same for both call styles. Changing the
        ''' synchronous method's attribute or parameter names changes the asynchronous request too.
        ''' </summary>
        Public Overloads Sub fvRptEINVbillKSAAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Unit As Integer)
            ' This overload passes Nothing as userState. A caller with several of these calls
            ' pending at once needs the other overload to tell the completions apart, because
            ' UserState is handed back unchanged in the event args.
            Me.fvRptEINVbillKSAAsync(sConnStr, Billno, Brcod, Typ, Unit, Nothing)
        End Sub
        
        Public Overloads Sub fvRptEINVbillKSAAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Unit As Integer, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and then reused
            ' for every later call of this operation.
            If (Me.fvRptEINVbillKSAOperationCompleted Is Nothing) Then
                Me.fvRptEINVbillKSAOperationCompleted = AddressOf Me.OnfvRptEINVbillKSAOperationCompleted
            End If
            ' InvokeAsync returns at once. Completion is posted through the synchronization
            ' context current at this call. If the call starts on the UI thread, the completed
            ' event is raised on the UI thread, and handlers there can touch controls directly.
            Me.InvokeAsync("fvRptEINVbillKSA", New Object() {sConnStr, Billno, Brcod, Typ, Unit}, Me.fvRptEINVbillKSAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this through the delegate stored in
        ''' fvRptEINVbillKSAOperationCompleted, once for each InvokeAsync call of this operation, on
        ''' the synchronization context captured when that call started.
        ''' </summary>
        Private Sub OnfvRptEINVbillKSAOperationCompleted(ByVal arg As Object)
            ' The field with the Event suffix is the hidden field Visual Basic creates behind the
            ' fvRptEINVbillKSACompleted event. When nothing is subscribed, the argument is never
            ' cast and no event args are built. The result, and any error or cancellation from
            ' that call, is dropped without notice.
            If (Not (Me.fvRptEINVbillKSACompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs as arg, so this cast
                ' does not fail for calls started by the Async method above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled before using Results. Error holds the
                ' fault or transport failure. Cancelled is set when the call was cancelled through
                ' the base class using this userState.
                RaiseEvent fvRptEINVbillKSACompleted(Me, New fvRptEINVbillKSACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element is fsUpdatePRINTFLAG with children sCons, Id and Flg in that order,
        ''' and the reply carries one string. The attribute values follow the same pattern as every
        ''' other operation in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdatePRINTFLAG", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdatePRINTFLAG(ByVal sCons As String, ByVal Id As Double, ByVal Flg As Integer) As String
            ' Id is a Double on the wire, so whole numbers are exact only up to
            ' 9,007,199,254,740,992 (2^53). Above that, for example 9,007,199,254,740,993, the
            ' value rounds to a neighbouring even number before it is sent.
            Dim results() As Object = Me.Invoke("fsUpdatePRINTFLAG", New Object() {sCons, Id, Flg})
            ' CType of Nothing to String gives Nothing. If the reply element deserializes to
            ' Nothing, callers get Nothing here rather than an exception, and must check before
            ' calling string methods on the result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument order is passed through unchanged to the four-argument overload, which does
        ''' all the work.
        ''' </summary>
        Public Overloads Sub fsUpdatePRINTFLAGAsync(ByVal sCons As String, ByVal Id As Double, ByVal Flg As Integer)
            Me.fsUpdatePRINTFLAGAsync(sCons, Id, Flg, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each operation has its own completion field and handler, so a completion of
        ''' fsUpdatePRINTFLAG can only reach fsUpdatePRINTFLAGCompleted and never another
        ''' operation's event.
        ''' </summary>
        Public Overloads Sub fsUpdatePRINTFLAGAsync(ByVal sCons As String, ByVal Id As Double, ByVal Flg As Integer, ByVal userState As Object)
            If (Me.fsUpdatePRINTFLAGOperationCompleted Is Nothing) Then
                Me.fsUpdatePRINTFLAGOperationCompleted = AddressOf Me.OnfsUpdatePRINTFLAGOperationCompleted
            End If
            ' The array is sCons, Id, Flg, the same order as the synchronous signature that
            ' supplies the XML element names. Integer and Double values are boxed here and
            ' serialized as xs:int and xs:double.
            Me.InvokeAsync("fsUpdatePRINTFLAG", New Object() {sCons, Id, Flg}, Me.fsUpdatePRINTFLAGOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdatePRINTFLAGOperationCompleted(ByVal arg As Object)
            ' With no handler attached to fsUpdatePRINTFLAGCompleted, the string result and any
            ' error from this call are discarded.
            If (Not (Me.fsUpdatePRINTFLAGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is handed to the event args as it came from the base class.
                ' Its first element is the string reply, and it is meaningful only when Error is
                ' Nothing and Cancelled is False.
                RaiseEvent fsUpdatePRINTFLAGCompleted(Me, New fsUpdatePRINTFLAGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fsUpdateECRNPRINTFLAG has exactly the same parameter types and order as
        ''' fsUpdatePRINTFLAG. Only the action URI and the method-name strings tell the two apart,
        ''' so a copied block that keeps the other name would compile and call the other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateECRNPRINTFLAG", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateECRNPRINTFLAG(ByVal sCons As String, ByVal Id As Double, ByVal Flg As Integer) As String
            ' Invoke matches this string against this method's own metadata. It must read
            ' "fsUpdateECRNPRINTFLAG" for the request to use this method's action URI and element
            ' name.
            Dim results() As Object = Me.Invoke("fsUpdateECRNPRINTFLAG", New Object() {sCons, Id, Flg})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The three-argument form gives Nothing as userState, like every other short overload in
        ''' this class.
        ''' </summary>
        Public Overloads Sub fsUpdateECRNPRINTFLAGAsync(ByVal sCons As String, ByVal Id As Double, ByVal Flg As Integer)
            Me.fsUpdateECRNPRINTFLAGAsync(sCons, Id, Flg, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field checked here belongs to this operation alone. Its value is created
        ''' once and kept for the life of this client instance.
        ''' </summary>
        Public Overloads Sub fsUpdateECRNPRINTFLAGAsync(ByVal sCons As String, ByVal Id As Double, ByVal Flg As Integer, ByVal userState As Object)
            If (Me.fsUpdateECRNPRINTFLAGOperationCompleted Is Nothing) Then
                Me.fsUpdateECRNPRINTFLAGOperationCompleted = AddressOf Me.OnfsUpdateECRNPRINTFLAGOperationCompleted
            End If
            ' The name string here must equal the one in the synchronous method above, or
            ' InvokeAsync serializes the request against another operation's contract.
            Me.InvokeAsync("fsUpdateECRNPRINTFLAG", New Object() {sCons, Id, Flg}, Me.fsUpdateECRNPRINTFLAGOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateECRNPRINTFLAGOperationCompleted(ByVal arg As Object)
            ' The handler runs only when fsUpdateECRNPRINTFLAGCompleted has at least one
            ' subscriber. Otherwise the reply is not surfaced anywhere.
            If (Not (Me.fsUpdateECRNPRINTFLAGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateECRNPRINTFLAGCompleted(Me, New fsUpdateECRNPRINTFLAGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UPDATEEINVOICEKSA sends eleven children named BILLNO through Cs in signature order and
        ''' reads back one Double. It is the only operation here that takes a Date parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UPDATEEINVOICEKSA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UPDATEEINVOICEKSA(ByVal BILLNO As String, ByVal BILLDT As String, ByVal IRN As String, ByVal QRCODE As String, ByVal ACKNO As String, ByVal ACKDT As Date, ByVal SIGNEDINV As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String) As Double
            ' ACKDT is a Date, so the XmlSerializer writes it as an xs:dateTime in its own format.
            ' BILLDT is a String and goes out exactly as the caller formatted it. Unit is an
            ' Integer, and Wusr, Wpwd and Cs follow as plain string elements in the body.
            Dim results() As Object = Me.Invoke("UPDATEEINVOICEKSA", New Object() {BILLNO, BILLDT, IRN, QRCODE, ACKNO, ACKDT, SIGNEDINV, Unit, Wusr, Wpwd, Cs})
            ' The reply is read as a Double. If results(0) were Nothing, CType would yield 0
            ' rather than throw, so a zero result cannot by itself be told apart from an empty
            ' reply.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' All eleven values are forwarded in the same order. Inserting a parameter in the
        ''' signature requires the same position change in both overloads and in both object arrays.
        ''' </summary>
        Public Overloads Sub UPDATEEINVOICEKSAAsync(ByVal BILLNO As String, ByVal BILLDT As String, ByVal IRN As String, ByVal QRCODE As String, ByVal ACKNO As String, ByVal ACKDT As Date, ByVal SIGNEDINV As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String)
            Me.UPDATEEINVOICEKSAAsync(BILLNO, BILLDT, IRN, QRCODE, ACKNO, ACKDT, SIGNEDINV, Unit, Wusr, Wpwd, Cs, Nothing)
        End Sub
        
        ''' <summary>
        ''' Like the other Async methods, this returns before any network reply. The Double result
        ''' is available only through UPDATEEINVOICEKSACompleted.
        ''' </summary>
        Public Overloads Sub UPDATEEINVOICEKSAAsync(ByVal BILLNO As String, ByVal BILLDT As String, ByVal IRN As String, ByVal QRCODE As String, ByVal ACKNO As String, ByVal ACKDT As Date, ByVal SIGNEDINV As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String, ByVal userState As Object)
            If (Me.UPDATEEINVOICEKSAOperationCompleted Is Nothing) Then
                Me.UPDATEEINVOICEKSAOperationCompleted = AddressOf Me.OnUPDATEEINVOICEKSAOperationCompleted
            End If
            ' The object array must list the same eleven values in the same order as the Invoke
            ' call in UPDATEEINVOICEKSA. Several of them are adjacent strings, so a swap would
            ' still compile.
            Me.InvokeAsync("UPDATEEINVOICEKSA", New Object() {BILLNO, BILLDT, IRN, QRCODE, ACKNO, ACKDT, SIGNEDINV, Unit, Wusr, Wpwd, Cs}, Me.UPDATEEINVOICEKSAOperationCompleted, userState)
        End Sub
        
        Private Sub OnUPDATEEINVOICEKSAOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to UPDATEEINVOICEKSACompleted, the Double reply and any fault
            ' are ignored.
            If (Not (Me.UPDATEEINVOICEKSACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UPDATEEINVOICEKSACompleted(Me, New UPDATEEINVOICEKSACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IMG carries XmlElementAttribute with DataType base64Binary, so the byte array is sent as
        ''' base64 text inside the IMG element. Ackdt is a String here, unlike ACKDT in
        ''' UPDATEEINVOICEKSA, so its text form is entirely up to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ADDQRIMAGEKSA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ADDQRIMAGEKSA(ByVal sC As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal IMG() As Byte, ByVal HASH As String, ByVal BILLNO As String, ByVal Ackdt As String) As String
            ' The array order here is sC, IMG, HASH, BILLNO, Ackdt. HASH and BILLNO are both
            ' strings, so swapping them compiles, yet it stores each value in the other field.
            Dim results() As Object = Me.Invoke("ADDQRIMAGEKSA", New Object() {sC, IMG, HASH, BILLNO, Ackdt})
            ' The string reply is returned as deserialized. A Nothing result comes back as
            ' Nothing, as with every String-returning operation here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload declares IMG without the base64Binary attribute. The encoding still comes
        ''' from ADDQRIMAGEKSA's parameter metadata, which InvokeAsync looks up through the name
        ''' string.
        ''' </summary>
        Public Overloads Sub ADDQRIMAGEKSAAsync(ByVal sC As String, ByVal IMG() As Byte, ByVal HASH As String, ByVal BILLNO As String, ByVal Ackdt As String)
            Me.ADDQRIMAGEKSAAsync(sC, IMG, HASH, BILLNO, Ackdt, Nothing)
        End Sub
        
        Public Overloads Sub ADDQRIMAGEKSAAsync(ByVal sC As String, ByVal IMG() As Byte, ByVal HASH As String, ByVal BILLNO As String, ByVal Ackdt As String, ByVal userState As Object)
            If (Me.ADDQRIMAGEKSAOperationCompleted Is Nothing) Then
                Me.ADDQRIMAGEKSAOperationCompleted = AddressOf Me.OnADDQRIMAGEKSAOperationCompleted
            End If
            ' The byte array is placed in the object array by reference and serialized when the
            ' request is written. Changing its contents right after this call returns could
            ' therefore alter what is sent.
            Me.InvokeAsync("ADDQRIMAGEKSA", New Object() {sC, IMG, HASH, BILLNO, Ackdt}, Me.ADDQRIMAGEKSAOperationCompleted, userState)
        End Sub
        
        Private Sub OnADDQRIMAGEKSAOperationCompleted(ByVal arg As Object)
            ' Completion for ADDQRIMAGEKSA reaches callers only through ADDQRIMAGEKSACompleted. An
            ' unsubscribed event drops the result.
            If (Not (Me.ADDQRIMAGEKSACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ADDQRIMAGEKSACompleted(Me, New ADDQRIMAGEKSACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ADDQRIMAGE is the three-parameter form, with sCons, IMG and BILLNO, and uses
        ''' base64Binary for IMG. Base64 grows data by four characters per three bytes, so a
        ''' 3,000-byte image becomes 4,000 characters of XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ADDQRIMAGE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ADDQRIMAGE(ByVal sCons As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal IMG() As Byte, ByVal BILLNO As String) As String
            ' The array order sCons, IMG, BILLNO must match the signature. Here the byte array
            ' sits between two strings, so moving it produces a type mismatch at serialization
            ' rather than silently swapped values.
            Dim results() As Object = Me.Invoke("ADDQRIMAGE", New Object() {sCons, IMG, BILLNO})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Nothing is forwarded as userState, so completions of several pending ADDQRIMAGE calls
        ''' cannot be told apart by the handler.
        ''' </summary>
        Public Overloads Sub ADDQRIMAGEAsync(ByVal sCons As String, ByVal IMG() As Byte, ByVal BILLNO As String)
            Me.ADDQRIMAGEAsync(sCons, IMG, BILLNO, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is filled on first use only. Later calls reuse it, and every
        ''' completion of this operation goes through OnADDQRIMAGEOperationCompleted.
        ''' </summary>
        Public Overloads Sub ADDQRIMAGEAsync(ByVal sCons As String, ByVal IMG() As Byte, ByVal BILLNO As String, ByVal userState As Object)
            If (Me.ADDQRIMAGEOperationCompleted Is Nothing) Then
                Me.ADDQRIMAGEOperationCompleted = AddressOf Me.OnADDQRIMAGEOperationCompleted
            End If
            Me.InvokeAsync("ADDQRIMAGE", New Object() {sCons, IMG, BILLNO}, Me.ADDQRIMAGEOperationCompleted, userState)
        End Sub
        
        Private Sub OnADDQRIMAGEOperationCompleted(ByVal arg As Object)
            ' The event fires only when a handler is attached. Otherwise the string reply and any
            ' fault are dropped.
            If (Not (Me.ADDQRIMAGECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ADDQRIMAGECompleted(Me, New ADDQRIMAGECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbUPD_SETTINGS takes sCons as its last parameter, where most operations here put it
        ''' first. Callers that pass arguments by position must follow this order, not the usual
        ''' one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUPD_SETTINGS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUPD_SETTINGS(ByVal Ts As String, ByVal Qtypos As Integer, ByVal sCons As String) As Boolean
            ' Ts, Qtypos and sCons are serialized as elements with those exact names, in this
            ' order.
            Dim results() As Object = Me.Invoke("fbUPD_SETTINGS", New Object() {Ts, Qtypos, sCons})
            ' The reply is read as a Boolean. If results(0) were Nothing, CType would give False,
            ' the same value as an explicit false reply.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbUPD_SETTINGSAsync(ByVal Ts As String, ByVal Qtypos As Integer, ByVal sCons As String)
            Me.fbUPD_SETTINGSAsync(Ts, Qtypos, sCons, Nothing)
        End Sub
        
        ''' <summary>
        ''' The four-argument overload lets a caller pass a userState that comes back in
        ''' fbUPD_SETTINGSCompleted's args.
        ''' </summary>
        Public Overloads Sub fbUPD_SETTINGSAsync(ByVal Ts As String, ByVal Qtypos As Integer, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbUPD_SETTINGSOperationCompleted Is Nothing) Then
                Me.fbUPD_SETTINGSOperationCompleted = AddressOf Me.OnfbUPD_SETTINGSOperationCompleted
            End If
            Me.InvokeAsync("fbUPD_SETTINGS", New Object() {Ts, Qtypos, sCons}, Me.fbUPD_SETTINGSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbUPD_SETTINGSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbUPD_SETTINGSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbUPD_SETTINGSCompleted(Me, New fbUPD_SETTINGSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbUPD_BRSENT sends fLG as a String, while fbUPD_QUOTFLAG sends fLG as an Integer. The
        ''' XML type differs even though the element name is the same, so the two cannot share a
        ''' caller-side value without conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUPD_BRSENT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUPD_BRSENT(ByVal DT As String, ByVal fLG As String, ByVal ID As Double, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' The order is DT, fLG, ID, sCons, Wusr, Wpwd. DT and fLG are both strings, so
            ' exchanging them compiles and sends each value under the other element name.
            Dim results() As Object = Me.Invoke("fbUPD_BRSENT", New Object() {DT, fLG, ID, sCons, Wusr, Wpwd})
            ' CType of Nothing to Boolean gives False, so a False here does not show whether the
            ' service answered false or sent an empty result.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbUPD_BRSENTAsync(ByVal DT As String, ByVal fLG As String, ByVal ID As Double, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fbUPD_BRSENTAsync(DT, fLG, ID, sCons, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Wusr and Wpwd travel as ordinary body elements, the same as every other argument in this
        ''' request.
        ''' </summary>
        Public Overloads Sub fbUPD_BRSENTAsync(ByVal DT As String, ByVal fLG As String, ByVal ID As Double, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fbUPD_BRSENTOperationCompleted Is Nothing) Then
                Me.fbUPD_BRSENTOperationCompleted = AddressOf Me.OnfbUPD_BRSENTOperationCompleted
            End If
            ' The six values must stay in the order of the synchronous signature, which defines
            ' the element names used on the wire.
            Me.InvokeAsync("fbUPD_BRSENT", New Object() {DT, fLG, ID, sCons, Wusr, Wpwd}, Me.fbUPD_BRSENTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbUPD_BRSENTOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to fbUPD_BRSENTCompleted, the Boolean result and any error are
            ' lost.
            If (Not (Me.fbUPD_BRSENTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbUPD_BRSENTCompleted(Me, New fbUPD_BRSENTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbUPD_QUOTFLAG puts ID first, as a Double, followed by an Integer flag, BRCOD and then
        ''' the sCons, Wusr, Wpwd group used by several operations here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUPD_QUOTFLAG", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUPD_QUOTFLAG(ByVal ID As Double, ByVal fLG As Integer, ByVal BRCOD As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' ID as a Double keeps whole numbers exact only up to 2^53, as noted for
            ' fsUpdatePRINTFLAG. Larger identifiers lose their low digits before they are sent.
            Dim results() As Object = Me.Invoke("fbUPD_QUOTFLAG", New Object() {ID, fLG, BRCOD, sCons, Wusr, Wpwd})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbUPD_QUOTFLAGAsync(ByVal ID As Double, ByVal fLG As Integer, ByVal BRCOD As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fbUPD_QUOTFLAGAsync(ID, fLG, BRCOD, sCons, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbUPD_QUOTFLAGAsync(ByVal ID As Double, ByVal fLG As Integer, ByVal BRCOD As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fbUPD_QUOTFLAGOperationCompleted Is Nothing) Then
                Me.fbUPD_QUOTFLAGOperationCompleted = AddressOf Me.OnfbUPD_QUOTFLAGOperationCompleted
            End If
            ' The array mirrors the signature exactly. BRCOD, sCons, Wusr and Wpwd are four
            ' adjacent strings, so their relative order is not checked by the compiler.
            Me.InvokeAsync("fbUPD_QUOTFLAG", New Object() {ID, fLG, BRCOD, sCons, Wusr, Wpwd}, Me.fbUPD_QUOTFLAGOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbUPD_QUOTFLAGOperationCompleted(ByVal arg As Object)
            ' Only subscribers to fbUPD_QUOTFLAGCompleted see the result. With none, it is
            ' discarded.
            If (Not (Me.fbUPD_QUOTFLAGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbUPD_QUOTFLAGCompleted(Me, New fbUPD_QUOTFLAGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbUPD_QTNLPO has seven parameters. LPODT is a String, so the date text is sent exactly
        ''' as the caller formats it, with no conversion by the serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUPD_QTNLPO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUPD_QTNLPO(ByVal ID As Double, ByVal LPONO As String, ByVal LPODT As String, ByVal BRCOD As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' LPONO, LPODT, BRCOD, sCons, Wusr and Wpwd are six consecutive strings, so any
            ' reordering of this array compiles and still sends a request.
            Dim results() As Object = Me.Invoke("fbUPD_QTNLPO", New Object() {ID, LPONO, LPODT, BRCOD, sCons, Wusr, Wpwd})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbUPD_QTNLPOAsync(ByVal ID As Double, ByVal LPONO As String, ByVal LPODT As String, ByVal BRCOD As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fbUPD_QTNLPOAsync(ID, LPONO, LPODT, BRCOD, sCons, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbUPD_QTNLPOAsync(ByVal ID As Double, ByVal LPONO As String, ByVal LPODT As String, ByVal BRCOD As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fbUPD_QTNLPOOperationCompleted Is Nothing) Then
                Me.fbUPD_QTNLPOOperationCompleted = AddressOf Me.OnfbUPD_QTNLPOOperationCompleted
            End If
            ' This array must match the Invoke array above value for value. The asynchronous path
            ' has no separate contract of its own.
            Me.InvokeAsync("fbUPD_QTNLPO", New Object() {ID, LPONO, LPODT, BRCOD, sCons, Wusr, Wpwd}, Me.fbUPD_QTNLPOOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbUPD_QTNLPOOperationCompleted(ByVal arg As Object)
            ' As with the other handlers, with no subscriber to fbUPD_QTNLPOCompleted the reply is
            ' not surfaced.
            If (Not (Me.fbUPD_QTNLPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbUPD_QTNLPOCompleted(Me, New fbUPD_QTNLPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fiDeleteBrmas returns a Short, serialized as xs:short, with a range of -32,768 to
        ''' 32,767.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDeleteBrmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDeleteBrmas(ByVal sCons As String, ByVal sCode As String) As Short
            ' Only sCons and sCode are sent, in that order, both as strings.
            Dim results() As Object = Me.Invoke("fiDeleteBrmas", New Object() {sCons, sCode})
            ' The reply is unboxed as a Short. If results(0) were Nothing, CType would give 0,
            ' which cannot be told apart from a returned zero.
            Return CType(results(0),Short)
        End Function
        
        Public Overloads Sub fiDeleteBrmasAsync(ByVal sCons As String, ByVal sCode As String)
            Me.fiDeleteBrmasAsync(sCons, sCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Supplying a userState here lets one handler distinguish completions when several deletes
        ''' are pending.
        ''' </summary>
        Public Overloads Sub fiDeleteBrmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal userState As Object)
            If (Me.fiDeleteBrmasOperationCompleted Is Nothing) Then
                Me.fiDeleteBrmasOperationCompleted = AddressOf Me.OnfiDeleteBrmasOperationCompleted
            End If
            Me.InvokeAsync("fiDeleteBrmas", New Object() {sCons, sCode}, Me.fiDeleteBrmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfiDeleteBrmasOperationCompleted(ByVal arg As Object)
            ' Subscribers to fiDeleteBrmasCompleted get the Short result through the event args
            ' built from invokeArgs.Results.
            If (Not (Me.fiDeleteBrmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fiDeleteBrmasCompleted(Me, New fiDeleteBrmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fiDeleteGrmas has the same signature and return type as fiDeleteBrmas. Only the name
        ''' strings and the action URI separate the two requests.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDeleteGrmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDeleteGrmas(ByVal sCons As String, ByVal sCode As String) As Short
            ' Invoke must receive "fiDeleteGrmas" here. Giving it the other delete's name would
            ' send that operation's request with these same two values.
            Dim results() As Object = Me.Invoke("fiDeleteGrmas", New Object() {sCons, sCode})
            Return CType(results(0),Short)
        End Function
        
        Public Overloads Sub fiDeleteGrmasAsync(ByVal sCons As String, ByVal sCode As String)
            Me.fiDeleteGrmasAsync(sCons, sCode, Nothing)
        End Sub
        
        Public Overloads Sub fiDeleteGrmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal userState As Object)
            If (Me.fiDeleteGrmasOperationCompleted Is Nothing) Then
                Me.fiDeleteGrmasOperationCompleted = AddressOf Me.OnfiDeleteGrmasOperationCompleted
            End If
            ' The name string in InvokeAsync selects this operation's contract, so it must match
            ' the synchronous method name exactly.
            Me.InvokeAsync("fiDeleteGrmas", New Object() {sCons, sCode}, Me.fiDeleteGrmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfiDeleteGrmasOperationCompleted(ByVal arg As Object)
            ' When no handler is attached to fiDeleteGrmasCompleted, the Short reply is dropped.
            If (Not (Me.fiDeleteGrmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fiDeleteGrmasCompleted(Me, New fiDeleteGrmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fvGetLastRctVou sends a single sCons element and has no Async overloads, completion
        ''' field or completed event, unlike the other operations in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastRctVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastRctVou(ByVal sCons As String) As Double
            ' This operation is synchronous only. Calling it from the UI thread blocks the form
            ' until the reply arrives or the Timeout elapses.
            Dim results() As Object = Me.Invoke("fvGetLastRctVou", New Object() {sCons})
            ' The Double reply is unboxed here. If results(0) were Nothing, CType would give 0, so
            ' a zero return does not show whether the service sent a value.
            Return CType(results(0),Double)
        End Function
        
    End Class
    
End Namespace
