' Carries the outcome of asynchronous web-service calls back to the event handlers that wait for
' them. Each class wraps the object array handed over when a call finishes, together with any
' error, the cancelled flag and the caller's state token. The constructors are Friend, so only
' code in this assembly builds these objects, and they pass the error, flag and token on to
' AsyncCompletedEventArgs. Every typed property first calls RaiseExceptionIfNecessary, so reading
' data after a failed or cancelled call throws instead of returning it. Result reads slot 0 of the
' array and, where present, RsDet or Rs reads slot 1, so whoever fills the array must keep that
' order.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    ''' <summary>
    ''' Packages the outcome of one asynchronous call whose reply is a single DataSet. The
    ''' attributes make the debugger step over its members and keep design tools in code view.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTMJvVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds whatever array the completing code passes in. Only slot 0 is ever read here, and
        ''' nothing checks its length or element types until Result is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code inside this assembly can build one. The error, cancelled flag and
        ''' user state go to AsyncCompletedEventArgs, where they surface as Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' MyBase.New must be the first statement of a derived constructor in Visual Basic, so
            ' the base state is set before the array is stored.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws before any data is touched. It raises a TargetInvocationException
                ' wrapping Error when the call failed, otherwise an InvalidOperationException when
                ' it was cancelled. Error is checked first, so a call that both failed and was
                ' cancelled reports the failure.
                Me.RaiseExceptionIfNecessary
                ' The cast does not convert. A Nothing slot yields Nothing and a non-DataSet
                ' object throws InvalidCastException; an empty array throws
                ' IndexOutOfRangeException and a Nothing array throws NullReferenceException
                ' before the cast is reached.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTMPvVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same role as the array in the class above: slot 0 carries the DataSet that Result
        ''' returns, and any further slots are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only stores its arguments, so a malformed array is accepted here and only shows up when
        ''' Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Every read repeats the check. A handler that catches the exception and reads
                ' again gets the same exception, never the data.
                Me.RaiseExceptionIfNecessary
                ' Nothing is cached: each read casts slot 0 afresh, so repeated reads of an
                ' unchanged array return the same DataSet object.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTMRvVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read at slot 0 only. For example, an array of {ds} gives Result = ds, while an empty
        ''' array makes Result throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The three base arguments are independent of the array. A cancelled call can still carry
        ''' a filled array, yet Result will not hand it out.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Guarding here rather than in the constructor lets the object exist and be raised
                ' as an event even after a failure; the failure only surfaces when someone asks
                ' for the data.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTMRvVouZENNOMEXCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Field, constructor and property match the classes above line for line; only the type
        ''' name tells them apart.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' On success the caller passes Nothing for the exception and False for cancelled. With
        ''' those values the check in Result does nothing and the cast runs directly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' CType on a reference type returns the same object, so changes a handler makes to
                ' the returned tables are seen by anyone else holding that DataSet.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTMPvVouZENNOMEXCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private and assigned only in the constructor within this class, so the data is reachable
        ''' solely through Result and its checks.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Example: results {ds} with no error and cancelled True throws
                ' InvalidOperationException here, and the next line never runs.
                Me.RaiseExceptionIfNecessary
                ' With Error and Cancelled both clear, results {ds} returns ds unchanged.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTRctVouadjCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single-slot layout as above. Extra elements beyond slot 0 are stored but never read by
        ''' this class.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Parameter order (array, error, cancelled flag, state) matches every class here, so code
        ''' that builds these objects can treat them alike apart from the type name.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The user state is not consulted by the check, so a call completes normally
                ' whatever token was passed.
                Me.RaiseExceptionIfNecessary
                ' If slot 0 holds some other type, for instance a String, this throws
                ' InvalidCastException even though the call itself succeeded.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTPDCINVouadjCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for this operation. Index 0 is the only position read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor raises no exception of its own. Argument problems appear later, at the
        ''' first property read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Because the check runs inside the getter, inspecting Error or Cancelled first
                ' lets a handler avoid the exception entirely.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing without error when the completing code put Nothing in slot 0, so
                ' callers that index tables should test for it.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTPDCOUTVouadjCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same one-slot contract as the classes above: Result depends on slot 0 and nothing else.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' MyBase.New runs first and then the array is kept, so the base values are in place before
        ''' any other state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' A failure reaches the caller as TargetInvocationException. The original
                ' exception is in its InnerException, not thrown directly.
                Me.RaiseExceptionIfNecessary
                ' Example: results {Nothing} with no error returns Nothing, while results Nothing
                ' throws NullReferenceException at this line.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTODRVouadjCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only slot 0 is meaningful to this class; a longer array is tolerated.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The user state passes straight to the base class and comes back as UserState, untouched
        ''' by this class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Must stay ahead of the cast; otherwise a failed call's array, which may be
                ' Nothing or empty, would be indexed and throw a less useful exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTOCRVouadjCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array kept as given. Slot 0 is the DataSet exposed as Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend visibility keeps construction inside the assembly; outside code receives these
        ''' objects only through events.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Cancelled without Error gives InvalidOperationException; Error set gives
                ' TargetInvocationException whatever Cancelled holds.
                Me.RaiseExceptionIfNecessary
                ' Each read repeats the index and cast, so the cost is small and constant and
                ' nothing is stored between reads.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTPayVouadjCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the completed call's values, of which this class exposes one.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores its inputs without validation, matching every other constructor here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Same guard as the other Result getters: no data leaves the object after a failed
                ' or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Example: results {dsA, dsB} still returns dsA here, because this class never
                ' reads slot 1.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetRPTMPayVouadjCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One-slot layout again; compare the classes below, which also read slot 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Construction cannot fail for a bad array, since the array is neither indexed nor cast
        ''' here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Reading UserState or Error does not trigger this check; only the typed property
                ' does.
                Me.RaiseExceptionIfNecessary
                ' An empty array reaches this line when the call succeeded but returned nothing,
                ' and throws IndexOutOfRangeException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetMPayVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Unlike the classes above, this array is read at two slots: 0 for Result and 1 for RsDet.
        ''' It must hold at least two elements for both properties to work.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The two-slot contract is not checked here; a one-element array is accepted and fails
        ''' only when RsDet is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Result and RsDet run the same check independently. Reading both after a failure
                ' throws twice, once per property.
                Me.RaiseExceptionIfNecessary
                ' Example: results {dsA, dsB} gives Result = dsA and RsDet = dsB. Swapping the
                ' order in the array swaps what the two properties return.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Checked again rather than relying on an earlier Result read, since a handler may
                ' read RsDet alone.
                Me.RaiseExceptionIfNecessary
                ' With a one-element array such as {dsA}, Result succeeds but this line throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetMPDCOUTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot layout as in fvGetMPayVouCompletedEventArgs. Neither property checks the
        ''' length, so a short array fails at the read, not at construction.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same signature as the single-result classes, so the difference lies only in how many
        ''' slots the properties read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The guard precedes the cast on both properties; keep that order if either is
                ' changed.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 only. Whatever slot 1 holds does not affect this property.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' The same check as in Result, so a cancelled call blocks both DataSets alike.
                Me.RaiseExceptionIfNecessary
                ' A Nothing in slot 1 returns Nothing rather than throwing, so handlers using
                ' RsDet must test it before touching its tables.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetMJVDEBITVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two DataSets come back here, at indexes 0 and 1, read by Result and RsDet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing about the array's size is enforced, so the completing code alone keeps the
        ''' two-slot rule.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws a TargetInvocationException carrying Error, or an
                ' InvalidOperationException when only Cancelled is set.
                Me.RaiseExceptionIfNecessary
                ' Example: results {dsA, dsB} gives dsA here.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Repeats the guard so RsDet never exposes data from a failed call, even when
                ' Result was never read.
                Me.RaiseExceptionIfNecessary
                ' The same array as {dsA, dsB} gives dsB here. An element that is not a DataSet
                ' throws InvalidCastException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetMRctVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element order carries the meaning: slot 0 goes to Result and slot 1 to RsDet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base constructor records the three status values, and this class adds only the
        ''' array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Each property guards itself, so their read order does not matter.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element cast to DataSet.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' A failed call blocks this property just as it blocks Result.
                Me.RaiseExceptionIfNecessary
                ' Indexing past the end throws IndexOutOfRangeException, so an array of length 1
                ' breaks RsDet only.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetMRctVouZENNOMEXCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same two-slot contract as the classes just above.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array as passed, with no copy made here and no check.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Error is checked before Cancelled, so a failed call that was also cancelled
                ' reports TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Example: results {Nothing, dsB} returns Nothing here while RsDet still returns
                ' dsB.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Independent guard; nothing is remembered from an earlier property read.
                Me.RaiseExceptionIfNecessary
                ' Returns the second element. A Nothing element comes back as Nothing.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetPDCINVouZENNOMEXCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two DataSets at fixed positions 0 and 1; any further elements are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Construction always succeeds, whatever the array holds.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Runs on each read, so the result of the check is not cached.
                Me.RaiseExceptionIfNecessary
                ' The first element, read without a length check.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' A cancelled call makes this throw InvalidOperationException before slot 1 is
                ' indexed.
                Me.RaiseExceptionIfNecessary
                ' The second element, cast without conversion.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetMPAYVouZENNOMEXCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read at slots 0 and 1 by the two properties below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only the array belongs to this class. Error, Cancelled and UserState live in the base
        ''' class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Guard first, then data, the same order as every getter here.
                Me.RaiseExceptionIfNecessary
                ' Example: results {dsA, dsB, dsC} returns dsA here. dsC is never read by this
                ' class.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' The guard repeats so RsDet is safe to read in isolation.
                Me.RaiseExceptionIfNecessary
                ' With results {dsA, dsB, dsC} this gives dsB.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetPDCOUTVouZENNOMEXCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot layout; the element order must match what Result and RsDet expect.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No array length check is made here or elsewhere in the class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' A successful call passes straight through to the cast.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0, or Nothing if that slot is Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Throws for a failed or cancelled call before slot 1 is touched.
                Me.RaiseExceptionIfNecessary
                ' Fails with IndexOutOfRangeException when the array has fewer than two elements.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetMPDCINVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Carries two DataSets, at indexes 0 and 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base values first, then the array, matching the other constructors.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Reading Result after a failure throws rather than returning stale or partial
                ' data.
                Me.RaiseExceptionIfNecessary
                ' Plain cast of slot 0.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Same guard again; RsDet has no shortcut around it.
                Me.RaiseExceptionIfNecessary
                ' Plain cast of slot 1; a wrong type there throws InvalidCastException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetMJVCREDITVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot array, kept exactly as the completing code built it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Accepts any array, including Nothing; the problem appears only on the first property
        ''' read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The order of the guard and the cast is what keeps a Nothing array from being
                ' indexed after a failure.
                Me.RaiseExceptionIfNecessary
                ' Example: results {dsA, dsB} gives dsA.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Checked per property, so code that reads only RsDet still gets the failure.
                Me.RaiseExceptionIfNecessary
                ' Gives dsB for the same array.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetContraVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slots 0 and 1 feed Result and RsDet; keep them in that order when building the array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' A Friend constructor like the others, so outside code never constructs these objects
        ''' itself.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Also throws for a cancelled call whose array happens to be filled.
                Me.RaiseExceptionIfNecessary
                ' Slot 0, returned as the same object each read.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Independent guard before the second slot is read.
                Me.RaiseExceptionIfNecessary
                ' Slot 1. An array of length 1 throws here, not in the constructor.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetBRVOUMCRCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two DataSets at positions 0 and 1, as in the other two-result classes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores its inputs only.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Raises TargetInvocationException on error or InvalidOperationException on
                ' cancellation.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Same guard for the second property.
                Me.RaiseExceptionIfNecessary
                ' Returns the second element, or throws IndexOutOfRangeException when it is
                ' missing.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetBRVOUMDRCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same two-slot shape as the class above.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No validation; the array's shape rests with the completing code.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The guard runs before every read of Result.
                Me.RaiseExceptionIfNecessary
                ' Example: results {dsA, dsB} gives dsA.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' The guard also runs before every read of RsDet.
                Me.RaiseExceptionIfNecessary
                ' Gives dsB for that array.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetPuVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two DataSets, indexes 0 and 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base state and array are set in that order; there is no other state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' A failed call never reaches the cast below.
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Checked separately from Result.
                Me.RaiseExceptionIfNecessary
                ' Slot 1, with no length check.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetCLVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Back to a single slot: only index 0 is read by this class.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The same constructor shape as the two-result classes; only the property set differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Guard before data, as everywhere here.
                Me.RaiseExceptionIfNecessary
                ' Example: results {dsA, dsB} returns dsA; slot 1 is never exposed by this class.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetPRVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot layout: Result at index 0 and RsDet at index 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array without checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Same failure and cancellation behaviour as the other getters.
                Me.RaiseExceptionIfNecessary
                ' First element.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Separate guard for the second property.
                Me.RaiseExceptionIfNecessary
                ' Second element; throws IndexOutOfRangeException when the array is too short.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetODRVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two DataSets at fixed positions.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base values, then the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Example: results {dsA, dsB} gives dsA.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Guard repeated for RsDet.
                Me.RaiseExceptionIfNecessary
                ' Gives dsB for that array.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetAppTableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single slot, read by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Accepts any array; problems surface on read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Error and Cancelled are checked before any data is returned.
                Me.RaiseExceptionIfNecessary
                ' Slot 0, cast without conversion.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetAppProductionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only slot 0 is read by this class.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same Friend constructor pattern.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws rather than returning data for a failed call.
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot returns Nothing; a wrong type throws InvalidCastException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class GETJOBPENDINGCONVERTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single-slot array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Records status in the base class and keeps the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Same guard.
                Me.RaiseExceptionIfNecessary
                ' Slot 0; an empty array throws IndexOutOfRangeException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class GETJOBPENDINGIMPORTDETAILCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single-slot array, like the class above.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No validation here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' A cancelled call throws InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 returned as a DataSet.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetCONPRICECompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores its inputs only.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Guard before cast.
                Me.RaiseExceptionIfNecessary
                ' Example: results {ds} gives ds.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetOCRVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot layout: Result at 0, RsDet at 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array's length is not checked.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws for an error or a cancellation.
                Me.RaiseExceptionIfNecessary
                ' First element.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RsDet() As System.Data.DataSet
            Get
                ' Guard repeated for RsDet.
                Me.RaiseExceptionIfNecessary
                ' Second element; a missing one throws IndexOutOfRangeException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetOpVouCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single slot at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor as the others.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Guard first.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 as a DataSet.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetJVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single slot.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No checks at construction.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Same failure and cancellation guard.
                Me.RaiseExceptionIfNecessary
                ' Slot 0; Nothing stays Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetMJVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots, but here the second is exposed as Rs rather than RsDet; the indexing is the
        ''' same.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array without checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Guard before the first read.
                Me.RaiseExceptionIfNecessary
                ' Example: results {dsA, dsB} gives dsA here.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Rs() As System.Data.DataSet
            Get
                ' Rs checks on its own, exactly like RsDet in the other classes.
                Me.RaiseExceptionIfNecessary
                ' Gives dsB for that array; a one-element array throws IndexOutOfRangeException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Class fvGetBrsentryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single-slot array, read only by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The last class follows the same constructor pattern: base state first, then the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Blocks the data for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 cast to DataSet; an empty array throws IndexOutOfRangeException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
