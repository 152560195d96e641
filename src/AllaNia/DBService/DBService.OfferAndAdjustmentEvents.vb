' Declares the completion events of the DBService SOAP client class, each typed by its own handler
' delegate so that subscribers receive arguments specific to that operation. These members join
' every other partial declaration of DBService in this namespace into one class derived from
' SoapHttpClientProtocol. Only code inside the class can raise these events; outside code can only
' attach or detach handlers. Option Strict Off lets this file use late binding and implicit
' narrowing conversions.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The delegate type fixes each event's handler signature, so changing a delegate changes
        ''' what every subscriber must accept. Handlers attach through AddHandler, or through a
        ''' WithEvents variable with a Handles clause.
        ''' </summary>
        Public Event fvGetPDCOUTVouCompleted As fvGetPDCOUTVouCompletedEventHandler
        
        Public Event fvGetRPTPayVouCompleted As fvGetRPTPayVouCompletedEventHandler
        
        Public Event fvGetRPTRctVouCompleted As fvGetRPTRctVouCompletedEventHandler
        
        Public Event fvGetVIEWBRSTOCKCompleted As fvGetVIEWBRSTOCKCompletedEventHandler
        
        Public Event fvGetRPTPDCINVouCompleted As fvGetRPTPDCINVouCompletedEventHandler
        
        Public Event fvGetRPTPDCOUTVouCompleted As fvGetRPTPDCOUTVouCompletedEventHandler
        
        Public Event getProDataCompleted As getProDataCompletedEventHandler
        
        Public Event getOffermasDataCompleted As getOffermasDataCompletedEventHandler
        
        Public Event getcomDataCompleted As getcomDataCompletedEventHandler
        
        Public Event getProGrpDataCompleted As getProGrpDataCompletedEventHandler
        
        Public Event getSgDataCompleted As getSgDataCompletedEventHandler
        
        Public Event fvGetOfferlinkedCompleted As fvGetOfferlinkedCompletedEventHandler
        
        Public Event fvGetSPLRATECompleted As fvGetSPLRATECompletedEventHandler
        
        ''' <summary>
        ''' This event is separate from fvGetSPLRATECompleted despite the shared prefix. A handler
        ''' attached to one is not called when the other is raised.
        ''' </summary>
        Public Event fvGetSPLRATECODECompleted As fvGetSPLRATECODECompletedEventHandler
        
        Public Event fvGetExpListCompleted As fvGetExpListCompletedEventHandler
        
        Public Event fvGetExprptCompleted As fvGetExprptCompletedEventHandler
        
        Public Event fvGetPROMOCREATECompleted As fvGetPROMOCREATECompletedEventHandler
        
        Public Event fvGetSTOCKPOSTCompleted As fvGetSTOCKPOSTCompletedEventHandler
        
        Public Event fvGetSTOCKPOSTALLBRANCHESCompleted As fvGetSTOCKPOSTALLBRANCHESCompletedEventHandler
        
        Public Event fvGET_OFFERCompleted As fvGET_OFFERCompletedEventHandler
        
        ''' <summary>
        ''' If no handler is attached when the class raises an event, RaiseEvent does nothing, so
        ''' raising it needs no null check.
        ''' </summary>
        Public Event fbAddOFFERCompleted As fbAddOFFERCompletedEventHandler
        
        Public Event fbAddOFFERLINKEDCompleted As fbAddOFFERLINKEDCompletedEventHandler
        
        Public Event fbAddSPLRATECompleted As fbAddSPLRATECompletedEventHandler
        
        Public Event fvSrchCompleted As fvSrchCompletedEventHandler
        
        Public Event fvRptPurchaseReturnDebitnoteCompleted As fvRptPurchaseReturnDebitnoteCompletedEventHandler
        
        Public Event fvGetSalesSummaryCompleted As fvGetSalesSummaryCompletedEventHandler
        
        Public Event fvRptSpAdjCompleted As fvRptSpAdjCompletedEventHandler
        
        Public Event fvGetStkAdjRegCompleted As fvGetStkAdjRegCompletedEventHandler
        
        Public Event fvGetSpAdjTempCompleted As fvGetSpAdjTempCompletedEventHandler
        
        Public Event fdGetStockIDCompleted As fdGetStockIDCompletedEventHandler
        
        Public Event fbAddSpAdjdetCompleted As fbAddSpAdjdetCompletedEventHandler
        
        Public Event fdGetSpAdjVouCompleted As fdGetSpAdjVouCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic identifiers ignore case. A new member whose name differs from this one only
        ''' in letter case, such as fdUpdSpAdjCompleted, would be a duplicate declaration.
        ''' </summary>
        Public Event fDUpdSpAdjCompleted As fDUpdSpAdjCompletedEventHandler
        
        Public Event UpdminusCompleted As UpdminusCompletedEventHandler
        
        Public Event fvGETSpAdjCOPYCompleted As fvGETSpAdjCOPYCompletedEventHandler
        
        Public Event fvGetStockforADJCompleted As fvGetStockforADJCompletedEventHandler
        
        Public Event fvGetGRNForPretCompleted As fvGetGRNForPretCompletedEventHandler
        
        Public Event fbAddPretCompleted As fbAddPretCompletedEventHandler
        
        Public Event fsUpdatePurchaseReturnCompleted As fsUpdatePurchaseReturnCompletedEventHandler
        
        Public Event fDGetTpretVouCompleted As fDGetTpretVouCompletedEventHandler
        
        Public Event fvGetacctempPretCompleted As fvGetacctempPretCompletedEventHandler
        
        Public Event fvGetStockforPretCompleted As fvGetStockforPretCompletedEventHandler
        
        Public Event fvGetTpretCompleted As fvGetTpretCompletedEventHandler
        
        Public Event fvGetSalesregCompleted As fvGetSalesregCompletedEventHandler
        
        Public Event fvGetProIncExpRegCompleted As fvGetProIncExpRegCompletedEventHandler
        
        Public Event fvGetProIncExpRegSummaryCompleted As fvGetProIncExpRegSummaryCompletedEventHandler
        
        Public Event fvGetUNUPDTFRCompleted As fvGetUNUPDTFRCompletedEventHandler
        
        Public Event fvGetTypewiseSalesCompleted As fvGetTypewiseSalesCompletedEventHandler
        
        Public Event fvGetLastINDENTVouCompleted As fvGetLastINDENTVouCompletedEventHandler
        
        ''' <summary>
        ''' All partial declarations of DBService form one class, so each event name here must be
        ''' unique across every part. A member with the same name in another partial file would
        ''' collide with it.
        ''' </summary>
        Public Event fvRptINDENTCompleted As fvRptINDENTCompletedEventHandler
        
    End Class
    
End Namespace
