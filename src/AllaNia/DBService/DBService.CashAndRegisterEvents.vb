Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event fvGetRPT_UPDATEDSTOCKLISTCompleted As fvGetRPT_UPDATEDSTOCKLISTCompletedEventHandler
        
        '''<remarks/>
        Public Event RPT_RENTBILLCompleted As RPT_RENTBILLCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRentdetCompleted As fvGetRentdetCompletedEventHandler
        
        '''<remarks/>
        Public Event AddSimsItemMasCompleted As AddSimsItemMasCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSimsItemmasCompleted As GetSimsItemmasCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSimsItemListCompleted As GetSimsItemListCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddStockEntryCompleted As fbAddStockEntryCompletedEventHandler
        
        '''<remarks/>
        Public Event fsUpdateStockentryCompleted As fsUpdateStockentryCompletedEventHandler
        
        '''<remarks/>
        Public Event fDGetStockEntryVouCompleted As fDGetStockEntryVouCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetStockentryCompleted As fvGetStockentryCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDiffListPreCompleted As GetDiffListPreCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDiffListPOSTCompleted As GetDiffListPOSTCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstSalesCompleted As fvGetRptGstSalesCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstSretCompleted As fvGetRptGstSretCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstPurchaseCompleted As fvGetRptGstPurchaseCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstPretCompleted As fvGetRptGstPretCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstSalesgridCompleted As fvGetRptGstSalesgridCompletedEventHandler
        
        '''<remarks/>
        Public Event Add_CASHRCTCompleted As Add_CASHRCTCompletedEventHandler
        
        '''<remarks/>
        Public Event ADD_CHRTNCompleted As ADD_CHRTNCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetCHRTNCompleted As fvGetCHRTNCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetCHRCTCompleted As fvGetCHRCTCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetCASHRCTCompleted As fvGetCASHRCTCompletedEventHandler
        
        '''<remarks/>
        Public Event Add_CHRCTCompleted As Add_CHRCTCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetDaytrnCompleted As fvGetDaytrnCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetDayBook4Completed As fvGetDayBook4CompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetSalesSumDayBook4Completed As fvGetSalesSumDayBook4CompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetSalesRtnSumDayBook4Completed As fvGetSalesRtnSumDayBook4CompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetCOLSUMDayBook4Completed As fvGetCOLSUMDayBook4CompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetSUPPAYCompleted As fvGetSUPPAYCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetLEDGERCompleted As fvGetLEDGERCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetAcbalCompleted As fvGetAcbalCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetIntCalCompleted As fvGetIntCalCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptACSalesREGCompleted As fvGetRptACSalesREGCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddDocuTrnCompleted As fbAddDocuTrnCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddRentDocuTrnCompleted As fbAddRentDocuTrnCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetDocuTrnCompleted As fvGetDocuTrnCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRentDocuTrnCompleted As fvGetRentDocuTrnCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetTbOPBCRDRCompleted As fvGetTbOPBCRDRCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptACSRETREGCompleted As fvGetRptACSRETREGCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptPDCINREGCompleted As fvGetRptPDCINREGCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptPDCOUTREGCompleted As fvGetRptPDCOUTREGCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptACPURREGCompleted As fvGetRptACPURREGCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptCOLSTACompleted As fvGetRptCOLSTACompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptACPRETREGCompleted As fvGetRptACPRETREGCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptACSalesREGDRCompleted As fvGetRptACSalesREGDRCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptACSalesRETREGCRCompleted As fvGetRptACSalesRETREGCRCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptACPURREGCRCompleted As fvGetRptACPURREGCRCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptACPRETREGDRCompleted As fvGetRptACPRETREGDRCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetACSaleregheadCompleted As fvGetACSaleregheadCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetACSRETeregheadCompleted As fvGetACSRETeregheadCompletedEventHandler
        
    End Class
    
End Namespace
