' Extends the SOAP client class with a set of remote operations, exposed as blocking calls and as
' event-based asynchronous pairs. A blocking wrapper packs its arguments into an object array in
' declared order, hands that array to the base Invoke with the operation name, and casts the first
' element of the returned array to its declared type. An asynchronous call lazily stores a
' callback delegate in a per-operation field and starts InvokeAsync. That callback later wraps the
' base completion arguments in an operation-specific Completed event. Both asynchronous overloads
' of an operation share its delegate field and its event, so either route ends in the same
' handlers.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Shorter overload that forwards to the full one with a Nothing userState, so completions
        ''' started this way cannot be told apart by their state object.
        ''' </summary>
        Public Overloads Sub fbAddREORDAsync(ByVal Ts As String, ByVal sCons As String, ByVal Brid As Double, ByVal Suid As Double, ByVal USR As String, ByVal rxml As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fbAddREORDAsync(Ts, sCons, Brid, Suid, USR, rxml, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Values are mapped to the SOAP parameters by position, not by name, so the array below
        ''' must keep the declared order. Brid and Suid go out as numbers, while the six strings go
        ''' out as text.
        ''' </summary>
        Public Overloads Sub fbAddREORDAsync(ByVal Ts As String, ByVal sCons As String, ByVal Brid As Double, ByVal Suid As Double, ByVal USR As String, ByVal rxml As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' The delegate is built on the first call and reused afterwards. The field belongs to
            ' this proxy instance, so every asynchronous fbAddREORD call on the same proxy shares
            ' one callback.
            If (Me.fbAddREORDOperationCompleted Is Nothing) Then
                Me.fbAddREORDOperationCompleted = AddressOf Me.OnfbAddREORDOperationCompleted
            End If
            ' Returns at once without waiting for the server. While calls are still outstanding,
            ' the base class needs a distinct non-Nothing userState for each of them, and the
            ' outcome arrives later through the callback.
            Me.InvokeAsync("fbAddREORD", New Object() {Ts, sCons, Brid, Suid, USR, rxml, Wusr, Wpwd}, Me.fbAddREORDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the request finishes, faults or is cancelled. It runs on
        ''' the context that was current when InvokeAsync started, so a call started from a UI
        ''' thread completes on that thread.
        ''' </summary>
        Private Sub OnfbAddREORDOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field of the event. With no handler attached, the outcome,
            ' including any error, is dropped without notice.
            If (Not (Me.fbAddREORDCompletedEvent) Is Nothing) Then
                ' The base class supplies an InvokeCompletedEventArgs here, and any other object
                ' would make this cast throw.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A failed
                ' call therefore reaches the handler as a set Error property, not as an exception
                ' thrown on this path.
                RaiseEvent fbAddREORDCompleted(Me, New fbAddREORDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal, wrapped: the parameters travel as child elements of one element named
        ''' after the operation, inside the request namespace. The first attribute argument becomes
        ''' the SOAPAction header value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fBDeleteREORD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fBDeleteREORD(ByVal sCons As String, ByVal VOUNO As String) As Boolean
            ' Blocks the calling thread until the response arrives. A SOAP fault surfaces to the
            ' caller as a SoapException, and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("fBDeleteREORD", New Object() {sCons, VOUNO})
            ' The server's return value is the first array element. CType converts it to Boolean,
            ' throws if it cannot be converted, and turns a Nothing element into False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fBDeleteREORDAsync(ByVal sCons As String, ByVal VOUNO As String)
            Me.fBDeleteREORDAsync(sCons, VOUNO, Nothing)
        End Sub
        
        ''' <summary>
        ''' Only sCons and VOUNO go over the wire, in that order. Both are strings, so swapping them
        ''' would compile and still send the wrong values.
        ''' </summary>
        Public Overloads Sub fBDeleteREORDAsync(ByVal sCons As String, ByVal VOUNO As String, ByVal userState As Object)
            If (Me.fBDeleteREORDOperationCompleted Is Nothing) Then
                Me.fBDeleteREORDOperationCompleted = AddressOf Me.OnfBDeleteREORDOperationCompleted
            End If
            Me.InvokeAsync("fBDeleteREORD", New Object() {sCons, VOUNO}, Me.fBDeleteREORDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fBDeleteREORDCompleted without unpacking the Boolean here; the value stays inside
        ''' the Results array handed to the event arguments.
        ''' </summary>
        Private Sub OnfBDeleteREORDOperationCompleted(ByVal arg As Object)
            If (Not (Me.fBDeleteREORDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fBDeleteREORDCompleted(Me, New fBDeleteREORDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The string later passed to Invoke must equal this method's own name, because the base
        ''' class finds this attribute and the parameter list by that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvcreatereord", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvcreatereord(ByVal sCons As String, ByVal Dtf As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal brid As Double, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' The order is three strings, an Integer, a Double, an Integer, a string, a Double and
            ' two strings. Swapping two values of the same type, such as Dtf and Dtt, would
            ' compile and still send wrong data.
            Dim results() As Object = Me.Invoke("fvcreatereord", New Object() {sCons, Dtf, Dtt, range, into, Lev, Sup, brid, Wusr, Wpwd})
            ' The DataSet is built from the response XML. CType acts as a reference cast here, so
            ' a Nothing first element comes back as Nothing rather than an exception, and callers
            ' must check for it.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvcreatereordAsync(ByVal sCons As String, ByVal Dtf As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal brid As Double, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvcreatereordAsync(sCons, Dtf, Dtt, range, into, Lev, Sup, brid, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own delegate field and event. A pending fvcreatereord call and a pending
        ''' fvcreateCusreord call therefore report through separate events.
        ''' </summary>
        Public Overloads Sub fvcreatereordAsync(ByVal sCons As String, ByVal Dtf As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal brid As Double, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvcreatereordOperationCompleted Is Nothing) Then
                Me.fvcreatereordOperationCompleted = AddressOf Me.OnfvcreatereordOperationCompleted
            End If
            ' The array here must stay in step with the blocking method above, because both send
            ' the same ten values under the same operation name.
            Me.InvokeAsync("fvcreatereord", New Object() {sCons, Dtf, Dtt, range, into, Lev, Sup, brid, Wusr, Wpwd}, Me.fvcreatereordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Fires fvcreatereordCompleted only when a handler is attached, and the DataSet stays
        ''' inside the Results array passed along.
        ''' </summary>
        Private Sub OnfvcreatereordOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvcreatereordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvcreatereordCompleted(Me, New fvcreatereordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes eight parameters and has no brid, Wusr or Wpwd. The string brcod sits between Dtf
        ''' and Dtt, so the argument order differs from fvcreatereord even though most names repeat.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvcreateCusreord", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvcreateCusreord(ByVal sCons As String, ByVal Dtf As String, ByVal brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String) As System.Data.DataSet
            ' The order is sCons, Dtf, brcod, Dtt, range, into, Lev, Sup. It must match this
            ' method's own parameter order, not the order used by fvcreatereord.
            Dim results() As Object = Me.Invoke("fvcreateCusreord", New Object() {sCons, Dtf, brcod, Dtt, range, into, Lev, Sup})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvcreateCusreordAsync(ByVal sCons As String, ByVal Dtf As String, ByVal brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String)
            Me.fvcreateCusreordAsync(sCons, Dtf, brcod, Dtt, range, into, Lev, Sup, Nothing)
        End Sub
        
        Public Overloads Sub fvcreateCusreordAsync(ByVal sCons As String, ByVal Dtf As String, ByVal brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal userState As Object)
            If (Me.fvcreateCusreordOperationCompleted Is Nothing) Then
                Me.fvcreateCusreordOperationCompleted = AddressOf Me.OnfvcreateCusreordOperationCompleted
            End If
            ' The asynchronous path sends the same eight values in the same order as the blocking
            ' call, with userState kept separate and never sent to the server.
            Me.InvokeAsync("fvcreateCusreord", New Object() {sCons, Dtf, brcod, Dtt, range, into, Lev, Sup}, Me.fvcreateCusreordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvcreateCusreord, following the same handler check and pass-through as
        ''' the other callbacks in this class.
        ''' </summary>
        Private Sub OnfvcreateCusreordOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvcreateCusreordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvcreateCusreordCompleted(Me, New fvcreateCusreordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike most operations here, this one returns a single Double rather than a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastReordRctVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastReordRctVou(ByVal sCons As String, ByVal BRID As Double, ByVal wusr As String, ByVal wpwd As String) As Double
            ' BRID is a Double and travels as a number between the first string and the last two
            ' strings.
            Dim results() As Object = Me.Invoke("fvGetLastReordRctVou", New Object() {sCons, BRID, wusr, wpwd})
            ' CType coerces the first element to Double. A Nothing element yields 0 rather than an
            ' error, so a reply of 0 cannot be told apart from an empty one.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fvGetLastReordRctVouAsync(ByVal sCons As String, ByVal BRID As Double, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetLastReordRctVouAsync(sCons, BRID, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is created once per proxy. Later calls reuse it, so replacing the
        ''' handler means editing the event subscription, not this field.
        ''' </summary>
        Public Overloads Sub fvGetLastReordRctVouAsync(ByVal sCons As String, ByVal BRID As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetLastReordRctVouOperationCompleted Is Nothing) Then
                Me.fvGetLastReordRctVouOperationCompleted = AddressOf Me.OnfvGetLastReordRctVouOperationCompleted
            End If
            Me.InvokeAsync("fvGetLastReordRctVou", New Object() {sCons, BRID, wusr, wpwd}, Me.fvGetLastReordRctVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The Double result is not converted here; handlers read it from the completion arguments
        ''' built from Results.
        ''' </summary>
        Private Sub OnfvGetLastReordRctVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastReordRctVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLastReordRctVouCompleted(Me, New fvGetLastReordRctVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fvGetPurchaseBillwiseCry and fvGetPurchaseBillwise have identical parameter names, types
        ''' and order. Only the operation string tells them apart, so a wrong string would compile
        ''' and call the other one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPurchaseBillwiseCry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPurchaseBillwiseCry(ByVal Scon As String, ByVal dtf As String, ByVal Dtt As String, ByVal Sup As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' The first parameter here is named Scon rather than sCons, but its position, first in
            ' the array, is the same as elsewhere.
            Dim results() As Object = Me.Invoke("fvGetPurchaseBillwiseCry", New Object() {Scon, dtf, Dtt, Sup, Brcod, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetPurchaseBillwiseCryAsync(ByVal Scon As String, ByVal dtf As String, ByVal Dtt As String, ByVal Sup As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetPurchaseBillwiseCryAsync(Scon, dtf, Dtt, Sup, Brcod, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The seven-value array must match the blocking method's array exactly, with userState
        ''' kept out of it.
        ''' </summary>
        Public Overloads Sub fvGetPurchaseBillwiseCryAsync(ByVal Scon As String, ByVal dtf As String, ByVal Dtt As String, ByVal Sup As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetPurchaseBillwiseCryOperationCompleted Is Nothing) Then
                Me.fvGetPurchaseBillwiseCryOperationCompleted = AddressOf Me.OnfvGetPurchaseBillwiseCryOperationCompleted
            End If
            Me.InvokeAsync("fvGetPurchaseBillwiseCry", New Object() {Scon, dtf, Dtt, Sup, Brcod, Wusr, Wpwd}, Me.fvGetPurchaseBillwiseCryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetPurchaseBillwiseCryCompleted, which is separate from the event of the
        ''' similarly named operation below.
        ''' </summary>
        Private Sub OnfvGetPurchaseBillwiseCryOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPurchaseBillwiseCryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPurchaseBillwiseCryCompleted(Me, New fvGetPurchaseBillwiseCryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction differs from the previous operation only by its suffix, so the two must
        ''' not be copied into each other's attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPurchaseBillwise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPurchaseBillwise(ByVal Scon As String, ByVal dtf As String, ByVal Dtt As String, ByVal Sup As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Same seven values as fvGetPurchaseBillwiseCry, sent under a different operation
            ' name.
            Dim results() As Object = Me.Invoke("fvGetPurchaseBillwise", New Object() {Scon, dtf, Dtt, Sup, Brcod, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetPurchaseBillwiseAsync(ByVal Scon As String, ByVal dtf As String, ByVal Dtt As String, ByVal Sup As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetPurchaseBillwiseAsync(Scon, dtf, Dtt, Sup, Brcod, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns. A second call with the same non-Nothing userState while the
        ''' first is pending is refused by the base class.
        ''' </summary>
        Public Overloads Sub fvGetPurchaseBillwiseAsync(ByVal Scon As String, ByVal dtf As String, ByVal Dtt As String, ByVal Sup As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetPurchaseBillwiseOperationCompleted Is Nothing) Then
                Me.fvGetPurchaseBillwiseOperationCompleted = AddressOf Me.OnfvGetPurchaseBillwiseOperationCompleted
            End If
            Me.InvokeAsync("fvGetPurchaseBillwise", New Object() {Scon, dtf, Dtt, Sup, Brcod, Wusr, Wpwd}, Me.fvGetPurchaseBillwiseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetPurchaseBillwiseCompleted only when subscribed; otherwise the DataSet is
        ''' discarded.
        ''' </summary>
        Private Sub OnfvGetPurchaseBillwiseOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPurchaseBillwiseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPurchaseBillwiseCompleted(Me, New fvGetPurchaseBillwiseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five strings: sCons, BRCOD, DVn, Wusr and Wpwd. None is typed, so their order is the
        ''' only guard against mixing them up.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetreord", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetreord(ByVal sCons As String, ByVal BRCOD As String, ByVal DVn As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' A Nothing first element returns Nothing from the cast below rather than an empty
            ' DataSet.
            Dim results() As Object = Me.Invoke("fvGetreord", New Object() {sCons, BRCOD, DVn, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetreordAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal DVn As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetreordAsync(sCons, BRCOD, DVn, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Packs the same five strings as the blocking call and adds userState only as the separate
        ''' last argument to InvokeAsync.
        ''' </summary>
        Public Overloads Sub fvGetreordAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal DVn As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetreordOperationCompleted Is Nothing) Then
                Me.fvGetreordOperationCompleted = AddressOf Me.OnfvGetreordOperationCompleted
            End If
            Me.InvokeAsync("fvGetreord", New Object() {sCons, BRCOD, DVn, Wusr, Wpwd}, Me.fvGetreordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the outcome to fvGetreordCompleted when handlers exist, with any server error
        ''' carried in the Error property.
        ''' </summary>
        Private Sub OnfvGetreordOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetreordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetreordCompleted(Me, New fvGetreordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation in this class whose sole argument is sCons. It has no other filter or
        ''' extra values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetREORDPending", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetREORDPending(ByVal sCons As String) As System.Data.DataSet
            ' A one-element array, because the SOAP method declares just this one parameter.
            Dim results() As Object = Me.Invoke("fvGetREORDPending", New Object() {sCons})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' With no userState, two overlapping calls of this operation cannot be matched to their
        ''' requests in the event handler.
        ''' </summary>
        Public Overloads Sub fvGetREORDPendingAsync(ByVal sCons As String)
            Me.fvGetREORDPendingAsync(sCons, Nothing)
        End Sub
        
        Public Overloads Sub fvGetREORDPendingAsync(ByVal sCons As String, ByVal userState As Object)
            If (Me.fvGetREORDPendingOperationCompleted Is Nothing) Then
                Me.fvGetREORDPendingOperationCompleted = AddressOf Me.OnfvGetREORDPendingOperationCompleted
            End If
            Me.InvokeAsync("fvGetREORDPending", New Object() {sCons}, Me.fvGetREORDPendingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvGetREORDPending, with the same null-handler guard as the other
        ''' callbacks.
        ''' </summary>
        Private Sub OnfvGetREORDPendingOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetREORDPendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetREORDPendingCompleted(Me, New fvGetREORDPendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fvRptLPO and fvRptCUSLPO take the same five arguments with the same types and order,
        ''' including Billno as a Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptLPO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptLPO(ByVal sConnStr As String, ByVal Billno As Double, ByVal BRCOD As String, ByVal WUSR As String, ByVal WPWD As String) As System.Data.DataSet
            ' Billno is sent as a Double, so a whole number such as 1024 travels exactly. Integers
            ' above 2^53, which is 9007199254740992, lose precision before they leave the client.
            Dim results() As Object = Me.Invoke("fvRptLPO", New Object() {sConnStr, Billno, BRCOD, WUSR, WPWD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvRptLPOAsync(ByVal sConnStr As String, ByVal Billno As Double, ByVal BRCOD As String, ByVal WUSR As String, ByVal WPWD As String)
            Me.fvRptLPOAsync(sConnStr, Billno, BRCOD, WUSR, WPWD, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call and returns. Handlers for fvRptLPOCompleted must be attached before the
        ''' request can finish, or the outcome is lost.
        ''' </summary>
        Public Overloads Sub fvRptLPOAsync(ByVal sConnStr As String, ByVal Billno As Double, ByVal BRCOD As String, ByVal WUSR As String, ByVal WPWD As String, ByVal userState As Object)
            If (Me.fvRptLPOOperationCompleted Is Nothing) Then
                Me.fvRptLPOOperationCompleted = AddressOf Me.OnfvRptLPOOperationCompleted
            End If
            Me.InvokeAsync("fvRptLPO", New Object() {sConnStr, Billno, BRCOD, WUSR, WPWD}, Me.fvRptLPOOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvRptLPOCompleted, which is separate from the event for fvRptCUSLPO even though
        ''' the two signatures match.
        ''' </summary>
        Private Sub OnfvRptLPOOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvRptLPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvRptLPOCompleted(Me, New fvRptLPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptCUSLPO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptCUSLPO(ByVal sConnStr As String, ByVal Billno As Double, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Uses the same argument order as fvRptLPO; only the operation string selects which
            ' report the server runs.
            Dim results() As Object = Me.Invoke("fvRptCUSLPO", New Object() {sConnStr, Billno, Brcod, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvRptCUSLPOAsync(ByVal sConnStr As String, ByVal Billno As Double, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvRptCUSLPOAsync(sConnStr, Billno, Brcod, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Stores its own delegate, so callbacks from the two report operations never share a
        ''' handler field.
        ''' </summary>
        Public Overloads Sub fvRptCUSLPOAsync(ByVal sConnStr As String, ByVal Billno As Double, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvRptCUSLPOOperationCompleted Is Nothing) Then
                Me.fvRptCUSLPOOperationCompleted = AddressOf Me.OnfvRptCUSLPOOperationCompleted
            End If
            Me.InvokeAsync("fvRptCUSLPO", New Object() {sConnStr, Billno, Brcod, Wusr, Wpwd}, Me.fvRptCUSLPOOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes Results, Error, Cancelled and UserState through unchanged to
        ''' fvRptCUSLPOCompleted.
        ''' </summary>
        Private Sub OnfvRptCUSLPOOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvRptCUSLPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvRptCUSLPOCompleted(Me, New fvRptCUSLPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes sCons and Code only, with no Wusr or Wpwd values, unlike most operations in this
        ''' class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetrptcusord", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetrptcusord(ByVal sCons As String, ByVal Code As String) As System.Data.DataSet
            ' Two strings in declared order; Code follows sCons.
            Dim results() As Object = Me.Invoke("fvGetrptcusord", New Object() {sCons, Code})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetrptcusordAsync(ByVal sCons As String, ByVal Code As String)
            Me.fvGetrptcusordAsync(sCons, Code, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both overloads end here, so the delegate field is set no matter which one is called
        ''' first.
        ''' </summary>
        Public Overloads Sub fvGetrptcusordAsync(ByVal sCons As String, ByVal Code As String, ByVal userState As Object)
            If (Me.fvGetrptcusordOperationCompleted Is Nothing) Then
                Me.fvGetrptcusordOperationCompleted = AddressOf Me.OnfvGetrptcusordOperationCompleted
            End If
            Me.InvokeAsync("fvGetrptcusord", New Object() {sCons, Code}, Me.fvGetrptcusordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards to fvGetrptcusordCompleted, and a fault surfaces in Error rather than as an
        ''' exception.
        ''' </summary>
        Private Sub OnfvGetrptcusordOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetrptcusordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetrptcusordCompleted(Me, New fvGetrptcusordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DT comes before DTF here, while the other date-range methods in this class put the Dtf
        ''' value before Dtt. Callers copying argument order from those methods must not assume the
        ''' same layout here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetrptcusordpending", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetrptcusordpending(ByVal sCons As String, ByVal Code As String, ByVal DT As String, ByVal DTF As String) As System.Data.DataSet
            ' The four strings go out as sCons, Code, DT, DTF. Swapping DT and DTF would compile
            ' and still send the two values to the wrong parameters.
            Dim results() As Object = Me.Invoke("fvGetrptcusordpending", New Object() {sCons, Code, DT, DTF})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetrptcusordpendingAsync(ByVal sCons As String, ByVal Code As String, ByVal DT As String, ByVal DTF As String)
            Me.fvGetrptcusordpendingAsync(sCons, Code, DT, DTF, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call with the same four values in the same order. A caller-chosen userState
        ''' is returned unchanged in the completion event.
        ''' </summary>
        Public Overloads Sub fvGetrptcusordpendingAsync(ByVal sCons As String, ByVal Code As String, ByVal DT As String, ByVal DTF As String, ByVal userState As Object)
            If (Me.fvGetrptcusordpendingOperationCompleted Is Nothing) Then
                Me.fvGetrptcusordpendingOperationCompleted = AddressOf Me.OnfvGetrptcusordpendingOperationCompleted
            End If
            Me.InvokeAsync("fvGetrptcusordpending", New Object() {sCons, Code, DT, DTF}, Me.fvGetrptcusordpendingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Last completion callback in this class. It checks for handlers before casting, so with
        ''' no subscriber the argument is never examined.
        ''' </summary>
        Private Sub OnfvGetrptcusordpendingOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetrptcusordpendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetrptcusordpendingCompleted(Me, New fvGetrptcusordpendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
