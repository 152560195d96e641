' Configures a SOAP web-service client that derives from SoapHttpClientProtocol, and declares one
' completion event per asynchronous service operation (GST reports and postings, loyalty setup,
' cash and fund flow schedules, combo packs, sales registers, and LPO and indent deletion). The
' constructor reads the endpoint from application settings and decides whether default Windows
' credentials apply. The shadowed Url and UseDefaultCredentials properties share the
' useDefaultCredentialsSetExplicitly flag. That flag records whether the credential choice came
' from a caller. Later URL changes can then undo an automatic choice without overriding a
' deliberate one.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below. The credential flag is
            ' only settled after this line, in the branch that follows.
            Me.Url = My.MySettings.Default.WebServiceTest_DBService_DBService
            ' The branch depends on whether the settings URL passes IsLocalFileSystemWebService.
            If (Me.IsLocalFileSystemWebService(Me.Url) = True) Then
                ' Going through the shadowed setter also sets useDefaultCredentialsSetExplicitly
                ' to True as a side effect, so the next line must follow it.
                Me.UseDefaultCredentials = True
                ' Resetting the flag marks the True value as automatic. A later switch to a
                ' non-local URL in the Url setter may then turn it off again. Swapping these two
                ' lines would leave the flag True and the credentials would stick.
                Me.useDefaultCredentialsSetExplicitly = False
            Else
                ' For a non-local endpoint the flag is True from the start, so the Url setter
                ' never clears credentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = True
            End If
        End Sub
        
        ''' <summary>
        ''' The property is shadowed rather than overridden, so this logic only runs when the client
        ''' is referenced through this class's type.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The check must see the old base URL, so it runs before the assignment on the
                ' last line of this setter. Example: a client built with a local URL has
                ' UseDefaultCredentials True and the flag False. Setting a URL that is not local
                ' meets all three conditions, so default credentials are dropped. Any other
                ' combination leaves them as they were.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = True) _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = False)) _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = False)) Then
                    ' Writing the base property directly keeps the flag False. Using the shadowed
                    ' setter here would mark the change as explicit.
                    MyBase.UseDefaultCredentials = False
                End If
                ' The URL is stored whether or not credentials changed.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any assignment by a caller can be recorded as an explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value itself is passed straight to the base class.
                MyBase.UseDefaultCredentials = value
                ' Once this flag is True, the Url setter no longer changes credentials for the
                ' life of the instance. The only exception is the constructor's own reset for
                ' local URLs.
                Me.useDefaultCredentialsSetExplicitly = True
            End Set
        End Property
        
        '''<remarks/>
        Public Event fvGetRptGstSummaryCompleted As fvGetRptGstSummaryCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstSRETgridCompleted As fvGetRptGstSRETgridCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstPurchasegridCompleted As fvGetRptGstPurchasegridCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstPretgridCompleted As fvGetRptGstPretgridCompletedEventHandler
        
        '''<remarks/>
        Public Event fbCreateGstSalesCompleted As fbCreateGstSalesCompletedEventHandler
        
        '''<remarks/>
        Public Event fbCreateGstSRETCompleted As fbCreateGstSRETCompletedEventHandler
        
        '''<remarks/>
        Public Event fbCreateGstPurchaseCompleted As fbCreateGstPurchaseCompletedEventHandler
        
        '''<remarks/>
        Public Event fbCreateGstPretCompleted As fbCreateGstPretCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetGstSaleregheadCompleted As fvGetGstSaleregheadCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetGstSRETregheadCompleted As fvGetGstSRETregheadCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetGstPurchaseregheadCompleted As fvGetGstPurchaseregheadCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetGstPretregheadCompleted As fvGetGstPretregheadCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstR1B2BCompleted As fvGetRptGstR1B2BCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstPRETR1B2BCompleted As fvGetRptGstPRETR1B2BCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstR1CDNURCompleted As fvGetRptGstR1CDNURCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstR1CDNRCompleted As fvGetRptGstR1CDNRCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstR1HSNCompleted As fvGetRptGstR1HSNCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstR1HSNEWCompleted As fvGetRptGstR1HSNEWCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptHSNVALIDATECompleted As fvGetRptHSNVALIDATECompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetRptGstR1B2CSCompleted As fvGetRptGstR1B2CSCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGET_LOYALTYTYPECompleted As fvGET_LOYALTYTYPECompletedEventHandler
        
        '''<remarks/>
        Public Event fvGET_LOYALLINKCompleted As fvGET_LOYALLINKCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGET_LOYALLINKCATCompleted As fvGET_LOYALLINKCATCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGET_LOYALTYMASCompleted As fvGET_LOYALTYMASCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddLOYALTYTYPECompleted As fbAddLOYALTYTYPECompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddLOYALTYMASCompleted As fbAddLOYALTYMASCompletedEventHandler
        
        '''<remarks/>
        Public Event fbADD_LOYALTYLINKCompleted As fbADD_LOYALTYLINKCompletedEventHandler
        
        '''<remarks/>
        Public Event FvGetFUNDFLOWSCHCompleted As FvGetFUNDFLOWSCHCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddPTxmasCompleted As fbAddPTxmasCompletedEventHandler
        
        '''<remarks/>
        Public Event UploadFileCompleted As UploadFileCompletedEventHandler
        
        '''<remarks/>
        Public Event fiDeletePTxmasCompleted As fiDeletePTxmasCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetPTxmasCompleted As fvGetPTxmasCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetDeptSalesdetCompleted As fvGetDeptSalesdetCompletedEventHandler
        
        '''<remarks/>
        Public Event FvGetCASHFLOWGROUPCompleted As FvGetCASHFLOWGROUPCompletedEventHandler
        
        '''<remarks/>
        Public Event FvGetCASHFLOWSCHCompleted As FvGetCASHFLOWSCHCompletedEventHandler
        
        '''<remarks/>
        Public Event FvGetCASHFLOWLEDCompleted As FvGetCASHFLOWLEDCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetCOMBOPACKCompleted As fvGetCOMBOPACKCompletedEventHandler
        
        '''<remarks/>
        Public Event fbAddCombopackCompleted As fbAddCombopackCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetBillsaleCompleted As fvGetBillsaleCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetDetSalRegCompleted As fvGetDetSalRegCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetDetSretRegCompleted As fvGetDetSretRegCompletedEventHandler
        
        '''<remarks/>
        Public Event fsDeleteLPOCompleted As fsDeleteLPOCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetDelLPOCompleted As fvGetDelLPOCompletedEventHandler
        
        '''<remarks/>
        Public Event fsDeleteIndentDetCompleted As fsDeleteIndentDetCompletedEventHandler
        
        '''<remarks/>
        Public Event fvGetDelIndentCompleted As fvGetDelIndentCompletedEventHandler
        
    End Class
    
End Namespace
