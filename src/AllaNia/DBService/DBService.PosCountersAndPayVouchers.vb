' Client-side calls to a SOAP web service for cancelling POS bills, opening and closing counters,
' recording payments from bills, adding void and favourite-group entries, and fetching voucher and
' report DataSets. Each operation follows the same pattern. A synchronous function packs its
' arguments into an Object array, hands it to the base class Invoke, and casts the reply back. An
' async pair sends the same array through InvokeAsync. A private handler then turns the
' InvokeCompletedEventArgs into a typed completed event. Apart from the base class settings, the
' only shared state is the per-operation callback fields, which are created the first time each
' async path runs and reused afterwards.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub fsCancelPOSBillAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal userState As Object)
            ' The completion callback is built once per client instance and kept in this field, so
            ' later async calls reuse the same SendOrPostCallback instead of allocating a new
            ' delegate each time.
            If (Me.fsCancelPOSBillOperationCompleted Is Nothing) Then
                ' Binding to the private handler here is what lets fsCancelPOSBillCompleted fire.
                ' Without it, InvokeAsync would finish without any event reaching callers.
                Me.fsCancelPOSBillOperationCompleted = AddressOf Me.OnfsCancelPOSBillOperationCompleted
            End If
            ' The base class matches the name string to the proxy's SOAP method description and
            ' serializes the array by position. The array order must therefore match that method's
            ' parameters, and DSalid goes out as a Double. A non-null userState that is still in
            ' use by another pending call is refused by the base class.
            Me.InvokeAsync("fsCancelPOSBill", New Object() {sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt}, Me.fsCancelPOSBillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this method after the request finishes, on the synchronization context
        ''' captured when the call started. In a Windows Forms caller that is the starting UI
        ''' thread, so handlers can update controls directly.
        ''' </summary>
        Private Sub OnfsCancelPOSBillOperationCompleted(ByVal arg As Object)
            ' This reads the hidden backing field that VB generates for the event. When no handler
            ' is attached, the event args are never built and the reply is simply dropped.
            If (Not (Me.fsCancelPOSBillCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always passes an InvokeCompletedEventArgs to
                ' this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. After a fault
                ' or a cancel, Results carries no usable values, so handlers should check Error
                ' and Cancelled before reading any result.
                RaiseEvent fsCancelPOSBillCompleted(Me, New fsCancelPOSBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbOPEN_COUNTERS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbOPEN_COUNTERS(ByVal USR As String, ByVal COMP As String, ByVal AMT As Double, ByVal sCons As String) As Boolean
            ' Invoke blocks the calling thread until the response arrives. A SOAP fault surfaces
            ' as a SoapException and a transport failure as a WebException, so the cast below only
            ' runs after a successful reply.
            Dim results() As Object = Me.Invoke("fbOPEN_COUNTERS", New Object() {USR, COMP, AMT, sCons})
            ' Slot 0 of the results array holds the operation's return value. A Nothing there
            ' converts to False, because VB converts Nothing to the Boolean default.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbOPEN_COUNTERSAsync(ByVal USR As String, ByVal COMP As String, ByVal AMT As Double, ByVal sCons As String)
            ' Passing Nothing as userState means a caller who starts overlapping fbOPEN_COUNTERS
            ' calls this way cannot tell their completions apart in the event.
            Me.fbOPEN_COUNTERSAsync(USR, COMP, AMT, sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbOPEN_COUNTERSAsync(ByVal USR As String, ByVal COMP As String, ByVal AMT As Double, ByVal sCons As String, ByVal userState As Object)
            ' Each operation owns a separate callback field, so one operation's handler never
            ' receives another operation's result.
            If (Me.fbOPEN_COUNTERSOperationCompleted Is Nothing) Then
                Me.fbOPEN_COUNTERSOperationCompleted = AddressOf Me.OnfbOPEN_COUNTERSOperationCompleted
            End If
            ' For example, fbOPEN_COUNTERSAsync("u1", "C01", 250.0, cs, tag) sends {"u1", "C01",
            ' 250.0, cs} and later raises fbOPEN_COUNTERSCompleted with UserState set to tag.
            Me.InvokeAsync("fbOPEN_COUNTERS", New Object() {USR, COMP, AMT, sCons}, Me.fbOPEN_COUNTERSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbOPEN_COUNTERSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbOPEN_COUNTERSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean reply sits in Results(0), the same slot that the synchronous
                ' fbOPEN_COUNTERS reads.
                RaiseEvent fbOPEN_COUNTERSCompleted(Me, New fbOPEN_COUNTERSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbCLOSE_COUNTERS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbCLOSE_COUNTERS(ByVal USR As String, ByVal DT As String, ByVal COUID As Double, ByVal XS As String, ByVal sCons As String) As Boolean
            ' DT travels as a plain string, so its format is whatever the caller builds, and no
            ' date parsing happens on this side. COUID is sent as a Double.
            Dim results() As Object = Me.Invoke("fbCLOSE_COUNTERS", New Object() {USR, DT, COUID, XS, sCons})
            ' As with opening counters, a Nothing in slot 0 reads as False, which looks the same
            ' as a False returned by the server.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbCLOSE_COUNTERSAsync(ByVal USR As String, ByVal DT As String, ByVal COUID As Double, ByVal XS As String, ByVal sCons As String)
            ' This overload forwards all five arguments in order and adds a Nothing userState.
            Me.fbCLOSE_COUNTERSAsync(USR, DT, COUID, XS, sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbCLOSE_COUNTERSAsync(ByVal USR As String, ByVal DT As String, ByVal COUID As Double, ByVal XS As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbCLOSE_COUNTERSOperationCompleted Is Nothing) Then
                Me.fbCLOSE_COUNTERSOperationCompleted = AddressOf Me.OnfbCLOSE_COUNTERSOperationCompleted
            End If
            ' The argument order must stay identical to the synchronous call's array, because both
            ' are serialized against the same fbCLOSE_COUNTERS description.
            Me.InvokeAsync("fbCLOSE_COUNTERS", New Object() {USR, DT, COUID, XS, sCons}, Me.fbCLOSE_COUNTERSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbCLOSE_COUNTERSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbCLOSE_COUNTERSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With the async path, a server fault reaches handlers in Error instead of being
                ' thrown at the caller.
                RaiseEvent fbCLOSE_COUNTERSCompleted(Me, New fbCLOSE_COUNTERSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPayFROMBILL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPayFROMBILL(ByVal nO As String, ByVal dt As String, ByVal AMT As Double, ByVal sCons As String, ByVal CoD As String, ByVal Usr As String, ByVal shift As Integer, ByVal couid As Double) As Double
            ' shift is the only Integer argument. The rest are strings and Doubles, and the server
            ' receives all of them in exactly this array order.
            Dim results() As Object = Me.Invoke("fbAddPayFROMBILL", New Object() {nO, dt, AMT, sCons, CoD, Usr, shift, couid})
            ' The Double comes from slot 0. A Nothing there becomes 0.0 after CType, so a zero
            ' return cannot by itself be told apart from an empty reply.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddPayFROMBILLAsync(ByVal nO As String, ByVal dt As String, ByVal AMT As Double, ByVal sCons As String, ByVal CoD As String, ByVal Usr As String, ByVal shift As Integer, ByVal couid As Double)
            ' This overload adds a Nothing userState and otherwise passes all eight arguments
            ' through unchanged.
            Me.fbAddPayFROMBILLAsync(nO, dt, AMT, sCons, CoD, Usr, shift, couid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddPayFROMBILLAsync(ByVal nO As String, ByVal dt As String, ByVal AMT As Double, ByVal sCons As String, ByVal CoD As String, ByVal Usr As String, ByVal shift As Integer, ByVal couid As Double, ByVal userState As Object)
            If (Me.fbAddPayFROMBILLOperationCompleted Is Nothing) Then
                Me.fbAddPayFROMBILLOperationCompleted = AddressOf Me.OnfbAddPayFROMBILLOperationCompleted
            End If
            ' The async path sends the same eight-element array, and the Double result reaches
            ' callers only through fbAddPayFROMBILLCompleted.
            Me.InvokeAsync("fbAddPayFROMBILL", New Object() {nO, dt, AMT, sCons, CoD, Usr, shift, couid}, Me.fbAddPayFROMBILLOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddPayFROMBILLOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddPayFROMBILLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results(0) holds the Double that the synchronous fbAddPayFROMBILL
                ' would have returned.
                RaiseEvent fbAddPayFROMBILLCompleted(Me, New fbAddPayFROMBILLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADD_VOID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADD_VOID(ByVal PMCOD As String, ByVal Usr As String, ByVal Comp As String, ByVal sCons As String) As Boolean
            ' All four arguments are strings. Empty strings and Nothing are both sent as given;
            ' none is checked before the call.
            Dim results() As Object = Me.Invoke("fbADD_VOID", New Object() {PMCOD, Usr, Comp, sCons})
            ' A missing reply value converts to False here as well.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbADD_VOIDAsync(ByVal PMCOD As String, ByVal Usr As String, ByVal Comp As String, ByVal sCons As String)
            ' This overload fills in a Nothing userState and changes nothing else.
            Me.fbADD_VOIDAsync(PMCOD, Usr, Comp, sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbADD_VOIDAsync(ByVal PMCOD As String, ByVal Usr As String, ByVal Comp As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbADD_VOIDOperationCompleted Is Nothing) Then
                Me.fbADD_VOIDOperationCompleted = AddressOf Me.OnfbADD_VOIDOperationCompleted
            End If
            ' The array matches the synchronous fbADD_VOID array element for element, which the
            ' shared method description requires.
            Me.InvokeAsync("fbADD_VOID", New Object() {PMCOD, Usr, Comp, sCons}, Me.fbADD_VOIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbADD_VOIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbADD_VOIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbADD_VOIDCompleted(Me, New fbADD_VOIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADD_Favgroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADD_Favgroup(ByVal Slno As Integer, ByVal Nm As String, ByVal Det As String, ByVal Scons As String) As Boolean
            ' Slno goes out as an Integer, unlike the Double identifiers used by the other
            ' operations here, so it can only carry values within Int32 range.
            Dim results() As Object = Me.Invoke("fbADD_Favgroup", New Object() {Slno, Nm, Det, Scons})
            ' As with the other Boolean operations, Nothing in slot 0 yields False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbADD_FavgroupAsync(ByVal Slno As Integer, ByVal Nm As String, ByVal Det As String, ByVal Scons As String)
            ' This overload forwards the call with a Nothing userState.
            Me.fbADD_FavgroupAsync(Slno, Nm, Det, Scons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbADD_FavgroupAsync(ByVal Slno As Integer, ByVal Nm As String, ByVal Det As String, ByVal Scons As String, ByVal userState As Object)
            If (Me.fbADD_FavgroupOperationCompleted Is Nothing) Then
                Me.fbADD_FavgroupOperationCompleted = AddressOf Me.OnfbADD_FavgroupOperationCompleted
            End If
            ' Slno is sent as the first element, in the same position as in the synchronous array.
            Me.InvokeAsync("fbADD_Favgroup", New Object() {Slno, Nm, Det, Scons}, Me.fbADD_FavgroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbADD_FavgroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbADD_FavgroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbADD_FavgroupCompleted(Me, New fbADD_FavgroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPBillshow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPBillshow(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String) As System.Data.DataSet
            ' The returned DataSet is built from the response on each call. Edits made to it stay
            ' local unless some other operation sends them back.
            Dim results() As Object = Me.Invoke("fvGetPBillshow", New Object() {sCons, DVn, Code, Bc, Vtyp})
            ' This is a reference cast. If the server returns no DataSet, the function returns
            ' Nothing, so callers must check before touching Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPBillshowAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String)
            ' This overload adds a Nothing userState to the five query arguments.
            Me.fvGetPBillshowAsync(sCons, DVn, Code, Bc, Vtyp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPBillshowAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String, ByVal userState As Object)
            If (Me.fvGetPBillshowOperationCompleted Is Nothing) Then
                Me.fvGetPBillshowOperationCompleted = AddressOf Me.OnfvGetPBillshowOperationCompleted
            End If
            ' The DataSet arrives later as Results(0) in the completed event's arguments, not as a
            ' return value.
            Me.InvokeAsync("fvGetPBillshow", New Object() {sCons, DVn, Code, Bc, Vtyp}, Me.fvGetPBillshowOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPBillshowOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPBillshowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the same DataSet the synchronous call would return, still boxed
                ' in Results(0).
                RaiseEvent fvGetPBillshowCompleted(Me, New fvGetPBillshowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetHashColgrid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetHashColgrid(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Comp As String, ByVal Sno As Integer) As System.Data.DataSet
            ' Sno is declared Integer and DVn Double, and each goes on the wire in its declared
            ' type.
            Dim results() As Object = Me.Invoke("fvGetHashColgrid", New Object() {sCons, DVn, Vtyp, Comp, Sno})
            ' The single DataSet in slot 0 is the whole reply, because this operation has no ByRef
            ' output.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetHashColgridAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Comp As String, ByVal Sno As Integer)
            ' This overload forwards the call with a Nothing userState.
            Me.fvGetHashColgridAsync(sCons, DVn, Vtyp, Comp, Sno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetHashColgridAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Comp As String, ByVal Sno As Integer, ByVal userState As Object)
            If (Me.fvGetHashColgridOperationCompleted Is Nothing) Then
                Me.fvGetHashColgridOperationCompleted = AddressOf Me.OnfvGetHashColgridOperationCompleted
            End If
            ' The order is sCons, DVn, Vtyp, Comp, Sno, which differs from fvGetPBillshow even
            ' though several parameter names are shared.
            Me.InvokeAsync("fvGetHashColgrid", New Object() {sCons, DVn, Vtyp, Comp, Sno}, Me.fvGetHashColgridOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetHashColgridOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetHashColgridCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results(0) carries the DataSet, and Error must be checked first, as with every
                ' handler here.
                RaiseEvent fvGetHashColgridCompleted(Me, New fvGetHashColgridCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRctVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRctVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' RsDet is sent in the request as the third element even though it is also an output,
            ' so whatever DataSet the caller holds, including Nothing, is serialized into the
            ' request.
            Dim results() As Object = Me.Invoke("fvGetRctVou", New Object() {sCons, DVn, RsDet, Comp, Wusr, Wpwd})
            ' Results after index 0 hold the ByRef parameters in declaration order, so index 1 is
            ' RsDet. The caller's variable is replaced by a new DataSet rather than filled in
            ' place. For example, a call returning {A, B} leaves RsDet = B and returns A.
            RsDet = CType(results(1),System.Data.DataSet)
            ' The DataSet in slot 0 is the function result and is kept separate from the one in
            ' RsDet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRctVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Here RsDet is ByVal, so the caller's variable is never updated. The returned second
            ' DataSet appears only as Results(1) in the completed event's arguments.
            Me.fvGetRctVouAsync(sCons, DVn, RsDet, Comp, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRctVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetRctVouOperationCompleted Is Nothing) Then
                Me.fvGetRctVouOperationCompleted = AddressOf Me.OnfvGetRctVouOperationCompleted
            End If
            ' The async array keeps RsDet in third position, matching the synchronous call.
            Me.InvokeAsync("fvGetRctVou", New Object() {sCons, DVn, RsDet, Comp, Wusr, Wpwd}, Me.fvGetRctVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRctVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRctVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers that need both DataSets must read both Results(0) and Results(1) from
                ' the arguments passed here.
                RaiseEvent fvGetRctVouCompleted(Me, New fvGetRctVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPDCINVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPDCINVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' This uses the same six-argument layout as fvGetRctVou, with Wusr and Wpwd sent as
            ' the last two elements.
            Dim results() As Object = Me.Invoke("fvGetPDCINVou", New Object() {sCons, DVn, RsDet, Comp, Wusr, Wpwd})
            ' If the server sends back no second DataSet, RsDet becomes Nothing even when the
            ' caller passed in a populated one.
            RsDet = CType(results(1),System.Data.DataSet)
            ' The primary DataSet is returned from slot 0, after RsDet has already been
            ' overwritten.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPDCINVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' This overload adds a Nothing userState and leaves RsDet ByVal, so no output flows
            ' back through it.
            Me.fvGetPDCINVouAsync(sCons, DVn, RsDet, Comp, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPDCINVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetPDCINVouOperationCompleted Is Nothing) Then
                Me.fvGetPDCINVouOperationCompleted = AddressOf Me.OnfvGetPDCINVouOperationCompleted
            End If
            ' The array mirrors the synchronous call, element for element.
            Me.InvokeAsync("fvGetPDCINVou", New Object() {sCons, DVn, RsDet, Comp, Wusr, Wpwd}, Me.fvGetPDCINVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPDCINVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPDCINVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Both DataSets travel inside invokeArgs.Results to the event arguments.
                RaiseEvent fvGetPDCINVouCompleted(Me, New fvGetPDCINVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPayVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPayVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Unlike fvGetRctVou and fvGetPDCINVou, this call sends only four arguments, with no
            ' Wusr or Wpwd.
            Dim results() As Object = Me.Invoke("fvGetPayVou", New Object() {sCons, DVn, RsDet, Comp})
            ' Index 1 is RsDet, because it is the only ByRef parameter. The caller's reference is
            ' replaced by the returned set.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Slot 0 is cast to DataSet and returned, and may be Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPayVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            ' This overload supplies a Nothing userState.
            Me.fvGetPayVouAsync(sCons, DVn, RsDet, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPayVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            If (Me.fvGetPayVouOperationCompleted Is Nothing) Then
                Me.fvGetPayVouOperationCompleted = AddressOf Me.OnfvGetPayVouOperationCompleted
            End If
            ' RsDet is sent but never written back on this path. The server's version is available
            ' only through the completed event.
            Me.InvokeAsync("fvGetPayVou", New Object() {sCons, DVn, RsDet, Comp}, Me.fvGetPayVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPayVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPayVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results(0) and Results(1) correspond to the synchronous return value and RsDet.
                RaiseEvent fvGetPayVouCompleted(Me, New fvGetPayVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPDCOUTVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPDCOUTVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' This uses the same four-argument layout as fvGetPayVou, so code written for one can
            ' pass the same values to the other.
            Dim results() As Object = Me.Invoke("fvGetPDCOUTVou", New Object() {sCons, DVn, RsDet, Comp})
            ' RsDet is replaced from slot 1, exactly as in the other ByRef voucher calls.
            RsDet = CType(results(1),System.Data.DataSet)
            ' The primary DataSet comes from slot 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPDCOUTVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            ' This overload forwards the call with a Nothing userState.
            Me.fvGetPDCOUTVouAsync(sCons, DVn, RsDet, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPDCOUTVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            If (Me.fvGetPDCOUTVouOperationCompleted Is Nothing) Then
                Me.fvGetPDCOUTVouOperationCompleted = AddressOf Me.OnfvGetPDCOUTVouOperationCompleted
            End If
            ' The four elements keep the synchronous order, with RsDet third.
            Me.InvokeAsync("fvGetPDCOUTVou", New Object() {sCons, DVn, RsDet, Comp}, Me.fvGetPDCOUTVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPDCOUTVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPDCOUTVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments carry both DataSets, and handlers pick the second from
                ' Results(1).
                RaiseEvent fvGetPDCOUTVouCompleted(Me, New fvGetPDCOUTVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTPayVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTPayVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Usr and Pwd are the fourth and fifth elements. This call has no ByRef output, so
            ' only slot 0 is read.
            Dim results() As Object = Me.Invoke("fvGetRPTPayVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd})
            ' This returns Nothing when the server sends no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTPayVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String)
            ' This overload adds a Nothing userState to the five report arguments.
            Me.fvGetRPTPayVouAsync(sCons, DVn, Vtyp, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTPayVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.fvGetRPTPayVouOperationCompleted Is Nothing) Then
                Me.fvGetRPTPayVouOperationCompleted = AddressOf Me.OnfvGetRPTPayVouOperationCompleted
            End If
            ' The array matches the synchronous fvGetRPTPayVou order exactly.
            Me.InvokeAsync("fvGetRPTPayVou", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTPayVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTPayVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRPTPayVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results(0) carries the report DataSet once Error and Cancelled show the call
                ' succeeded.
                RaiseEvent fvGetRPTPayVouCompleted(Me, New fvGetRPTPayVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
