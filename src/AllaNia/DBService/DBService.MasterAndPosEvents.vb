Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event fsUpdReceiptCompleted As fsUpdReceiptCompletedEventHandler
        
        '''<remarks/>
        Public Event fsUpdJvCompleted As fsUpdJvCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetAcmasCompleted As fvGetAcmasCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetJOBMASCompleted As fvGetJOBMASCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetAcMOBILECompleted As fvGetAcMOBILECompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetGRNHEADCompleted As fvGetGRNHEADCompletedEventHandler
        
        '''<remarks/>
        Public Event fiCancelGrnCompleted As fiCancelGrnCompletedEventHandler
        
        '''<remarks/>
        Public Event fbADDCURRENCYCompleted As fbADDCURRENCYCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetCurrencyMasCompleted As fvGetCurrencyMasCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCancelledBillCompleted As GetCancelledBillCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRackCompleted As GetRackCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSretRegCompleted As GetSretRegCompletedEventHandler
        
        '''<remarks/>
        Public Event fsGetXMLDataCompleted As fsGetXMLDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDocumentCompleted As GetDocumentCompletedEventHandler
        
        '''<remarks/>
        Public Event fsGetCsCompleted As fsGetCsCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetBrmasCompleted As fvGetBrmasCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetBunitCompleted As fvGetBunitCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetNarmasCompleted As fvGetNarmasCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGet_PROFITCompleted As fvGet_PROFITCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGET_CHECompleted As fvGET_CHECompletedEventHandler
        
        '''<remarks/>
        Public Event fbDeleteHashcolCompleted As fbDeleteHashcolCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddBranchXMLCompleted As fbAddBranchXMLCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddSUPMASXMLCompleted As fbAddSUPMASXMLCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddBranchCompleted As fbAddBranchCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddBUnitCompleted As fbAddBUnitCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetPPAYshowCompleted As fvGetPPAYshowCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetPPAYshowkuCompleted As fvGetPPAYshowkuCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetMPPAYshowCompleted As fvGetMPPAYshowCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetMPBILLshowCompleted As fvGetMPBILLshowCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetHASHADJCompleted As fvGetHASHADJCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetMHASHADJCompleted As fvGetMHASHADJCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetBarcodedetCompleted As fvGetBarcodedetCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetBillHeadPOSCompleted As fvGetBillHeadPOSCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetBarcodesallCompleted As fvGetBarcodesallCompletedEventHandler
        
        '''<remarks/>
        Public Event fvRptCOMBObillCompleted As fvRptCOMBObillCompletedEventHandler
        
        '''<remarks/>
        Public Event fvRptbillOFFERPOSCompleted As fvRptbillOFFERPOSCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetfavgroupCompleted As fvGetfavgroupCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetfavitemsCompleted As fvGetfavitemsCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetCounterSummaryCompleted As fvGetCounterSummaryCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetCounterOpenCompleted As fvGetCounterOpenCompletedEventHandler
        
        '''<remarks/>
        Public Event fsCancelPOSBillCompleted As fsCancelPOSBillCompletedEventHandler
        
        '''<remarks/>
        Public Event fbOPEN_COUNTERSCompleted As fbOPEN_COUNTERSCompletedEventHandler
        
        '''<remarks/>
        Public Event fbCLOSE_COUNTERSCompleted As fbCLOSE_COUNTERSCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddPayFROMBILLCompleted As fbAddPayFROMBILLCompletedEventHandler
        
        '''<remarks/>
        Public Event fbADD_VOIDCompleted As fbADD_VOIDCompletedEventHandler
        
        '''<remarks/>
        Public Event fbADD_FavgroupCompleted As fbADD_FavgroupCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetPBillshowCompleted As fvGetPBillshowCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetHashColgridCompleted As fvGetHashColgridCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRctVouCompleted As fvGetRctVouCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetPDCINVouCompleted As fvGetPDCINVouCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetPayVouCompleted As fvGetPayVouCompletedEventHandler
    End Class
    
End Namespace
