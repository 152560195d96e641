' Client-side SOAP proxy calls on the DBService partial class, one group per remote operation, all
' built on the SoapHttpClientProtocol base class. Each synchronous method packs its arguments into
' an object array, calls Invoke with the operation name and casts the first element of the reply
' to its return type. Each Async pair forwards to the overload that takes userState, which stores
' a completion callback in a per-instance field the first time and then hands everything to
' InvokeAsync. When the call ends, the matching On…OperationCompleted handler wraps the base
' class's InvokeCompletedEventArgs into a typed event argument and raises the matching Completed
' event. The callback fields and the event handler lists are the only state the operations keep
' between calls, and each operation touches only its own pair.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Posts Add_Rental in the background and returns at once; the result arrives later through
        ''' the Add_RentalCompleted event, so a caller must subscribe before calling or the reply is
        ''' dropped.
        ''' </summary>
        Public Overloads Sub Add_RentalAsync(ByVal Xs1 As String, ByVal xs2 As String, ByVal Brcod As String, ByVal Rhid As Double, ByVal Rhno As String, ByVal Rhvn As Double, ByVal Locid As Double, ByVal Editdata As Integer, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String, ByVal userState As Object)
            ' The callback delegate is built on the first call only and then reused by every later
            ' call on this instance, so all pending Add_Rental calls go through the same handler.
            If (Me.Add_RentalOperationCompleted Is Nothing) Then
                Me.Add_RentalOperationCompleted = AddressOf Me.OnAdd_RentalOperationCompleted
            End If
            ' The name passed here selects the proxy method whose SOAP attribute and parameter
            ' list shape the request, so the array must keep that method's parameter order: 11
            ' values from Xs1 through sCons. Moving one value would send it under another
            ' element's name.
            Me.InvokeAsync("Add_Rental", New Object() {Xs1, xs2, Brcod, Rhid, Rhno, Rhvn, Locid, Editdata, Wsname, Wpwd, sCons}, Me.Add_RentalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, on the synchronization context the call was started on,
        ''' and turns the base class's untyped completion data into the typed Add_RentalCompleted
        ''' event.
        ''' </summary>
        Private Sub OnAdd_RentalOperationCompleted(ByVal arg As Object)
            ' Add_RentalCompletedEvent is the event's hidden backing delegate in VB; when nobody
            ' has subscribed, the result, any error and the cancel flag are all discarded without
            ' notice.
            If (Not (Me.Add_RentalCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs as the callback's object
                ' argument, which is why this direct cast is expected to succeed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across unchanged, so a
                ' handler must check Error and Cancelled before it reads the result, and can use
                ' UserState to tell apart calls that overlap.
                RaiseEvent Add_RentalCompleted(Me, New Add_RentalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute fixes the SOAP action, the request and response namespaces, literal
        ''' encoding and the wrapped style, in which the parameters appear as child elements of one
        ''' element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UPD_Rental", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UPD_Rental(ByVal Xs1 As String, ByVal xs2 As String, ByVal Brcod As String, ByVal Rhid As Double, ByVal Rhno As String, ByVal Rhvn As Double, ByVal Locid As Double, ByVal Editdata As Integer, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String) As String
            ' Invoke blocks the calling thread until the reply comes back or the call fails; a
            ' fault sent back by the server surfaces here as an exception instead of as a return
            ' value.
            Dim results() As Object = Me.Invoke("UPD_Rental", New Object() {Xs1, xs2, Brcod, Rhid, Rhno, Rhvn, Locid, Editdata, Wsname, Wpwd, sCons})
            ' Element 0 of the returned array holds the operation's return value; any out values
            ' would follow it, and this operation declares none.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the completion event carries
        ''' no token to link it back to this particular call.
        ''' </summary>
        Public Overloads Sub UPD_RentalAsync(ByVal Xs1 As String, ByVal xs2 As String, ByVal Brcod As String, ByVal Rhid As Double, ByVal Rhno As String, ByVal Rhvn As Double, ByVal Locid As Double, ByVal Editdata As Integer, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String)
            ' All work is delegated to the userState overload, so callback setup and the argument
            ' order are kept in one place for each operation.
            Me.UPD_RentalAsync(Xs1, xs2, Brcod, Rhid, Rhno, Rhvn, Locid, Editdata, Wsname, Wpwd, sCons, Nothing)
        End Sub
        
        Public Overloads Sub UPD_RentalAsync(ByVal Xs1 As String, ByVal xs2 As String, ByVal Brcod As String, ByVal Rhid As Double, ByVal Rhno As String, ByVal Rhvn As Double, ByVal Locid As Double, ByVal Editdata As Integer, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String, ByVal userState As Object)
            ' Same lazy caching as in Add_RentalAsync: UPD_RentalOperationCompleted is filled in
            ' once and is never reset in the shown code.
            If (Me.UPD_RentalOperationCompleted Is Nothing) Then
                Me.UPD_RentalOperationCompleted = AddressOf Me.OnUPD_RentalOperationCompleted
            End If
            ' The argument list matches the synchronous UPD_Rental at the Invoke call exactly, so
            ' both paths send the same message, and a parameter change must be made in both
            ' places.
            Me.InvokeAsync("UPD_Rental", New Object() {Xs1, xs2, Brcod, Rhid, Rhno, Rhvn, Locid, Editdata, Wsname, Wpwd, sCons}, Me.UPD_RentalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UPD_RentalCompleted only when it has handlers and passes the completion data
        ''' through as a typed argument without changing it.
        ''' </summary>
        Private Sub OnUPD_RentalOperationCompleted(ByVal arg As Object)
            If (Not (Me.UPD_RentalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UPD_RentalCompleted(Me, New UPD_RentalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same literal, wrapped binding as the other operations; only the action name and the
        ''' parameter list differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UPDATE_RACK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UPDATE_RACK(ByVal Xs As String, ByVal USR As String, ByVal CODE As String, ByVal ID As Double, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' Seven values are sent, with ID as a Double, so a whole-number key travels as an
            ' xsd:double in the request.
            Dim results() As Object = Me.Invoke("UPDATE_RACK", New Object() {Xs, USR, CODE, ID, sCons, wusr, wpwd})
            ' The reply is converted to Boolean; Option Strict Off allows the late conversion, and
            ' CType throws if the value cannot be read as a Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Calls the full overload with Nothing, so the result is reported without a caller token.
        ''' </summary>
        Public Overloads Sub UPDATE_RACKAsync(ByVal Xs As String, ByVal USR As String, ByVal CODE As String, ByVal ID As Double, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.UPDATE_RACKAsync(Xs, USR, CODE, ID, sCons, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The caller's userState is carried through InvokeAsync untouched and comes back in the
        ''' event arguments, which is how overlapping UPDATE_RACK calls can be matched to their
        ''' replies.
        ''' </summary>
        Public Overloads Sub UPDATE_RACKAsync(ByVal Xs As String, ByVal USR As String, ByVal CODE As String, ByVal ID As Double, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.UPDATE_RACKOperationCompleted Is Nothing) Then
                Me.UPDATE_RACKOperationCompleted = AddressOf Me.OnUPDATE_RACKOperationCompleted
            End If
            ' The order here must stay in step with UPDATE_RACK's parameters: Xs, USR, CODE, ID,
            ' sCons, wusr, wpwd.
            Me.InvokeAsync("UPDATE_RACK", New Object() {Xs, USR, CODE, ID, sCons, wusr, wpwd}, Me.UPDATE_RACKOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped callback argument and raises UPDATE_RACKCompleted; with no
        ''' subscriber the Boolean outcome is lost.
        ''' </summary>
        Private Sub OnUPDATE_RACKOperationCompleted(ByVal arg As Object)
            If (Not (Me.UPDATE_RACKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UPDATE_RACKCompleted(Me, New UPDATE_RACKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes four strings and returns a single string from the service; the values are sent as
        ''' child elements named after the parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastRentVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastRentVou(ByVal Brcod As String, ByVal sC As String, ByVal Wsname As String, ByVal Wpwd As String) As String
            Dim results() As Object = Me.Invoke("fvGetLastRentVou", New Object() {Brcod, sC, Wsname, Wpwd})
            ' A string reply is returned as it is; CType does not trim or check the value.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fvGetLastRentVouAsync(ByVal Brcod As String, ByVal sC As String, ByVal Wsname As String, ByVal Wpwd As String)
            Me.fvGetLastRentVouAsync(Brcod, sC, Wsname, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other Async overloads: cache the callback once, then send the four
        ''' values in the declared order with the caller's userState.
        ''' </summary>
        Public Overloads Sub fvGetLastRentVouAsync(ByVal Brcod As String, ByVal sC As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetLastRentVouOperationCompleted Is Nothing) Then
                Me.fvGetLastRentVouOperationCompleted = AddressOf Me.OnfvGetLastRentVouOperationCompleted
            End If
            Me.InvokeAsync("fvGetLastRentVou", New Object() {Brcod, sC, Wsname, Wpwd}, Me.fvGetLastRentVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastRentVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastRentVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLastRentVouCompleted(Me, New fvGetLastRentVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet, which the SOAP layer rebuilds from the XML reply, schema and rows
        ''' included, before the cast below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRenthead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRenthead(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetRenthead", New Object() {sC, No, Brcod, Wusr, Wpwd})
            ' The cast only retypes the reply object; the tables and columns it holds come from
            ' whatever the service sends back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRentheadAsync(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetRentheadAsync(sC, No, Brcod, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The sC, No, Brcod, Wusr and Wpwd order is the same one used by fvGetRPT_RENTISSUE and
        ''' RPT_RENTBILL, so those three operations can be called with the same argument set.
        ''' </summary>
        Public Overloads Sub fvGetRentheadAsync(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetRentheadOperationCompleted Is Nothing) Then
                Me.fvGetRentheadOperationCompleted = AddressOf Me.OnfvGetRentheadOperationCompleted
            End If
            Me.InvokeAsync("fvGetRenthead", New Object() {sC, No, Brcod, Wusr, Wpwd}, Me.fvGetRentheadOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRentheadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRentheadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRentheadCompleted(Me, New fvGetRentheadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same five-parameter signature and DataSet return as fvGetRenthead; only the SOAP action
        ''' and the operation name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPT_RENTISSUE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPT_RENTISSUE(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetRPT_RENTISSUE", New Object() {sC, No, Brcod, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPT_RENTISSUEAsync(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetRPT_RENTISSUEAsync(sC, No, Brcod, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRPT_RENTISSUEAsync(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetRPT_RENTISSUEOperationCompleted Is Nothing) Then
                Me.fvGetRPT_RENTISSUEOperationCompleted = AddressOf Me.OnfvGetRPT_RENTISSUEOperationCompleted
            End If
            Me.InvokeAsync("fvGetRPT_RENTISSUE", New Object() {sC, No, Brcod, Wusr, Wpwd}, Me.fvGetRPT_RENTISSUEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPT_RENTISSUEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRPT_RENTISSUECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPT_RENTISSUECompleted(Me, New fvGetRPT_RENTISSUECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Dtf and Dtt are sent as xsd:dateTime values; the proxy does not check that Dtf comes
        ''' before Dtt and passes both as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPT_UPDATEDSTOCKLIST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPT_UPDATEDSTOCKLIST(ByVal sC As String, ByVal Brcod As String, ByVal Dtf As Date, ByVal Dtt As Date, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' The two dates sit at array positions 2 and 3, between Brcod and Wusr, and that order
            ' must match the method's parameter list.
            Dim results() As Object = Me.Invoke("fvGetRPT_UPDATEDSTOCKLIST", New Object() {sC, Brcod, Dtf, Dtt, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRPT_UPDATEDSTOCKLISTAsync(ByVal sC As String, ByVal Brcod As String, ByVal Dtf As Date, ByVal Dtt As Date, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetRPT_UPDATEDSTOCKLISTAsync(sC, Brcod, Dtf, Dtt, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRPT_UPDATEDSTOCKLISTAsync(ByVal sC As String, ByVal Brcod As String, ByVal Dtf As Date, ByVal Dtt As Date, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetRPT_UPDATEDSTOCKLISTOperationCompleted Is Nothing) Then
                Me.fvGetRPT_UPDATEDSTOCKLISTOperationCompleted = AddressOf Me.OnfvGetRPT_UPDATEDSTOCKLISTOperationCompleted
            End If
            ' The background path sends the same six values in the same order as the blocking
            ' call, so its result should match that of fvGetRPT_UPDATEDSTOCKLIST.
            Me.InvokeAsync("fvGetRPT_UPDATEDSTOCKLIST", New Object() {sC, Brcod, Dtf, Dtt, Wusr, Wpwd}, Me.fvGetRPT_UPDATEDSTOCKLISTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPT_UPDATEDSTOCKLISTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRPT_UPDATEDSTOCKLISTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRPT_UPDATEDSTOCKLISTCompleted(Me, New fvGetRPT_UPDATEDSTOCKLISTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another report query that returns a DataSet, with the same parameter layout as
        ''' fvGetRenthead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RPT_RENTBILL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RPT_RENTBILL(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("RPT_RENTBILL", New Object() {sC, No, Brcod, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub RPT_RENTBILLAsync(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.RPT_RENTBILLAsync(sC, No, Brcod, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub RPT_RENTBILLAsync(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.RPT_RENTBILLOperationCompleted Is Nothing) Then
                Me.RPT_RENTBILLOperationCompleted = AddressOf Me.OnRPT_RENTBILLOperationCompleted
            End If
            Me.InvokeAsync("RPT_RENTBILL", New Object() {sC, No, Brcod, Wusr, Wpwd}, Me.RPT_RENTBILLOperationCompleted, userState)
        End Sub
        
        Private Sub OnRPT_RENTBILLOperationCompleted(ByVal arg As Object)
            If (Not (Me.RPT_RENTBILLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RPT_RENTBILLCompleted(Me, New RPT_RENTBILLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike its sibling queries, which key on the string No, this one takes a numeric Id
        ''' typed as Double in the second position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRentdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRentdet(ByVal sC As String, ByVal Id As Double, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Id is boxed into the object array as a Double and serialized from that type, not as
            ' an integer.
            Dim results() As Object = Me.Invoke("fvGetRentdet", New Object() {sC, Id, Brcod, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRentdetAsync(ByVal sC As String, ByVal Id As Double, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetRentdetAsync(sC, Id, Brcod, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRentdetAsync(ByVal sC As String, ByVal Id As Double, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetRentdetOperationCompleted Is Nothing) Then
                Me.fvGetRentdetOperationCompleted = AddressOf Me.OnfvGetRentdetOperationCompleted
            End If
            Me.InvokeAsync("fvGetRentdet", New Object() {sC, Id, Brcod, Wusr, Wpwd}, Me.fvGetRentdetOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRentdetOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRentdetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRentdetCompleted(Me, New fvGetRentdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends four strings plus two login values and returns a Boolean; Img is sent as an
        ''' ordinary string element with no special encoding applied by this proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddSimsItemMas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddSimsItemMas(ByVal Code As String, ByVal Xs As String, ByVal Sc As String, ByVal Img As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            Dim results() As Object = Me.Invoke("AddSimsItemMas", New Object() {Code, Xs, Sc, Img, wusr, wpwd})
            ' The Boolean return is the only result the caller gets; any error from the server
            ' comes back as an exception from Invoke instead.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub AddSimsItemMasAsync(ByVal Code As String, ByVal Xs As String, ByVal Sc As String, ByVal Img As String, ByVal wusr As String, ByVal wpwd As String)
            Me.AddSimsItemMasAsync(Code, Xs, Sc, Img, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub AddSimsItemMasAsync(ByVal Code As String, ByVal Xs As String, ByVal Sc As String, ByVal Img As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.AddSimsItemMasOperationCompleted Is Nothing) Then
                Me.AddSimsItemMasOperationCompleted = AddressOf Me.OnAddSimsItemMasOperationCompleted
            End If
            Me.InvokeAsync("AddSimsItemMas", New Object() {Code, Xs, Sc, Img, wusr, wpwd}, Me.AddSimsItemMasOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddSimsItemMasOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddSimsItemMasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddSimsItemMasCompleted(Me, New AddSimsItemMasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A lookup by sCode that returns a DataSet; its argument order, Sc and then sCode, differs
        ''' from the Code-first order of AddSimsItemMas.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSimsItemmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSimsItemmas(ByVal Sc As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetSimsItemmas", New Object() {Sc, sCode, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetSimsItemmasAsync(ByVal Sc As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            Me.GetSimsItemmasAsync(Sc, sCode, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub GetSimsItemmasAsync(ByVal Sc As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.GetSimsItemmasOperationCompleted Is Nothing) Then
                Me.GetSimsItemmasOperationCompleted = AddressOf Me.OnGetSimsItemmasOperationCompleted
            End If
            Me.InvokeAsync("GetSimsItemmas", New Object() {Sc, sCode, wusr, wpwd}, Me.GetSimsItemmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSimsItemmasOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSimsItemmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSimsItemmasCompleted(Me, New GetSimsItemmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The list query takes only the connection value and the login pair, so every call sends
        ''' the same three arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSimsItemList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSimsItemList(ByVal Sc As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' With three values in the array, adding a parameter to GetSimsItemList also means
            ' extending this array and the one in the async overload.
            Dim results() As Object = Me.Invoke("GetSimsItemList", New Object() {Sc, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetSimsItemListAsync(ByVal Sc As String, ByVal wusr As String, ByVal wpwd As String)
            Me.GetSimsItemListAsync(Sc, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub GetSimsItemListAsync(ByVal Sc As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.GetSimsItemListOperationCompleted Is Nothing) Then
                Me.GetSimsItemListOperationCompleted = AddressOf Me.OnGetSimsItemListOperationCompleted
            End If
            Me.InvokeAsync("GetSimsItemList", New Object() {Sc, wusr, wpwd}, Me.GetSimsItemListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSimsItemListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSimsItemListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSimsItemListCompleted(Me, New GetSimsItemListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a Double, so a numeric outcome from the service comes back already converted to
        ''' a floating-point value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddStockEntry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddStockEntry(ByVal Ts As String, ByVal sc As String, ByVal Usr As String, ByVal Tdet As String, ByVal Unxml As String) As Double
            Dim results() As Object = Me.Invoke("fbAddStockEntry", New Object() {Ts, sc, Usr, Tdet, Unxml})
            ' CType converts element 0 to Double; under Option Strict Off the conversion is
            ' resolved at run time.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fbAddStockEntryAsync(ByVal Ts As String, ByVal sc As String, ByVal Usr As String, ByVal Tdet As String, ByVal Unxml As String)
            Me.fbAddStockEntryAsync(Ts, sc, Usr, Tdet, Unxml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnfbAddStockEntryOperationCompleted as the callback on the first call and reuses
        ''' it afterwards, like the other operations.
        ''' </summary>
        Public Overloads Sub fbAddStockEntryAsync(ByVal Ts As String, ByVal sc As String, ByVal Usr As String, ByVal Tdet As String, ByVal Unxml As String, ByVal userState As Object)
            If (Me.fbAddStockEntryOperationCompleted Is Nothing) Then
                Me.fbAddStockEntryOperationCompleted = AddressOf Me.OnfbAddStockEntryOperationCompleted
            End If
            ' Sends Ts, sc, Usr, Tdet and Unxml in that order with the caller's userState, and
            ' returns before the service replies.
            Me.InvokeAsync("fbAddStockEntry", New Object() {Ts, sc, Usr, Tdet, Unxml}, Me.fbAddStockEntryOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
