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
        ''' The SOAP action and both namespaces must match the service exactly. In wrapped literal
        ''' style each parameter name becomes an element name in the message, so renaming a
        ''' parameter here changes what is sent and the server will not find that value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDEL_BANK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDEL_BANK(ByVal sCons As String, ByVal sCode As String) As Short
            ' The object array is matched to this method's parameter list by position, so its
            ' order must follow the signature. A SOAP fault from the server surfaces here as a
            ' SoapException, and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("fiDEL_BANK", New Object() {sCons, sCode})
            ' The reply was already read as the declared return type, so this only converts the
            ' boxed value. The meaning of the number is decided by the server.
            Return CType(results(0),Short)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means the handler gets Nothing back in UserState. It then
        ''' cannot tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub fiDEL_BANKAsync(ByVal sCons As String, ByVal sCode As String)
            ' Passing Nothing makes this overload act exactly like the three-argument one. Any
            ' change to the request belongs in that overload, not here.
            Me.fiDEL_BANKAsync(sCons, sCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Several fiDEL_BANK calls may be in flight at once on one instance. Give each its own
        ''' userState object so the handler can match replies to requests, and so one call can be
        ''' cancelled on its own by passing that object to CancelAsync.
        ''' </summary>
        Public Overloads Sub fiDEL_BANKAsync(ByVal sCons As String, ByVal sCode As String, ByVal userState As Object)
            ' The callback delegate is created on the first background call and reused for every
            ' later one. All calls on this instance share this handler and are told apart only by
            ' userState.
            If (Me.fiDEL_BANKOperationCompleted Is Nothing) Then
                ' AddressOf Me binds the callback to this instance, so the event is raised by the
                ' proxy that started the call. InvokeAsync posts the completion through the
                ' SynchronizationContext captured when it ran, so a call started on a UI thread
                ' finishes on that thread.
                Me.fiDEL_BANKOperationCompleted = AddressOf Me.OnfiDEL_BANKOperationCompleted
            End If
            ' InvokeAsync returns at once. A server fault or network failure is not thrown here;
            ' it arrives later in the callback as invokeArgs.Error.
            Me.InvokeAsync("fiDEL_BANK", New Object() {sCons, sCode}, Me.fiDEL_BANKOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the background call ends, whether it succeeded, failed or was cancelled. The
        ''' three outcomes are told apart only by the Error and Cancelled values passed on.
        ''' </summary>
        Private Sub OnfiDEL_BANKOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply is discarded, and so is any error. The
            ' background path reports faults through invokeArgs.Error rather than by throwing.
            If (Not (Me.fiDEL_BANKCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs. The cast only
                ' recovers that type from the Object parameter that SendOrPostCallback requires.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' userState is handed back unchanged. It is the only link between a result and the
                ' call that started it when several calls are in flight.
                RaiseEvent fiDEL_BANKCompleted(Me, New fiDEL_BANKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same rules apply as for fiDEL_BANK. Code1 and Code2 become element names in the
        ''' request, so renaming either one here sends an element the server does not read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiIsParent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiIsParent(ByVal sCons As String, ByVal Code1 As String, ByVal Code2 As String) As Short
            ' Code1 comes before Code2, as in the signature. Swapping them sends each value under
            ' the other's element name, and the server gets a different question with no error
            ' raised on this side.
            Dim results() As Object = Me.Invoke("fiIsParent", New Object() {sCons, Code1, Code2})
            ' With Option Strict Off, CType of Nothing to Short gives 0 rather than throwing. A
            ' missing value and a real zero would therefore look the same to the caller.
            Return CType(results(0),Short)
        End Function
        
        ''' <summary>
        ''' This overload only forwards Nothing as userState, so calls made through it cannot be
        ''' told apart in the handler.
        ''' </summary>
        Public Overloads Sub fiIsParentAsync(ByVal sCons As String, ByVal Code1 As String, ByVal Code2 As String)
            Me.fiIsParentAsync(sCons, Code1, Code2, Nothing)
        End Sub
        
        ''' <summary>
        ''' The full background overload is the one that packs the request. Keep its parameter order
        ''' in step with the blocking fiIsParent.
        ''' </summary>
        Public Overloads Sub fiIsParentAsync(ByVal sCons As String, ByVal Code1 As String, ByVal Code2 As String, ByVal userState As Object)
            ' Once the first background fiIsParent call has set this field, it stays set, so later
            ' calls reuse the same delegate.
            If (Me.fiIsParentOperationCompleted Is Nothing) Then
                Me.fiIsParentOperationCompleted = AddressOf Me.OnfiIsParentOperationCompleted
            End If
            ' The three values go in the same order as the blocking call's array. Change both
            ' arrays together when the parameters change.
            Me.InvokeAsync("fiIsParent", New Object() {sCons, Code1, Code2}, Me.fiIsParentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after the reply has been read, or after the call has failed or been cancelled. It
        ''' works the same way as the fiDEL_BANK callback.
        ''' </summary>
        Private Sub OnfiIsParentOperationCompleted(ByVal arg As Object)
            ' fiIsParentCompletedEvent is the field Visual Basic creates behind the
            ' fiIsParentCompleted event. It is Nothing while no handler is attached, and then the
            ' result and any error are dropped.
            If (Not (Me.fiIsParentCompletedEvent) Is Nothing) Then
                ' The cast recovers the results, the error, the cancel flag and the userState that
                ' InvokeAsync collected for this call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on, so the returned Short sits at index 0 for
                ' the handler, just as in the blocking call.
                RaiseEvent fiIsParentCompleted(Me, New fiIsParentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Brcod is the only ByRef parameter in this class. It is written into the request and read
        ''' back from the response under the same element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDayBook", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDayBook(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String) As System.Data.DataSet
            ' Brcod is sent with its current value. The server's value then overwrites the
            ' caller's variable at the next line, before the DataSet is returned, even when that
            ' DataSet is Nothing.
            Dim results() As Object = Me.Invoke("fvGetDayBook", New Object() {sConnStr, FromDt, ToDt, Brcod})
            ' Invoke returns the return value first, then each ByRef parameter in declaration
            ' order, so results(1) holds the Brcod the server sent back. If another ByRef
            ' parameter is added, these indexes shift. The request array and these reads must stay
            ' in step.
            Brcod = CType(results(1),String)
            ' A nil DataSet element in the reply comes back as Nothing, so callers must check it
            ' before reading Tables. The same holds for every DataSet-returning call in this
            ' class.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This overload takes Brcod ByVal, so the caller's variable is never updated. The server's
        ''' new Brcod arrives only inside the results array carried by the completion event.
        ''' </summary>
        Public Overloads Sub fvGetDayBookAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            ' Brcod is passed by value into the full overload, so nothing this call does can reach
            ' the caller's variable.
            Me.fvGetDayBookAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' The four request values match the blocking fvGetDayBook, but Brcod here is only an
        ''' input. Its returned value can be read only from the results in the completion event.
        ''' </summary>
        Public Overloads Sub fvGetDayBookAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetDayBookOperationCompleted Is Nothing) Then
                Me.fvGetDayBookOperationCompleted = AddressOf Me.OnfvGetDayBookOperationCompleted
            End If
            ' Brcod is packed fourth, exactly as in the blocking call. The server's Brcod comes
            ' back at index 1 of the completion's Results array.
            Me.InvokeAsync("fvGetDayBook", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.fvGetDayBookOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler passes on both values of the reply unchanged. The event args built from
        ''' them decide which entries callers can reach.
        ''' </summary>
        Private Sub OnfvGetDayBookOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetDayBookCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is passed on whole. Index 0 is the DataSet and index 1 the
                ' returned Brcod, the same layout the blocking call reads.
                RaiseEvent fvGetDayBookCompleted(Me, New fvGetDayBookCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five strings are sent as elements named Cod, Xs, sCons, Usr and Pwd, in that order. Each
        ''' name must match the server's parameter name exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddBarcodform", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddBarcodform(ByVal Cod As String, ByVal Xs As String, ByVal sCons As String, ByVal Usr As String, ByVal Pwd As String) As Boolean
            ' Cod and Xs come before sCons here, while most other calls in this class start with
            ' sCons or sConnStr. An array copied from a neighbouring method would put the values
            ' in the wrong slots.
            Dim results() As Object = Me.Invoke("fbAddBarcodform", New Object() {Cod, Xs, sCons, Usr, Pwd})
            ' If results(0) held Nothing, Option Strict Off would turn it into False, the same as
            ' a real false reply.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This overload forwards all five strings with a Nothing userState and adds nothing of its
        ''' own.
        ''' </summary>
        Public Overloads Sub fbAddBarcodformAsync(ByVal Cod As String, ByVal Xs As String, ByVal sCons As String, ByVal Usr As String, ByVal Pwd As String)
            Me.fbAddBarcodformAsync(Cod, Xs, sCons, Usr, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument order matches the blocking fbAddBarcodform. Any reordering must be made in
        ''' both places.
        ''' </summary>
        Public Overloads Sub fbAddBarcodformAsync(ByVal Cod As String, ByVal Xs As String, ByVal sCons As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.fbAddBarcodformOperationCompleted Is Nothing) Then
                Me.fbAddBarcodformOperationCompleted = AddressOf Me.OnfbAddBarcodformOperationCompleted
            End If
            ' InvokeAsync returns before the server has answered. Whether the add succeeded is
            ' known only when the completion event reports its Boolean.
            Me.InvokeAsync("fbAddBarcodform", New Object() {Cod, Xs, sCons, Usr, Pwd}, Me.fbAddBarcodformOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This callback forwards the Boolean reply, or the error, to the fbAddBarcodformCompleted
        ''' handlers, if any are attached.
        ''' </summary>
        Private Sub OnfbAddBarcodformOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddBarcodformCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddBarcodformCompleted(Me, New fbAddBarcodformCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Across, ROW and COL are sent as integer elements under exactly these names. XML element
        ''' names are case sensitive, so changing ROW to Row here would change what the server
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAdda4barcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAdda4barcode(ByVal Ts As String, ByVal sCons As String, ByVal prefix As String, ByVal Opt As String, ByVal Across As Integer, ByVal ROW As Integer, ByVal COL As Integer) As Boolean
            ' Ts comes before sCons, following this method's own signature. The three Integers are
            ' boxed into the array, and their position decides which element each one fills.
            Dim results() As Object = Me.Invoke("fbAdda4barcode", New Object() {Ts, sCons, prefix, Opt, Across, ROW, COL})
            ' Only index 0 is read, because this operation has no ByRef parameters. The results
            ' array holds just the Boolean reply.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This overload passes the three Integers through unchanged and adds a Nothing userState.
        ''' </summary>
        Public Overloads Sub fbAdda4barcodeAsync(ByVal Ts As String, ByVal sCons As String, ByVal prefix As String, ByVal Opt As String, ByVal Across As Integer, ByVal ROW As Integer, ByVal COL As Integer)
            Me.fbAdda4barcodeAsync(Ts, sCons, prefix, Opt, Across, ROW, COL, Nothing)
        End Sub
        
        ''' <summary>
        ''' This overload builds the same seven-value request as the blocking call. Keep its array
        ''' in the same order.
        ''' </summary>
        Public Overloads Sub fbAdda4barcodeAsync(ByVal Ts As String, ByVal sCons As String, ByVal prefix As String, ByVal Opt As String, ByVal Across As Integer, ByVal ROW As Integer, ByVal COL As Integer, ByVal userState As Object)
            If (Me.fbAdda4barcodeOperationCompleted Is Nothing) Then
                Me.fbAdda4barcodeOperationCompleted = AddressOf Me.OnfbAdda4barcodeOperationCompleted
            End If
            ' The delegate field checked above is used only for fbAdda4barcode. Each operation in
            ' this class has its own callback field and event.
            Me.InvokeAsync("fbAdda4barcode", New Object() {Ts, sCons, prefix, Opt, Across, ROW, COL}, Me.fbAdda4barcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Errors from the background fbAdda4barcode call reach callers only through this method.
        ''' With no handler attached, they are lost.
        ''' </summary>
        Private Sub OnfbAdda4barcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAdda4barcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAdda4barcodeCompleted(Me, New fbAdda4barcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This call sends only sCons and receives a whole DataSet, so all of its filtering is
        ''' decided by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetA4Barcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetA4Barcode(ByVal sCons As String) As System.Data.DataSet
            ' Over SOAP, a DataSet travels as its schema followed by a diffgram of its rows. The
            ' tables and column names are whatever the server sends.
            Dim results() As Object = Me.Invoke("fvGetA4Barcode", New Object() {sCons})
            ' Code that reads tables or columns by name from this DataSet depends on the server's
            ' query. Nothing here checks that they are present.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This is a one-argument call, so the only difference between the two overloads is the
        ''' userState.
        ''' </summary>
        Public Overloads Sub fvGetA4BarcodeAsync(ByVal sCons As String)
            Me.fvGetA4BarcodeAsync(sCons, Nothing)
        End Sub
        
        ''' <summary>
        ''' Calls without a userState cannot be cancelled one by one or matched to their replies.
        ''' </summary>
        Public Overloads Sub fvGetA4BarcodeAsync(ByVal sCons As String, ByVal userState As Object)
            If (Me.fvGetA4BarcodeOperationCompleted Is Nothing) Then
                Me.fvGetA4BarcodeOperationCompleted = AddressOf Me.OnfvGetA4BarcodeOperationCompleted
            End If
            ' sCons is the only request element. The reply DataSet later reaches the handler
            ' through the completion's Results array.
            Me.InvokeAsync("fvGetA4Barcode", New Object() {sCons}, Me.fvGetA4BarcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This callback forwards the DataSet reply, or the error, unchanged.
        ''' </summary>
        Private Sub OnfvGetA4BarcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetA4BarcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetA4BarcodeCompleted(Me, New fvGetA4BarcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation returns a string instead of a DataSet or a number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsGeneratebarcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsGeneratebarcode(ByVal sCons As String) As String
            ' Each call asks the server again. Nothing in this class caches or reuses the returned
            ' string.
            Dim results() As Object = Me.Invoke("fsGeneratebarcode", New Object() {sCons})
            ' A nil or missing element in the reply yields Nothing here, not an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload forwards sCons with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fsGeneratebarcodeAsync(ByVal sCons As String)
            Me.fsGeneratebarcodeAsync(sCons, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background fsGeneratebarcode calls share one callback delegate per instance, created on
        ''' first use.
        ''' </summary>
        Public Overloads Sub fsGeneratebarcodeAsync(ByVal sCons As String, ByVal userState As Object)
            If (Me.fsGeneratebarcodeOperationCompleted Is Nothing) Then
                Me.fsGeneratebarcodeOperationCompleted = AddressOf Me.OnfsGeneratebarcodeOperationCompleted
            End If
            ' The string reply arrives later through the completion event, not as a return value.
            Me.InvokeAsync("fsGeneratebarcode", New Object() {sCons}, Me.fsGeneratebarcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A Nothing string in the results reaches the handler unchanged, as does any error.
        ''' </summary>
        Private Sub OnfsGeneratebarcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsGeneratebarcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsGeneratebarcodeCompleted(Me, New fsGeneratebarcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The method name in the action and the name of the wrapper element sent both come from
        ''' this attribute. The string passed to Invoke below must match this method's name, since
        ''' Invoke finds its metadata by that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CHECK_COMBOTRN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CHECK_COMBOTRN(ByVal sCons As String, ByVal Code As String) As Integer
            ' Code is the only value after sCons. The server decides the meaning of the Integer it
            ' returns.
            Dim results() As Object = Me.Invoke("CHECK_COMBOTRN", New Object() {sCons, Code})
            ' Unlike fiDEL_BANK and fiIsParent, which return Short, this call returns a 32-bit
            ' Integer. Changing the declared type would change how the reply element is read.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' This overload forwards both strings with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CHECK_COMBOTRNAsync(ByVal sCons As String, ByVal Code As String)
            Me.CHECK_COMBOTRNAsync(sCons, Code, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here Code carries no ByRef semantics, so the background form returns the same value as
        ''' the blocking one.
        ''' </summary>
        Public Overloads Sub CHECK_COMBOTRNAsync(ByVal sCons As String, ByVal Code As String, ByVal userState As Object)
            If (Me.CHECK_COMBOTRNOperationCompleted Is Nothing) Then
                Me.CHECK_COMBOTRNOperationCompleted = AddressOf Me.OnCHECK_COMBOTRNOperationCompleted
            End If
            ' The request array matches the blocking CHECK_COMBOTRN's order of sCons then Code.
            Me.InvokeAsync("CHECK_COMBOTRN", New Object() {sCons, Code}, Me.CHECK_COMBOTRNOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The Integer result reaches the handler inside the results array at index 0.
        ''' </summary>
        Private Sub OnCHECK_COMBOTRNOperationCompleted(ByVal arg As Object)
            If (Not (Me.CHECK_COMBOTRNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CHECK_COMBOTRNCompleted(Me, New CHECK_COMBOTRNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' wusr and wpwd are sent as ordinary string elements alongside sCons.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBarcodeSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBarcodeSet(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The three values go out in the order sCons, wusr, wpwd. This method builds no other
            ' request.
            Dim results() As Object = Me.Invoke("fvGetBarcodeSet", New Object() {sCons, wusr, wpwd})
            ' The server's DataSet is returned as it arrived. A nil reply gives Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This overload forwards three strings with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fvGetBarcodeSetAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetBarcodeSetAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keep this request array identical in order to the one in the blocking fvGetBarcodeSet.
        ''' </summary>
        Public Overloads Sub fvGetBarcodeSetAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetBarcodeSetOperationCompleted Is Nothing) Then
                Me.fvGetBarcodeSetOperationCompleted = AddressOf Me.OnfvGetBarcodeSetOperationCompleted
            End If
            ' The completion for this call is raised through fvGetBarcodeSetCompleted only.
            Me.InvokeAsync("fvGetBarcodeSet", New Object() {sCons, wusr, wpwd}, Me.fvGetBarcodeSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This callback forwards the DataSet reply, or the error, to any attached handlers.
        ''' </summary>
        Private Sub OnfvGetBarcodeSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBarcodeSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBarcodeSetCompleted(Me, New fvGetBarcodeSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five string elements are sent, with Sucode and Brcod between sCons and the two
        ''' w-prefixed values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLPOPENDINGHEAD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLPOPENDINGHEAD(ByVal sCons As String, ByVal Sucode As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' wusr and wpwd follow Brcod in the array, matching the signature. Inserting a
            ' parameter means updating the signature, this array, and the background overload's
            ' array together.
            Dim results() As Object = Me.Invoke("fvGetLPOPENDINGHEAD", New Object() {sCons, Sucode, Brcod, wusr, wpwd})
            ' A nil DataSet comes back as Nothing. Check for it before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This overload forwards the five strings with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fvGetLPOPENDINGHEADAsync(ByVal sCons As String, ByVal Sucode As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetLPOPENDINGHEADAsync(sCons, Sucode, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array below must match the blocking call's array element for element.
        ''' </summary>
        Public Overloads Sub fvGetLPOPENDINGHEADAsync(ByVal sCons As String, ByVal Sucode As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetLPOPENDINGHEADOperationCompleted Is Nothing) Then
                Me.fvGetLPOPENDINGHEADOperationCompleted = AddressOf Me.OnfvGetLPOPENDINGHEADOperationCompleted
            End If
            ' The five values are packed in the same order as the blocking fvGetLPOPENDINGHEAD.
            Me.InvokeAsync("fvGetLPOPENDINGHEAD", New Object() {sCons, Sucode, Brcod, wusr, wpwd}, Me.fvGetLPOPENDINGHEADOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This callback forwards the DataSet, or the error, to the fvGetLPOPENDINGHEADCompleted
        ''' handlers.
        ''' </summary>
        Private Sub OnfvGetLPOPENDINGHEADOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLPOPENDINGHEADCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLPOPENDINGHEADCompleted(Me, New fvGetLPOPENDINGHEADCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No is a Double and is written as a double element. For example, 1042 goes out as 1042,
        ''' and a fractional part is sent as given, not rounded.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLPOPENDINGDETAIL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLPOPENDINGDETAIL(ByVal sCons As String, ByVal No As Double, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' No sits second, between sCons and Brcod. This layout matches the header call, except
            ' that No takes the place of Sucode there.
            Dim results() As Object = Me.Invoke("fvGetLPOPENDINGDETAIL", New Object() {sCons, No, Brcod, wusr, wpwd})
            ' The detail DataSet is returned as received. Nothing here links it to any earlier
            ' header result.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This overload forwards the Double and four strings with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fvGetLPOPENDINGDETAILAsync(ByVal sCons As String, ByVal No As Double, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetLPOPENDINGDETAILAsync(sCons, No, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' This overload packs the same five values as the blocking call.
        ''' </summary>
        Public Overloads Sub fvGetLPOPENDINGDETAILAsync(ByVal sCons As String, ByVal No As Double, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetLPOPENDINGDETAILOperationCompleted Is Nothing) Then
                Me.fvGetLPOPENDINGDETAILOperationCompleted = AddressOf Me.OnfvGetLPOPENDINGDETAILOperationCompleted
            End If
            ' The Double is boxed into the array in second position, as in the blocking
            ' fvGetLPOPENDINGDETAIL.
            Me.InvokeAsync("fvGetLPOPENDINGDETAIL", New Object() {sCons, No, Brcod, wusr, wpwd}, Me.fvGetLPOPENDINGDETAILOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This callback forwards the detail DataSet, or the error, to any attached handlers.
        ''' </summary>
        Private Sub OnfvGetLPOPENDINGDETAILOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLPOPENDINGDETAILCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLPOPENDINGDETAILCompleted(Me, New fvGetLPOPENDINGDETAILCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Dtf and Dtt are Date values, so they are written as dateTime elements that include the
        ''' time of day. A Date that holds only a date goes out with midnight as its time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetNARLEDGER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetNARLEDGER(ByVal sCons As String, ByVal Nar As String, ByVal Dtf As Date, ByVal Dtt As Date, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Eight arguments go out by position, so swapping Dtf and Dtt, or Code and Brcod,
            ' sends a different request without any error on this side.
            Dim results() As Object = Me.Invoke("fvGetNARLEDGER", New Object() {sCons, Nar, Dtf, Dtt, Code, Brcod, wusr, wpwd})
            ' Any filtering of rows by Nar, the date range, Code or Brcod happens on the server.
            ' This line only converts the reply.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This overload forwards all eight values with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fvGetNARLEDGERAsync(ByVal sCons As String, ByVal Nar As String, ByVal Dtf As Date, ByVal Dtt As Date, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetNARLEDGERAsync(sCons, Nar, Dtf, Dtt, Code, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The two Date values are boxed into the request array in the same positions as in the
        ''' blocking call.
        ''' </summary>
        Public Overloads Sub fvGetNARLEDGERAsync(ByVal sCons As String, ByVal Nar As String, ByVal Dtf As Date, ByVal Dtt As Date, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetNARLEDGEROperationCompleted Is Nothing) Then
                Me.fvGetNARLEDGEROperationCompleted = AddressOf Me.OnfvGetNARLEDGEROperationCompleted
            End If
            ' The same eight values are placed in the same order as in the blocking call. The two
            ' arrays must be kept identical when either changes.
            Me.InvokeAsync("fvGetNARLEDGER", New Object() {sCons, Nar, Dtf, Dtt, Code, Brcod, wusr, wpwd}, Me.fvGetNARLEDGEROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This callback forwards the DataSet, or the error, to the fvGetNARLEDGERCompleted
        ''' handlers.
        ''' </summary>
        Private Sub OnfvGetNARLEDGEROperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetNARLEDGERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetNARLEDGERCompleted(Me, New fvGetNARLEDGERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Opt is sent as a plain string element. Its allowed values are decided by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGrnBarcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGrnBarcode(ByVal sCons As String, ByVal sCode As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' sCode and Opt sit between sCons and the two w-prefixed values.
            Dim results() As Object = Me.Invoke("fvGetGrnBarcode", New Object() {sCons, sCode, Opt, wusr, wpwd})
            ' The DataSet is returned as received. Nothing means the server sent no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This overload forwards five strings with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fvGetGrnBarcodeAsync(ByVal sCons As String, ByVal sCode As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetGrnBarcodeAsync(sCons, sCode, Opt, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' This overload builds the same request as the blocking fvGetGrnBarcode.
        ''' </summary>
        Public Overloads Sub fvGetGrnBarcodeAsync(ByVal sCons As String, ByVal sCode As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetGrnBarcodeOperationCompleted Is Nothing) Then
                Me.fvGetGrnBarcodeOperationCompleted = AddressOf Me.OnfvGetGrnBarcodeOperationCompleted
            End If
            ' The five values are packed in signature order, matching the blocking call.
            Me.InvokeAsync("fvGetGrnBarcode", New Object() {sCons, sCode, Opt, wusr, wpwd}, Me.fvGetGrnBarcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' RaiseEvent below runs each attached handler in turn on the thread the completion was
        ''' posted to.
        ''' </summary>
        Private Sub OnfvGetGrnBarcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetGrnBarcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' An exception thrown by a handler leaves this method, because RaiseEvent does not
                ' catch it.
                RaiseEvent fvGetGrnBarcodeCompleted(Me, New fvGetGrnBarcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
