' Holds five independent values for one record in a serializable object. Each property reads or
' writes its own private field directly, with no validation, conversion or link between fields.
Namespace allaNia
<Serializable()> _
Public Class ClassBmas
    Dim mvarB_COD As String 'local copy
    Dim mvarB_NM As String 'local copy
    Dim mvarB_editdata As Short 'local copy
    Dim mvarB_Exists As Boolean 'local copy
    ''' <summary>
    ''' B_id stores a Double, so whole-number identifiers above 2^53 lose precision when assigned.
    ''' </summary>
    Dim mvarb_id As Double
    Public Property B_id() As Double
        Get
            ' Assigning to the property name sets the Get's return value, a VB idiom every
            ' property here uses.
            B_id = mvarb_id
        End Get
        Set(ByVal Value As Double)
            mvarb_id = Value
        End Set
    End Property
    Public Property B_Exists() As Boolean
        Get
            B_Exists = mvarB_Exists
        End Get
        Set(ByVal Value As Boolean)
            mvarB_Exists = Value
        End Set
    End Property
    Public Property B_editdata() As Short
        Get
            B_editdata = mvarB_editdata
        End Get
        Set(ByVal Value As Short)
            mvarB_editdata = Value
        End Set
    End Property
    Public Property B_COD() As String
        Get
            B_COD = mvarB_COD
        End Get
        Set(ByVal Value As String)
            mvarB_COD = Value
        End Set
    End Property

    Public Property B_NM() As String
        Get
            B_NM = mvarB_NM
        End Get
        Set(ByVal Value As String)
            mvarB_NM = Value
        End Set
    End Property
End Class
End Namespace
