Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds one private System.Threading.SendOrPostCallback slot per remote operation of the
        ''' DBService SOAP client. The class derives from SoapHttpClientProtocol, so it inherits
        ''' InvokeAsync, whose completion-callback parameter has exactly this delegate type. Each
        ''' slot starts as Nothing, because Visual Basic leaves reference fields unset until they
        ''' are assigned. Since the class is Partial, every declaration of DBService shares these
        ''' same fields on each instance. No field here is Shared, so two DBService instances never
        ''' share a slot, while overlapping calls made on one instance do read and write the same
        ''' fields.
        ''' </summary>
        Private fvGetRptGstSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The order of these declarations has no effect at run time. Each slot is reached only
        ''' through its own name, so inserting, moving or regrouping declarations cannot change
        ''' which callback an operation uses.
        ''' </summary>
        Private fvGetRptGstSRETgridOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstPurchasegridOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstPretgridOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Every slot has the same delegate type, Sub(state As Object), so the compiler accepts any
        ''' matching handler in any slot. The name, which repeats the operation name followed by
        ''' OperationCompleted, is the only link between a slot and its operation, and wiring a slot
        ''' to another operation's handler still compiles.
        ''' </summary>
        Private fbCreateGstSalesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbCreateGstSRETOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbCreateGstPurchaseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbCreateGstPretOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGstSaleregheadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGstSRETregheadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGstPurchaseregheadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGstPretregheadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' When SoapHttpClientProtocol.InvokeAsync finishes a call, it passes the delegate an
        ''' InvokeCompletedEventArgs as the state argument. That object carries the returned values
        ''' in Results, any failure in Error, the Cancelled flag and the caller's UserState, so a
        ''' handler stored here must cast state back to that type before reading them.
        ''' </summary>
        Private fvGetRptGstR1B2BOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstPRETR1B2BOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstR1CDNUROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstR1CDNROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstR1HSNOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstR1HSNEWOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptHSNVALIDATEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstR1B2CSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Visual Basic identifiers ignore letter case, so fvGET_LOYALTYTYPEOperationCompleted and
        ''' fvGet_LoyaltyTypeOperationCompleted are one identifier. Declaring both in any partial
        ''' part of DBService is a duplicate-declaration error, while underscores do count as
        ''' characters and keep names apart.
        ''' </summary>
        Private fvGET_LOYALTYTYPEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGET_LOYALLINKOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGET_LOYALLINKCATOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGET_LOYALTYMASOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddLOYALTYTYPEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddLOYALTYMASOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbADD_LOYALTYLINKOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' FvGetFUNDFLOWSCHOperationCompleted starts with a capital F where most neighbours start
        ''' with fv. Because names are case-insensitive, code may refer to it as
        ''' fvGetFundFlowSchOperationCompleted and still reach this same field.
        ''' </summary>
        Private FvGetFUNDFLOWSCHOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddPTxmasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The state passed to the callback is typed Object. Option Strict Off in this file lets
        ''' implicit narrowing casts compile here, but Option Strict is set per file, so a handler
        ''' declared in another partial file is checked under that file's own setting.
        ''' </summary>
        Private UploadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDeletePTxmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPTxmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDeptSalesdetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FvGetCASHFLOWGROUPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FvGetCASHFLOWSCHOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FvGetCASHFLOWLEDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCOMBOPACKOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddCombopackOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' InvokeAsync delivers the completion through AsyncOperation.PostOperationCompleted. A
        ''' delegate held here therefore runs on the SynchronizationContext that was current when
        ''' the call started, such as a Windows Forms UI thread, or on a thread-pool thread when
        ''' there was no context.
        ''' </summary>
        Private fvGetBillsaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDetSalRegOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDetSretRegOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsDeleteLPOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDelLPOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsDeleteIndentDetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDelIndentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLPOReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDetQuoteRegOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDetDCRegOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDetTFRRegOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSTOCKINFOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvImportBillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvImportBillHEADOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A slot holds one delegate reference, but SendOrPostCallback is multicast. If several
        ''' handlers were combined into it with [Delegate].Combine, all of them would run in the
        ''' order they were combined, and an exception thrown by one would stop the rest from
        ''' running.
        ''' </summary>
        Private fbAddREORDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fBDeleteREORDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvcreatereordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvcreateCusreordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastReordRctVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPurchaseBillwiseCryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPurchaseBillwiseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetreordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetREORDPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptLPOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptCUSLPOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetrptcusordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetrptcusordpendingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBRCusOrdPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fvGetBRCusOrdPendingFORBILLINGOperationCompleted extends the name just above it and is a
        ''' separate field. A shorter name is never treated as a prefix match for a longer one, so
        ''' each slot needs its own assignment.
        ''' </summary>
        Private fvGetBRCusOrdPendingFORBILLINGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetQTNPENDINGFORBILLINGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetFORBILLEDITOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetQTNPENDINGDETAILFORBILLINGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPENDINGDCFORBILLINGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPENDINGDCDETAILFORBILLINGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBrcusordDetSelectedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fBDeleteCUSORDEROperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Because the field is Private, only members of DBService can assign it, in whichever
        ''' partial declaration they sit. Code outside the class cannot replace the delegate stored
        ''' here.
        ''' </summary>
        Private fbCREATEREORDFROMBRANCHOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTLPOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvcreateLPOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptLPONEWOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUPDLPOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLASTMONTHSALESOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetQUOTFOREDITOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetQUOTSTATUSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTrackingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBilloffersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCombolistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSUBlistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptbillOFFEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptJOBOUTWARDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Add_RentalOperationCompleted and UPD_RentalOperationCompleted are two separate slots.
        ''' Assigning one leaves the other Nothing, so each operation's callback must be set up on
        ''' its own.
        ''' </summary>
        Private Add_RentalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UPD_RentalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UPDATE_RACKOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastRentVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRentheadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPT_RENTISSUEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPT_UPDATEDSTOCKLISTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RPT_RENTBILLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRentdetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A delegate stored here that targets an instance method holds a strong reference to that
        ''' target object. The target therefore stays reachable for as long as this DBService
        ''' instance is reachable.
        ''' </summary>
        Private AddSimsItemMasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSimsItemmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSimsItemListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddStockEntryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetIntCalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptACSalesREGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddDocuTrnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddRentDocuTrnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDocuTrnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRentDocuTrnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTbOPBCRDROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptACSRETREGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptPDCINREGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptPDCOUTREGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptACPURREGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptCOLSTAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptACPRETREGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptACSalesREGDROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptACSalesRETREGCROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptACPURREGCROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptACPRETREGDROperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These four reghead slots are independent of the similarly named
        ''' fvGetGstSaleregheadOperationCompleted group declared earlier. Sharing a naming pattern
        ''' gives them no shared state.
        ''' </summary>
        Private fvGetACSaleregheadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetACSRETeregheadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetACPURregheadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetACPRETregheadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Get_ReportformatOperationCompleted and fbAddReportFormatOperationCompleted differ in the
        ''' case of Reportformat versus ReportFormat, which does not matter because their prefixes
        ''' differ. Letter case alone never tells two names apart in this class.
        ''' </summary>
        Private Get_ReportformatOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddReportFormatOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLEDGERNEWOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLEDGERUNITWISEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRPTEXTRACTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMINMAXACCODOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMINMAXGRCODOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetEXTRACTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSdOutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLEDGERCRYOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A call already started keeps the delegate it was handed, because InvokeAsync receives
        ''' the delegate as an argument rather than reading the field later. Reassigning or clearing
        ''' a slot therefore affects only later calls. The inherited CancelAsync matches pending
        ''' calls by their userState object, not by these fields.
        ''' </summary>
        Private GetBRSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnclearedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnclearedChdtwiseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPDCSETOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Rpt_BranchBalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Rpt_BranchLEDBalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Rpt_BunitBalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOUTPDCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetJOBSTOCKTOTALOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOUTREPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOUTREPNEWOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetOPCLEDGEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private FvGetCASHFLOWSUMOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FvGetFUNDFLOWSUMOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FvGetFUNDFLOWGRPOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The fvGetLast...Vou slots from here on are all distinct, even where names differ only
        ''' slightly, for example fvGetLastMPayVouOperationCompleted against
        ''' fvGetLastMPAYVouZENNOMEXOperationCompleted. With Option Explicit On, a misspelt
        ''' reference fails to compile, but a misspelt declaration silently adds another field.
        ''' </summary>
        Private fvGetLastPDCVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastlocissueVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastVANCOLVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPurgchageregOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPurgchageregBillwiseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDCPENDINGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPurchaseRetregOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPurgchageregdetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPurchaseretregdetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSretregdetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSalregdetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDCregdetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRPTNonMovOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTFRregdetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetQUOTEregdetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Reads and writes of a single reference field are atomic in .NET, so a thread never sees
        ''' a half-written delegate. Nothing in these declarations orders accesses from several
        ''' threads, though, so a check for Nothing followed by an assignment can race.
        ''' </summary>
        Private fvGetLastPayVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastCUSORDERVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastMPayVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastMPDCOUTVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastMRctVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastMRctVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastMPAYVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastMJVCREDITVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastACVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastBRVOUMCROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastBRVOUMDROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastMJVDEBITVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastPUVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastCLVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastAPVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastAPPPRODUCTIONVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastPRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastODRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastOCRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastOpVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastJVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastMJVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastSVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastSRVOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The fbAdd_... names keep their underscores as written. fbAdd_CLVALOperationCompleted and
        ''' fbAdd_CLVALallOperationCompleted are different fields because the added all makes the
        ''' names differ, not letter case.
        ''' </summary>
        Private fbAdd_NARMOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAdd_CLVALOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMacidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetmacidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAdd_CLVALallOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbADD_BANKOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbADD_MOBILEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBranchGpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetFLASHMONTHOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetFLASHDATEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetFLASHPRODOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetFLASHINVPRODOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetFLASHINVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetFLASHSALESSUMMARYOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetFLASHDATESALESSUMMARYOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetFLASHMTHSALESSUMMARYOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetFLASHBILLITEMOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProGpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBILLIWSEGPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCUSWISEGPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCUSPROWISEGPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCusmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCusmasMobOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ExecOperationCompleted has no prefix like its neighbours. Nothing about the delegate
        ''' depends on a prefix, so this slot behaves like every other one.
        ''' </summary>
        Private ExecOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGET_SETTINGSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetOpbOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetOpbRCTPAYOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGrmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDel_NARMOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDel_PROFITOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDEL_BANKOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiIsParentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDayBookOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Failures during a call do not surface as exceptions where InvokeAsync was called. They
        ''' arrive through the Error property of the InvokeCompletedEventArgs passed to the delegate
        ''' in the matching slot.
        ''' </summary>
        Private fbAddBarcodformOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAdda4barcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetA4BarcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsGeneratebarcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CHECK_COMBOTRNOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBarcodeSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLPOPENDINGHEADOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLPOPENDINGDETAILOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetNARLEDGEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGrnBarcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDeleteSalesManMasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fDGetbalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDeleteDelMasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetStomasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTotStoQtyoneproductOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTrnListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fbAddPayVouOperationCompleted and fvGetPayVouOperationCompleted, declared much further
        ''' down, are unrelated fields. An add and a get for the same name stem never share a slot.
        ''' </summary>
        Private fbAddPayVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddPDCOUTVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMPayVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMPDCOUTVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMJVDEBITVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMRctVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMRctVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddPDCINVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMPAYVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddPDCOUTVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMPDCINVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMJVCREDITVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddCONTRAVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddACPOSTINGPOSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddBRVOUMCROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddBRVOUMDROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddPUVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPASSBOOKOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBRSBALOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPENDINGRENTALOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddCLVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fSAddAPPVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fSAddAPPProductionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fSAddCONPRICEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddPRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddODRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddOCRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddOpVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddJVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddPDCREALOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMJVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUPDAqueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddAdvpayAdjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddAdvRctAdjOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RPT_TRctOperationCompleted, RPT_GRNOperationCompleted and RPT_TPRETDETOperationCompleted
        ''' use RPT_ with an underscore. That underscore also keeps them distinct from fvGetRPT...
        ''' names such as fvGetRPTRctVouOperationCompleted.
        ''' </summary>
        Private RPT_TRctOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RPT_GRNOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RPT_TPRETDETOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddSRVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddRevouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddSVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddSeVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddHashcolOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMHashcolOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddMHashcolZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGET_BANKOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGET_MOBILEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddGroupmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAdd_PROFITOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The GET_...FORE... slots differ in their middle words, for example
        ''' GET_INVHEADFORECANCELOperationCompleted against GET_CRNHEADFORECANCELOperationCompleted.
        ''' Each is a field of its own and needs its own setup.
        ''' </summary>
        Private GET_CRNHEADFORECANCELOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_INVDETFOREINVOICEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_INVHEADFORECANCELOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_INVHEADFORECRNOTEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_INVHEADFOREINVOICEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptEINVbillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQRCODINVOICEFROPRINTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQRCODCRNOTEFROPRINTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptEINVbillKSAOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fsUpdatePRINTFLAGOperationCompleted and fsUpdateECRNPRINTFLAGOperationCompleted are two
        ''' fields. The second is not an alias of the first despite the shared ending.
        ''' </summary>
        Private fsUpdatePRINTFLAGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateECRNPRINTFLAGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UPDATEEINVOICEKSAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ADDQRIMAGEKSAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ADDQRIMAGEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUPD_SETTINGSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUPD_BRSENTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUPD_QUOTFLAGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUPD_QTNLPOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDeleteBrmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDeleteGrmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddTjobOUTWARDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddLOCISSUEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddCUSORDEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAPPROVECUSORDEROperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Slots starting fDGetT... and fvGetT... are independent despite their overlapping names,
        ''' for example fDGetTOpVouOperationCompleted here and fvGetTOpOperationCompleted a little
        ''' further down.
        ''' </summary>
        Private fDGetTOpVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fDGetTRctVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fDGetTJINWARDVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fDGetTJOUTWARDVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fDGetTJPRODUCTIONVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRctAdjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTOpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTRctOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTjobinwardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTjoboutwardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTjobPRODUCTIONOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLOCISSUEDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetVANCOLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fbADD_COMSUPOperationCompleted and fbADD_COMSUP2OperationCompleted differ only by the
        ''' trailing digit. That digit is enough to make them separate fields.
        ''' </summary>
        Private fbADD_COMSUPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbADD_LEDLOCKOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbADD_COMSUP2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private fSGetNewCOMcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetComMasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGenmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddGenmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddGenmasGrctOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddSGMASGrctOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDeleteGenmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Register_mobileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProCatmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddProCatmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddProSUBCatmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddLOCATIONOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddVANCOLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fSGetNewgmcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDeletePromasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiUPdatGrpratesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fSGetNewSGcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSalesManwiseDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTLISTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCHARTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProductlistCRYOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetStockSumOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProdmovementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLockMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddLmasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetStockstatementOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' FsUpdateInitDocnoOperationCompleted begins with a capital Fs. Since case is ignored,
        ''' fsUpdateInitDocnoOperationCompleted names this same field, and no second field may use
        ''' that spelling.
        ''' </summary>
        Private FsUpdateInitDocnoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetStockMovementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBranchStockstatementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetStockLEDGEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProdStockLEDGEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProdSaleMovementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCOMBOLEDGEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetjobStocksLEDGEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetjobStockstatementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBULLIONStockstatementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetJOBOUTWARDREPORTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBatchStockOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCUSRATEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProGpQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProSalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProRctOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProTraOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMasterlistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProductlistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProductlistCRYCREOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSubgroupLIstOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUpdStockOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBarcodeFORMOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMINUSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBarcodeFORMtypcolOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBarcodeFORMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBarcodeCOLUMNSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateBillOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The GET_...AUTOCOMPLETE slots each stand alone. GET_ACMASAUTOCOMPLETEOperationCompleted
        ''' and GET_JOBACMASAUTOCOMPLETEOperationCompleted differ by JOB and are not linked in any
        ''' way.
        ''' </summary>
        Private GET_ACMASAUTOCOMPLETEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_JOBACMASAUTOCOMPLETEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_SALESMANAUTOCOMPLETEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_LOCATIONAUTOCOMPLETEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_PROMASAUTOCOMPLETEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_JOBPROMASAUTOCOMPLETEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStockforVanSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdateOfferBillPOSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetWritegridbillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetWritegridsretOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptbill_PayPOSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptbillPOSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTMPvVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The ...Vouadj slots pair with ...Vou slots only by name. For example,
        ''' fvGetRPTPayVouadjOperationCompleted and fvGetRPTPayVouOperationCompleted, declared much
        ''' further down, can each be Nothing independently of the other.
        ''' </summary>
        Private fvGetRPTRctVouadjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTPDCINVouadjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTPDCOUTVouadjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTODRVouadjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTOCRVouadjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTPayVouadjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTMPayVouadjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMPayVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMPDCOUTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMJVDEBITVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMRctVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMRctVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPDCINVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMPAYVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPDCOUTVouZENNOMEXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMPDCINVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMJVCREDITVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetContraVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBRVOUMCROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBRVOUMDROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPuVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCLVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetODRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetAppTableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetAppProductionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Upper-case names without a prefix, such as GETJOBPENDINGCONVERTOperationCompleted,
        ''' follow the same rule as every other slot. They stay Nothing until assigned, and only
        ''' from inside DBService.
        ''' </summary>
        Private GETJOBPENDINGCONVERTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GETJOBPENDINGIMPORTDETAILOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCONPRICEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetOCRVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetOpVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetJVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMJVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBrsentryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSRVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetReVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUPD_EntrySetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddRctVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddPDCINOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' There are five fbAddProMas... slots: the suffixes NEW, XML, COMMON, Grct and the bare
        ''' name. A handler wired to one of them is not called when any of the other four operations
        ''' finishes.
        ''' </summary>
        Private fbAddProMasNEWOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddProMasXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbupdSettingsXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fSADDJOBMASXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddProMasCOMMONOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddProMasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddProMasGrctOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fSGetNewpmcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbEditStomasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUpdSTORateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FsGetBarcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetprosubOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSUBPRODUCTSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_LoyaldisforbillingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSUBCATPRODUCTSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSUBCATOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProMasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProMasconpriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDeleteProdmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbADD_COMMASOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddCOMMASGrctOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiDeleteCommasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddSalesManOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddDELMASOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSalesManMasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDelmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fDGetBillnoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fDGetLastDmcodOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fDGetCurrencyAmtOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' There are six fsCancel... slots from here to fsCancelTFRBillOperationCompleted, and
        ''' fsCancelPOSBillOperationCompleted further down is a seventh. Despite the word Cancel,
        ''' they are ordinary completion slots and have no link to the inherited CancelAsync.
        ''' </summary>
        Private fsCancelBillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsCancelPRETOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsCancelVANBillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsCancelQUOTEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsCancelRFPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsCancelTFRBillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGroupYearOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fvGetYearXSBOperationCompleted and fvGetYearXOperationCompleted are distinct fields
        ''' because their suffixes differ in length. The same holds for the WEBUser and UserRights
        ''' sets further down, each of which has three separate slots.
        ''' </summary>
        Private fvGetYearXSBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetYearXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMasUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGroupUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGroupBranchesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetinfoproOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddGroupUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddGroupUserrightsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbDeleteGroupUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbDeleteUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbGroupUPDPWDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetgroupTrnSumOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMasUserXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdReceiptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdJvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetAcmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetJOBMASOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetAcMOBILEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGRNHEADOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fiCancelGrnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbADDCURRENCYOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCurrencyMasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCancelledBillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRackOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSretRegOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsGetXMLDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsGetCsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBrmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBunitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetNarmasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGet_PROFITOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGET_CHEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbDeleteHashcolOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddBranchXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddSUPMASXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddBranchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddBUnitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPPAYshowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPPAYshowkuOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMPPAYshowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMPBILLshowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetHASHADJOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMHASHADJOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBarcodedetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBillHeadPOSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBarcodesallOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptCOMBObillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptbillOFFERPOSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetfavgroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetfavitemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCounterSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCounterOpenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsCancelPOSBillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbOPEN_COUNTERSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbCLOSE_COUNTERSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddPayFROMBILLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbADD_VOIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbADD_FavgroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPBillshowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetHashColgridOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRctVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPDCINVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPayVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPDCOUTVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTPayVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTRctVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetVIEWBRSTOCKOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTPDCINVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRPTPDCOUTVouOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getProDataOperationCompleted and its neighbours start with a lower-case get. Because
        ''' case is ignored, GetProDataOperationCompleted would be the same name and could not be
        ''' declared again.
        ''' </summary>
        Private getProDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getOffermasDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getcomDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getProGrpDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSgDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetOfferlinkedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSPLRATEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSPLRATECODEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetExpListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetExprptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetPROMOCREATEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSTOCKPOSTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSTOCKPOSTALLBRANCHESOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGET_OFFEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddOFFEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddOFFERLINKEDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddSPLRATEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvSrchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptPurchaseReturnDebitnoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSalesSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptSpAdjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetStkAdjRegOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSpAdjTempOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fdGetStockIDOperationCompleted, fdGetSpAdjVouOperationCompleted and
        ''' fDUpdSpAdjOperationCompleted mix fd and fD. The compiler treats these prefixes as
        ''' identical, so only the rest of each name keeps the fields apart.
        ''' </summary>
        Private fdGetStockIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddSpAdjdetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fdGetSpAdjVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fDUpdSpAdjOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdminusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGETSpAdjCOPYOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetStockforADJOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetGRNForPretOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddPretOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdatePurchaseReturnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fDGetTpretVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetacctempPretOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetStockforPretOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTpretOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSalesregOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProIncExpRegOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetProIncExpRegSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUNUPDTFROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetTypewiseSalesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLastINDENTVouOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvRptINDENTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUPDINDENTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetStomasforgrctf6OperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetINDENTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fBDeleteIndentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetAdhocregisterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdPurchaseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdPaymentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fsUpdSalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fbDeleteUsernewOperationCompleted and the earlier fbDeleteUserOperationCompleted are
        ''' different fields. Likewise, fbAddUserrightsnewOperationCompleted is separate from
        ''' fbAddUserRightsOperationCompleted.
        ''' </summary>
        Private fbDeleteUsernewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUsernewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddUserrightsnewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddwebUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddRwebUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUPDPWDNEWOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbUpdPwdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetWEBUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetWEBUserXSBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetWEBUserXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUserRightsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUserRightsXSBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUserRightsXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbDeleteUserRightsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddUserRightsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddUserRightsallOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fvGetTLPOPendingOperationCompleted and fbAddTLPOOperationCompleted sit far from
        ''' fvGetTLPOOperationCompleted, which is declared much earlier. Position in this list does
        ''' not group fields in any way.
        ''' </summary>
        Private fvGetTLPOPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fbAddTLPOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetStomasPqueryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Unlike the callback slots, this is a Boolean, a value type, so it is never Nothing. It
        ''' reads False until some member of DBService assigns it, and no declaration here does.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
    End Class
End Namespace
