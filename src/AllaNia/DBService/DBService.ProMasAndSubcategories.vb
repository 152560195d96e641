' Exposes a set of remote SOAP operations as typed methods on a web service client class. Most
' operations come in three parts. A blocking function packs its arguments into an object array,
' calls Invoke and casts the reply. A pair of Async overloads hands the same array to InvokeAsync.
' A private handler turns the finished call into a typed Completed event. Each callback delegate
' is stored in a field the first time its Async overload runs and is reused afterwards, and the
' value order in every argument array must match the parameter order of the method it serves.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' FsGetBarcode is sent as a document/literal wrapped request, so its seven arguments
        ''' become child elements of one wrapper element named after the operation. Stid and Copt
        ''' are in-out: they are sent with their current values and overwritten from the reply.
        ''' Invoke blocks until the reply arrives and throws a SoapException on a server fault, so
        ''' on failure neither ByRef variable is changed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FsGetBarcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FsGetBarcode(ByVal sCons As String, ByVal Code As String, ByRef Stid As Double, ByVal Brcod As String, ByRef Copt As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Invoke finds the call's metadata by this method name string, so the string must stay
            ' identical to the function's name. The array order sCons, Code, Stid, Brcod, Copt,
            ' wusr, wpwd must match the parameter list.
            Dim results() As Object = Me.Invoke("FsGetBarcode", New Object() {sCons, Code, Stid, Brcod, Copt, wusr, wpwd})
            ' The reply array holds the return value first and then the ByRef parameters in
            ' declaration order. For a reply {"R", 7.0, "C"}, Stid becomes 7, Copt becomes "C" and
            ' the function returns "R".
            Stid = CType(results(1),Double)
            Copt = CType(results(2),String)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Stid and Copt are taken ByVal here. Any values the service sends back for them reach the
        ''' caller only through the Completed event's result array, never through these variables.
        ''' </summary>
        Public Overloads Sub FsGetBarcodeAsync(ByVal sCons As String, ByVal Code As String, ByVal Stid As Double, ByVal Brcod As String, ByVal Copt As String, ByVal wusr As String, ByVal wpwd As String)
            Me.FsGetBarcodeAsync(sCons, Code, Stid, Brcod, Copt, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call in the background and returns at once. userState is handed back
        ''' unchanged in the Completed event, so a caller can match each reply to its request.
        ''' </summary>
        Public Overloads Sub FsGetBarcodeAsync(ByVal sCons As String, ByVal Code As String, ByVal Stid As Double, ByVal Brcod As String, ByVal Copt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback delegate is created on the first async call and kept in the field, so
            ' later calls reuse one delegate instead of allocating a new one each time.
            If (Me.FsGetBarcodeOperationCompleted Is Nothing) Then
                Me.FsGetBarcodeOperationCompleted = AddressOf Me.OnFsGetBarcodeOperationCompleted
            End If
            ' Uses the same operation name and argument order as the blocking call. When the
            ' exchange ends, whether it succeeded, failed or was cancelled, the framework calls
            ' the stored delegate with an InvokeCompletedEventArgs.
            Me.InvokeAsync("FsGetBarcode", New Object() {sCons, Code, Stid, Brcod, Copt, wusr, wpwd}, Me.FsGetBarcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the framework's completion notice and repackages it as the typed
        ''' FsGetBarcodeCompleted event.
        ''' </summary>
        Private Sub OnFsGetBarcodeOperationCompleted(ByVal arg As Object)
            ' FsGetBarcodeCompletedEvent is the hidden backing field VB creates for the event.
            ' When nobody has subscribed it is Nothing, so the reply is dropped and no event args
            ' are built.
            If (Not (Me.FsGetBarcodeCompletedEvent) Is Nothing) Then
                ' The framework passes the completion data typed as Object, so it is cast back to
                ' InvokeCompletedEventArgs before its parts are read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes on the whole Results array, including the returned Stid and Copt,
                ' together with the error, the cancelled flag and the caller's userState. On a
                ' failed call, Error carries the exception.
                RaiseEvent FsGetBarcodeCompleted(Me, New FsGetBarcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fvGetprosub sends sCons, sCode, wusr and wpwd and expects a DataSet back.
        ''' fvGetSUBPRODUCTS, fvGetSUBCATPRODUCTS, fvGetSUBCAT and fvGetProMas repeat this exact
        ''' shape and differ only in the operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetprosub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetprosub(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetprosub", New Object() {sCons, sCode, wusr, wpwd})
            ' The DataSet is the reply's only element. If the reply carries none, CType gives
            ' Nothing rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts fvGetprosub without a userState by delegating to the five-argument overload.
        ''' </summary>
        Public Overloads Sub fvGetprosubAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetprosubAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate and InvokeAsync pattern as FsGetBarcodeAsync, with a
        ''' four-element argument array.
        ''' </summary>
        Public Overloads Sub fvGetprosubAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetprosubOperationCompleted Is Nothing) Then
                Me.fvGetprosubOperationCompleted = AddressOf Me.OnfvGetprosubOperationCompleted
            End If
            Me.InvokeAsync("fvGetprosub", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetprosubOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetprosubCompleted only when a handler is attached; otherwise the finished
        ''' call's DataSet is discarded.
        ''' </summary>
        Private Sub OnfvGetprosubOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetprosubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetprosubCompleted(Me, New fvGetprosubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as fvGetprosub under the fvGetSUBPRODUCTS operation name. The
        ''' attribute's action string and the name passed to Invoke must both match the service's
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSUBPRODUCTS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSUBPRODUCTS(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetSUBPRODUCTS", New Object() {sCons, sCode, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetSUBPRODUCTSAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetSUBPRODUCTSAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Overlapping calls all complete through the same handler, so a distinct userState is the
        ''' way for a subscriber to tell which reply belongs to which request.
        ''' </summary>
        Public Overloads Sub fvGetSUBPRODUCTSAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetSUBPRODUCTSOperationCompleted Is Nothing) Then
                Me.fvGetSUBPRODUCTSOperationCompleted = AddressOf Me.OnfvGetSUBPRODUCTSOperationCompleted
            End If
            Me.InvokeAsync("fvGetSUBPRODUCTS", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetSUBPRODUCTSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the finished fvGetSUBPRODUCTS call into its typed event, passing Results,
        ''' Error, Cancelled and UserState through unchanged.
        ''' </summary>
        Private Sub OnfvGetSUBPRODUCTSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSUBPRODUCTSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSUBPRODUCTSCompleted(Me, New fvGetSUBPRODUCTSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other operations here, Get_Loyaldisforbilling sends no sCons, wusr or wpwd.
        ''' Its six arguments are Cod, Ltid, Ctyp, Prt, Srt and sc, Ctyp is the only Integer, and
        ''' the reply is a single Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_Loyaldisforbilling", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Loyaldisforbilling(ByVal Cod As String, ByVal Ltid As Double, ByVal Ctyp As Integer, ByVal Prt As Double, ByVal Srt As Double, ByVal sc As String) As Double
            ' The array mixes String, Double and Integer values boxed as Object. Each keeps its
            ' declared type, so the serializer writes it in the matching XML form.
            Dim results() As Object = Me.Invoke("Get_Loyaldisforbilling", New Object() {Cod, Ltid, Ctyp, Prt, Srt, sc})
            ' CType unboxes the Double. If results(0) were Nothing, the VB conversion would return
            ' 0 instead of throwing.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub Get_LoyaldisforbillingAsync(ByVal Cod As String, ByVal Ltid As Double, ByVal Ctyp As Integer, ByVal Prt As Double, ByVal Srt As Double, ByVal sc As String)
            Me.Get_LoyaldisforbillingAsync(Cod, Ltid, Ctyp, Prt, Srt, sc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Carries the same six arguments plus userState. Here the Double result is available only
        ''' from the Completed event's args.
        ''' </summary>
        Public Overloads Sub Get_LoyaldisforbillingAsync(ByVal Cod As String, ByVal Ltid As Double, ByVal Ctyp As Integer, ByVal Prt As Double, ByVal Srt As Double, ByVal sc As String, ByVal userState As Object)
            If (Me.Get_LoyaldisforbillingOperationCompleted Is Nothing) Then
                Me.Get_LoyaldisforbillingOperationCompleted = AddressOf Me.OnGet_LoyaldisforbillingOperationCompleted
            End If
            Me.InvokeAsync("Get_Loyaldisforbilling", New Object() {Cod, Ltid, Ctyp, Prt, Srt, sc}, Me.Get_LoyaldisforbillingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_LoyaldisforbillingOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_LoyaldisforbillingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_LoyaldisforbillingCompleted(Me, New Get_LoyaldisforbillingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fvGetSUBCATPRODUCTS follows the four-argument DataSet pattern. The blocking form holds
        ''' the calling thread for the whole round trip, so code on a UI thread can use the Async
        ''' overload to stay responsive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSUBCATPRODUCTS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSUBCATPRODUCTS(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetSUBCATPRODUCTS", New Object() {sCons, sCode, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetSUBCATPRODUCTSAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetSUBCATPRODUCTSAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetSUBCATPRODUCTSAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetSUBCATPRODUCTSOperationCompleted Is Nothing) Then
                Me.fvGetSUBCATPRODUCTSOperationCompleted = AddressOf Me.OnfvGetSUBCATPRODUCTSOperationCompleted
            End If
            Me.InvokeAsync("fvGetSUBCATPRODUCTS", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetSUBCATPRODUCTSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds fvGetSUBCATPRODUCTSCompletedEventArgs from the framework's results only when a
        ''' subscriber exists.
        ''' </summary>
        Private Sub OnfvGetSUBCATPRODUCTSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSUBCATPRODUCTSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSUBCATPRODUCTSCompleted(Me, New fvGetSUBCATPRODUCTSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fvGetSUBCAT uses the same four-argument request and DataSet reply as fvGetprosub, under
        ''' its own operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSUBCAT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSUBCAT(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetSUBCAT", New Object() {sCons, sCode, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetSUBCATAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetSUBCATAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetSUBCATAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetSUBCATOperationCompleted Is Nothing) Then
                Me.fvGetSUBCATOperationCompleted = AddressOf Me.OnfvGetSUBCATOperationCompleted
            End If
            Me.InvokeAsync("fvGetSUBCAT", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetSUBCATOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSUBCATOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSUBCATCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSUBCATCompleted(Me, New fvGetSUBCATCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fvGetProMas also sends sCons, sCode, wusr and wpwd and casts the single reply element to
        ''' a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProMas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProMas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetProMas", New Object() {sCons, sCode, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetProMasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetProMasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetProMasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetProMasOperationCompleted Is Nothing) Then
                Me.fvGetProMasOperationCompleted = AddressOf Me.OnfvGetProMasOperationCompleted
            End If
            Me.InvokeAsync("fvGetProMas", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetProMasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetProMasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetProMasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetProMasCompleted(Me, New fvGetProMasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fvGetProMasconprice inserts pmcod, Code and dt between sCons and the wusr/wpwd pair,
        ''' giving six arguments. dt is sent as a String, so any date formatting is left to the
        ''' caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProMasconprice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProMasconprice(ByVal sCons As String, ByVal pmcod As String, ByVal Code As String, ByVal dt As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The values go out in declared order. Swapping pmcod and Code would still compile,
            ' since both are Strings, but each value would then be sent under the other's element.
            Dim results() As Object = Me.Invoke("fvGetProMasconprice", New Object() {sCons, pmcod, Code, dt, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetProMasconpriceAsync(ByVal sCons As String, ByVal pmcod As String, ByVal Code As String, ByVal dt As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetProMasconpriceAsync(sCons, pmcod, Code, dt, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetProMasconpriceAsync(ByVal sCons As String, ByVal pmcod As String, ByVal Code As String, ByVal dt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetProMasconpriceOperationCompleted Is Nothing) Then
                Me.fvGetProMasconpriceOperationCompleted = AddressOf Me.OnfvGetProMasconpriceOperationCompleted
            End If
            Me.InvokeAsync("fvGetProMasconprice", New Object() {sCons, pmcod, Code, dt, wusr, wpwd}, Me.fvGetProMasconpriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetProMasconpriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetProMasconpriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetProMasconpriceCompleted(Me, New fvGetProMasconpriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fiDeleteProdmas takes the four common arguments and returns a Short whose meaning is set
        ''' by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDeleteProdmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDeleteProdmas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
            Dim results() As Object = Me.Invoke("fiDeleteProdmas", New Object() {sCons, sCode, wusr, wpwd})
            ' If the call fails, Invoke throws before this line, so no Short is returned on
            ' failure.
            Return CType(results(0),Short)
        End Function
        
        Public Overloads Sub fiDeleteProdmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fiDeleteProdmasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fiDeleteProdmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fiDeleteProdmasOperationCompleted Is Nothing) Then
                Me.fiDeleteProdmasOperationCompleted = AddressOf Me.OnfiDeleteProdmasOperationCompleted
            End If
            Me.InvokeAsync("fiDeleteProdmas", New Object() {sCons, sCode, wusr, wpwd}, Me.fiDeleteProdmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfiDeleteProdmasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fiDeleteProdmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fiDeleteProdmasCompleted(Me, New fiDeleteProdmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbADD_COMMAS puts Tj first and sCons second, the reverse of most calls here, so
        ''' positional callers must keep that order. It returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADD_COMMAS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADD_COMMAS(ByVal Tj As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' The array order Tj, sCons, wusr, wpwd mirrors the signature, which the wrapped
            ' request relies on.
            Dim results() As Object = Me.Invoke("fbADD_COMMAS", New Object() {Tj, sCons, wusr, wpwd})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbADD_COMMASAsync(ByVal Tj As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbADD_COMMASAsync(Tj, sCons, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbADD_COMMASAsync(ByVal Tj As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbADD_COMMASOperationCompleted Is Nothing) Then
                Me.fbADD_COMMASOperationCompleted = AddressOf Me.OnfbADD_COMMASOperationCompleted
            End If
            Me.InvokeAsync("fbADD_COMMAS", New Object() {Tj, sCons, wusr, wpwd}, Me.fbADD_COMMASOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbADD_COMMASOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbADD_COMMASCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbADD_COMMASCompleted(Me, New fbADD_COMMASCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbAddCOMMASGrct has the same argument layout as fbADD_COMMAS, with Ts first, but returns
        ''' a String instead of a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddCOMMASGrct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddCOMMASGrct(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            Dim results() As Object = Me.Invoke("fbAddCOMMASGrct", New Object() {Ts, sCons, wusr, wpwd})
            ' A Nothing reply converts to Nothing, not to an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbAddCOMMASGrctAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddCOMMASGrctAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbAddCOMMASGrctAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddCOMMASGrctOperationCompleted Is Nothing) Then
                Me.fbAddCOMMASGrctOperationCompleted = AddressOf Me.OnfbAddCOMMASGrctOperationCompleted
            End If
            Me.InvokeAsync("fbAddCOMMASGrct", New Object() {Ts, sCons, wusr, wpwd}, Me.fbAddCOMMASGrctOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddCOMMASGrctOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddCOMMASGrctCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddCOMMASGrctCompleted(Me, New fbAddCOMMASGrctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fiDeleteCommas mirrors fiDeleteProdmas: sCons first, then sCode, wusr and wpwd, with a
        ''' Short reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDeleteCommas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDeleteCommas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
            Dim results() As Object = Me.Invoke("fiDeleteCommas", New Object() {sCons, sCode, wusr, wpwd})
            Return CType(results(0),Short)
        End Function
        
        Public Overloads Sub fiDeleteCommasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fiDeleteCommasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fiDeleteCommasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fiDeleteCommasOperationCompleted Is Nothing) Then
                Me.fiDeleteCommasOperationCompleted = AddressOf Me.OnfiDeleteCommasOperationCompleted
            End If
            Me.InvokeAsync("fiDeleteCommas", New Object() {sCons, sCode, wusr, wpwd}, Me.fiDeleteCommasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfiDeleteCommasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fiDeleteCommasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fiDeleteCommasCompleted(Me, New fiDeleteCommasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbAddSalesMan shares fbAddCOMMASGrct's argument layout, with Ts first, and returns a
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddSalesMan", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddSalesMan(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' If results(0) were Nothing, the VB Boolean conversion would yield False.
            Dim results() As Object = Me.Invoke("fbAddSalesMan", New Object() {Ts, sCons, wusr, wpwd})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddSalesManAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddSalesManAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Registers OnfbAddSalesManOperationCompleted as the callback on first use, then starts
        ''' the call with the given userState.
        ''' </summary>
        Public Overloads Sub fbAddSalesManAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddSalesManOperationCompleted Is Nothing) Then
                Me.fbAddSalesManOperationCompleted = AddressOf Me.OnfbAddSalesManOperationCompleted
            End If
            ' Sends Ts, sCons, wusr and wpwd in the same order as the blocking fbAddSalesMan, so
            ' both forms produce the same request.
            Me.InvokeAsync("fbAddSalesMan", New Object() {Ts, sCons, wusr, wpwd}, Me.fbAddSalesManOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
