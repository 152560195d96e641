' Declares, as one part of the partial SOAP client class DBService, a set of public instance
' events, each typed by its own completion delegate. Because SoapHttpClientProtocol is the base
' class, an instance sends its calls to a web service over HTTP as SOAP messages. Callers attach
' handlers with AddHandler, or with a WithEvents field and Handles, and only code inside DBService
' can fire the events with RaiseEvent. Each handler must match the signature of its event's
' delegate type.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService

    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' In Visual Basic, raising an event with no attached handler does nothing. A subscriber
        ''' that attaches only after a call has already finished therefore never sees that result.
        ''' </summary>
        Public Event GET_ACMASAUTOCOMPLETECompleted As GET_ACMASAUTOCOMPLETECompletedEventHandler

        Public Event GET_JOBACMASAUTOCOMPLETECompleted As GET_JOBACMASAUTOCOMPLETECompletedEventHandler

        Public Event GET_SALESMANAUTOCOMPLETECompleted As GET_SALESMANAUTOCOMPLETECompletedEventHandler

        Public Event GET_LOCATIONAUTOCOMPLETECompleted As GET_LOCATIONAUTOCOMPLETECompletedEventHandler

        Public Event GET_PROMASAUTOCOMPLETECompleted As GET_PROMASAUTOCOMPLETECompletedEventHandler

        Public Event GET_JOBPROMASAUTOCOMPLETECompleted As GET_JOBPROMASAUTOCOMPLETECompletedEventHandler

        Public Event GetStockforVanSaleCompleted As GetStockforVanSaleCompletedEventHandler

        Public Event fsUpdateOfferBillPOSCompleted As fsUpdateOfferBillPOSCompletedEventHandler

        Public Event fvGetWritegridbillCompleted As fvGetWritegridbillCompletedEventHandler

        Public Event fvGetWritegridsretCompleted As fvGetWritegridsretCompletedEventHandler

        Public Event fvRptbill_PayPOSCompleted As fvRptbill_PayPOSCompletedEventHandler

        ''' <summary>
        ''' Each event keeps its own handler list. A handler attached to fvRptbillPOSCompleted is
        ''' never called for fvRptbillCompleted, even though the two names differ only by a suffix.
        ''' </summary>
        Public Event fvRptbillPOSCompleted As fvRptbillPOSCompletedEventHandler

        Public Event fvRptbillCompleted As fvRptbillCompletedEventHandler

        Public Event fvRptJOBbillCompleted As fvRptJOBbillCompletedEventHandler

        Public Event fvRptJOBISSUECompleted As fvRptJOBISSUECompletedEventHandler

        Public Event GETSUBGROUPPRODUCTSCompleted As GETSUBGROUPPRODUCTSCompletedEventHandler

        Public Event GETSUBGROUPALLCompleted As GETSUBGROUPALLCompletedEventHandler

        Public Event fvRptbillADDLESSCompleted As fvRptbillADDLESSCompletedEventHandler

        Public Event fvRptDCbillCompleted As fvRptDCbillCompletedEventHandler

        Public Event fvRptDCRETURNCompleted As fvRptDCRETURNCompletedEventHandler

        Public Event fvRptVANbillCompleted As fvRptVANbillCompletedEventHandler

        Public Event fvRptQUOTECompleted As fvRptQUOTECompletedEventHandler

        Public Event fvRptRFPCompleted As fvRptRFPCompletedEventHandler

        Public Event fvRptTFRbillCompleted As fvRptTFRbillCompletedEventHandler

        Public Event fvRptSalesreturnCompleted As fvRptSalesreturnCompletedEventHandler

        ''' <summary>
        ''' When several handlers are attached to one event, RaiseEvent calls them in the order they
        ''' were attached, on the thread that raised the event. An exception thrown by one handler
        ''' stops the handlers after it from running.
        ''' </summary>
        Public Event fsUpdateOpCompleted As fsUpdateOpCompletedEventHandler

        Public Event fsUpdateRateNRackCompleted As fsUpdateRateNRackCompletedEventHandler

        Public Event fsUpdateVERIFYCompleted As fsUpdateVERIFYCompletedEventHandler

        Public Event fsUpdatePurchaseCompleted As fsUpdatePurchaseCompletedEventHandler

        Public Event fsUpdateJOBINWARDCompleted As fsUpdateJOBINWARDCompletedEventHandler

        Public Event fsUpdateJOBIMPORTCompleted As fsUpdateJOBIMPORTCompletedEventHandler

        Public Event fsUpdateJOBIMPORTOUTWARDCompleted As fsUpdateJOBIMPORTOUTWARDCompletedEventHandler

        Public Event fsUpdateJOBPRODUCTIONCompleted As fsUpdateJOBPRODUCTIONCompletedEventHandler

        Public Event fsUpdateJOBOUTWARDCompleted As fsUpdateJOBOUTWARDCompletedEventHandler

        Public Event fsUpdateRedeemCompleted As fsUpdateRedeemCompletedEventHandler

        Public Event fvGetRPTLOYALTYMASCompleted As fvGetRPTLOYALTYMASCompletedEventHandler

        Public Event fvRptLoyaltySummaryCompleted As fvRptLoyaltySummaryCompletedEventHandler

        Public Event fvGetLoyaltyReportCompleted As fvGetLoyaltyReportCompletedEventHandler

        Public Event fvRptredeemCompleted As fvRptredeemCompletedEventHandler

        Public Event fvGetLOYALTYLEDGERCompleted As fvGetLOYALTYLEDGERCompletedEventHandler

        Public Event fvGetRPTODRVouCompleted As fvGetRPTODRVouCompletedEventHandler

        Public Event fvGetRPTOCRVouCompleted As fvGetRPTOCRVouCompletedEventHandler

        Public Event fvGetRPTJvVouCompleted As fvGetRPTJvVouCompletedEventHandler

        Public Event fvGetRPTMJvVouCompleted As fvGetRPTMJvVouCompletedEventHandler

        Public Event fvGetRPTMPvVouCompleted As fvGetRPTMPvVouCompletedEventHandler

        Public Event fvGetRPTMRvVouCompleted As fvGetRPTMRvVouCompletedEventHandler

        Public Event fvGetRPTMRvVouZENNOMEXCompleted As fvGetRPTMRvVouZENNOMEXCompletedEventHandler

        Public Event fvGetRPTMPvVouZENNOMEXCompleted As fvGetRPTMPvVouZENNOMEXCompletedEventHandler

        ''' <summary>
        ''' The instance's handler list holds a reference to each subscriber. Detaching a handler
        ''' with RemoveHandler before a subscriber is dropped stops this DBService from keeping that
        ''' subscriber alive and calling it later.
        ''' </summary>
        Public Event fvGetRPTRctVouadjCompleted As fvGetRPTRctVouadjCompletedEventHandler

    End Class

End Namespace
