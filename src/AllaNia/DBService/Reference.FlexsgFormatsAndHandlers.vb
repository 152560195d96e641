' Defines completion support for asynchronous DBService calls and two integer enums in the Flexsg
' namespace. Each CompletedEventArgs class keeps the object array of values a finished call
' returned, along with its error, cancel flag and user state. Its typed read-only properties first
' rethrow any stored failure and then cast one slot of that array. The delegates give each
' operation's completion handler its signature, pairing a sender with that operation's event-args
' type. Visual Basic merges the two allaNia.DBService blocks into one namespace, so splitting them
' around Flexsg changes nothing about the types.
Option Strict On
Option Explicit On


Namespace allaNia.DBService
    
    ''' <summary>
    ''' Carries the outcome of the fbAddTLPO asynchronous call. Inheriting AsyncCompletedEventArgs
    ''' supplies Error, Cancelled and UserState, and this class adds only a typed string result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fbAddTLPOCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the caller's array by reference rather than a copy of it. Result reads only its
        ''' first element, so a call that finished without error or cancellation must supply at
        ''' least one slot.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create one. The base constructor records
        ''' exception, cancelled and userState before the result array is kept.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Runs before the array is touched. A recorded exception surfaces wrapped in
                ' TargetInvocationException, and a cancelled call raises
                ' InvalidOperationException, so handlers that want no throw should test Error and
                ' Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String goes through the Visual Basic runtime conversion. A
                ' Nothing element yields Nothing, and a value of a convertible type such as a
                ' number comes back as its text instead of failing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as the class above, but here the completed call yields two DataSets. Slot 0
    ''' holds the returned value and slot 1 holds the next value sent back with it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fvGetStomasPqueryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Shared by both properties. Each property indexes its own fixed slot and never checks the
        ''' array's length.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Both properties rethrow the same stored failure. A failed or cancelled call
                ' therefore throws from whichever property is read first.
                Me.RaiseExceptionIfNecessary
                ' Object to DataSet is a reference conversion. Nothing passes through as Nothing,
                ' and an element of any other type throws InvalidCastException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        ''' <summary>
        ''' Reads slot 1. If the array has only one element, Result succeeds but this property
        ''' throws IndexOutOfRangeException.
        ''' </summary>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace

Namespace Flexsg
    ''' <summary>
    ''' TypeIdentifier marks this as an embedded interop type. The runtime treats it as equivalent
    ''' to the COM library's sgFormat by matching the scope GUID and identifier, so member values
    ''' must equal the library's numbers, and renumbering would silently change what crosses the
    ''' interop boundary.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("D86B7BDB-AF77-11D6-931D-0080AD05001F")>  _
    <System.Runtime.InteropServices.TypeIdentifierAttribute("f031412d-af72-11d6-931d-0080ad05001f","Flexsg.sgFormat")>  _
    Public Enum sgFormat As Integer
        
        ''' <summary>
        ''' Named values run 1 through 9 with no zero member. A default-initialized sgFormat
        ''' variable therefore holds 0, which matches no name here.
        ''' </summary>
        dd_mm_yyyy = 1
        
        dd_mm_yy = 2
        
        mm_yyyy = 3
        
        mm_yy = 4
        
        hh_mm = 5
        
        hh_mm_ss = 6
        
        ''' <summary>
        ''' Numeric (7) and Number (8) are separate integers. Code comparing against one will not
        ''' match the other.
        ''' </summary>
        Numeric = 7
        
        Number = 8
        
        ''' <summary>
        ''' General is the highest value, 9. A value such as 10 cast to sgFormat is still accepted
        ''' by the language but has no name.
        ''' </summary>
        General = 9
    End Enum
    
    ''' <summary>
    ''' Carries no TypeIdentifier, so unlike sgFormat it is an ordinary enum of this assembly. Its
    ''' single named member is 1, and its default of 0 has no name.
    ''' </summary>
    Public Enum AlignmentSettings As Integer
        
        flexAlignLeftCenter = 1
    End Enum
    
End Namespace

Namespace allaNia.DBService
    
    ''' <summary>
    ''' Each delegate names the handler signature for one operation's completion event. The sender
    ''' arrives as Object and e carries that operation's results, error and cancel state. With args
    ''' built like the classes above, reading a result after a failed call throws, so handlers
    ''' should check e.Error first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ADDQRIMAGEKSACompletedEventHandler(ByVal sender As Object, ByVal e As ADDQRIMAGEKSACompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ADD_CHRTNCompletedEventHandler(ByVal sender As Object, ByVal e As ADD_CHRTNCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Add_CASHRCTCompletedEventHandler(ByVal sender As Object, ByVal e As Add_CASHRCTCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Add_CHRCTCompletedEventHandler(ByVal sender As Object, ByVal e As Add_CHRCTCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_CRNHEADFORECANCELCompletedEventHandler(ByVal sender As Object, ByVal e As GET_CRNHEADFORECANCELCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_INVDETFOREINVOICECompletedEventHandler(ByVal sender As Object, ByVal e As GET_INVDETFOREINVOICECompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_INVHEADFORECANCELCompletedEventHandler(ByVal sender As Object, ByVal e As GET_INVHEADFORECANCELCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_INVHEADFORECRNOTECompletedEventHandler(ByVal sender As Object, ByVal e As GET_INVHEADFORECRNOTECompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_INVHEADFOREINVOICECompletedEventHandler(ByVal sender As Object, ByVal e As GET_INVHEADFOREINVOICECompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetQRCODCRNOTEFROPRINTCompletedEventHandler(ByVal sender As Object, ByVal e As GetQRCODCRNOTEFROPRINTCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetQRCODINVOICEFROPRINTCompletedEventHandler(ByVal sender As Object, ByVal e As GetQRCODINVOICEFROPRINTCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers for this and every other delegate here receive sender typed only as Object. A
    ''' handler needing the raising instance must cast it itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Get_LoyaldisforbillingCompletedEventHandler(ByVal sender As Object, ByVal e As Get_LoyaldisforbillingCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Rpt_MTHPNLCompletedEventHandler(ByVal sender As Object, ByVal e As Rpt_MTHPNLCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UPDATEEINVOICEKSACompletedEventHandler(ByVal sender As Object, ByVal e As UPDATEEINVOICEKSACompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADD_LOYALTYLINKCompletedEventHandler(ByVal sender As Object, ByVal e As fbADD_LOYALTYLINKCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddLOYALTYMASCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddLOYALTYMASCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddLOYALTYTYPECompletedEventHandler(ByVal sender As Object, ByVal e As fbAddLOYALTYTYPECompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddSUPMASXMLCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddSUPMASXMLCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateECRNPRINTFLAGCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateECRNPRINTFLAGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdatePRINTFLAGCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdatePRINTFLAGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateRedeemCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateRedeemCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGET_LOYALLINKCATCompletedEventHandler(ByVal sender As Object, ByVal e As fvGET_LOYALLINKCATCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGET_LOYALLINKCompletedEventHandler(ByVal sender As Object, ByVal e As fvGET_LOYALLINKCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGET_LOYALTYMASCompletedEventHandler(ByVal sender As Object, ByVal e As fvGET_LOYALTYMASCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGET_LOYALTYTYPECompletedEventHandler(ByVal sender As Object, ByVal e As fvGET_LOYALTYTYPECompletedEventArgs)
    
    ''' <summary>
    ''' The parameter order is sender then e for every delegate in this block. Changing a
    ''' parameter's type or order would break every handler already wired to that event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBRBsheetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBRBsheetCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCASHRCTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCASHRCTCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCHRCTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCHRCTCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCHRTNCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCHRTNCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLEDGERUNITWISECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLEDGERUNITWISECompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLOYALTYLEDGERCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLOYALTYLEDGERCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLoyaltyReportCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLoyaltyReportCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTLOYALTYMASCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTLOYALTYMASCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstR1HSNEWCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstR1HSNEWCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetrecallBillFORSRTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetrecallBillFORSRTCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptEINVbillCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptEINVbillCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptEINVbillKSACompletedEventHandler(ByVal sender As Object, ByVal e As fvRptEINVbillKSACompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptLoyaltySummaryCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptLoyaltySummaryCompletedEventArgs)
    
    ''' <summary>
    ''' Like every delegate in this block, it is a Sub returning nothing. A handler can report
    ''' outcomes only through side effects such as updating shared state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptredeemCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptredeemCompletedEventArgs)
    
End Namespace
