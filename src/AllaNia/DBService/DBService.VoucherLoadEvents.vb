Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' These events notify subscribers when background requests finish. If no handler is
        ''' attached, RaiseEvent does nothing, so a finished request goes unnoticed. Each event
        ''' keeps a reference to the object behind every attached handler, so a form that subscribes
        ''' stays alive as long as this proxy does unless it calls RemoveHandler. When a DBService
        ''' variable is declared WithEvents, assigning a new instance to it moves its Handles-bound
        ''' handlers from the old instance to the new one.
        ''' </summary>
        Public Event fvGetRPTPDCINVouadjCompleted As fvGetRPTPDCINVouadjCompletedEventHandler
        
        ''' <summary>
        ''' The delegate type after As fixes the handler signature, so a method attached with
        ''' AddHandler or a Handles clause must take exactly the parameters that delegate declares,
        ''' or the code will not compile.
        ''' </summary>
        Public Event fvGetRPTPDCOUTVouadjCompleted As fvGetRPTPDCOUTVouadjCompletedEventHandler
        
        Public Event fvGetRPTODRVouadjCompleted As fvGetRPTODRVouadjCompletedEventHandler
        
        Public Event fvGetRPTOCRVouadjCompleted As fvGetRPTOCRVouadjCompletedEventHandler
        
        Public Event fvGetRPTPayVouadjCompleted As fvGetRPTPayVouadjCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic identifiers ignore case, so a new event whose name differs from an existing
        ''' one only by letter case, such as fvGetMPAYVouCompleted against fvGetMPayVouCompleted,
        ''' would clash and fail to compile.
        ''' </summary>
        Public Event fvGetRPTMPayVouadjCompleted As fvGetRPTMPayVouadjCompletedEventHandler
        
        Public Event fvGetMPayVouCompleted As fvGetMPayVouCompletedEventHandler
        
        Public Event fvGetMPDCOUTCompleted As fvGetMPDCOUTCompletedEventHandler
        
        Public Event fvGetMJVDEBITVouCompleted As fvGetMJVDEBITVouCompletedEventHandler
        
        Public Event fvGetMRctVouCompleted As fvGetMRctVouCompletedEventHandler
        
        Public Event fvGetMRctVouZENNOMEXCompleted As fvGetMRctVouZENNOMEXCompletedEventHandler
        
        ''' <summary>
        ''' All parts of the Partial class share one set of members, so every event name here must
        ''' be unique across the whole DBService class, not just within this part.
        ''' </summary>
        Public Event fvGetPDCINVouZENNOMEXCompleted As fvGetPDCINVouZENNOMEXCompletedEventHandler
        
        Public Event fvGetMPAYVouZENNOMEXCompleted As fvGetMPAYVouZENNOMEXCompletedEventHandler
        
        Public Event fvGetPDCOUTVouZENNOMEXCompleted As fvGetPDCOUTVouZENNOMEXCompletedEventHandler
        
        Public Event fvGetMPDCINVouCompleted As fvGetMPDCINVouCompletedEventHandler
        
        Public Event fvGetMJVCREDITVouCompleted As fvGetMJVCREDITVouCompletedEventHandler
        
        Public Event fvGetContraVouCompleted As fvGetContraVouCompletedEventHandler
        
        Public Event fvGetBRVOUMCRCompleted As fvGetBRVOUMCRCompletedEventHandler
        
        Public Event fvGetBRVOUMDRCompleted As fvGetBRVOUMDRCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic backs each event with a hidden delegate field named after it with an Event
        ''' suffix, so declaring any other member called, for example, fvGetPuVouCompletedEvent
        ''' would conflict.
        ''' </summary>
        Public Event fvGetPuVouCompleted As fvGetPuVouCompletedEventHandler
        
        Public Event fvGetCLVouCompleted As fvGetCLVouCompletedEventHandler
        
        Public Event fvGetPRVouCompleted As fvGetPRVouCompletedEventHandler
        
        Public Event fvGetODRVouCompleted As fvGetODRVouCompletedEventHandler
        
        Public Event fvGetAppTableCompleted As fvGetAppTableCompletedEventHandler
        
        Public Event fvGetAppProductionCompleted As fvGetAppProductionCompletedEventHandler
        
        Public Event GETJOBPENDINGCONVERTCompleted As GETJOBPENDINGCONVERTCompletedEventHandler
        
        ''' <summary>
        ''' When the event is raised, the attached handlers run one after another, in the order they
        ''' were added, on the thread that raises it, and that thread waits until they all return.
        ''' </summary>
        Public Event GETJOBPENDINGIMPORTDETAILCompleted As GETJOBPENDINGIMPORTDETAILCompletedEventHandler
        
        Public Event fvGetCONPRICECompleted As fvGetCONPRICECompletedEventHandler
        
        Public Event fvGetOCRVouCompleted As fvGetOCRVouCompletedEventHandler
        
        Public Event fvGetOpVouCompleted As fvGetOpVouCompletedEventHandler
        
        Public Event fvGetJVCompleted As fvGetJVCompletedEventHandler
        
        ''' <summary>
        ''' If one handler throws, the handlers after it are not called and the exception reaches
        ''' the code that raised the event.
        ''' </summary>
        Public Event fvGetMJVCompleted As fvGetMJVCompletedEventHandler
        
        Public Event fvGetBrsentryCompleted As fvGetBrsentryCompletedEventHandler
        
        Public Event fvGetSRVCompleted As fvGetSRVCompletedEventHandler
        
        Public Event fvGetReVouCompleted As fvGetReVouCompletedEventHandler
        
        Public Event fvGetSVCompleted As fvGetSVCompletedEventHandler
        
        ''' <summary>
        ''' Attaching the same handler twice makes it run twice per raise, and one RemoveHandler
        ''' call detaches only one of those copies.
        ''' </summary>
        Public Event fbUPD_EntrySetCompleted As fbUPD_EntrySetCompletedEventHandler
        
        Public Event fbAddRctVouCompleted As fbAddRctVouCompletedEventHandler
        
        Public Event fbAddPDCINCompleted As fbAddPDCINCompletedEventHandler
        
        Public Event fbAddProMasNEWCompleted As fbAddProMasNEWCompletedEventHandler
        
        Public Event fbAddProMasXMLCompleted As fbAddProMasXMLCompletedEventHandler
        
        Public Event fbupdSettingsXMLCompleted As fbupdSettingsXMLCompletedEventHandler
        
        ''' <summary>
        ''' Renaming or removing any of these events breaks every Handles clause and AddHandler
        ''' statement that names it, and those must be changed together with it.
        ''' </summary>
        Public Event fSADDJOBMASXMLCompleted As fSADDJOBMASXMLCompletedEventHandler
        
        Public Event fbAddProMasCOMMONCompleted As fbAddProMasCOMMONCompletedEventHandler
        
        Public Event fbAddProMasCompleted As fbAddProMasCompletedEventHandler
        
        Public Event fbAddProMasGrctCompleted As fbAddProMasGrctCompletedEventHandler
        
        Public Event fSGetNewpmcodeCompleted As fSGetNewpmcodeCompletedEventHandler
        
        Public Event fbEditStomasCompleted As fbEditStomasCompletedEventHandler
        
        Public Event fbUpdSTORateCompleted As fbUpdSTORateCompletedEventHandler
        
        ''' <summary>
        ''' Because these events are Public, code outside the class can attach and detach handlers,
        ''' but it cannot raise them, because Visual Basic only allows RaiseEvent for an event
        ''' inside the class that declares it.
        ''' </summary>
        Public Event FsGetBarcodeCompleted As FsGetBarcodeCompletedEventHandler
        
    End Class
    
End Namespace
