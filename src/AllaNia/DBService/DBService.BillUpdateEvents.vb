' Declares the public completion events of the DBService SOAP client class. Each event has its own
' delegate type, and its name ends in Completed. The class inherits SoapHttpClientProtocol, which
' supplies the HTTP transport for SOAP calls. Callers subscribe with AddHandler or WithEvents to
' be notified through these events. The declarations merge with the other Partial declarations of
' DBService, so only one base class may be stated across them.
Namespace allaNia.DBService

    Partial Public Class [DBService]
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each event is typed by its own delegate, so a handler attached with AddHandler or a
        ''' Handles clause must match that delegate's parameter list. A mismatched signature fails
        ''' at compile time.
        ''' </summary>
        Public Event fvGetBarcodeFORMCompleted As fvGetBarcodeFORMCompletedEventHandler

        Public Event fvGetMINUSCompleted As fvGetMINUSCompletedEventHandler

        Public Event fvGetBarcodeFORMtypcolCompleted As fvGetBarcodeFORMtypcolCompletedEventHandler

        Public Event fvGetBarcodeFORMSCompleted As fvGetBarcodeFORMSCompletedEventHandler

        Public Event fvGetBarcodeCOLUMNSCompleted As fvGetBarcodeCOLUMNSCompletedEventHandler

        ''' <summary>
        ''' The fsUpdate events below have distinct delegate types. One method can serve several of
        ''' them only if relaxed delegate conversion finds its signature compatible with each
        ''' delegate.
        ''' </summary>
        Public Event fsUpdateBillCompleted As fsUpdateBillCompletedEventHandler

        Public Event fsUpdateTFRBillCompleted As fsUpdateTFRBillCompletedEventHandler

        Public Event fsUpdateQUOTECompleted As fsUpdateQUOTECompletedEventHandler

        Public Event fsUpdateRFPCompleted As fsUpdateRFPCompletedEventHandler

        Public Event fvGetrecallBillFORSRTCompleted As fvGetrecallBillFORSRTCompletedEventHandler

        Public Event fsUpdateOfferBillCompleted As fsUpdateOfferBillCompletedEventHandler

        Public Event fsUpdateJOBBillCompleted As fsUpdateJOBBillCompletedEventHandler

        Public Event fsUpdateJOBISSUECompleted As fsUpdateJOBISSUECompletedEventHandler

        Public Event fsUpdateEDITBillCompleted As fsUpdateEDITBillCompletedEventHandler

        ''' <summary>
        ''' UpdateBillAppCompleted and UpdateBillAppNEWCompleted are separate events. Subscribing to
        ''' one never delivers notifications raised through the other.
        ''' </summary>
        Public Event UpdateBillAppCompleted As UpdateBillAppCompletedEventHandler

        Public Event UpdateBillAppNEWCompleted As UpdateBillAppNEWCompletedEventHandler

        Public Event fsUpdateVANBillCompleted As fsUpdateVANBillCompletedEventHandler

        Public Event fsUpdateVANBillALLCompleted As fsUpdateVANBillALLCompletedEventHandler

        Public Event fsUpdatelocissueCompleted As fsUpdatelocissueCompletedEventHandler

        Public Event fvGetBranchallCompleted As fvGetBranchallCompletedEventHandler

        Public Event fvGetUPDMASallCompleted As fvGetUPDMASallCompletedEventHandler

        Public Event fvGetUPDMASCSCompleted As fvGetUPDMASCSCompletedEventHandler

        Public Event fvGetDispDetCompleted As fvGetDispDetCompletedEventHandler

        Public Event UpdateDispdetCompleted As UpdateDispdetCompletedEventHandler

        Public Event fvGetgroupallCompleted As fvGetgroupallCompletedEventHandler

        ''' <summary>
        ''' If no handler is attached when one of these events is raised, Visual Basic's RaiseEvent
        ''' does nothing. A caller that has not subscribed gets no notification and no error.
        ''' </summary>
        Public Event BalTfrCompleted As BalTfrCompletedEventHandler

        Public Event ClosingcreationCompleted As ClosingcreationCompletedEventHandler

        Public Event LEDGERCLOSINGCompleted As LEDGERCLOSINGCompletedEventHandler

        Public Event ADD_PDCSETCompleted As ADD_PDCSETCompletedEventHandler

        Public Event fvGetBillHeadCompleted As fvGetBillHeadCompletedEventHandler

        Public Event fvGetLOCRETURNCompleted As fvGetLOCRETURNCompletedEventHandler

        ''' <summary>
        ''' Adding the same handler twice makes it run twice per raise, because an event's
        ''' invocation list keeps duplicates. Call RemoveHandler once for each AddHandler.
        ''' </summary>
        Public Event RPT_LOCISSUECompleted As RPT_LOCISSUECompletedEventHandler

        Public Event RPT_VANCOLCompleted As RPT_VANCOLCompletedEventHandler

        Public Event RPT_VANBILLREGISTERCompleted As RPT_VANBILLREGISTERCompletedEventHandler

        Public Event fvGetQUOTEHeadCompleted As fvGetQUOTEHeadCompletedEventHandler

        Public Event CHECK_LPOCompleted As CHECK_LPOCompletedEventHandler

        Public Event fvGetimportPurchaseDetailedCompleted As fvGetimportPurchaseDetailedCompletedEventHandler

        Public Event fvGetImportPurregCompleted As fvGetImportPurregCompletedEventHandler

        Public Event fvGetTFRBillHeadCompleted As fvGetTFRBillHeadCompletedEventHandler

        Public Event fvGetCurrencyCompleted As fvGetCurrencyCompletedEventHandler

        Public Event fvGetOrdTempCompleted As fvGetOrdTempCompletedEventHandler

        Public Event fvGetSretHeadCompleted As fvGetSretHeadCompletedEventHandler

        Public Event fvGetCUSORDERHeadCompleted As fvGetCUSORDERHeadCompletedEventHandler

        Public Event fvGetCUSORDERHeadforbillingCompleted As fvGetCUSORDERHeadforbillingCompletedEventHandler

        Public Event fvGetStockforbillingCompleted As fvGetStockforbillingCompletedEventHandler

        Public Event fvGetStockforbillingbranchCompleted As fvGetStockforbillingbranchCompletedEventHandler

        Public Event fvGetStockforProductionCompleted As fvGetStockforProductionCompletedEventHandler

        Public Event fvGetStockforOutwardCompleted As fvGetStockforOutwardCompletedEventHandler

        Public Event GET_CUSMASAUTOCOMPLETECompleted As GET_CUSMASAUTOCOMPLETECompletedEventHandler

        ''' <summary>
        ''' As with every event here, an attached handler is referenced by this client instance. A
        ''' long-lived client keeps its subscribers reachable until RemoveHandler detaches them.
        ''' </summary>
        Public Event GET_BANKAUTOCOMPLETECompleted As GET_BANKAUTOCOMPLETECompletedEventHandler

    End Class

End Namespace
