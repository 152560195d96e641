' Exposes remote SOAP operations as methods on a client proxy, where each operation is a blocking
' method plus a pair of Async overloads. The blocking method packs its arguments into an object
' array in declared order, passes them to the inherited Invoke, and casts the first element of the
' returned array to the declared type: String, Short or DataSet. The shorter Async overload
' forwards with a Nothing userState. The longer one creates a callback delegate on first use,
' stores it in a per-operation field, and starts the request through InvokeAsync. When the
' response arrives, that callback unwraps the InvokeCompletedEventArgs and raises the matching
' Completed event, but only if a handler is attached. Every operation except Register_mobile ends
' with wusr and wpwd, and Register_mobile ends with WsName and WsPwd.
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
        ''' The attribute fixes the SOAPAction header and the request and response namespaces.
        ''' Literal use with Wrapped style sends one body element named after the operation, with
        ''' one child element per parameter, named after that parameter and placed in argument
        ''' order. Renaming or reordering a parameter therefore changes the message the server
        ''' receives, even though the VB call sites would still compile.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddSGMASGrct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddSGMASGrct(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Invoke blocks the calling thread until a response or a failure arrives. A SOAP fault
            ' from the server is thrown as a SoapException and a transport failure as a
            ' WebException, so callers handle errors with Try/Catch rather than through the return
            ' value.
            Dim results() As Object = Me.Invoke("fbAddSGMASGrct", New Object() {Ts, sCons, wusr, wpwd})
            ' Index 0 of the results array holds the return value, and nothing follows it because
            ' there are no ByRef parameters. A nil or absent return element comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Suits a caller that starts only one request of this kind at a time, because the
        ''' completion arguments will carry Nothing as their UserState.
        ''' </summary>
        Public Overloads Sub fbAddSGMASGrctAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Delegates to the full overload so that both entry points share the same callback and
            ' event path.
            Me.fbAddSGMASGrctAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once; the string result reaches the caller only through the
        ''' fbAddSGMASGrctCompleted event. Passing a distinct userState per call lets a handler
        ''' match each response to its request, and also lets that one call be cancelled through
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub fbAddSGMASGrctAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and then kept in the field, so
            ' every later call reuses the same instance instead of allocating a new one.
            If (Me.fbAddSGMASGrctOperationCompleted Is Nothing) Then
                Me.fbAddSGMASGrctOperationCompleted = AddressOf Me.OnfbAddSGMASGrctOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context when the call starts and
            ' posts the callback back to it. In a Windows Forms caller, the Completed handler can
            ' therefore touch controls without marshalling.
            Me.InvokeAsync("fbAddSGMASGrct", New Object() {Ts, sCons, wusr, wpwd}, Me.fbAddSGMASGrctOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished asynchronous call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnfbAddSGMASGrctOperationCompleted(ByVal arg As Object)
            ' VB backs each event with a hidden field named after the event with Event appended.
            ' That field is Nothing while no handler is attached, and in that case the response is
            ' simply dropped.
            If (Not (Me.fbAddSGMASGrctCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always hands its callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A failed
                ' call arrives with Error set, not as a thrown exception, so handlers must check
                ' it.
                RaiseEvent fbAddSGMASGrctCompleted(Me, New fbAddSGMASGrctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other operations. The request body carries sCons, sCode, wusr and
        ''' wpwd in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDeleteGenmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDeleteGenmas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
            ' The four values are placed at indexes 0 to 3 in declared order, which is the order
            ' of the child elements in the request.
            Dim results() As Object = Me.Invoke("fiDeleteGenmas", New Object() {sCons, sCode, wusr, wpwd})
            ' The response value is read as a Short. If it comes back as Nothing, CType turns it
            ' into 0, so a missing result looks the same as a returned 0.
            Return CType(results(0),Short)
        End Function
        
        Public Overloads Sub fiDeleteGenmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fiDeleteGenmasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fiDeleteGenmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fiDeleteGenmasOperationCompleted Is Nothing) Then
                Me.fiDeleteGenmasOperationCompleted = AddressOf Me.OnfiDeleteGenmasOperationCompleted
            End If
            Me.InvokeAsync("fiDeleteGenmas", New Object() {sCons, sCode, wusr, wpwd}, Me.fiDeleteGenmasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fiDeleteGenmasCompleted with the raw results array. The Short value is read from
        ''' that array by the event-args type, not here.
        ''' </summary>
        Private Sub OnfiDeleteGenmasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fiDeleteGenmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fiDeleteGenmasCompleted(Me, New fiDeleteGenmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the only operation here with five parameters, and its last two are named WsName
        ''' and WsPwd rather than wusr and wpwd. The wire element names come from these parameter
        ''' names, so they differ for this call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Register_mobile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Register_mobile(ByVal Usr As String, ByVal Pwd As String, ByVal imeno As String, ByVal WsName As String, ByVal WsPwd As String) As String
            ' Usr, Pwd and imeno are sent as elements in the same body as WsName and WsPwd, in
            ' this order.
            Dim results() As Object = Me.Invoke("Register_mobile", New Object() {Usr, Pwd, imeno, WsName, WsPwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Register_mobileAsync(ByVal Usr As String, ByVal Pwd As String, ByVal imeno As String, ByVal WsName As String, ByVal WsPwd As String)
            Me.Register_mobileAsync(Usr, Pwd, imeno, WsName, WsPwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own delegate field and event, so a pending Register_mobile call does not
        ''' interfere with other operations started on the same proxy.
        ''' </summary>
        Public Overloads Sub Register_mobileAsync(ByVal Usr As String, ByVal Pwd As String, ByVal imeno As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.Register_mobileOperationCompleted Is Nothing) Then
                Me.Register_mobileOperationCompleted = AddressOf Me.OnRegister_mobileOperationCompleted
            End If
            Me.InvokeAsync("Register_mobile", New Object() {Usr, Pwd, imeno, WsName, WsPwd}, Me.Register_mobileOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegister_mobileOperationCompleted(ByVal arg As Object)
            If (Not (Me.Register_mobileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Register_mobileCompleted(Me, New Register_mobileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has the same four-argument shape as fiDeleteGenmas, but the response carries
        ''' a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProCatmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProCatmas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetProCatmas", New Object() {sCons, sCode, wusr, wpwd})
            ' The DataSet is rebuilt from the schema and data in the response XML. It is a new
            ' local object that is not tied to any server connection, and it is Nothing if the
            ' response element is nil.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetProCatmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetProCatmasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetProCatmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetProCatmasOperationCompleted Is Nothing) Then
                Me.fvGetProCatmasOperationCompleted = AddressOf Me.OnfvGetProCatmasOperationCompleted
            End If
            ' Same pattern as the other Async overloads; the DataSet arrives later inside the
            ' results array of the event args.
            Me.InvokeAsync("fvGetProCatmas", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetProCatmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetProCatmasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetProCatmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetProCatmasCompleted(Me, New fvGetProCatmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as fvGetProCatmas and the same DataSet response, sent under its own
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLocation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLocation(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetLocation", New Object() {sCons, sCode, wusr, wpwd})
            ' A caller that goes straight to Tables(0) will fail if this returns Nothing or a
            ' DataSet with no tables, so check first.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetLocationAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetLocationAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLocationAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetLocationOperationCompleted Is Nothing) Then
                Me.fvGetLocationOperationCompleted = AddressOf Me.OnfvGetLocationOperationCompleted
            End If
            Me.InvokeAsync("fvGetLocation", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetLocationOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLocationCompleted(Me, New fvGetLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same four-argument shape as fbAddSGMASGrct, sends it under a different
        ''' SOAPAction, and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddProCatmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddProCatmas(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            Dim results() As Object = Me.Invoke("fbAddProCatmas", New Object() {Ts, sCons, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbAddProCatmasAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddProCatmasAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbAddProCatmasAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddProCatmasOperationCompleted Is Nothing) Then
                Me.fbAddProCatmasOperationCompleted = AddressOf Me.OnfbAddProCatmasOperationCompleted
            End If
            Me.InvokeAsync("fbAddProCatmas", New Object() {Ts, sCons, wusr, wpwd}, Me.fbAddProCatmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddProCatmasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddProCatmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddProCatmasCompleted(Me, New fbAddProCatmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six parameters, with EditData as an Integer between sCons and wusr. It is sent as an
        ''' xsd:int element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddProSUBCatmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddProSUBCatmas(ByVal Ts As String, ByVal BS As String, ByVal sCons As String, ByVal EditData As Integer, ByVal wusr As String, ByVal wpwd As String) As String
            ' The array order is Ts at 0, BS at 1, sCons at 2, EditData at 3, wusr at 4 and wpwd
            ' at 5, which matches the element order in the request.
            Dim results() As Object = Me.Invoke("fbAddProSUBCatmas", New Object() {Ts, BS, sCons, EditData, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbAddProSUBCatmasAsync(ByVal Ts As String, ByVal BS As String, ByVal sCons As String, ByVal EditData As Integer, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddProSUBCatmasAsync(Ts, BS, sCons, EditData, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbAddProSUBCatmasAsync(ByVal Ts As String, ByVal BS As String, ByVal sCons As String, ByVal EditData As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddProSUBCatmasOperationCompleted Is Nothing) Then
                Me.fbAddProSUBCatmasOperationCompleted = AddressOf Me.OnfbAddProSUBCatmasOperationCompleted
            End If
            ' Must pass the arguments in the same order as the synchronous call, or the
            ' asynchronous request would place values under the wrong element names.
            Me.InvokeAsync("fbAddProSUBCatmas", New Object() {Ts, BS, sCons, EditData, wusr, wpwd}, Me.fbAddProSUBCatmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddProSUBCatmasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddProSUBCatmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddProSUBCatmasCompleted(Me, New fbAddProSUBCatmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four-argument shape and String result as fbAddProCatmas.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddLOCATION", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddLOCATION(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            Dim results() As Object = Me.Invoke("fbAddLOCATION", New Object() {Ts, sCons, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbAddLOCATIONAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddLOCATIONAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbAddLOCATIONAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddLOCATIONOperationCompleted Is Nothing) Then
                Me.fbAddLOCATIONOperationCompleted = AddressOf Me.OnfbAddLOCATIONOperationCompleted
            End If
            Me.InvokeAsync("fbAddLOCATION", New Object() {Ts, sCons, wusr, wpwd}, Me.fbAddLOCATIONOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddLOCATIONOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddLOCATIONCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddLOCATIONCompleted(Me, New fbAddLOCATIONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the widest operation here, with thirteen parameters. Vno, Locid, Repid and Amt
        ''' are Doubles, Editdata and Typ are Integers, and Dt travels as a String, so the caller
        ''' formats it and this proxy does no date conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddVANCOL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddVANCOL(ByVal sCons As String, ByVal Brcod As String, ByVal Vno As Double, ByVal Locid As Double, ByVal Repid As Double, ByVal Editdata As Integer, ByVal Cuscode As String, ByVal Typ As Integer, ByVal Accod As String, ByVal Dt As String, ByVal Amt As Double, ByVal wusr As String, ByVal wpwd As String) As String
            ' Index positions run from sCons at 0 to wpwd at 12; for example, Amt sits at index 10
            ' and Dt at index 9. An Amt of 150.5 goes out as the xsd:double text 150.5.
            Dim results() As Object = Me.Invoke("fbAddVANCOL", New Object() {sCons, Brcod, Vno, Locid, Repid, Editdata, Cuscode, Typ, Accod, Dt, Amt, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbAddVANCOLAsync(ByVal sCons As String, ByVal Brcod As String, ByVal Vno As Double, ByVal Locid As Double, ByVal Repid As Double, ByVal Editdata As Integer, ByVal Cuscode As String, ByVal Typ As Integer, ByVal Accod As String, ByVal Dt As String, ByVal Amt As Double, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddVANCOLAsync(sCons, Brcod, Vno, Locid, Repid, Editdata, Cuscode, Typ, Accod, Dt, Amt, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Adding or removing a parameter means changing this overload, the shorter overload, the
        ''' synchronous method and both object arrays together, so that all of them keep the same
        ''' order.
        ''' </summary>
        Public Overloads Sub fbAddVANCOLAsync(ByVal sCons As String, ByVal Brcod As String, ByVal Vno As Double, ByVal Locid As Double, ByVal Repid As Double, ByVal Editdata As Integer, ByVal Cuscode As String, ByVal Typ As Integer, ByVal Accod As String, ByVal Dt As String, ByVal Amt As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddVANCOLOperationCompleted Is Nothing) Then
                Me.fbAddVANCOLOperationCompleted = AddressOf Me.OnfbAddVANCOLOperationCompleted
            End If
            ' This array must stay identical in order to the one in fbAddVANCOL, so that the
            ' asynchronous and blocking calls produce the same request body.
            Me.InvokeAsync("fbAddVANCOL", New Object() {sCons, Brcod, Vno, Locid, Repid, Editdata, Cuscode, Typ, Accod, Dt, Amt, wusr, wpwd}, Me.fbAddVANCOLOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddVANCOLOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddVANCOLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddVANCOLCompleted(Me, New fbAddVANCOLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only sCons, wusr and wpwd, with no code argument, and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fSGetNewgmcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fSGetNewgmcode(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' With three arguments the array has indexes 0 to 2, and the response still puts its
            ' single return value at index 0.
            Dim results() As Object = Me.Invoke("fSGetNewgmcode", New Object() {sCons, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fSGetNewgmcodeAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fSGetNewgmcodeAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fSGetNewgmcodeAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fSGetNewgmcodeOperationCompleted Is Nothing) Then
                Me.fSGetNewgmcodeOperationCompleted = AddressOf Me.OnfSGetNewgmcodeOperationCompleted
            End If
            Me.InvokeAsync("fSGetNewgmcode", New Object() {sCons, wusr, wpwd}, Me.fSGetNewgmcodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnfSGetNewgmcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.fSGetNewgmcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fSGetNewgmcodeCompleted(Me, New fSGetNewgmcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as fiDeleteGenmas: four strings in and a Short back, sent under its own
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDeletePromas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDeletePromas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
            Dim results() As Object = Me.Invoke("fiDeletePromas", New Object() {sCons, sCode, wusr, wpwd})
            ' As with the other Short results, a missing return value becomes 0 after CType.
            Return CType(results(0),Short)
        End Function
        
        Public Overloads Sub fiDeletePromasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fiDeletePromasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fiDeletePromasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fiDeletePromasOperationCompleted Is Nothing) Then
                Me.fiDeletePromasOperationCompleted = AddressOf Me.OnfiDeletePromasOperationCompleted
            End If
            Me.InvokeAsync("fiDeletePromas", New Object() {sCons, sCode, wusr, wpwd}, Me.fiDeletePromasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfiDeletePromasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fiDeletePromasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fiDeletePromasCompleted(Me, New fiDeletePromasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Rper, Wper, Cper and Nper are all Doubles in adjacent positions. Swapping two of them at
        ''' a call site still compiles, but sends each value under the other element's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiUPdatGrprates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiUPdatGrprates(ByVal sCons As String, ByVal sCode As String, ByVal Rper As Double, ByVal Wper As Double, ByVal Cper As Double, ByVal Nper As Double, ByVal wusr As String, ByVal wpwd As String) As Short
            ' The array order is sCons, sCode, Rper, Wper, Cper, Nper, wusr, wpwd, at indexes 0 to
            ' 7.
            Dim results() As Object = Me.Invoke("fiUPdatGrprates", New Object() {sCons, sCode, Rper, Wper, Cper, Nper, wusr, wpwd})
            Return CType(results(0),Short)
        End Function
        
        Public Overloads Sub fiUPdatGrpratesAsync(ByVal sCons As String, ByVal sCode As String, ByVal Rper As Double, ByVal Wper As Double, ByVal Cper As Double, ByVal Nper As Double, ByVal wusr As String, ByVal wpwd As String)
            Me.fiUPdatGrpratesAsync(sCons, sCode, Rper, Wper, Cper, Nper, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fiUPdatGrpratesAsync(ByVal sCons As String, ByVal sCode As String, ByVal Rper As Double, ByVal Wper As Double, ByVal Cper As Double, ByVal Nper As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fiUPdatGrpratesOperationCompleted Is Nothing) Then
                Me.fiUPdatGrpratesOperationCompleted = AddressOf Me.OnfiUPdatGrpratesOperationCompleted
            End If
            ' Passes the same eight values in the same order as the blocking call, followed by the
            ' shared callback and the caller's userState.
            Me.InvokeAsync("fiUPdatGrprates", New Object() {sCons, sCode, Rper, Wper, Cper, Nper, wusr, wpwd}, Me.fiUPdatGrpratesOperationCompleted, userState)
        End Sub
        
        Private Sub OnfiUPdatGrpratesOperationCompleted(ByVal arg As Object)
            If (Not (Me.fiUPdatGrpratesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fiUPdatGrpratesCompleted(Me, New fiUPdatGrpratesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three-argument shape and String result as fSGetNewgmcode, sent under its own
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fSGetNewSGcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fSGetNewSGcode(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Blocks until the server replies. The String at index 0 is returned as is, with no
            ' trimming or validation.
            Dim results() As Object = Me.Invoke("fSGetNewSGcode", New Object() {sCons, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fSGetNewSGcodeAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fSGetNewSGcodeAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Like the other full overloads, this one sets up the callback field on first use before
        ''' starting the request.
        ''' </summary>
        Public Overloads Sub fSGetNewSGcodeAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fSGetNewSGcodeOperationCompleted Is Nothing) Then
                Me.fSGetNewSGcodeOperationCompleted = AddressOf Me.OnfSGetNewSGcodeOperationCompleted
            End If
            ' Returns immediately; the outcome reaches the caller later, on the captured
            ' synchronization context, through the callback stored in
            ' fSGetNewSGcodeOperationCompleted.
            Me.InvokeAsync("fSGetNewSGcode", New Object() {sCons, wusr, wpwd}, Me.fSGetNewSGcodeOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
