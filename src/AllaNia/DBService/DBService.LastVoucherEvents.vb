' Declares a block of public completion events on the DBService SOAP client proxy, which derives
' from SoapHttpClientProtocol and is split across partial declarations that the compiler merges
' into one class. The file holds no methods, fields or logic of its own. Each event is typed by
' its own handler delegate, so that delegate, not this file, fixes the arguments a subscriber
' receives. Callers attach handlers with AddHandler or through a WithEvents field, and only code
' inside DBService can raise these events. The Option settings apply to this file alone: every
' variable must be declared, while late binding and implicit narrowing conversions stay allowed.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Raising this or any event below with no handler attached does nothing, so subscribing is
        ''' optional for callers.
        ''' </summary>
        Public Event fvGetLastPDCVouCompleted As fvGetLastPDCVouCompletedEventHandler
        
        Public Event fvGetLastlocissueVouCompleted As fvGetLastlocissueVouCompletedEventHandler
        
        Public Event fvGetLastVANCOLVouCompleted As fvGetLastVANCOLVouCompletedEventHandler
        
        Public Event fvGetPurgchageregCompleted As fvGetPurgchageregCompletedEventHandler
        
        Public Event fvGetPurgchageregBillwiseCompleted As fvGetPurgchageregBillwiseCompletedEventHandler
        
        Public Event fvGetDCPENDINGCompleted As fvGetDCPENDINGCompletedEventHandler
        
        Public Event fvGetPurchaseRetregCompleted As fvGetPurchaseRetregCompletedEventHandler
        
        Public Event fvGetPurgchageregdetCompleted As fvGetPurgchageregdetCompletedEventHandler
        
        Public Event fvGetPurchaseretregdetCompleted As fvGetPurchaseretregdetCompletedEventHandler
        
        Public Event fvGetSretregdetCompleted As fvGetSretregdetCompletedEventHandler
        
        Public Event fvGetSalregdetCompleted As fvGetSalregdetCompletedEventHandler
        
        Public Event fvGetDCregdetCompleted As fvGetDCregdetCompletedEventHandler
        
        Public Event fvRPTNonMovCompleted As fvRPTNonMovCompletedEventHandler
        
        Public Event fvGetTFRregdetCompleted As fvGetTFRregdetCompletedEventHandler
        
        Public Event fvGetQUOTEregdetCompleted As fvGetQUOTEregdetCompletedEventHandler
        
        ''' <summary>
        ''' A caller's Handles clause refers to an event by this exact name, so renaming an event
        ''' breaks those clauses at compile time.
        ''' </summary>
        Public Event fvGetLastPayVouCompleted As fvGetLastPayVouCompletedEventHandler
        
        Public Event fvGetLastCUSORDERVouCompleted As fvGetLastCUSORDERVouCompletedEventHandler
        
        Public Event fvGetLastMPayVouCompleted As fvGetLastMPayVouCompletedEventHandler
        
        Public Event fvGetLastMPDCOUTVouCompleted As fvGetLastMPDCOUTVouCompletedEventHandler
        
        Public Event fvGetLastMRctVouCompleted As fvGetLastMRctVouCompletedEventHandler
        
        Public Event fvGetLastMRctVouZENNOMEXCompleted As fvGetLastMRctVouZENNOMEXCompletedEventHandler
        
        Public Event fvGetLastMPAYVouZENNOMEXCompleted As fvGetLastMPAYVouZENNOMEXCompletedEventHandler
        
        Public Event fvGetLastMJVCREDITVouCompleted As fvGetLastMJVCREDITVouCompletedEventHandler
        
        Public Event fvGetLastACVouCompleted As fvGetLastACVouCompletedEventHandler
        
        Public Event fvGetLastBRVOUMCRCompleted As fvGetLastBRVOUMCRCompletedEventHandler
        
        Public Event fvGetLastBRVOUMDRCompleted As fvGetLastBRVOUMDRCompletedEventHandler
        
        Public Event fvGetLastMJVDEBITVouCompleted As fvGetLastMJVDEBITVouCompletedEventHandler
        
        Public Event fvGetLastPUVouCompleted As fvGetLastPUVouCompletedEventHandler
        
        Public Event fvGetLastCLVouCompleted As fvGetLastCLVouCompletedEventHandler
        
        Public Event fvGetLastAPVouCompleted As fvGetLastAPVouCompletedEventHandler
        
        Public Event fvGetLastAPPPRODUCTIONVouCompleted As fvGetLastAPPPRODUCTIONVouCompletedEventHandler
        
        Public Event fvGetLastPRVouCompleted As fvGetLastPRVouCompletedEventHandler
        
        Public Event fvGetLastODRVouCompleted As fvGetLastODRVouCompletedEventHandler
        
        Public Event fvGetLastOCRVouCompleted As fvGetLastOCRVouCompletedEventHandler
        
        Public Event fvGetLastOpVouCompleted As fvGetLastOpVouCompletedEventHandler
        
        Public Event fvGetLastJVCompleted As fvGetLastJVCompletedEventHandler
        
        Public Event fvGetLastMJVCompleted As fvGetLastMJVCompletedEventHandler
        
        Public Event fvGetLastSVCompleted As fvGetLastSVCompletedEventHandler
        
        Public Event fvGetLastSRVCompleted As fvGetLastSRVCompletedEventHandler
        
        ''' <summary>
        ''' From here the names no longer share the fvGet prefix, but each event still pairs with a
        ''' delegate named after it plus EventHandler.
        ''' </summary>
        Public Event fbAdd_NARMCompleted As fbAdd_NARMCompletedEventHandler
        
        Public Event fbAdd_CLVALCompleted As fbAdd_CLVALCompletedEventHandler
        
        Public Event fbAddMacidCompleted As fbAddMacidCompletedEventHandler
        
        Public Event fvGetmacidCompleted As fvGetmacidCompletedEventHandler
        
        Public Event fbAdd_CLVALallCompleted As fbAdd_CLVALallCompletedEventHandler
        
        Public Event fbADD_BANKCompleted As fbADD_BANKCompletedEventHandler
        
        Public Event fbADD_MOBILECompleted As fbADD_MOBILECompletedEventHandler
        
        Public Event fbADD_CHECompleted As fbADD_CHECompletedEventHandler
        
        Public Event fiDeleteAcmasCompleted As fiDeleteAcmasCompletedEventHandler
        
        ''' <summary>
        ''' Changing a delegate's parameter list changes what every handler of that event must
        ''' accept, because VB checks Handles and AddHandler signatures against the delegate.
        ''' </summary>
        Public Event CheckLockedCompleted As CheckLockedCompletedEventHandler
        
        ''' <summary>
        ''' Events are multicast: every attached handler runs in turn when the event is raised, and
        ''' an exception thrown by one handler stops the later handlers from running.
        ''' </summary>
        Public Event fbAddAcmasCompleted As fbAddAcmasCompletedEventHandler
        
    End Class
    
End Namespace
