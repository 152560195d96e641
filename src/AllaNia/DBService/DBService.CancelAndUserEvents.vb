Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event fvGetprosubCompleted As fvGetprosubCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetSUBPRODUCTSCompleted As fvGetSUBPRODUCTSCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_LoyaldisforbillingCompleted As Get_LoyaldisforbillingCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetSUBCATPRODUCTSCompleted As fvGetSUBCATPRODUCTSCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetSUBCATCompleted As fvGetSUBCATCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetProMasCompleted As fvGetProMasCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetProMasconpriceCompleted As fvGetProMasconpriceCompletedEventHandler
        
        '''<remarks/>
        Public Event fiDeleteProdmasCompleted As fiDeleteProdmasCompletedEventHandler
        
        '''<remarks/>
        Public Event fbADD_COMMASCompleted As fbADD_COMMASCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddCOMMASGrctCompleted As fbAddCOMMASGrctCompletedEventHandler
        
        '''<remarks/>
        Public Event fiDeleteCommasCompleted As fiDeleteCommasCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddSalesManCompleted As fbAddSalesManCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddDELMASCompleted As fbAddDELMASCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetSalesManMasCompleted As fvGetSalesManMasCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetDelmasCompleted As fvGetDelmasCompletedEventHandler
        
        '''<remarks/>
        Public Event fDGetBillnoCompleted As fDGetBillnoCompletedEventHandler
        
        '''<remarks/>
        Public Event fDGetLastDmcodCompleted As fDGetLastDmcodCompletedEventHandler
        
        '''<remarks/>
        Public Event fDGetCurrencyAmtCompleted As fDGetCurrencyAmtCompletedEventHandler
        
        '''<remarks/>
        Public Event fsCancelBillCompleted As fsCancelBillCompletedEventHandler
        
        '''<remarks/>
        Public Event fsCancelPRETCompleted As fsCancelPRETCompletedEventHandler
        
        '''<remarks/>
        Public Event fsCancelVANBillCompleted As fsCancelVANBillCompletedEventHandler
        
        '''<remarks/>
        Public Event fsCancelQUOTECompleted As fsCancelQUOTECompletedEventHandler
        
        '''<remarks/>
        Public Event fsCancelRFPCompleted As fsCancelRFPCompletedEventHandler
        
        '''<remarks/>
        Public Event fsCancelTFRBillCompleted As fsCancelTFRBillCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetIndentReportCompleted As fvGetIndentReportCompletedEventHandler
        
        '''<remarks/>
        Public Event fsCancelSalesReturnCompleted As fsCancelSalesReturnCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetBRSTOCKVIEWCompleted As fvGetBRSTOCKVIEWCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetlpoforgrctCompleted As fvGetlpoforgrctCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetUserXCompleted As fvGetUserXCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetUserCompleted As fvGetUserCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetUnitDetCompleted As fvGetUnitDetCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetMasUserXSBCompleted As fvGetMasUserXSBCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetUnitDetXCompleted As fvGetUnitDetXCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetUnitDetXSBCompleted As fvGetUnitDetXSBCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetYearCompleted As fvGetYearCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetUserPrevilageCompleted As fvGetUserPrevilageCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetUserPrevilageALLCompleted As fvGetUserPrevilageALLCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetGroupYearCompleted As fvGetGroupYearCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetYearXSBCompleted As fvGetYearXSBCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetYearXCompleted As fvGetYearXCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetMasUserCompleted As fvGetMasUserCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetGroupUserCompleted As fvGetGroupUserCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetGroupBranchesCompleted As fvGetGroupBranchesCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetinfoproCompleted As fvGetinfoproCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddGroupUserCompleted As fbAddGroupUserCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddGroupUserrightsCompleted As fbAddGroupUserrightsCompletedEventHandler
        
        '''<remarks/>
        Public Event fbDeleteGroupUserCompleted As fbDeleteGroupUserCompletedEventHandler
        
        '''<remarks/>
        Public Event fbDeleteUserCompleted As fbDeleteUserCompletedEventHandler
        
        '''<remarks/>
        Public Event fbGroupUPDPWDCompleted As fbGroupUPDPWDCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetgroupTrnSumCompleted As fvGetgroupTrnSumCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetMasUserXCompleted As fvGetMasUserXCompletedEventHandler
        
    End Class
    
End Namespace
