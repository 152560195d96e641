' Plain data holders for an Ewb request, its cancel request and the replies, with no logic beyond
' get and set. A caller fills EwbJsonModel with its client, gstin, ip and environment strings and
' attaches the per-document fields through docs as an EwbJsonDataModel. EwbCancelJsonModel has the
' same header plus a single_encryption string, and its docs is an EwbCancelJsonDataModel. Replies
' are held in EwbResultModel, EwbSuccessResultModel or EwbErrorModel, each with Status and a
' string Data, or in ClassSucessData when a typed ClassResultEwb is wanted. Instances share no
' state and no call order is enforced.
Namespace allaNia
Public Class EwbJsonModel
    Private client_id_ As String
    Private client_hash_ As String
    Private gstin_ As String
    Private ip_addr_ As String
    Private environment_ As String
    ''' <summary>
    ''' Starts as Nothing, so docs must be assigned before anything reads docs.Irn or the other
    ''' inner fields, or a NullReferenceException follows.
    ''' </summary>
    Private docs_ As EwbJsonDataModel
    Public Property docs() As EwbJsonDataModel
        Get
            Return docs_
        End Get
        Set(ByVal value As EwbJsonDataModel)
            docs_ = value
        End Set
    End Property
    Public Property environment() As String
        Get
            Return environment_
        End Get
        Set(ByVal value As String)
            environment_ = value
        End Set
    End Property
    Public Property gstin() As String
        Get
            Return gstin_
        End Get
        Set(ByVal value As String)
            gstin_ = value
        End Set
    End Property
    Public Property ip_addr() As String
        Get
            Return ip_addr_
        End Get
        Set(ByVal value As String)
            ip_addr_ = value
        End Set
    End Property
    Public Property client_hash() As String
        Get
            Return client_hash_
        End Get
        Set(ByVal value As String)
            client_hash_ = value
        End Set
    End Property
    Public Property client_id() As String
        Get
            Return client_id_
        End Get
        Set(ByVal value As String)
            client_id_ = value
        End Set
    End Property
End Class
''' <summary>
''' Per-document fields for EwbJsonModel.docs. Every value is a string except Distance, so the
''' format of TransDocDt and of the other values is whatever the caller stores.
''' </summary>
Public Class EwbJsonDataModel
    Private Irn_ As String
    ''' <summary>
    ''' An Integer, so an unset Distance reads as 0 rather than Nothing, unlike the string fields
    ''' beside it.
    ''' </summary>
    Private Distance_ As Integer
    Private TransMode_ As String
    Private TransId_ As String
    Private TransName_ As String
    Private TransDocDt_ As String
    Private TransDocNo_ As String
    Private VehNo_ As String
    Private VehType_ As String

    Public Property Irn() As String
        Get
            Return Irn_
        End Get
        Set(ByVal value As String)
            Irn_ = value
        End Set
    End Property
    Public Property Distance() As Integer
        Get
            Return Distance_
        End Get
        Set(ByVal value As Integer)
            Distance_ = value
        End Set
    End Property
    Public Property TransMode() As String
        Get
            Return TransMode_
        End Get
        Set(ByVal value As String)
            TransMode_ = value
        End Set
    End Property
    Public Property TransId() As String
        Get
            Return TransId_
        End Get
        Set(ByVal value As String)
            TransId_ = value
        End Set
    End Property
    Public Property TransName() As String
        Get
            Return TransName_
        End Get
        Set(ByVal value As String)
            TransName_ = value
        End Set
    End Property
    Public Property TransDocDt() As String
        Get
            Return TransDocDt_
        End Get
        Set(ByVal value As String)
            TransDocDt_ = value
        End Set
    End Property
    Public Property TransDocNo() As String
        Get
            Return TransDocNo_
        End Get
        Set(ByVal value As String)
            TransDocNo_ = value
        End Set
    End Property
    Public Property VehNo() As String
        Get
            Return VehNo_
        End Get
        Set(ByVal value As String)
            VehNo_ = value
        End Set
    End Property
    Public Property VehType() As String
        Get
            Return VehType_
        End Get
        Set(ByVal value As String)
            VehType_ = value
        End Set
    End Property
End Class
''' <summary>
''' Carries the same header as EwbJsonModel and adds single_encryption. Its docs is an
''' EwbCancelJsonDataModel, which holds only Ewbno and Reason_Code.
''' </summary>
Public Class EwbCancelJsonModel
    Private client_id_ As String
    Private client_hash_ As String
    Private gstin_ As String
    Private ip_addr_ As String
    Private environment_ As String
    Private single_encryption_ As String
    Private docs_ As EwbCancelJsonDataModel
    Public Property client_id() As String
        Get
            Return client_id_
        End Get
        Set(ByVal value As String)
            client_id_ = value
        End Set
    End Property
    Public Property client_hash() As String
        Get
            Return client_hash_
        End Get
        Set(ByVal value As String)
            client_hash_ = value
        End Set
    End Property
    Public Property gstin() As String
        Get
            Return gstin_
        End Get
        Set(ByVal value As String)
            gstin_ = value
        End Set
    End Property
    Public Property ip_addr() As String
        Get
            Return ip_addr_
        End Get
        Set(ByVal value As String)
            ip_addr_ = value
        End Set
    End Property
    Public Property environment() As String
        Get
            Return environment_
        End Get
        Set(ByVal value As String)
            environment_ = value
        End Set
    End Property
    Public Property single_encryption() As String
        Get
            Return single_encryption_
        End Get
        Set(ByVal value As String)
            single_encryption_ = value
        End Set
    End Property
    Public Property docs() As EwbCancelJsonDataModel
        Get
            Return docs_
        End Get
        Set(ByVal value As EwbCancelJsonDataModel)
            docs_ = value
        End Set
    End Property
End Class
Public Class EwbCancelJsonDataModel
    ''' <summary>
    ''' Both values are kept as strings, so the Ewb number keeps any leading zeros, and Reason_Code
    ''' is not checked against any set of codes here.
    ''' </summary>
    Private Ewbno_ As String
    Private Reason_Code_ As String

    Public Property Ewbno() As String
        Get
            Return Ewbno_
        End Get
        Set(ByVal value As String)
            Ewbno_ = value
        End Set
    End Property
    Public Property Reason_Code() As String
        Get
            Return Reason_Code_
        End Get
        Set(ByVal value As String)
            Reason_Code_ = value
        End Set
    End Property
End Class
''' <summary>
''' Data is a plain string, not a ClassResultEwb. InfoDtls is an auto-property with no initializer,
''' so it stays Nothing until a list is assigned, and a loop over it needs a null check.
''' </summary>
Public Class EwbResultModel
    Private status_ As String
    Public Property InfoDtls As List(Of ClassInfo)
    Public Property Data As String
    Public Property Status() As String
        Get
            Return status_
        End Get
        Set(ByVal value As String)
            status_ = value
        End Set
    End Property
End Class
''' <summary>
''' One entry of EwbResultModel.InfoDtls, pairing a code in InfCd with its text in Desc.
''' </summary>
Public Class ClassInfo
    Public Property InfCd As String
    Public Property Desc As String
End Class
Public Class ClassResultEwb
    Public Property EwbNo As String
    Public Property EwbDt As String
    Public Property EwbValidTill As String
End Class
''' <summary>
''' Data is created with New at construction. A fresh ClassSucessData therefore holds an empty
''' ClassResultEwb whose EwbNo, EwbDt and EwbValidTill are Nothing, and reading Data.EwbNo does not
''' throw unless Data has been set to Nothing.
''' </summary>
Public Class ClassSucessData
    Public Property Data() As ClassResultEwb = New ClassResultEwb
End Class
''' <summary>
''' Like EwbResultModel it keeps Data as a string rather than a typed object, and it adds a printUrl
''' string.
''' </summary>
Public Class EwbSuccessResultModel
    Private status_ As String
    Private data_ As String
    Private PrintUrl_ As String
    Public Property Status() As String
        Get
            Return status_
        End Get
        Set(ByVal value As String)
            status_ = value
        End Set
    End Property
    Public Property Data() As String
        Get
            Return data_
        End Get
        Set(ByVal value As String)
            data_ = value
        End Set
    End Property
    Public Property printUrl() As String
        Get
            Return PrintUrl_
        End Get
        Set(ByVal value As String)
            PrintUrl_ = value
        End Set
    End Property
End Class
Public Class EwbErrorModel
    Private status_ As String
    Private data_ As String
    ''' <summary>
    ''' Left as Nothing until ErrorDetails is set. The public name ErrorDetails differs from both
    ''' this field and its element type ErrorList.
    ''' </summary>
    Private errorList_ As List(Of ErrorList)
    Public Property Status() As String
        Get
            Return status_
        End Get
        Set(ByVal value As String)
            status_ = value
        End Set
    End Property
    Public Property Data() As String
        Get
            Return data_
        End Get
        Set(ByVal value As String)
            data_ = value
        End Set
    End Property
    Public Property ErrorDetails() As List(Of ErrorList)
        Get
            Return errorList_
        End Get
        Set(ByVal value As List(Of ErrorList))
            errorList_ = value
        End Set
    End Property
End Class
''' <summary>
''' One entry of EwbErrorModel.ErrorDetails, pairing a code string with its message.
''' </summary>
Public Class ErrorList
    Private errorCode_ As String
    Private errorMessage_ As String
    Public Property ErrorCode() As String
        Get
            Return errorCode_
        End Get
        Set(ByVal value As String)
            errorCode_ = value
        End Set
    End Property
    Public Property ErrorMessage() As String
        Get
            Return errorMessage_
        End Get
        Set(ByVal value As String)
            errorMessage_ = value
        End Set
    End Property
End Class
End Namespace
