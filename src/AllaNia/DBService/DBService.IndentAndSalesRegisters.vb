' Extends a SOAP client with calls for stock and store-master lookups, indent vouchers, and
' date-range sales, income/expense and type-wise registers; most operations come as a blocking
' call plus a pair of asynchronous overloads. A blocking call puts its arguments in an object
' array in parameter order, passes it to the inherited Invoke, and casts element 0 back to the
' declared return type, copying element 1 into a ByRef DataSet where there is one. The
' asynchronous overloads funnel into one that creates a completion callback the first time it is
' needed and starts InvokeAsync with the same array. That callback wraps the base class's result
' array, error, cancel flag and user state in the operation's own event arguments and raises its
' Completed event. Option Strict Off permits implicit narrowing, but every result here is still
' converted with an explicit CType.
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
        ''' Passes Nothing as the user state, so overlapping calls started through this overload all
        ''' carry the same state and a Completed handler cannot tell their results apart.
        ''' </summary>
        Public Overloads Sub fvGetStockforPretAsync(ByVal sCons As String, ByVal code As String, ByVal Sup As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetStockforPretAsync(sCons, code, Sup, Opt, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is built only on the first call and kept in the field, so later
        ''' calls for this operation reuse the same delegate.
        ''' </summary>
        Public Overloads Sub fvGetStockforPretAsync(ByVal sCons As String, ByVal code As String, ByVal Sup As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetStockforPretOperationCompleted Is Nothing) Then
                Me.fvGetStockforPretOperationCompleted = AddressOf Me.OnfvGetStockforPretOperationCompleted
            End If
            ' The base class matches these values to the named operation's parameters by position,
            ' not by name, so this array must follow that operation's declared parameter order.
            ' The call returns without waiting, and the outcome arrives later through the
            ' callback.
            Me.InvokeAsync("fvGetStockforPret", New Object() {sCons, code, Sup, Opt, wusr, wpwd}, Me.fvGetStockforPretOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this back with an InvokeCompletedEventArgs when the request
        ''' finishes, succeeds, fails or is cancelled.
        ''' </summary>
        Private Sub OnfvGetStockforPretOperationCompleted(ByVal arg As Object)
            ' Visual Basic gives each event a hidden backing field named after the event with an
            ' Event suffix; testing it skips building event arguments when no handler is
            ' subscribed.
            If (Not (Me.fvGetStockforPretCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed through unchanged, so a failed call
                ' shows up only through Error on the event, not as an exception thrown here.
                RaiseEvent fvGetStockforPretCompleted(Me, New fvGetStockforPretCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal, Wrapped style: the request body is one element named after the
        ''' operation in the request namespace, with one child element per parameter named after
        ''' that parameter, so renaming a parameter changes the XML the service receives. The first
        ''' string is sent as the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTpret", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTpret(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' RsDet is sent with the request and is also read back from the response: results(0)
            ' holds the return value and results(1) holds the DataSet the service sent back for
            ' the ByRef parameter.
            Dim results() As Object = Me.Invoke("fvGetTpret", New Object() {sCons, DVn, RsDet, wusr, wpwd})
            ' This replaces the caller's reference instead of filling the old DataSet, so rows
            ' that exist only in the instance passed in can no longer be reached through RsDet
            ' after the call.
            RsDet = CType(results(1),System.Data.DataSet)
            ' DVn is a Double, so it is serialized as a floating-point number; the client does no
            ' rounding or range check before sending it.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' RsDet is ByVal in the asynchronous form, so the DataSet the service returns does not
        ''' come back through this argument.
        ''' </summary>
        Public Overloads Sub fvGetTpretAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetTpretAsync(sCons, DVn, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' When this finishes, the completed event's Results array has the same layout as the
        ''' blocking call: index 0 for the returned DataSet and index 1 for the returned detail
        ''' DataSet.
        ''' </summary>
        Public Overloads Sub fvGetTpretAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetTpretOperationCompleted Is Nothing) Then
                Me.fvGetTpretOperationCompleted = AddressOf Me.OnfvGetTpretOperationCompleted
            End If
            ' RsDet is placed third, matching its position in fvGetTpret's parameter list; moving
            ' it would pair the DataSet with the wrong parameter.
            Me.InvokeAsync("fvGetTpret", New Object() {sCons, DVn, RsDet, wusr, wpwd}, Me.fvGetTpretOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvGetTpret; both DataSets reach subscribers only through the Results
        ''' array wrapped here.
        ''' </summary>
        Private Sub OnfvGetTpretOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetTpretCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetTpretCompleted(Me, New fvGetTpretCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same six-argument shape as the other register calls in this file: a connection value,
        ''' two date bounds, a branch code and the service credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSalesreg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSalesreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Dtfr and Dtto are plain strings sent as given. No date is parsed or range-checked
            ' here, so their format and order are left to the caller and the service.
            Dim results() As Object = Me.Invoke("fvGetSalesreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state; see the seven-argument overload for how the call is
        ''' started.
        ''' </summary>
        Public Overloads Sub fvGetSalesregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetSalesregAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the callback-field pattern of the other asynchronous overloads: the delegate is
        ''' created once and reused for every later call of this operation.
        ''' </summary>
        Public Overloads Sub fvGetSalesregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetSalesregOperationCompleted Is Nothing) Then
                Me.fvGetSalesregOperationCompleted = AddressOf Me.OnfvGetSalesregOperationCompleted
            End If
            ' The string names the operation whose SOAP metadata the base class uses, so it must
            ' match the blocking method's name exactly.
            Me.InvokeAsync("fvGetSalesreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetSalesregOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetSalesregCompleted with the DataSet at Results(0) when the call has
        ''' succeeded.
        ''' </summary>
        Private Sub OnfvGetSalesregOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSalesregCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSalesregCompleted(Me, New fvGetSalesregCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes exactly the same arguments as fvGetSalesreg; only the operation name and
        ''' SOAPAction differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProIncExpReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProIncExpReg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' The returned DataSet is cast directly. If the response contains no data set, the
            ' cast yields Nothing rather than an empty DataSet.
            Dim results() As Object = Me.Invoke("fvGetProIncExpReg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub fvGetProIncExpRegAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetProIncExpRegAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; any transport or SOAP fault is reported through the
        ''' completed event's Error, not thrown to this caller.
        ''' </summary>
        Public Overloads Sub fvGetProIncExpRegAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetProIncExpRegOperationCompleted Is Nothing) Then
                Me.fvGetProIncExpRegOperationCompleted = AddressOf Me.OnfvGetProIncExpRegOperationCompleted
            End If
            Me.InvokeAsync("fvGetProIncExpReg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetProIncExpRegOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvGetProIncExpReg; the event is raised only when at least one handler is
        ''' attached.
        ''' </summary>
        Private Sub OnfvGetProIncExpRegOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetProIncExpRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetProIncExpRegCompleted(Me, New fvGetProIncExpRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters and return type as fvGetProIncExpReg, sent under its own operation name,
        ''' so the two calls differ only in what the service does with them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProIncExpRegSummary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProIncExpRegSummary(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Argument order matches the other register calls; swapping Dtfr and Dtto here would
            ' send each value under the other's element name.
            Dim results() As Object = Me.Invoke("fvGetProIncExpRegSummary", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub fvGetProIncExpRegSummaryAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetProIncExpRegSummaryAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is separate for each operation, so completions of this call never
        ''' reach another operation's handler.
        ''' </summary>
        Public Overloads Sub fvGetProIncExpRegSummaryAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetProIncExpRegSummaryOperationCompleted Is Nothing) Then
                Me.fvGetProIncExpRegSummaryOperationCompleted = AddressOf Me.OnfvGetProIncExpRegSummaryOperationCompleted
            End If
            Me.InvokeAsync("fvGetProIncExpRegSummary", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetProIncExpRegSummaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvGetProIncExpRegSummary; it passes the base class's results through
        ''' unchanged.
        ''' </summary>
        Private Sub OnfvGetProIncExpRegSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetProIncExpRegSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetProIncExpRegSummaryCompleted(Me, New fvGetProIncExpRegSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another six-argument register call with the same date-range and branch shape as
        ''' fvGetSalesreg.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUNUPDTFR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUNUPDTFR(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' The single DataSet reply sits at results(0); this call has no ByRef parameters, so
            ' the array has nothing further to read.
            Dim results() As Object = Me.Invoke("fvGetUNUPDTFR", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub fvGetUNUPDTFRAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetUNUPDTFRAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; the result arrives through fvGetUNUPDTFRCompleted.
        ''' </summary>
        Public Overloads Sub fvGetUNUPDTFRAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetUNUPDTFROperationCompleted Is Nothing) Then
                Me.fvGetUNUPDTFROperationCompleted = AddressOf Me.OnfvGetUNUPDTFROperationCompleted
            End If
            Me.InvokeAsync("fvGetUNUPDTFR", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetUNUPDTFROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvGetUNUPDTFR; it passes the base class's results through unchanged.
        ''' </summary>
        Private Sub OnfvGetUNUPDTFROperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetUNUPDTFRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUNUPDTFRCompleted(Me, New fvGetUNUPDTFRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the other date-range registers, under its own operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTypewiseSales", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTypewiseSales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Sends the six arguments in declared order and returns the DataSet from results(0).
            Dim results() As Object = Me.Invoke("fvGetTypewiseSales", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetTypewiseSalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetTypewiseSalesAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; overlapping calls need distinct userState values for
        ''' handlers to tell their results apart.
        ''' </summary>
        Public Overloads Sub fvGetTypewiseSalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetTypewiseSalesOperationCompleted Is Nothing) Then
                Me.fvGetTypewiseSalesOperationCompleted = AddressOf Me.OnfvGetTypewiseSalesOperationCompleted
            End If
            Me.InvokeAsync("fvGetTypewiseSales", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetTypewiseSalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvGetTypewiseSales; it passes the base class's results through unchanged.
        ''' </summary>
        Private Sub OnfvGetTypewiseSalesOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetTypewiseSalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetTypewiseSalesCompleted(Me, New fvGetTypewiseSalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the register calls, only two values are sent and no user name or password is part
        ''' of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastINDENTVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastINDENTVou(ByVal sc As String, ByVal brcod As String) As String
            ' The reply is a String taken from results(0); if the service sends no value, CType of
            ' Nothing to String gives Nothing, which callers must handle before parsing it.
            Dim results() As Object = Me.Invoke("fvGetLastINDENTVou", New Object() {sc, brcod})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub fvGetLastINDENTVouAsync(ByVal sc As String, ByVal brcod As String)
            Me.fvGetLastINDENTVouAsync(sc, brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; the String reply arrives as Results(0) on the
        ''' completed event.
        ''' </summary>
        Public Overloads Sub fvGetLastINDENTVouAsync(ByVal sc As String, ByVal brcod As String, ByVal userState As Object)
            If (Me.fvGetLastINDENTVouOperationCompleted Is Nothing) Then
                Me.fvGetLastINDENTVouOperationCompleted = AddressOf Me.OnfvGetLastINDENTVouOperationCompleted
            End If
            Me.InvokeAsync("fvGetLastINDENTVou", New Object() {sc, brcod}, Me.fvGetLastINDENTVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvGetLastINDENTVou; it passes the base class's results through unchanged.
        ''' </summary>
        Private Sub OnfvGetLastINDENTVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastINDENTVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLastINDENTVouCompleted(Me, New fvGetLastINDENTVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Billno is a String here, while fBDeleteIndent takes its VOUNO as a Double, so a number
        ''' held as Double must be converted to text before it is passed to this call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptINDENT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptINDENT(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String) As System.Data.DataSet
            ' Three values, no credentials; the DataSet at results(0) is returned as is.
            Dim results() As Object = Me.Invoke("fvRptINDENT", New Object() {sConnStr, Billno, BRCOD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvRptINDENTAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String)
            Me.fvRptINDENTAsync(sConnStr, Billno, BRCOD, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; the DataSet reaches subscribers through
        ''' fvRptINDENTCompleted.
        ''' </summary>
        Public Overloads Sub fvRptINDENTAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String, ByVal userState As Object)
            If (Me.fvRptINDENTOperationCompleted Is Nothing) Then
                Me.fvRptINDENTOperationCompleted = AddressOf Me.OnfvRptINDENTOperationCompleted
            End If
            Me.InvokeAsync("fvRptINDENT", New Object() {sConnStr, Billno, BRCOD}, Me.fvRptINDENTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvRptINDENT; it passes the base class's results through unchanged.
        ''' </summary>
        Private Sub OnfvRptINDENTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvRptINDENTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvRptINDENTCompleted(Me, New fvRptINDENTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ts and Tdet are sent as strings exactly as given; the caller builds whatever they
        ''' contain and the service interprets it, and nothing here validates them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUPDINDENT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUPDINDENT(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String) As String
            ' The String reply at results(0) is returned without being checked, so deciding
            ' whether it means success is left to the caller.
            Dim results() As Object = Me.Invoke("fbUPDINDENT", New Object() {Ts, Tdet, sc, Usr})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbUPDINDENTAsync(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String)
            Me.fbUPDINDENTAsync(Ts, Tdet, sc, Usr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; the String reply arrives through fbUPDINDENTCompleted.
        ''' </summary>
        Public Overloads Sub fbUPDINDENTAsync(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String, ByVal userState As Object)
            If (Me.fbUPDINDENTOperationCompleted Is Nothing) Then
                Me.fbUPDINDENTOperationCompleted = AddressOf Me.OnfbUPDINDENTOperationCompleted
            End If
            Me.InvokeAsync("fbUPDINDENT", New Object() {Ts, Tdet, sc, Usr}, Me.fbUPDINDENTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fbUPDINDENT; it passes the base class's results through unchanged.
        ''' </summary>
        Private Sub OnfbUPDINDENTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbUPDINDENTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbUPDINDENTCompleted(Me, New fbUPDINDENTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Follows the same in-and-out DataSet pattern as fvGetTpret, but here RsDet is the last
        ''' parameter, so it is the fourth element of the request array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStomasforgrctf6", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStomasforgrctf6(ByVal sc As String, ByVal Brcod As String, ByVal sCode As String, ByRef RsDet As System.Data.DataSet) As System.Data.DataSet
            ' results(0) is the returned DataSet and results(1) is the new value for the ByRef
            ' RsDet, in the same layout as fvGetTpret.
            Dim results() As Object = Me.Invoke("fvGetStomasforgrctf6", New Object() {sc, Brcod, sCode, RsDet})
            ' As in fvGetTpret, the caller's RsDet reference is replaced, not merged into.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetStomasforgrctf6Async(ByVal sc As String, ByVal Brcod As String, ByVal sCode As String, ByVal RsDet As System.Data.DataSet)
            Me.fvGetStomasforgrctf6Async(sc, Brcod, sCode, RsDet, Nothing)
        End Sub
        
        ''' <summary>
        ''' RsDet is ByVal here; the DataSet the service returns is read from Results(1) on the
        ''' completed event instead.
        ''' </summary>
        Public Overloads Sub fvGetStomasforgrctf6Async(ByVal sc As String, ByVal Brcod As String, ByVal sCode As String, ByVal RsDet As System.Data.DataSet, ByVal userState As Object)
            If (Me.fvGetStomasforgrctf6OperationCompleted Is Nothing) Then
                Me.fvGetStomasforgrctf6OperationCompleted = AddressOf Me.OnfvGetStomasforgrctf6OperationCompleted
            End If
            ' The array order follows the blocking method's parameter order, with RsDet in fourth
            ' place.
            Me.InvokeAsync("fvGetStomasforgrctf6", New Object() {sc, Brcod, sCode, RsDet}, Me.fvGetStomasforgrctf6OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvGetStomasforgrctf6; it passes the base class's results through
        ''' unchanged.
        ''' </summary>
        Private Sub OnfvGetStomasforgrctf6OperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetStomasforgrctf6CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetStomasforgrctf6Completed(Me, New fvGetStomasforgrctf6CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DVn is a String in this call, although fvGetTpret declares a parameter of the same name
        ''' as Double, so values must be converted to match each signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetINDENT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetINDENT(ByVal sc As String, ByVal DVn As String, ByVal BRCOD As String) As System.Data.DataSet
            ' Sends three values and returns the DataSet at results(0).
            Dim results() As Object = Me.Invoke("fvGetINDENT", New Object() {sc, DVn, BRCOD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetINDENTAsync(ByVal sc As String, ByVal DVn As String, ByVal BRCOD As String)
            Me.fvGetINDENTAsync(sc, DVn, BRCOD, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; the DataSet arrives through fvGetINDENTCompleted.
        ''' </summary>
        Public Overloads Sub fvGetINDENTAsync(ByVal sc As String, ByVal DVn As String, ByVal BRCOD As String, ByVal userState As Object)
            If (Me.fvGetINDENTOperationCompleted Is Nothing) Then
                Me.fvGetINDENTOperationCompleted = AddressOf Me.OnfvGetINDENTOperationCompleted
            End If
            Me.InvokeAsync("fvGetINDENT", New Object() {sc, DVn, BRCOD}, Me.fvGetINDENTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fvGetINDENT; it passes the base class's results through unchanged.
        ''' </summary>
        Private Sub OnfvGetINDENTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetINDENTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetINDENTCompleted(Me, New fvGetINDENTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the service's Boolean reply; the method has no other way to report an outcome.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fBDeleteIndent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fBDeleteIndent(ByVal sc As String, ByVal VOUNO As Double, ByVal BRCOD As String) As Boolean
            ' A SOAP fault or transport failure makes Invoke throw, so False here means the
            ' service replied False, not that the request failed to arrive.
            Dim results() As Object = Me.Invoke("fBDeleteIndent", New Object() {sc, VOUNO, BRCOD})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub fBDeleteIndentAsync(ByVal sc As String, ByVal VOUNO As Double, ByVal BRCOD As String)
            Me.fBDeleteIndentAsync(sc, VOUNO, BRCOD, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; the Boolean arrives as Results(0) on the completed
        ''' event, and failures arrive in Error instead.
        ''' </summary>
        Public Overloads Sub fBDeleteIndentAsync(ByVal sc As String, ByVal VOUNO As Double, ByVal BRCOD As String, ByVal userState As Object)
            If (Me.fBDeleteIndentOperationCompleted Is Nothing) Then
                Me.fBDeleteIndentOperationCompleted = AddressOf Me.OnfBDeleteIndentOperationCompleted
            End If
            Me.InvokeAsync("fBDeleteIndent", New Object() {sc, VOUNO, BRCOD}, Me.fBDeleteIndentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for fBDeleteIndent; it passes the base class's results through unchanged.
        ''' </summary>
        Private Sub OnfBDeleteIndentOperationCompleted(ByVal arg As Object)
            If (Not (Me.fBDeleteIndentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fBDeleteIndentCompleted(Me, New fBDeleteIndentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
   
End Namespace
