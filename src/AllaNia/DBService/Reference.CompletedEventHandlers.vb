Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstSummaryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstSRETgridCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstSRETgridCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstPurchasegridCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstPurchasegridCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstPretgridCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstPretgridCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbCreateGstSalesCompletedEventHandler(ByVal sender As Object, ByVal e As fbCreateGstSalesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbCreateGstSRETCompletedEventHandler(ByVal sender As Object, ByVal e As fbCreateGstSRETCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbCreateGstPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As fbCreateGstPurchaseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbCreateGstPretCompletedEventHandler(ByVal sender As Object, ByVal e As fbCreateGstPretCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGstSaleregheadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGstSaleregheadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGstSRETregheadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGstSRETregheadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGstPurchaseregheadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGstPurchaseregheadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGstPretregheadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGstPretregheadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstR1B2BCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstR1B2BCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstPRETR1B2BCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstPRETR1B2BCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstR1CDNURCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstR1CDNURCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstR1CDNRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstR1CDNRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstR1HSNCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstR1HSNCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptHSNVALIDATECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptHSNVALIDATECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstR1B2CSCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstR1B2CSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FvGetFUNDFLOWSCHCompletedEventHandler(ByVal sender As Object, ByVal e As FvGetFUNDFLOWSCHCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPTxmasCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPTxmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UploadFileCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDeletePTxmasCompletedEventHandler(ByVal sender As Object, ByVal e As fiDeletePTxmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPTxmasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPTxmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDeptSalesdetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDeptSalesdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FvGetCASHFLOWGROUPCompletedEventHandler(ByVal sender As Object, ByVal e As FvGetCASHFLOWGROUPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FvGetCASHFLOWSCHCompletedEventHandler(ByVal sender As Object, ByVal e As FvGetCASHFLOWSCHCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FvGetCASHFLOWLEDCompletedEventHandler(ByVal sender As Object, ByVal e As FvGetCASHFLOWLEDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCOMBOPACKCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCOMBOPACKCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddCombopackCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddCombopackCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBillsaleCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBillsaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDetSalRegCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDetSalRegCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDetSretRegCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDetSretRegCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsDeleteLPOCompletedEventHandler(ByVal sender As Object, ByVal e As fsDeleteLPOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDelLPOCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDelLPOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsDeleteIndentDetCompletedEventHandler(ByVal sender As Object, ByVal e As fsDeleteIndentDetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDelIndentCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDelIndentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLPOReportCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLPOReportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDetQuoteRegCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDetQuoteRegCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDetDCRegCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDetDCRegCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDetTFRRegCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDetTFRRegCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSTOCKINFOCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSTOCKINFOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvImportBillCompletedEventHandler(ByVal sender As Object, ByVal e As fvImportBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvImportBillHEADCompletedEventHandler(ByVal sender As Object, ByVal e As fvImportBillHEADCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddREORDCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddREORDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fBDeleteREORDCompletedEventHandler(ByVal sender As Object, ByVal e As fBDeleteREORDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvcreatereordCompletedEventHandler(ByVal sender As Object, ByVal e As fvcreatereordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvcreateCusreordCompletedEventHandler(ByVal sender As Object, ByVal e As fvcreateCusreordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastReordRctVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastReordRctVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPurchaseBillwiseCryCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPurchaseBillwiseCryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPurchaseBillwiseCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPurchaseBillwiseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetreordCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetreordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetREORDPendingCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetREORDPendingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptLPOCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptLPOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptCUSLPOCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptCUSLPOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetrptcusordCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetrptcusordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetrptcusordpendingCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetrptcusordpendingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBRCusOrdPendingCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBRCusOrdPendingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBRCusOrdPendingFORBILLINGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBRCusOrdPendingFORBILLINGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetQTNPENDINGFORBILLINGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetQTNPENDINGFORBILLINGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetFORBILLEDITCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetFORBILLEDITCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetQTNPENDINGDETAILFORBILLINGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetQTNPENDINGDETAILFORBILLINGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPENDINGDCFORBILLINGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPENDINGDCFORBILLINGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPENDINGDCDETAILFORBILLINGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPENDINGDCDETAILFORBILLINGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBrcusordDetSelectedCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBrcusordDetSelectedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fBDeleteCUSORDERCompletedEventHandler(ByVal sender As Object, ByVal e As fBDeleteCUSORDERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbCREATEREORDFROMBRANCHCompletedEventHandler(ByVal sender As Object, ByVal e As fbCREATEREORDFROMBRANCHCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTLPOCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTLPOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvcreateLPOCompletedEventHandler(ByVal sender As Object, ByVal e As fvcreateLPOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptLPONEWCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptLPONEWCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUPDLPOCompletedEventHandler(ByVal sender As Object, ByVal e As fbUPDLPOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLASTMONTHSALESCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLASTMONTHSALESCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGitCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetQUOTFOREDITCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetQUOTFOREDITCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetQUOTSTATUSCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetQUOTSTATUSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTrackingCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTrackingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBilloffersCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBilloffersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCombolistCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCombolistCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSUBlistCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSUBlistCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptbillOFFERCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptbillOFFERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptJOBOUTWARDCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptJOBOUTWARDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Add_RentalCompletedEventHandler(ByVal sender As Object, ByVal e As Add_RentalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UPD_RentalCompletedEventHandler(ByVal sender As Object, ByVal e As UPD_RentalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UPDATE_RACKCompletedEventHandler(ByVal sender As Object, ByVal e As UPDATE_RACKCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastRentVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastRentVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRentheadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRentheadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPT_RENTISSUECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPT_RENTISSUECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPT_UPDATEDSTOCKLISTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPT_UPDATEDSTOCKLISTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RPT_RENTBILLCompletedEventHandler(ByVal sender As Object, ByVal e As RPT_RENTBILLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRentdetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRentdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub AddSimsItemMasCompletedEventHandler(ByVal sender As Object, ByVal e As AddSimsItemMasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetSimsItemmasCompletedEventHandler(ByVal sender As Object, ByVal e As GetSimsItemmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetSimsItemListCompletedEventHandler(ByVal sender As Object, ByVal e As GetSimsItemListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddStockEntryCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddStockEntryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateStockentryCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateStockentryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetStockEntryVouCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetStockEntryVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockentryCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockentryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetDiffListPreCompletedEventHandler(ByVal sender As Object, ByVal e As GetDiffListPreCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetDiffListPOSTCompletedEventHandler(ByVal sender As Object, ByVal e As GetDiffListPOSTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstSalesCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstSalesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstSretCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstSretCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstPurchaseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstPretCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstPretCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptGstSalesgridCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptGstSalesgridCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDaytrnCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDaytrnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDayBook4CompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDayBook4CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSalesSumDayBook4CompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSalesSumDayBook4CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSalesRtnSumDayBook4CompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSalesRtnSumDayBook4CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCOLSUMDayBook4CompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCOLSUMDayBook4CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSUPPAYCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSUPPAYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLEDGERCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLEDGERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetAcbalCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetAcbalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetIntCalCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetIntCalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptACSalesREGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptACSalesREGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddDocuTrnCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddDocuTrnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddRentDocuTrnCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddRentDocuTrnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDocuTrnCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDocuTrnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRentDocuTrnCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRentDocuTrnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTbOPBCRDRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTbOPBCRDRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptACSRETREGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptACSRETREGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptPDCINREGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptPDCINREGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptPDCOUTREGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptPDCOUTREGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptACPURREGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptACPURREGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptCOLSTACompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptCOLSTACompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptACPRETREGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptACPRETREGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptACSalesREGDRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptACSalesREGDRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptACSalesRETREGCRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptACSalesRETREGCRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptACPURREGCRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptACPURREGCRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRptACPRETREGDRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRptACPRETREGDRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetACSaleregheadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetACSaleregheadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetACSRETeregheadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetACSRETeregheadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetACPURregheadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetACPURregheadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetACPRETregheadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetACPRETregheadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Get_ReportformatCompletedEventHandler(ByVal sender As Object, ByVal e As Get_ReportformatCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddReportFormatCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddReportFormatCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLEDGERNEWCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLEDGERNEWCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetRPTEXTRACTCompletedEventHandler(ByVal sender As Object, ByVal e As GetRPTEXTRACTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetMINMAXACCODCompletedEventHandler(ByVal sender As Object, ByVal e As GetMINMAXACCODCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetMINMAXGRCODCompletedEventHandler(ByVal sender As Object, ByVal e As GetMINMAXGRCODCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetEXTRACTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetEXTRACTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSdOutCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSdOutCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLEDGERCRYCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLEDGERCRYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetBRSCompletedEventHandler(ByVal sender As Object, ByVal e As GetBRSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetUnclearedCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnclearedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetUnclearedChdtwiseCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnclearedChdtwiseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetPDCSETCompletedEventHandler(ByVal sender As Object, ByVal e As GetPDCSETCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Rpt_BranchBalCompletedEventHandler(ByVal sender As Object, ByVal e As Rpt_BranchBalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Rpt_BranchLEDBalCompletedEventHandler(ByVal sender As Object, ByVal e As Rpt_BranchLEDBalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Rpt_BunitBalCompletedEventHandler(ByVal sender As Object, ByVal e As Rpt_BunitBalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Rpt_BranchPNLCompletedEventHandler(ByVal sender As Object, ByVal e As Rpt_BranchPNLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Rpt_BunitPNLCompletedEventHandler(ByVal sender As Object, ByVal e As Rpt_BunitPNLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RPT_ACCLISTCompletedEventHandler(ByVal sender As Object, ByVal e As RPT_ACCLISTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLEDGERXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLEDGERXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub getDataCompletedEventHandler(ByVal sender As Object, ByVal e As getDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub getDispDataCompletedEventHandler(ByVal sender As Object, ByVal e As getDispDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTbCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTbCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSchedulesCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSchedulesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPNLCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPNLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBsheetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBsheetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetINCOMEEXPPROFITCompletedEventHandler(ByVal sender As Object, ByVal e As GetINCOMEEXPPROFITCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUNTYPCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUNTYPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUNADJPAYCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUNADJPAYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCASHSALESACPOSTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCASHSALESACPOSTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetAcpayCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetAcpayCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetOUTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetOUTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetOUTBILLINGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetOUTBILLINGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetUNADJRCTCompletedEventHandler(ByVal sender As Object, ByVal e As GetUNADJRCTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetoutgrpCompletedEventHandler(ByVal sender As Object, ByVal e As GetoutgrpCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetoutgrpNEWCompletedEventHandler(ByVal sender As Object, ByVal e As GetoutgrpNEWCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetOUTCompletedEventHandler(ByVal sender As Object, ByVal e As GetOUTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetOUTNEWCompletedEventHandler(ByVal sender As Object, ByVal e As GetOUTNEWCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetOUTPDCCompletedEventHandler(ByVal sender As Object, ByVal e As GetOUTPDCCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetJOBSTOCKTOTALCompletedEventHandler(ByVal sender As Object, ByVal e As GetJOBSTOCKTOTALCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetOUTREPCompletedEventHandler(ByVal sender As Object, ByVal e As GetOUTREPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetOUTREPNEWCompletedEventHandler(ByVal sender As Object, ByVal e As GetOUTREPNEWCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetOPCLEDGERCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetOPCLEDGERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FvGetCASHFLOWSUMCompletedEventHandler(ByVal sender As Object, ByVal e As FvGetCASHFLOWSUMCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FvGetFUNDFLOWSUMCompletedEventHandler(ByVal sender As Object, ByVal e As FvGetFUNDFLOWSUMCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FvGetFUNDFLOWGRPCompletedEventHandler(ByVal sender As Object, ByVal e As FvGetFUNDFLOWGRPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastPDCVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastPDCVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastlocissueVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastlocissueVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastVANCOLVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastVANCOLVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPurgchageregCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPurgchageregCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPurgchageregBillwiseCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPurgchageregBillwiseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDCPENDINGCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDCPENDINGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPurchaseRetregCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPurchaseRetregCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPurgchageregdetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPurgchageregdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPurchaseretregdetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPurchaseretregdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSretregdetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSretregdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSalregdetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSalregdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDCregdetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDCregdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRPTNonMovCompletedEventHandler(ByVal sender As Object, ByVal e As fvRPTNonMovCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTFRregdetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTFRregdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetQUOTEregdetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetQUOTEregdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastPayVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastPayVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastCUSORDERVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastCUSORDERVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastMPayVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastMPayVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastMPDCOUTVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastMPDCOUTVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastMRctVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastMRctVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastMRctVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastMRctVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastMPAYVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastMPAYVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastMJVCREDITVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastMJVCREDITVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastACVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastACVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastBRVOUMCRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastBRVOUMCRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastBRVOUMDRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastBRVOUMDRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastMJVDEBITVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastMJVDEBITVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastPUVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastPUVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastCLVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastCLVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastAPVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastAPVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastAPPPRODUCTIONVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastAPPPRODUCTIONVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastPRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastPRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastODRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastODRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastOCRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastOCRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastOpVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastOpVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastJVCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastJVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastMJVCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastMJVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastSVCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastSVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastSRVCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastSRVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAdd_NARMCompletedEventHandler(ByVal sender As Object, ByVal e As fbAdd_NARMCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAdd_CLVALCompletedEventHandler(ByVal sender As Object, ByVal e As fbAdd_CLVALCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMacidCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMacidCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetmacidCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetmacidCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAdd_CLVALallCompletedEventHandler(ByVal sender As Object, ByVal e As fbAdd_CLVALallCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADD_BANKCompletedEventHandler(ByVal sender As Object, ByVal e As fbADD_BANKCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADD_MOBILECompletedEventHandler(ByVal sender As Object, ByVal e As fbADD_MOBILECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADD_CHECompletedEventHandler(ByVal sender As Object, ByVal e As fbADD_CHECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDeleteAcmasCompletedEventHandler(ByVal sender As Object, ByVal e As fiDeleteAcmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CheckLockedCompletedEventHandler(ByVal sender As Object, ByVal e As CheckLockedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddAcmasCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddAcmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddSupmasCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddSupmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddCusmasCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddCusmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRepsalesCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRepsalesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMonthsalesCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMonthsalesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetAQUERYCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetAQUERYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCussalesCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCussalesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProCusMthsalesCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProCusMthsalesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetREPCusPROsalesCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetREPCusPROsalesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBillGpCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBillGpCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBranchGpCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBranchGpCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetFLASHMONTHCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetFLASHMONTHCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetFLASHDATECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetFLASHDATECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetFLASHPRODCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetFLASHPRODCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetFLASHINVPRODCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetFLASHINVPRODCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetFLASHINVCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetFLASHINVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetFLASHSALESSUMMARYCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetFLASHSALESSUMMARYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetFLASHDATESALESSUMMARYCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetFLASHDATESALESSUMMARYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetFLASHMTHSALESSUMMARYCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetFLASHMTHSALESSUMMARYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetFLASHBILLITEMCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetFLASHBILLITEMCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProGpCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProGpCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBILLIWSEGPCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBILLIWSEGPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCUSWISEGPCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCUSWISEGPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCUSPROWISEGPCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCUSPROWISEGPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCusmasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCusmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCusmasMobCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCusmasMobCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ExecCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGET_SETTINGSCompletedEventHandler(ByVal sender As Object, ByVal e As fvGET_SETTINGSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetOpbCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetOpbCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetOpbRCTPAYCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetOpbRCTPAYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGrmasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGrmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDel_NARMCompletedEventHandler(ByVal sender As Object, ByVal e As fiDel_NARMCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDel_PROFITCompletedEventHandler(ByVal sender As Object, ByVal e As fiDel_PROFITCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDEL_BANKCompletedEventHandler(ByVal sender As Object, ByVal e As fiDEL_BANKCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiIsParentCompletedEventHandler(ByVal sender As Object, ByVal e As fiIsParentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDayBookCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDayBookCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddBarcodformCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddBarcodformCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAdda4barcodeCompletedEventHandler(ByVal sender As Object, ByVal e As fbAdda4barcodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetA4BarcodeCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetA4BarcodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsGeneratebarcodeCompletedEventHandler(ByVal sender As Object, ByVal e As fsGeneratebarcodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CHECK_COMBOTRNCompletedEventHandler(ByVal sender As Object, ByVal e As CHECK_COMBOTRNCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBarcodeSetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBarcodeSetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLPOPENDINGHEADCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLPOPENDINGHEADCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLPOPENDINGDETAILCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLPOPENDINGDETAILCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetNARLEDGERCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetNARLEDGERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGrnBarcodeCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGrnBarcodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDeleteSalesManMasCompletedEventHandler(ByVal sender As Object, ByVal e As fiDeleteSalesManMasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetbalanceCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetbalanceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDeleteDelMasCompletedEventHandler(ByVal sender As Object, ByVal e As fiDeleteDelMasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStomasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStomasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTotStoQtyoneproductCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTotStoQtyoneproductCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTrnListCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTrnListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPayVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPayVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPDCOUTVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPDCOUTVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMPayVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMPayVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMPDCOUTVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMPDCOUTVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMJVDEBITVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMJVDEBITVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMRctVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMRctVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMRctVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMRctVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPDCINVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPDCINVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMPAYVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMPAYVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPDCOUTVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPDCOUTVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMPDCINVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMPDCINVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMJVCREDITVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMJVCREDITVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddCONTRAVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddCONTRAVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddACPOSTINGPOSCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddACPOSTINGPOSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddBRVOUMCRCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddBRVOUMCRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddBRVOUMDRCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddBRVOUMDRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPUVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPUVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPASSBOOKCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPASSBOOKCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetBRSBALCompletedEventHandler(ByVal sender As Object, ByVal e As GetBRSBALCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetPENDINGRENTALCompletedEventHandler(ByVal sender As Object, ByVal e As GetPENDINGRENTALCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddCLVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddCLVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fSAddAPPVouCompletedEventHandler(ByVal sender As Object, ByVal e As fSAddAPPVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fSAddAPPProductionCompletedEventHandler(ByVal sender As Object, ByVal e As fSAddAPPProductionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fSAddCONPRICECompletedEventHandler(ByVal sender As Object, ByVal e As fSAddCONPRICECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddODRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddODRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddOCRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddOCRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddOpVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddOpVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddJVCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddJVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPDCREALCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPDCREALCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMJVCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMJVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUPDAqueryCompletedEventHandler(ByVal sender As Object, ByVal e As fbUPDAqueryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddAdvpayAdjCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddAdvpayAdjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddAdvRctAdjCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddAdvRctAdjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RPT_TRctCompletedEventHandler(ByVal sender As Object, ByVal e As RPT_TRctCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RPT_GRNCompletedEventHandler(ByVal sender As Object, ByVal e As RPT_GRNCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RPT_TPRETDETCompletedEventHandler(ByVal sender As Object, ByVal e As RPT_TPRETDETCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddSRVCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddSRVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddRevouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddRevouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddSVCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddSVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddSeVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddSeVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddHashcolCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddHashcolCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMHashcolCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMHashcolCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddMHashcolZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddMHashcolZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGET_BANKCompletedEventHandler(ByVal sender As Object, ByVal e As fvGET_BANKCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGET_MOBILECompletedEventHandler(ByVal sender As Object, ByVal e As fvGET_MOBILECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddGroupmasCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddGroupmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAdd_PROFITCompletedEventHandler(ByVal sender As Object, ByVal e As fbAdd_PROFITCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ADDQRIMAGECompletedEventHandler(ByVal sender As Object, ByVal e As ADDQRIMAGECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUPD_SETTINGSCompletedEventHandler(ByVal sender As Object, ByVal e As fbUPD_SETTINGSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUPD_BRSENTCompletedEventHandler(ByVal sender As Object, ByVal e As fbUPD_BRSENTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUPD_QUOTFLAGCompletedEventHandler(ByVal sender As Object, ByVal e As fbUPD_QUOTFLAGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUPD_QTNLPOCompletedEventHandler(ByVal sender As Object, ByVal e As fbUPD_QTNLPOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDeleteBrmasCompletedEventHandler(ByVal sender As Object, ByVal e As fiDeleteBrmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDeleteGrmasCompletedEventHandler(ByVal sender As Object, ByVal e As fiDeleteGrmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastRctVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastRctVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateSalesreturnCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateSalesreturnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateDCreturnCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateDCreturnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvCHECKDUPPURCHASECompletedEventHandler(ByVal sender As Object, ByVal e As fvCHECKDUPPURCHASECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetacctempCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetacctempCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddOpCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddOpCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCOMSUPCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCOMSUPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLEDLOCKCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLEDLOCKCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddRctCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddRctCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddRctIMPORTCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddRctIMPORTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddTjobinwardCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddTjobinwardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddTjobPRODUCIONCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddTjobPRODUCIONCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddTjobOUTWARDCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddTjobOUTWARDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddLOCISSUECompletedEventHandler(ByVal sender As Object, ByVal e As fbAddLOCISSUECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddCUSORDERCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddCUSORDERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAPPROVECUSORDERCompletedEventHandler(ByVal sender As Object, ByVal e As fbAPPROVECUSORDERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetTOpVouCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetTOpVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetTRctVouCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetTRctVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetTJINWARDVouCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetTJINWARDVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetTJOUTWARDVouCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetTJOUTWARDVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetTJPRODUCTIONVouCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetTJPRODUCTIONVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRctAdjCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRctAdjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTOpCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTOpCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTRctCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTRctCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTjobinwardCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTjobinwardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTjoboutwardCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTjoboutwardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTjobPRODUCTIONCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTjobPRODUCTIONCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLOCISSUEDCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLOCISSUEDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetVANCOLCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetVANCOLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADD_COMSUPCompletedEventHandler(ByVal sender As Object, ByVal e As fbADD_COMSUPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADD_LEDLOCKCompletedEventHandler(ByVal sender As Object, ByVal e As fbADD_LEDLOCKCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADD_COMSUP2CompletedEventHandler(ByVal sender As Object, ByVal e As fbADD_COMSUP2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fSGetNewCOMcodeCompletedEventHandler(ByVal sender As Object, ByVal e As fSGetNewCOMcodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetComMasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetComMasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGenmasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGenmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddGenmasCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddGenmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddGenmasGrctCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddGenmasGrctCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddSGMASGrctCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddSGMASGrctCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDeleteGenmasCompletedEventHandler(ByVal sender As Object, ByVal e As fiDeleteGenmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Register_mobileCompletedEventHandler(ByVal sender As Object, ByVal e As Register_mobileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProCatmasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProCatmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLocationCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLocationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddProCatmasCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddProCatmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddProSUBCatmasCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddProSUBCatmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddLOCATIONCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddLOCATIONCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddVANCOLCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddVANCOLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fSGetNewgmcodeCompletedEventHandler(ByVal sender As Object, ByVal e As fSGetNewgmcodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDeletePromasCompletedEventHandler(ByVal sender As Object, ByVal e As fiDeletePromasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiUPdatGrpratesCompletedEventHandler(ByVal sender As Object, ByVal e As fiUPdatGrpratesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fSGetNewSGcodeCompletedEventHandler(ByVal sender As Object, ByVal e As fSGetNewSGcodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSalesManwiseDetailCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSalesManwiseDetailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTLISTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTLISTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCHARTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCHARTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProductlistCRYCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProductlistCRYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockSumCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockSumCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProdmovementCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProdmovementCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLockMasterCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLockMasterCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddLmasterCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddLmasterCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockstatementCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockstatementCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FsUpdateInitDocnoCompletedEventHandler(ByVal sender As Object, ByVal e As FsUpdateInitDocnoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockMovementCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockMovementCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBranchStockstatementCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBranchStockstatementCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockLEDGERCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockLEDGERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProdStockLEDGERCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProdStockLEDGERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProdSaleMovementCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProdSaleMovementCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCOMBOLEDGERCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCOMBOLEDGERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetjobStocksLEDGERCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetjobStocksLEDGERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetjobStockstatementCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetjobStockstatementCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBULLIONStockstatementCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBULLIONStockstatementCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetJOBOUTWARDREPORTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetJOBOUTWARDREPORTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBatchStockCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBatchStockCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCUSRATECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCUSRATECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProGpQueryCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProGpQueryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProSalCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProSalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProRctCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProRctCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProTraCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProTraCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMasterlistCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMasterlistCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProductlistCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProductlistCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProductlistCRYCRECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProductlistCRYCRECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSubgroupLIstCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSubgroupLIstCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUpdStockCompletedEventHandler(ByVal sender As Object, ByVal e As fbUpdStockCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBarcodeFORMCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBarcodeFORMCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMINUSCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMINUSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBarcodeFORMtypcolCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBarcodeFORMtypcolCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBarcodeFORMSCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBarcodeFORMSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBarcodeCOLUMNSCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBarcodeCOLUMNSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateBillCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateTFRBillCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateTFRBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateQUOTECompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateQUOTECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateRFPCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateRFPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateOfferBillCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateOfferBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateJOBBillCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateJOBBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateJOBISSUECompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateJOBISSUECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateEDITBillCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateEDITBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateBillAppCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateBillAppCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateBillAppNEWCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateBillAppNEWCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateVANBillCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateVANBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateVANBillALLCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateVANBillALLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdatelocissueCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdatelocissueCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBranchallCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBranchallCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUPDMASallCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUPDMASallCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUPDMASCSCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUPDMASCSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDispDetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDispDetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateDispdetCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateDispdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetgroupallCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetgroupallCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub BalTfrCompletedEventHandler(ByVal sender As Object, ByVal e As BalTfrCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ClosingcreationCompletedEventHandler(ByVal sender As Object, ByVal e As ClosingcreationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub LEDGERCLOSINGCompletedEventHandler(ByVal sender As Object, ByVal e As LEDGERCLOSINGCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ADD_PDCSETCompletedEventHandler(ByVal sender As Object, ByVal e As ADD_PDCSETCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBillHeadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBillHeadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLOCRETURNCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLOCRETURNCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RPT_LOCISSUECompletedEventHandler(ByVal sender As Object, ByVal e As RPT_LOCISSUECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RPT_VANCOLCompletedEventHandler(ByVal sender As Object, ByVal e As RPT_VANCOLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RPT_VANBILLREGISTERCompletedEventHandler(ByVal sender As Object, ByVal e As RPT_VANBILLREGISTERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetQUOTEHeadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetQUOTEHeadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CHECK_LPOCompletedEventHandler(ByVal sender As Object, ByVal e As CHECK_LPOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetimportPurchaseDetailedCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetimportPurchaseDetailedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetImportPurregCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetImportPurregCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTFRBillHeadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTFRBillHeadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCurrencyCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCurrencyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetOrdTempCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetOrdTempCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSretHeadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSretHeadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCUSORDERHeadCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCUSORDERHeadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCUSORDERHeadforbillingCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCUSORDERHeadforbillingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockforbillingCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockforbillingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockforbillingbranchCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockforbillingbranchCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockforProductionCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockforProductionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockforOutwardCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockforOutwardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_CUSMASAUTOCOMPLETECompletedEventHandler(ByVal sender As Object, ByVal e As GET_CUSMASAUTOCOMPLETECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_BANKAUTOCOMPLETECompletedEventHandler(ByVal sender As Object, ByVal e As GET_BANKAUTOCOMPLETECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_ACMASAUTOCOMPLETECompletedEventHandler(ByVal sender As Object, ByVal e As GET_ACMASAUTOCOMPLETECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_JOBACMASAUTOCOMPLETECompletedEventHandler(ByVal sender As Object, ByVal e As GET_JOBACMASAUTOCOMPLETECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_SALESMANAUTOCOMPLETECompletedEventHandler(ByVal sender As Object, ByVal e As GET_SALESMANAUTOCOMPLETECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_LOCATIONAUTOCOMPLETECompletedEventHandler(ByVal sender As Object, ByVal e As GET_LOCATIONAUTOCOMPLETECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_PROMASAUTOCOMPLETECompletedEventHandler(ByVal sender As Object, ByVal e As GET_PROMASAUTOCOMPLETECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GET_JOBPROMASAUTOCOMPLETECompletedEventHandler(ByVal sender As Object, ByVal e As GET_JOBPROMASAUTOCOMPLETECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetStockforVanSaleCompletedEventHandler(ByVal sender As Object, ByVal e As GetStockforVanSaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateOfferBillPOSCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateOfferBillPOSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetWritegridbillCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetWritegridbillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetWritegridsretCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetWritegridsretCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptbill_PayPOSCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptbill_PayPOSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptbillPOSCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptbillPOSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptbillCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptbillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptJOBbillCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptJOBbillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptJOBISSUECompletedEventHandler(ByVal sender As Object, ByVal e As fvRptJOBISSUECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GETSUBGROUPPRODUCTSCompletedEventHandler(ByVal sender As Object, ByVal e As GETSUBGROUPPRODUCTSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GETSUBGROUPALLCompletedEventHandler(ByVal sender As Object, ByVal e As GETSUBGROUPALLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptbillADDLESSCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptbillADDLESSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptDCbillCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptDCbillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptDCRETURNCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptDCRETURNCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptVANbillCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptVANbillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptQUOTECompletedEventHandler(ByVal sender As Object, ByVal e As fvRptQUOTECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptRFPCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptRFPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptTFRbillCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptTFRbillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptSalesreturnCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptSalesreturnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateOpCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateOpCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateRateNRackCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateRateNRackCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateVERIFYCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateVERIFYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdatePurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdatePurchaseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateJOBINWARDCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateJOBINWARDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateJOBIMPORTCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateJOBIMPORTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateJOBIMPORTOUTWARDCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateJOBIMPORTOUTWARDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateJOBPRODUCTIONCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateJOBPRODUCTIONCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdateJOBOUTWARDCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdateJOBOUTWARDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTODRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTODRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTOCRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTOCRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTJvVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTJvVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTMJvVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTMJvVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTMPvVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTMPvVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTMRvVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTMRvVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTMRvVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTMRvVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTMPvVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTMPvVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTRctVouadjCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTRctVouadjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTPDCINVouadjCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTPDCINVouadjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTPDCOUTVouadjCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTPDCOUTVouadjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTODRVouadjCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTODRVouadjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTOCRVouadjCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTOCRVouadjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTPayVouadjCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTPayVouadjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTMPayVouadjCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTMPayVouadjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMPayVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMPayVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMPDCOUTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMPDCOUTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMJVDEBITVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMJVDEBITVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMRctVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMRctVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMRctVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMRctVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPDCINVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPDCINVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMPAYVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMPAYVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPDCOUTVouZENNOMEXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPDCOUTVouZENNOMEXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMPDCINVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMPDCINVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMJVCREDITVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMJVCREDITVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetContraVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetContraVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBRVOUMCRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBRVOUMCRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBRVOUMDRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBRVOUMDRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPuVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPuVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCLVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCLVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetODRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetODRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetAppTableCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetAppTableCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetAppProductionCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetAppProductionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GETJOBPENDINGCONVERTCompletedEventHandler(ByVal sender As Object, ByVal e As GETJOBPENDINGCONVERTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GETJOBPENDINGIMPORTDETAILCompletedEventHandler(ByVal sender As Object, ByVal e As GETJOBPENDINGIMPORTDETAILCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCONPRICECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCONPRICECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetOCRVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetOCRVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetOpVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetOpVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetJVCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetJVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMJVCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMJVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBrsentryCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBrsentryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSRVCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSRVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetReVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetReVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSVCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSVCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUPD_EntrySetCompletedEventHandler(ByVal sender As Object, ByVal e As fbUPD_EntrySetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddRctVouCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddRctVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPDCINCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPDCINCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddProMasNEWCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddProMasNEWCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddProMasXMLCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddProMasXMLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbupdSettingsXMLCompletedEventHandler(ByVal sender As Object, ByVal e As fbupdSettingsXMLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fSADDJOBMASXMLCompletedEventHandler(ByVal sender As Object, ByVal e As fSADDJOBMASXMLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddProMasCOMMONCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddProMasCOMMONCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddProMasCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddProMasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddProMasGrctCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddProMasGrctCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fSGetNewpmcodeCompletedEventHandler(ByVal sender As Object, ByVal e As fSGetNewpmcodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbEditStomasCompletedEventHandler(ByVal sender As Object, ByVal e As fbEditStomasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUpdSTORateCompletedEventHandler(ByVal sender As Object, ByVal e As fbUpdSTORateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FsGetBarcodeCompletedEventHandler(ByVal sender As Object, ByVal e As FsGetBarcodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetprosubCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetprosubCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSUBPRODUCTSCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSUBPRODUCTSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSUBCATPRODUCTSCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSUBCATPRODUCTSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSUBCATCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSUBCATCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProMasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProMasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProMasconpriceCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProMasconpriceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDeleteProdmasCompletedEventHandler(ByVal sender As Object, ByVal e As fiDeleteProdmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADD_COMMASCompletedEventHandler(ByVal sender As Object, ByVal e As fbADD_COMMASCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddCOMMASGrctCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddCOMMASGrctCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiDeleteCommasCompletedEventHandler(ByVal sender As Object, ByVal e As fiDeleteCommasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddSalesManCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddSalesManCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddDELMASCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddDELMASCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSalesManMasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSalesManMasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDelmasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDelmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetBillnoCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetBillnoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetLastDmcodCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetLastDmcodCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetCurrencyAmtCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetCurrencyAmtCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsCancelBillCompletedEventHandler(ByVal sender As Object, ByVal e As fsCancelBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsCancelPRETCompletedEventHandler(ByVal sender As Object, ByVal e As fsCancelPRETCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsCancelVANBillCompletedEventHandler(ByVal sender As Object, ByVal e As fsCancelVANBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsCancelQUOTECompletedEventHandler(ByVal sender As Object, ByVal e As fsCancelQUOTECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsCancelRFPCompletedEventHandler(ByVal sender As Object, ByVal e As fsCancelRFPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsCancelTFRBillCompletedEventHandler(ByVal sender As Object, ByVal e As fsCancelTFRBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetIndentReportCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetIndentReportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsCancelSalesReturnCompletedEventHandler(ByVal sender As Object, ByVal e As fsCancelSalesReturnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBRSTOCKVIEWCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBRSTOCKVIEWCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetlpoforgrctCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetlpoforgrctCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUserXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUserXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUserCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUnitDetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUnitDetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMasUserXSBCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMasUserXSBCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUnitDetXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUnitDetXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUnitDetXSBCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUnitDetXSBCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetYearCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetYearCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUserPrevilageCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUserPrevilageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUserPrevilageALLCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUserPrevilageALLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGroupYearCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGroupYearCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetYearXSBCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetYearXSBCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetYearXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetYearXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMasUserCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMasUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGroupUserCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGroupUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGroupBranchesCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGroupBranchesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetinfoproCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetinfoproCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddGroupUserCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddGroupUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddGroupUserrightsCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddGroupUserrightsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbDeleteGroupUserCompletedEventHandler(ByVal sender As Object, ByVal e As fbDeleteGroupUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbDeleteUserCompletedEventHandler(ByVal sender As Object, ByVal e As fbDeleteUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbGroupUPDPWDCompletedEventHandler(ByVal sender As Object, ByVal e As fbGroupUPDPWDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetgroupTrnSumCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetgroupTrnSumCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMasUserXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMasUserXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdReceiptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdJvCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdJvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetAcmasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetAcmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetJOBMASCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetJOBMASCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetAcMOBILECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetAcMOBILECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGRNHEADCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGRNHEADCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fiCancelGrnCompletedEventHandler(ByVal sender As Object, ByVal e As fiCancelGrnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADDCURRENCYCompletedEventHandler(ByVal sender As Object, ByVal e As fbADDCURRENCYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCurrencyMasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCurrencyMasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetCancelledBillCompletedEventHandler(ByVal sender As Object, ByVal e As GetCancelledBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetRackCompletedEventHandler(ByVal sender As Object, ByVal e As GetRackCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetSretRegCompletedEventHandler(ByVal sender As Object, ByVal e As GetSretRegCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsGetXMLDataCompletedEventHandler(ByVal sender As Object, ByVal e As fsGetXMLDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsGetCsCompletedEventHandler(ByVal sender As Object, ByVal e As fsGetCsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBrmasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBrmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBunitCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBunitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetNarmasCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetNarmasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGet_PROFITCompletedEventHandler(ByVal sender As Object, ByVal e As fvGet_PROFITCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGET_CHECompletedEventHandler(ByVal sender As Object, ByVal e As fvGET_CHECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbDeleteHashcolCompletedEventHandler(ByVal sender As Object, ByVal e As fbDeleteHashcolCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddBranchXMLCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddBranchXMLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddBranchCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddBranchCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddBUnitCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddBUnitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPPAYshowCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPPAYshowCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPPAYshowkuCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPPAYshowkuCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMPPAYshowCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMPPAYshowCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMPBILLshowCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMPBILLshowCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetHASHADJCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetHASHADJCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetMHASHADJCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetMHASHADJCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBarcodedetCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBarcodedetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBillHeadPOSCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBillHeadPOSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetBarcodesallCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetBarcodesallCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptCOMBObillCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptCOMBObillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptbillOFFERPOSCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptbillOFFERPOSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetfavgroupCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetfavgroupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetfavitemsCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetfavitemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCounterSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCounterSummaryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetCounterOpenCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetCounterOpenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsCancelPOSBillCompletedEventHandler(ByVal sender As Object, ByVal e As fsCancelPOSBillCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbOPEN_COUNTERSCompletedEventHandler(ByVal sender As Object, ByVal e As fbOPEN_COUNTERSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbCLOSE_COUNTERSCompletedEventHandler(ByVal sender As Object, ByVal e As fbCLOSE_COUNTERSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPayFROMBILLCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPayFROMBILLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADD_VOIDCompletedEventHandler(ByVal sender As Object, ByVal e As fbADD_VOIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbADD_FavgroupCompletedEventHandler(ByVal sender As Object, ByVal e As fbADD_FavgroupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPBillshowCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPBillshowCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetHashColgridCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetHashColgridCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRctVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRctVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPDCINVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPDCINVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPayVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPayVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPDCOUTVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPDCOUTVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTPayVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTPayVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTRctVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTRctVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetVIEWBRSTOCKCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetVIEWBRSTOCKCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTPDCINVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTPDCINVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetRPTPDCOUTVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetRPTPDCOUTVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub getProDataCompletedEventHandler(ByVal sender As Object, ByVal e As getProDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub getOffermasDataCompletedEventHandler(ByVal sender As Object, ByVal e As getOffermasDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub getcomDataCompletedEventHandler(ByVal sender As Object, ByVal e As getcomDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub getProGrpDataCompletedEventHandler(ByVal sender As Object, ByVal e As getProGrpDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub getSgDataCompletedEventHandler(ByVal sender As Object, ByVal e As getSgDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetOfferlinkedCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetOfferlinkedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSPLRATECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSPLRATECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSPLRATECODECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSPLRATECODECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetExpListCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetExpListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetExprptCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetExprptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetPROMOCREATECompletedEventHandler(ByVal sender As Object, ByVal e As fvGetPROMOCREATECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSTOCKPOSTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSTOCKPOSTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSTOCKPOSTALLBRANCHESCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSTOCKPOSTALLBRANCHESCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGET_OFFERCompletedEventHandler(ByVal sender As Object, ByVal e As fvGET_OFFERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddOFFERCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddOFFERCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddOFFERLINKEDCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddOFFERLINKEDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddSPLRATECompletedEventHandler(ByVal sender As Object, ByVal e As fbAddSPLRATECompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvSrchCompletedEventHandler(ByVal sender As Object, ByVal e As fvSrchCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptPurchaseReturnDebitnoteCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptPurchaseReturnDebitnoteCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSalesSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSalesSummaryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptSpAdjCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptSpAdjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStkAdjRegCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStkAdjRegCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSpAdjTempCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSpAdjTempCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fdGetStockIDCompletedEventHandler(ByVal sender As Object, ByVal e As fdGetStockIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddSpAdjdetCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddSpAdjdetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fdGetSpAdjVouCompletedEventHandler(ByVal sender As Object, ByVal e As fdGetSpAdjVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDUpdSpAdjCompletedEventHandler(ByVal sender As Object, ByVal e As fDUpdSpAdjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdminusCompletedEventHandler(ByVal sender As Object, ByVal e As UpdminusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGETSpAdjCOPYCompletedEventHandler(ByVal sender As Object, ByVal e As fvGETSpAdjCOPYCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockforADJCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockforADJCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetGRNForPretCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetGRNForPretCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddPretCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddPretCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdatePurchaseReturnCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdatePurchaseReturnCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDGetTpretVouCompletedEventHandler(ByVal sender As Object, ByVal e As fDGetTpretVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetacctempPretCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetacctempPretCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStockforPretCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStockforPretCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTpretCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTpretCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSalesregCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSalesregCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProIncExpRegCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProIncExpRegCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetProIncExpRegSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetProIncExpRegSummaryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUNUPDTFRCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUNUPDTFRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTypewiseSalesCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTypewiseSalesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetLastINDENTVouCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetLastINDENTVouCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRptINDENTCompletedEventHandler(ByVal sender As Object, ByVal e As fvRptINDENTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUPDINDENTCompletedEventHandler(ByVal sender As Object, ByVal e As fbUPDINDENTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStomasforgrctf6CompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStomasforgrctf6CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetINDENTCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetINDENTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fBDeleteIndentCompletedEventHandler(ByVal sender As Object, ByVal e As fBDeleteIndentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvcreateINDENTCompletedEventHandler(ByVal sender As Object, ByVal e As fvcreateINDENTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddINDENTCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddINDENTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetrecallIndentCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetrecallIndentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetIndentPendingCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetIndentPendingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetDCregCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetDCregCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetJOBregCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetJOBregCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTfrregCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTfrregCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetQuotregCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetQuotregCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvRPTPOANALYSISCompletedEventHandler(ByVal sender As Object, ByVal e As fvRPTPOANALYSISCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetSalesordregCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetSalesordregCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fDUpdpackchangeCompletedEventHandler(ByVal sender As Object, ByVal e As fDUpdpackchangeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetAdhocregisterCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetAdhocregisterCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdPurchaseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdPaymentCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdPaymentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fsUpdSalesCompletedEventHandler(ByVal sender As Object, ByVal e As fsUpdSalesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbDeleteUsernewCompletedEventHandler(ByVal sender As Object, ByVal e As fbDeleteUsernewCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUsernewCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUsernewCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddUserrightsnewCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddUserrightsnewCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddUserCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddwebUserCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddwebUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddRwebUserCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddRwebUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUPDPWDNEWCompletedEventHandler(ByVal sender As Object, ByVal e As fbUPDPWDNEWCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbUpdPwdCompletedEventHandler(ByVal sender As Object, ByVal e As fbUpdPwdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetWEBUserCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetWEBUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetWEBUserXSBCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetWEBUserXSBCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetWEBUserXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetWEBUserXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUserRightsCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUserRightsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUserRightsXSBCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUserRightsXSBCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetUserRightsXCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetUserRightsXCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbDeleteUserRightsCompletedEventHandler(ByVal sender As Object, ByVal e As fbDeleteUserRightsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddUserRightsCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddUserRightsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddUserRightsallCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddUserRightsallCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetTLPOPendingCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetTLPOPendingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fbAddTLPOCompletedEventHandler(ByVal sender As Object, ByVal e As fbAddTLPOCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub fvGetStomasPqueryCompletedEventHandler(ByVal sender As Object, ByVal e As fvGetStomasPqueryCompletedEventArgs)
    
End Namespace
