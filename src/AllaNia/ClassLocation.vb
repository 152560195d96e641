' Holds an id, a code, a name, an existence flag and an edit value as serializable properties,
' each reading and writing its own private field.
Imports allaNia.DBService


Namespace allaNia
<Serializable()> Public Class ClassLocation
    ''' <summary>
    ''' Each instance creates its own DBService. The class is Serializable and this field is not
    ''' excluded, so binary serialization also serializes the DBService object and fails if that
    ''' type is not serializable.
    ''' </summary>
    Private Srv As New DBService.DBService
    Private mvarNM As String
    Private mvarexist As Boolean
    Private mvarCOD As String
    Private mvaredit As Integer
    Private mvarId As Double
    Public Property LocId() As Double
        Get
            LocId = mvarId
        End Get
        Set(ByVal value As Double)
            mvarId = value
        End Set
    End Property
    Public Property Loccod() As String
        Get
            Loccod = mvarCOD
        End Get
        Set(ByVal value As String)
            mvarCOD = value
        End Set
    End Property
    Public Property Locnm() As String
        Get
            Locnm = mvarNM
        End Get
        Set(ByVal value As String)
            mvarNM = value
        End Set
    End Property
    Public Property Locexist() As Boolean
        Get
            Locexist = mvarexist
        End Get
        Set(ByVal value As Boolean)
            mvarexist = value
        End Set
    End Property
    Public Property locEDIT() As Integer
        Get
            locEDIT = mvaredit
        End Get
        Set(ByVal value As Integer)
            mvaredit = value
        End Set
    End Property


End Class
End Namespace
