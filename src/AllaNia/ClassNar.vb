' Stores a code, a text, an existence flag and an edit value as serializable properties over
' private fields, with no behaviour beyond get and set.
Namespace allaNia
<Serializable()> Public Class ClassNar
#Region "Narration Module Class"
    Private mvarNacod As String
    Private mvarNaNar As String
    Private mvarNaexists As Boolean
    Private mvarNaeditdata As Int16
#End Region

    ''' <summary>
    ''' Int16 limits the edit value to -32768 through 32767. An Integer outside that range, such as
    ''' 40000, raises an OverflowException when it is converted for this setter.
    ''' </summary>
    Public Property Naeditdata() As Int16
        Get
            Naeditdata = mvarNaeditdata
        End Get
        Set(ByVal Value As Int16)
            mvarNaeditdata = Value
        End Set
    End Property
    Public Property Naexists() As Boolean
        Get
            Naexists = mvarNaexists
        End Get
        Set(ByVal Value As Boolean)
            mvarNaexists = Value
        End Set
    End Property


    Public Property NaNar() As String
        Get
            NaNar = mvarNaNar
        End Get
        Set(ByVal Value As String)
            mvarNaNar = Value
        End Set
    End Property

    Public Property Nacod() As String
        Get
            Nacod = mvarNacod
        End Get
        Set(ByVal Value As String)
            mvarNacod = Value
        End Set
    End Property

End Class
End Namespace
