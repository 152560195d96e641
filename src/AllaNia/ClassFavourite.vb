' Holds one favourite group: a serial number, a name, a detail string and an existence flag. Each
' value sits behind a plain get/set property with no checks. ClassFouriteFn.Insertdata takes the
' same three data values as separate arguments rather than this object.
Namespace allaNia
Public Class ClassFavourite
    Private mvarSlno As Integer
    Private mvarNm As String
    Private mvarDet As String
    Private mvarFexist As Boolean
    ''' <summary>
    ''' Starts False on a new object; no code shown here sets it.
    ''' </summary>
    Public Property Fexist() As Boolean
        Get
            Fexist = mvarFexist
        End Get
        Set(value As Boolean)
            mvarFexist = value
        End Set
    End Property
    Public Property Det() As String
        Get
            Det = mvarDet
        End Get
        Set(value As String)
            mvarDet = value
        End Set
    End Property
    Public Property Nm() As String
        Get
            Nm = mvarNm
        End Get
        Set(value As String)
            mvarNm = value
        End Set
    End Property
    ''' <summary>
    ''' An Integer, matching the Slno argument that ClassFouriteFn passes to the service.
    ''' </summary>
    Public Property Slno() As Integer
        Get
            Slno = mvarSlno
        End Get
        Set(value As Integer)
            mvarSlno = value
        End Set
    End Property
End Class
End Namespace
