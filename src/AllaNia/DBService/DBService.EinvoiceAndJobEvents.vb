Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Listeners refer to each event by name through Handles or AddHandler, so renaming one
        ''' breaks every subscriber; each name pairs with the delegate of the same name plus
        ''' EventHandler, which fixes the handler signature.
        ''' </summary>
        Public Event GET_INVHEADFORECANCELCompleted As GET_INVHEADFORECANCELCompletedEventHandler
        
        ''' <summary>
        ''' A handler stays attached until RemoveHandler is called, so code that subscribes on every
        ''' form load without removing will get each result once per subscription.
        ''' </summary>
        Public Event GET_INVHEADFORECRNOTECompleted As GET_INVHEADFORECRNOTECompletedEventHandler
        
        ''' <summary>
        ''' An event can have several handlers, and they run in the order they were added; if one
        ''' throws, the handlers after it on that event do not run.
        ''' </summary>
        Public Event GET_INVHEADFOREINVOICECompleted As GET_INVHEADFOREINVOICECompletedEventHandler
        
        ''' <summary>
        ''' Declares more completion events on the partial DBService class, one per name, each typed
        ''' by its own delegate so that the delegate decides the handler signature. The class
        ''' derives from SoapHttpClientProtocol, and since it is partial these events belong to the
        ''' same object as the members in its other parts. Only code inside the class can raise
        ''' them. This part keeps no state beyond each event's list of attached handlers.
        ''' </summary>
        Public Event fvRptEINVbillCompleted As fvRptEINVbillCompletedEventHandler
        
        ''' <summary>
        ''' The invoice and credit-note QR-code events are separate members, so a handler attached
        ''' to one never receives the other's completions.
        ''' </summary>
        Public Event GetQRCODINVOICEFROPRINTCompleted As GetQRCODINVOICEFROPRINTCompletedEventHandler
        
        Public Event GetQRCODCRNOTEFROPRINTCompleted As GetQRCODCRNOTEFROPRINTCompletedEventHandler
        
        ''' <summary>
        ''' A KSA-suffixed event is a member apart from its unsuffixed counterpart, as with
        ''' fvRptEINVbill and ADDQRIMAGE, so subscribing to one does not subscribe to the other.
        ''' </summary>
        Public Event fvRptEINVbillKSACompleted As fvRptEINVbillKSACompletedEventHandler
        
        Public Event fsUpdatePRINTFLAGCompleted As fsUpdatePRINTFLAGCompletedEventHandler
        
        Public Event fsUpdateECRNPRINTFLAGCompleted As fsUpdateECRNPRINTFLAGCompletedEventHandler
        
        Public Event UPDATEEINVOICEKSACompleted As UPDATEEINVOICEKSACompletedEventHandler
        
        Public Event ADDQRIMAGEKSACompleted As ADDQRIMAGEKSACompletedEventHandler
        
        Public Event ADDQRIMAGECompleted As ADDQRIMAGECompletedEventHandler
        
        ''' <summary>
        ''' If RaiseEvent runs while no handler is attached, Visual Basic skips the call without
        ''' error, so any of these events can be left unsubscribed.
        ''' </summary>
        Public Event fbUPD_SETTINGSCompleted As fbUPD_SETTINGSCompletedEventHandler
        
        Public Event fbUPD_BRSENTCompleted As fbUPD_BRSENTCompletedEventHandler
        
        Public Event fbUPD_QUOTFLAGCompleted As fbUPD_QUOTFLAGCompletedEventHandler
        
        Public Event fbUPD_QTNLPOCompleted As fbUPD_QTNLPOCompletedEventHandler
        
        ''' <summary>
        ''' The two delete events have distinct delegate types, so one handler method can serve both
        ''' only if the two delegate signatures match.
        ''' </summary>
        Public Event fiDeleteBrmasCompleted As fiDeleteBrmasCompletedEventHandler
        
        Public Event fiDeleteGrmasCompleted As fiDeleteGrmasCompletedEventHandler
        
        Public Event fvGetLastRctVouCompleted As fvGetLastRctVouCompletedEventHandler
        
        Public Event fsUpdateSalesreturnCompleted As fsUpdateSalesreturnCompletedEventHandler
        
        Public Event fsUpdateDCreturnCompleted As fsUpdateDCreturnCompletedEventHandler
        
        Public Event fvCHECKDUPPURCHASECompleted As fvCHECKDUPPURCHASECompletedEventHandler
        
        Public Event fvGetacctempCompleted As fvGetacctempCompletedEventHandler
        
        ''' <summary>
        ''' An event holds a reference to each handler's target object, so a form that subscribes
        ''' here stays reachable for as long as this proxy does, unless its handler is removed.
        ''' </summary>
        Public Event fbAddOpCompleted As fbAddOpCompletedEventHandler
        
        Public Event fvGetCOMSUPCompleted As fvGetCOMSUPCompletedEventHandler
        
        Public Event fvGetLEDLOCKCompleted As fvGetLEDLOCKCompletedEventHandler
        
        Public Event fbAddRctCompleted As fbAddRctCompletedEventHandler
        
        Public Event fbAddRctIMPORTCompleted As fbAddRctIMPORTCompletedEventHandler
        
        Public Event fbAddTjobinwardCompleted As fbAddTjobinwardCompletedEventHandler
        
        Public Event fbAddTjobPRODUCIONCompleted As fbAddTjobPRODUCIONCompletedEventHandler
        
        Public Event fbAddTjobOUTWARDCompleted As fbAddTjobOUTWARDCompletedEventHandler
        
        Public Event fbAddLOCISSUECompleted As fbAddLOCISSUECompletedEventHandler
        
        Public Event fbAddCUSORDERCompleted As fbAddCUSORDERCompletedEventHandler
        
        Public Event fbAPPROVECUSORDERCompleted As fbAPPROVECUSORDERCompletedEventHandler
        
        ''' <summary>
        ''' Handlers run on whichever thread raises the event, so a handler that touches controls
        ''' must marshal to the UI thread when it is called from another thread.
        ''' </summary>
        Public Event fDGetTOpVouCompleted As fDGetTOpVouCompletedEventHandler
        
        Public Event fDGetTRctVouCompleted As fDGetTRctVouCompletedEventHandler
        
        Public Event fDGetTJINWARDVouCompleted As fDGetTJINWARDVouCompletedEventHandler
        
        Public Event fDGetTJOUTWARDVouCompleted As fDGetTJOUTWARDVouCompletedEventHandler
        
        Public Event fDGetTJPRODUCTIONVouCompleted As fDGetTJPRODUCTIONVouCompletedEventHandler
        
        Public Event fvGetRctAdjCompleted As fvGetRctAdjCompletedEventHandler
        
        Public Event fvGetTOpCompleted As fvGetTOpCompletedEventHandler
        
        Public Event fvGetTRctCompleted As fvGetTRctCompletedEventHandler
        
        Public Event fvGetTjobinwardCompleted As fvGetTjobinwardCompletedEventHandler
        
        Public Event fvGetTjoboutwardCompleted As fvGetTjoboutwardCompletedEventHandler
        
        Public Event fvGetTjobPRODUCTIONCompleted As fvGetTjobPRODUCTIONCompletedEventHandler
        
        Public Event fvGetLOCISSUEDCompleted As fvGetLOCISSUEDCompletedEventHandler
        
        Public Event fvGetVANCOLCompleted As fvGetVANCOLCompletedEventHandler
        
        ''' <summary>
        ''' The As clause refers to the delegate type by name, so adding an event here also needs a
        ''' delegate type with that exact name in scope, or the declaration will not compile.
        ''' </summary>
        Public Event fbADD_COMSUPCompleted As fbADD_COMSUPCompletedEventHandler
        
        ''' <summary>
        ''' RaiseEvent for any of these works only inside the class, so raising it must happen in
        ''' one of the DBService parts.
        ''' </summary>
        Public Event fbADD_LEDLOCKCompleted As fbADD_LEDLOCKCompletedEventHandler
        
    End Class
    
End Namespace
