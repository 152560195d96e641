' Declares the completion events of the DBService SOAP client, which inherits its web service call
' plumbing from SoapHttpClientProtocol. Each event's handler signature is fixed by the delegate
' type named after it, so a subscriber must match that delegate. The class is Partial and holds
' only event declarations here, with no fields, methods or shared state. Callers attach handlers
' with AddHandler or a WithEvents field and Handles clause to be told when the matching operation
' finishes.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService

    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' A Visual Basic RaiseEvent with no attached handler does nothing, so subscribing to any
        ''' of these events is optional. Handlers should be attached before a call starts, or an
        ''' early completion goes unnoticed.
        ''' </summary>
        Public Event fbADD_COMSUP2Completed As fbADD_COMSUP2CompletedEventHandler

        Public Event fSGetNewCOMcodeCompleted As fSGetNewCOMcodeCompletedEventHandler

        Public Event fvGetComMasCompleted As fvGetComMasCompletedEventHandler

        Public Event fvGetGenmasCompleted As fvGetGenmasCompletedEventHandler

        Public Event fbAddGenmasCompleted As fbAddGenmasCompletedEventHandler

        Public Event fbAddGenmasGrctCompleted As fbAddGenmasGrctCompletedEventHandler

        Public Event fbAddSGMASGrctCompleted As fbAddSGMASGrctCompletedEventHandler

        Public Event fiDeleteGenmasCompleted As fiDeleteGenmasCompletedEventHandler

        ''' <summary>
        ''' Each event keeps a reference to every subscriber, so a form or object that adds a
        ''' handler with AddHandler stays reachable through this proxy until it calls RemoveHandler
        ''' with the same delegate.
        ''' </summary>
        Public Event Register_mobileCompleted As Register_mobileCompletedEventHandler

        Public Event fvGetProCatmasCompleted As fvGetProCatmasCompletedEventHandler

        Public Event fvGetLocationCompleted As fvGetLocationCompletedEventHandler

        Public Event fbAddProCatmasCompleted As fbAddProCatmasCompletedEventHandler

        Public Event fbAddProSUBCatmasCompleted As fbAddProSUBCatmasCompletedEventHandler

        Public Event fbAddLOCATIONCompleted As fbAddLOCATIONCompletedEventHandler

        Public Event fbAddVANCOLCompleted As fbAddVANCOLCompletedEventHandler

        Public Event fSGetNewgmcodeCompleted As fSGetNewgmcodeCompletedEventHandler

        Public Event fiDeletePromasCompleted As fiDeletePromasCompletedEventHandler

        Public Event fiUPdatGrpratesCompleted As fiUPdatGrpratesCompletedEventHandler

        Public Event fSGetNewSGcodeCompleted As fSGetNewSGcodeCompletedEventHandler

        Public Event fvGetSalesManwiseDetailCompleted As fvGetSalesManwiseDetailCompletedEventHandler

        Public Event fvGetRPTLISTCompleted As fvGetRPTLISTCompletedEventHandler

        Public Event fvGetCHARTCompleted As fvGetCHARTCompletedEventHandler

        Public Event fvGetProductlistCRYCompleted As fvGetProductlistCRYCompletedEventHandler

        ''' <summary>
        ''' Several handlers can be attached to one event. They run one after another in the order
        ''' they were added, and an exception thrown by one stops the handlers after it from
        ''' running.
        ''' </summary>
        Public Event fvGetStockSumCompleted As fvGetStockSumCompletedEventHandler

        Public Event fvGetProdmovementCompleted As fvGetProdmovementCompletedEventHandler

        Public Event fvGetLockMasterCompleted As fvGetLockMasterCompletedEventHandler

        Public Event fbAddLmasterCompleted As fbAddLmasterCompletedEventHandler

        Public Event fvGetStockstatementCompleted As fvGetStockstatementCompletedEventHandler

        Public Event FsUpdateInitDocnoCompleted As FsUpdateInitDocnoCompletedEventHandler

        Public Event fvGetStockMovementCompleted As fvGetStockMovementCompletedEventHandler

        Public Event fvGetBranchStockstatementCompleted As fvGetBranchStockstatementCompletedEventHandler

        Public Event fvGetStockLEDGERCompleted As fvGetStockLEDGERCompletedEventHandler

        Public Event fvGetProdStockLEDGERCompleted As fvGetProdStockLEDGERCompletedEventHandler

        Public Event fvGetProdSaleMovementCompleted As fvGetProdSaleMovementCompletedEventHandler

        Public Event fvGetCOMBOLEDGERCompleted As fvGetCOMBOLEDGERCompletedEventHandler

        Public Event fvGetjobStocksLEDGERCompleted As fvGetjobStocksLEDGERCompletedEventHandler

        Public Event fvGetjobStockstatementCompleted As fvGetjobStockstatementCompletedEventHandler

        Public Event fvGetBULLIONStockstatementCompleted As fvGetBULLIONStockstatementCompletedEventHandler

        Public Event fvGetJOBOUTWARDREPORTCompleted As fvGetJOBOUTWARDREPORTCompletedEventHandler

        Public Event fvGetBatchStockCompleted As fvGetBatchStockCompletedEventHandler

        Public Event fvGetCUSRATECompleted As fvGetCUSRATECompletedEventHandler

        Public Event fvGetProGpQueryCompleted As fvGetProGpQueryCompletedEventHandler

        Public Event fvGetProSalCompleted As fvGetProSalCompletedEventHandler

        Public Event fvGetProRctCompleted As fvGetProRctCompletedEventHandler

        Public Event fvGetProTraCompleted As fvGetProTraCompletedEventHandler

        Public Event fvGetMasterlistCompleted As fvGetMasterlistCompletedEventHandler

        Public Event fvGetProductlistCompleted As fvGetProductlistCompletedEventHandler

        Public Event fvGetProductlistCRYCRECompleted As fvGetProductlistCRYCRECompletedEventHandler

        Public Event fvGetSubgroupLIstCompleted As fvGetSubgroupLIstCompletedEventHandler

        ''' <summary>
        ''' Each event is declared with its own delegate type rather than a shared EventHandler(Of
        ''' T). A handler written for one completion event therefore cannot be attached to another
        ''' event in this list, even when the two event names look alike.
        ''' </summary>
        Public Event fbUpdStockCompleted As fbUpdStockCompletedEventHandler
    End Class

End Namespace
