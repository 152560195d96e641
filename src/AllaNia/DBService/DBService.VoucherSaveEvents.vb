' Declares the public events of the SOAP web-service client class, one per completion
' notification, each typed by its own handler delegate, so every subscriber gets the signature of
' that one operation. The class is partial, so these declarations merge with its other parts at
' compile time. Only code inside the class can raise these events; outside code can only attach or
' detach handlers. The Option settings apply to this file alone: implicit narrowing conversions
' and late binding are allowed here, and every variable must be declared.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' With no handler attached, the event has no subscribers and RaiseEvent on it does
        ''' nothing, so a completion that nobody listens for is silently dropped rather than
        ''' failing.
        ''' </summary>
        Public Event fvGetTrnListCompleted As fvGetTrnListCompletedEventHandler
        
        ''' <summary>
        ''' Handlers attached to one event run one after another in the order they were added; if
        ''' one throws, the later ones do not run and the exception reaches the code that raised the
        ''' event.
        ''' </summary>
        Public Event fbAddPayVouCompleted As fbAddPayVouCompletedEventHandler
        
        Public Event fbAddPDCOUTVouCompleted As fbAddPDCOUTVouCompletedEventHandler
        
        Public Event fbAddMPayVouCompleted As fbAddMPayVouCompletedEventHandler
        
        Public Event fbAddMPDCOUTVouCompleted As fbAddMPDCOUTVouCompletedEventHandler
        
        Public Event fbAddMJVDEBITVouCompleted As fbAddMJVDEBITVouCompletedEventHandler
        
        Public Event fbAddMRctVouCompleted As fbAddMRctVouCompletedEventHandler
        
        ''' <summary>
        ''' A ZENNOMEX event is separate from the plain event beside it, as with fbAddMRctVouCompleted
        ''' and fbAddMRctVouZENNOMEXCompleted. A handler on one is never called for the other, so code
        ''' waiting on both must subscribe to each.
        ''' </summary>
        Public Event fbAddMRctVouZENNOMEXCompleted As fbAddMRctVouZENNOMEXCompletedEventHandler
        
        Public Event fbAddPDCINVouZENNOMEXCompleted As fbAddPDCINVouZENNOMEXCompletedEventHandler
        
        Public Event fbAddMPAYVouZENNOMEXCompleted As fbAddMPAYVouZENNOMEXCompletedEventHandler
        
        Public Event fbAddPDCOUTVouZENNOMEXCompleted As fbAddPDCOUTVouZENNOMEXCompletedEventHandler
        
        Public Event fbAddMPDCINVouCompleted As fbAddMPDCINVouCompletedEventHandler
        
        Public Event fbAddMJVCREDITVouCompleted As fbAddMJVCREDITVouCompletedEventHandler
        
        Public Event fbAddCONTRAVouCompleted As fbAddCONTRAVouCompletedEventHandler
        
        Public Event fbAddACPOSTINGPOSCompleted As fbAddACPOSTINGPOSCompletedEventHandler
        
        Public Event fbAddBRVOUMCRCompleted As fbAddBRVOUMCRCompletedEventHandler
        
        Public Event fbAddBRVOUMDRCompleted As fbAddBRVOUMDRCompletedEventHandler
        
        Public Event fbAddPUVouCompleted As fbAddPUVouCompletedEventHandler
        
        Public Event fvGetPASSBOOKCompleted As fvGetPASSBOOKCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic ignores letter case in identifiers, so a new event added here must differ
        ''' from each existing one by more than case, or the class will not compile.
        ''' </summary>
        Public Event GetBRSBALCompleted As GetBRSBALCompletedEventHandler
        
        Public Event GetPENDINGRENTALCompleted As GetPENDINGRENTALCompletedEventHandler
        
        Public Event fbAddCLVouCompleted As fbAddCLVouCompletedEventHandler
        
        Public Event fSAddAPPVouCompleted As fSAddAPPVouCompletedEventHandler
        
        Public Event fSAddAPPProductionCompleted As fSAddAPPProductionCompletedEventHandler
        
        Public Event fSAddCONPRICECompleted As fSAddCONPRICECompletedEventHandler
        
        Public Event fbAddPRVouCompleted As fbAddPRVouCompletedEventHandler
        
        Public Event fbAddODRVouCompleted As fbAddODRVouCompletedEventHandler
        
        Public Event fbAddOCRVouCompleted As fbAddOCRVouCompletedEventHandler
        
        Public Event fbAddOpVouCompleted As fbAddOpVouCompletedEventHandler
        
        ''' <summary>
        ''' This is a different event from fbAddMJVCompleted and keeps its own list of handlers, so
        ''' subscribing to one never delivers the other's completions.
        ''' </summary>
        Public Event fbAddJVCompleted As fbAddJVCompletedEventHandler
        
        Public Event fbAddPDCREALCompleted As fbAddPDCREALCompletedEventHandler
        
        Public Event fbAddMJVCompleted As fbAddMJVCompletedEventHandler
        
        Public Event fbUPDAqueryCompleted As fbUPDAqueryCompletedEventHandler
        
        Public Event fbAddAdvpayAdjCompleted As fbAddAdvpayAdjCompletedEventHandler
        
        Public Event fbAddAdvRctAdjCompleted As fbAddAdvRctAdjCompletedEventHandler
        
        ''' <summary>
        ''' A caller can subscribe with AddHandler, or hold the client in a WithEvents field and
        ''' mark methods with Handles; in the second case, assigning a new client to that field
        ''' moves those handlers to the new object.
        ''' </summary>
        Public Event RPT_TRctCompleted As RPT_TRctCompletedEventHandler
        
        Public Event RPT_GRNCompleted As RPT_GRNCompletedEventHandler
        
        Public Event RPT_TPRETDETCompleted As RPT_TPRETDETCompletedEventHandler
        
        Public Event fbAddSRVCompleted As fbAddSRVCompletedEventHandler
        
        Public Event fbAddRevouCompleted As fbAddRevouCompletedEventHandler
        
        Public Event fbAddSVCompleted As fbAddSVCompletedEventHandler
        
        Public Event fbAddSeVouCompleted As fbAddSeVouCompletedEventHandler
        
        Public Event fbAddHashcolCompleted As fbAddHashcolCompletedEventHandler
        
        Public Event fbAddMHashcolCompleted As fbAddMHashcolCompletedEventHandler
        
        Public Event fbAddMHashcolZENNOMEXCompleted As fbAddMHashcolZENNOMEXCompletedEventHandler
        
        Public Event fvGET_BANKCompleted As fvGET_BANKCompletedEventHandler
        
        Public Event fvGET_MOBILECompleted As fvGET_MOBILECompletedEventHandler
        
        Public Event fbAddGroupmasCompleted As fbAddGroupmasCompletedEventHandler
        
        Public Event fbAdd_PROFITCompleted As fbAdd_PROFITCompletedEventHandler
        
        Public Event GET_CRNHEADFORECANCELCompleted As GET_CRNHEADFORECANCELCompletedEventHandler
        
        ''' <summary>
        ''' Each attached handler is referenced by this client object until RemoveHandler detaches
        ''' it, so a long-lived client keeps its subscribers in memory and they go on receiving
        ''' events.
        ''' </summary>
        Public Event GET_INVDETFOREINVOICECompleted As GET_INVDETFOREINVOICECompletedEventHandler

    End Class
End Namespace
