' Declares the completion events of the partial SOAP client class DBService, one per web-service
' operation, such as fvGetLPOReport, fbAddREORD and Add_Rental. Each event is typed by its own
' CompletedEventHandler delegate, so that delegate, not this file, fixes the signature a
' subscriber's handler must have. Only code inside DBService can raise these events, and callers
' attach to them with AddHandler or with a WithEvents field and a Handles clause. All partial
' declarations merge into one type, so the SoapHttpClientProtocol base named here applies to the
' whole class, and any other part that names a base must name the same one.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Raising an event that has no handler attached does nothing, so a handler attached after
        ''' the event is raised misses that occurrence.
        ''' </summary>
        Public Event fvGetLPOReportCompleted As fvGetLPOReportCompletedEventHandler
        
        Public Event fvGetDetQuoteRegCompleted As fvGetDetQuoteRegCompletedEventHandler
        
        Public Event fvGetDetDCRegCompleted As fvGetDetDCRegCompletedEventHandler
        
        Public Event fvGetDetTFRRegCompleted As fvGetDetTFRRegCompletedEventHandler
        
        Public Event fvGetSTOCKINFOCompleted As fvGetSTOCKINFOCompletedEventHandler
        
        Public Event fvImportBillCompleted As fvImportBillCompletedEventHandler
        
        Public Event fvImportBillHEADCompleted As fvImportBillHEADCompletedEventHandler
        
        ''' <summary>
        ''' VB identifiers ignore case, so fbAddREORD and fBDeleteREORD are compared without regard
        ''' to case, and a new event here must differ from every other member name in more than
        ''' case.
        ''' </summary>
        Public Event fbAddREORDCompleted As fbAddREORDCompletedEventHandler
        
        Public Event fBDeleteREORDCompleted As fBDeleteREORDCompletedEventHandler
        
        Public Event fvcreatereordCompleted As fvcreatereordCompletedEventHandler
        
        Public Event fvcreateCusreordCompleted As fvcreateCusreordCompletedEventHandler
        
        Public Event fvGetLastReordRctVouCompleted As fvGetLastReordRctVouCompletedEventHandler
        
        Public Event fvGetPurchaseBillwiseCryCompleted As fvGetPurchaseBillwiseCryCompletedEventHandler
        
        Public Event fvGetPurchaseBillwiseCompleted As fvGetPurchaseBillwiseCompletedEventHandler
        
        ''' <summary>
        ''' fvGetreordCompleted and fvGetREORDPendingCompleted are separate events, so a handler
        ''' attached to one is never called for the other.
        ''' </summary>
        Public Event fvGetreordCompleted As fvGetreordCompletedEventHandler
        
        Public Event fvGetREORDPendingCompleted As fvGetREORDPendingCompletedEventHandler
        
        Public Event fvRptLPOCompleted As fvRptLPOCompletedEventHandler
        
        Public Event fvRptCUSLPOCompleted As fvRptCUSLPOCompletedEventHandler
        
        Public Event fvGetrptcusordCompleted As fvGetrptcusordCompletedEventHandler
        
        Public Event fvGetrptcusordpendingCompleted As fvGetrptcusordpendingCompletedEventHandler
        
        Public Event fvGetBRCusOrdPendingCompleted As fvGetBRCusOrdPendingCompletedEventHandler
        
        Public Event fvGetBRCusOrdPendingFORBILLINGCompleted As fvGetBRCusOrdPendingFORBILLINGCompletedEventHandler
        
        Public Event fvGetQTNPENDINGFORBILLINGCompleted As fvGetQTNPENDINGFORBILLINGCompletedEventHandler
        
        Public Event fvGetFORBILLEDITCompleted As fvGetFORBILLEDITCompletedEventHandler
        
        Public Event fvGetQTNPENDINGDETAILFORBILLINGCompleted As fvGetQTNPENDINGDETAILFORBILLINGCompletedEventHandler
        
        Public Event fvGetPENDINGDCFORBILLINGCompleted As fvGetPENDINGDCFORBILLINGCompletedEventHandler
        
        Public Event fvGetPENDINGDCDETAILFORBILLINGCompleted As fvGetPENDINGDCDETAILFORBILLINGCompletedEventHandler
        
        Public Event fvGetBrcusordDetSelectedCompleted As fvGetBrcusordDetSelectedCompletedEventHandler
        
        Public Event fBDeleteCUSORDERCompleted As fBDeleteCUSORDERCompletedEventHandler
        
        Public Event fbCREATEREORDFROMBRANCHCompleted As fbCREATEREORDFROMBRANCHCompletedEventHandler
        
        Public Event fvGetTLPOCompleted As fvGetTLPOCompletedEventHandler
        
        ''' <summary>
        ''' Handlers on one event run one after another in the order they were attached, and an
        ''' exception thrown by one handler stops the handlers after it.
        ''' </summary>
        Public Event fvcreateLPOCompleted As fvcreateLPOCompletedEventHandler
        
        Public Event fvRptLPONEWCompleted As fvRptLPONEWCompletedEventHandler
        
        Public Event fbUPDLPOCompleted As fbUPDLPOCompletedEventHandler
        
        Public Event fvGetLASTMONTHSALESCompleted As fvGetLASTMONTHSALESCompletedEventHandler
        
        Public Event fvGetGitCompleted As fvGetGitCompletedEventHandler
        
        Public Event fvGetQUOTFOREDITCompleted As fvGetQUOTFOREDITCompletedEventHandler
        
        Public Event fvGetQUOTSTATUSCompleted As fvGetQUOTSTATUSCompletedEventHandler
        
        Public Event fvGetTrackingCompleted As fvGetTrackingCompletedEventHandler
        
        Public Event fvGetBilloffersCompleted As fvGetBilloffersCompletedEventHandler
        
        Public Event fvGetCombolistCompleted As fvGetCombolistCompletedEventHandler
        
        Public Event fvGetSUBlistCompleted As fvGetSUBlistCompletedEventHandler
        
        Public Event fvRptbillOFFERCompleted As fvRptbillOFFERCompletedEventHandler
        
        Public Event fvRptJOBOUTWARDCompleted As fvRptJOBOUTWARDCompletedEventHandler
        
        ''' <summary>
        ''' Renaming any of these events breaks every Handles clause and AddHandler statement that
        ''' names it, in whatever file they appear.
        ''' </summary>
        Public Event Add_RentalCompleted As Add_RentalCompletedEventHandler
        
        Public Event UPD_RentalCompleted As UPD_RentalCompletedEventHandler
        
        Public Event UPDATE_RACKCompleted As UPDATE_RACKCompletedEventHandler
        
        Public Event fvGetLastRentVouCompleted As fvGetLastRentVouCompletedEventHandler
        
        Public Event fvGetRentheadCompleted As fvGetRentheadCompletedEventHandler
        
        ''' <summary>
        ''' RemoveHandler must be given the same delegate target to detach it, and a handler
        ''' attached twice runs twice for each raise.
        ''' </summary>
        Public Event fvGetRPT_RENTISSUECompleted As fvGetRPT_RENTISSUECompletedEventHandler
        
    End Class
    
End Namespace
