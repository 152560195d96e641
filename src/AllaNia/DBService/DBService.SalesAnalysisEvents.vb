Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService

    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each event is typed by its own delegate, so a handler must match that delegate's
        ''' signature. Changing a delegate breaks every AddHandler that attaches to its event. If an
        ''' event is raised with no handler attached, nothing happens, so a caller that starts a
        ''' request without subscribing is never told it finished.
        ''' </summary>
        Public Event fbAddSupmasCompleted As fbAddSupmasCompletedEventHandler

        ''' <summary>
        ''' Only code inside this class can raise this event with RaiseEvent. Code outside can
        ''' attach or detach a handler but cannot trigger it, so any change to when it fires has to
        ''' be made in this class.
        ''' </summary>
        Public Event fbAddCusmasCompleted As fbAddCusmasCompletedEventHandler

        Public Event fvGetRepsalesCompleted As fvGetRepsalesCompletedEventHandler

        Public Event fvGetMonthsalesCompleted As fvGetMonthsalesCompletedEventHandler

        ''' <summary>
        ''' Attaching the same handler twice with AddHandler makes it run twice each time the event
        ''' is raised, and one RemoveHandler detaches only one of those copies. A screen that
        ''' subscribes on every load should detach its handler first.
        ''' </summary>
        Public Event fvGetAQUERYCompleted As fvGetAQUERYCompletedEventHandler

        Public Event fvGetCussalesCompleted As fvGetCussalesCompletedEventHandler

        Public Event fvGetProCusMthsalesCompleted As fvGetProCusMthsalesCompletedEventHandler

        Public Event fvGetREPCusPROsalesCompleted As fvGetREPCusPROsalesCompletedEventHandler

        Public Event fvGetBillGpCompleted As fvGetBillGpCompletedEventHandler

        Public Event fvGetBranchGpCompleted As fvGetBranchGpCompletedEventHandler

        Public Event fvGetFLASHMONTHCompleted As fvGetFLASHMONTHCompletedEventHandler

        Public Event fvGetFLASHDATECompleted As fvGetFLASHDATECompletedEventHandler

        Public Event fvGetFLASHPRODCompleted As fvGetFLASHPRODCompletedEventHandler

        Public Event fvGetFLASHINVPRODCompleted As fvGetFLASHINVPRODCompletedEventHandler

        Public Event fvGetFLASHINVCompleted As fvGetFLASHINVCompletedEventHandler

        ''' <summary>
        ''' Attached handlers run one after another, on the thread that raises the event, in the
        ''' order they were attached. A slow handler therefore delays every handler attached after
        ''' it.
        ''' </summary>
        Public Event fvGetFLASHSALESSUMMARYCompleted As fvGetFLASHSALESSUMMARYCompletedEventHandler

        Public Event fvGetFLASHDATESALESSUMMARYCompleted As fvGetFLASHDATESALESSUMMARYCompletedEventHandler

        Public Event fvGetFLASHMTHSALESSUMMARYCompleted As fvGetFLASHMTHSALESSUMMARYCompletedEventHandler

        Public Event fvGetFLASHBILLITEMCompleted As fvGetFLASHBILLITEMCompletedEventHandler

        Public Event fvGetProGpCompleted As fvGetProGpCompletedEventHandler

        Public Event fvGetBILLIWSEGPCompleted As fvGetBILLIWSEGPCompletedEventHandler

        Public Event fvGetCUSWISEGPCompleted As fvGetCUSWISEGPCompletedEventHandler

        Public Event fvGetCUSPROWISEGPCompleted As fvGetCUSPROWISEGPCompletedEventHandler

        Public Event fvGetCusmasCompleted As fvGetCusmasCompletedEventHandler

        Public Event fvGetCusmasMobCompleted As fvGetCusmasMobCompletedEventHandler

        ''' <summary>
        ''' If a handler throws, the handlers after it in the list do not run. The exception goes
        ''' back to the code that raised the event.
        ''' </summary>
        Public Event ExecCompleted As ExecCompletedEventHandler

        Public Event fvGET_SETTINGSCompleted As fvGET_SETTINGSCompletedEventHandler

        Public Event fvGetOpbCompleted As fvGetOpbCompletedEventHandler

        Public Event fvGetOpbRCTPAYCompleted As fvGetOpbRCTPAYCompletedEventHandler

        Public Event fvGetGrmasCompleted As fvGetGrmasCompletedEventHandler

        ''' <summary>
        ''' The event holds a reference to each handler's target object. A form that subscribes
        ''' stays reachable for as long as this DBService instance lives, unless it removes its
        ''' handler.
        ''' </summary>
        Public Event fiDel_NARMCompleted As fiDel_NARMCompletedEventHandler

        Public Event fiDel_PROFITCompleted As fiDel_PROFITCompletedEventHandler

        Public Event fiDEL_BANKCompleted As fiDEL_BANKCompletedEventHandler

        ''' <summary>
        ''' A class field declared WithEvents of this type can handle this event with a Handles
        ''' clause instead of AddHandler. Assigning a new instance to that field moves the
        ''' subscription to the new instance.
        ''' </summary>
        Public Event fiIsParentCompleted As fiIsParentCompletedEventHandler

        Public Event fvGetDayBookCompleted As fvGetDayBookCompletedEventHandler

        Public Event fbAddBarcodformCompleted As fbAddBarcodformCompletedEventHandler

        Public Event fbAdda4barcodeCompleted As fbAdda4barcodeCompletedEventHandler

        Public Event fvGetA4BarcodeCompleted As fvGetA4BarcodeCompletedEventHandler

        ''' <summary>
        ''' Visual Basic's relaxed delegate conversion lets a Handles clause or AddHandler use a
        ''' method that omits all of the delegate's parameters. Such a handler cannot see anything
        ''' the event passes.
        ''' </summary>
        Public Event fsGeneratebarcodeCompleted As fsGeneratebarcodeCompletedEventHandler

        Public Event CHECK_COMBOTRNCompleted As CHECK_COMBOTRNCompletedEventHandler

        Public Event fvGetBarcodeSetCompleted As fvGetBarcodeSetCompletedEventHandler

        Public Event fvGetLPOPENDINGHEADCompleted As fvGetLPOPENDINGHEADCompletedEventHandler

        Public Event fvGetLPOPENDINGDETAILCompleted As fvGetLPOPENDINGDETAILCompletedEventHandler

        Public Event fvGetNARLEDGERCompleted As fvGetNARLEDGERCompletedEventHandler

        Public Event fvGetGrnBarcodeCompleted As fvGetGrnBarcodeCompletedEventHandler

        Public Event fiDeleteSalesManMasCompleted As fiDeleteSalesManMasCompletedEventHandler

        ''' <summary>
        ''' Renaming an event changes the name that every Handles clause and AddHandler line must
        ''' use. Those lines stop compiling until they are updated.
        ''' </summary>
        Public Event fDGetbalanceCompleted As fDGetbalanceCompletedEventHandler

        Public Event fiDeleteDelMasCompleted As fiDeleteDelMasCompletedEventHandler

        Public Event fvGetStomasCompleted As fvGetStomasCompletedEventHandler

        ''' <summary>
        ''' Events are instance members, so handlers attached to one DBService object are not called
        ''' when another instance raises the same event. Each instance needs its own subscriptions.
        ''' </summary>
        Public Event fvGetTotStoQtyoneproductCompleted As fvGetTotStoQtyoneproductCompletedEventHandler

    End Class

End Namespace
