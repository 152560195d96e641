' Holds one DM record: a code, a name, a mobile number and a numeric id, plus an existence flag
' and an edit value. ClassDelmasFn fills it from a lookup, and it also XML-serializes the object
' to send to the service. Its public read/write properties therefore make up the XML that the
' service receives.
Namespace allaNia
''' <summary>
''' XmlSerializer ignores this attribute. It writes each public read/write property as an element:
''' DMNM, DMCOD, DMMOB, DMEXIST, CEDIT and DMID.
''' </summary>
<Serializable()>
Public Class ClassDelmas
    Private Srv As New DBService.DBService
    Private DM_NM As String
    Private DM_exist As Boolean
    Private DM_COD As String
    Private DM_MOB As String
    ''' <summary>
    ''' A Double, filled through rnull from the dM_id column.
    ''' </summary>
    Private DM_ID As Double
    Private DM_EDIT As Integer
    Public Property DMNM() As String
        Get
            DMNM = DM_NM
        End Get
        Set(value As String)
            DM_NM = value
        End Set
    End Property
    Public Property DMCOD() As String
        Get
            DMCOD = DM_COD
        End Get
        Set(value As String)
            DM_COD = value
        End Set
    End Property
    Public Property DMMOB() As String
        Get
            DMMOB = DM_MOB
        End Get
        Set(value As String)
            DM_MOB = value
        End Set
    End Property

    ''' <summary>
    ''' Included in the serialized XML too, so a flag left over from an earlier lookup is sent along
    ''' with Insertdata.
    ''' </summary>
    Public Property DMEXIST() As Boolean
        Get
            DMEXIST = DM_exist
        End Get
        Set(value As Boolean)
            DM_exist = value
        End Set
    End Property

    ''' <summary>
    ''' This property lacks the DM prefix, so its XML element is named CEDIT; renaming it changes
    ''' the XML the service receives.
    ''' </summary>
    Public Property CEDIT() As Integer
        Get
            CEDIT = DM_EDIT
        End Get
        Set(value As Integer)
            DM_EDIT = value
        End Set
    End Property

    Public Property DMID() As Double
        Get
            DMID = DM_ID
        End Get
        Set(value As Double)
            DM_ID = value
        End Set
    End Property
End Class
End Namespace
