' Declares a set of public completion events on a partial SOAP client class that inherits
' SoapHttpClientProtocol. Each event is typed by its own delegate, so the arguments a handler
' receives are set by that delegate and not here. These declarations merge with the members in the
' class's other partial parts into one class. Because Option Strict Off applies to this part, the
' code here may use late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Every declaration below has the same shape: a Public Event typed by a distinct delegate.
        ''' Callers attach with AddHandler, or with a WithEvents field and a Handles clause. A
        ''' handler must match or be convertible to that delegate. If an event is raised with no
        ''' handler attached, RaiseEvent does nothing, so subscribers are optional.
        ''' </summary>
        Public Event fvGetACPURregheadCompleted As fvGetACPURregheadCompletedEventHandler
        
        Public Event fvGetACPRETregheadCompleted As fvGetACPRETregheadCompletedEventHandler
        
        Public Event Get_ReportformatCompleted As Get_ReportformatCompletedEventHandler
        
        Public Event fbAddReportFormatCompleted As fbAddReportFormatCompletedEventHandler
        
        ''' <summary>
        ''' Each event is independent, so a handler on one of these ledger events never receives
        ''' completions meant for another event, even a similarly named one.
        ''' </summary>
        Public Event fvGetLEDGERNEWCompleted As fvGetLEDGERNEWCompletedEventHandler
        
        Public Event fvGetLEDGERUNITWISECompleted As fvGetLEDGERUNITWISECompletedEventHandler
        
        Public Event GetRPTEXTRACTCompleted As GetRPTEXTRACTCompletedEventHandler
        
        Public Event GetMINMAXACCODCompleted As GetMINMAXACCODCompletedEventHandler
        
        Public Event GetMINMAXGRCODCompleted As GetMINMAXGRCODCompletedEventHandler
        
        Public Event fvGetEXTRACTCompleted As fvGetEXTRACTCompletedEventHandler
        
        Public Event fvGetSdOutCompleted As fvGetSdOutCompletedEventHandler
        
        Public Event fvGetLEDGERCRYCompleted As fvGetLEDGERCRYCompletedEventHandler
        
        Public Event GetBRSCompleted As GetBRSCompletedEventHandler
        
        Public Event GetUnclearedCompleted As GetUnclearedCompletedEventHandler
        
        Public Event GetUnclearedChdtwiseCompleted As GetUnclearedChdtwiseCompletedEventHandler
        
        Public Event GetPDCSETCompleted As GetPDCSETCompletedEventHandler
        
        Public Event Rpt_BranchBalCompleted As Rpt_BranchBalCompletedEventHandler
        
        Public Event Rpt_BranchLEDBalCompleted As Rpt_BranchLEDBalCompletedEventHandler
        
        Public Event Rpt_BunitBalCompleted As Rpt_BunitBalCompletedEventHandler
        
        Public Event Rpt_BranchPNLCompleted As Rpt_BranchPNLCompletedEventHandler
        
        Public Event Rpt_MTHPNLCompleted As Rpt_MTHPNLCompletedEventHandler
        
        Public Event Rpt_BunitPNLCompleted As Rpt_BunitPNLCompletedEventHandler
        
        Public Event RPT_ACCLISTCompleted As RPT_ACCLISTCompletedEventHandler
        
        Public Event fvGetLEDGERXCompleted As fvGetLEDGERXCompletedEventHandler
        
        ''' <summary>
        ''' This event is declared like its neighbours. Keep any added event in the same form, a
        ''' Public Event with its own delegate type, so subscribers see one consistent pattern.
        ''' </summary>
        Public Event getDataCompleted As getDataCompletedEventHandler
        
        Public Event getDispDataCompleted As getDispDataCompletedEventHandler
        
        Public Event fvGetTbCompleted As fvGetTbCompletedEventHandler
        
        Public Event fvGetSchedulesCompleted As fvGetSchedulesCompletedEventHandler
        
        Public Event fvGetPNLCompleted As fvGetPNLCompletedEventHandler
        
        Public Event fvGetBsheetCompleted As fvGetBsheetCompletedEventHandler
        
        Public Event fvGetBRBsheetCompleted As fvGetBRBsheetCompletedEventHandler
        
        Public Event GetINCOMEEXPPROFITCompleted As GetINCOMEEXPPROFITCompletedEventHandler
        
        Public Event fvGetUNTYPCompleted As fvGetUNTYPCompletedEventHandler
        
        Public Event fvGetUNADJPAYCompleted As fvGetUNADJPAYCompletedEventHandler
        
        Public Event fvGetCASHSALESACPOSTCompleted As fvGetCASHSALESACPOSTCompletedEventHandler
        
        Public Event fvGetAcpayCompleted As fvGetAcpayCompletedEventHandler
        
        ''' <summary>
        ''' This event sits near GetOUTCompleted, GetOUTNEWCompleted and others whose names differ
        ''' only by prefix or suffix. Each is still a separate event, and subscribers must attach to
        ''' the exact one they need.
        ''' </summary>
        Public Event fvGetOUTCompleted As fvGetOUTCompletedEventHandler
        
        Public Event fvGetOUTBILLINGCompleted As fvGetOUTBILLINGCompletedEventHandler
        
        Public Event GetUNADJRCTCompleted As GetUNADJRCTCompletedEventHandler
        
        Public Event GetoutgrpCompleted As GetoutgrpCompletedEventHandler
        
        Public Event GetoutgrpNEWCompleted As GetoutgrpNEWCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic identifiers are case-insensitive, so a new event whose name differs from an
        ''' existing one only by letter case would collide with it in this class.
        ''' </summary>
        Public Event GetOUTCompleted As GetOUTCompletedEventHandler
        
        Public Event GetOUTNEWCompleted As GetOUTNEWCompletedEventHandler
        
        Public Event GetOUTPDCCompleted As GetOUTPDCCompletedEventHandler
        
        Public Event GetJOBSTOCKTOTALCompleted As GetJOBSTOCKTOTALCompletedEventHandler
        
        Public Event GetOUTREPCompleted As GetOUTREPCompletedEventHandler
        
        Public Event GetOUTREPNEWCompleted As GetOUTREPNEWCompletedEventHandler
        
        Public Event fvGetOPCLEDGERCompleted As fvGetOPCLEDGERCompletedEventHandler
        
        ''' <summary>
        ''' The capital F prefix here, against the lowercase fv used above, does not make a distinct
        ''' identifier space. Under Visual Basic's case-insensitive names, FvGet and fvGet are the
        ''' same prefix, so later additions must keep every event name unique regardless of case.
        ''' </summary>
        Public Event FvGetCASHFLOWSUMCompleted As FvGetCASHFLOWSUMCompletedEventHandler
        
        Public Event FvGetFUNDFLOWSUMCompleted As FvGetFUNDFLOWSUMCompletedEventHandler
        
        Public Event FvGetFUNDFLOWGRPCompleted As FvGetFUNDFLOWGRPCompletedEventHandler
        
    End Class
    
End Namespace
