' Serializable data holder with four read-write properties, each a direct pass-through to its own
' private field with no validation; unassigned values stay Nothing, 0 and False.
Namespace allaNia
''' <summary>
''' Formatters that honor this attribute persist the private backing fields.
''' </summary>
<Serializable()> _
Public Class ClassNMmas

    Private mvarNMcod As String
    Public Property NMcod() As String
        Get
            NMcod = mvarNMcod
        End Get
        Set(value As String)
            mvarNMcod = value
        End Set
    End Property


    Private mvarNMnm As String
    Public Property NMnm() As String
        Get
            NMnm = mvarNMnm
        End Get
        Set(value As String)
            mvarNMnm = value
        End Set
    End Property


    ''' <summary>
    ''' Int16 limits this value to -32768 through 32767.
    ''' </summary>
    Private mvarNMeditdata As Int16
    Public Property NMeditdata() As Int16
        Get
            ' Assigning to the property name sets the getter's return value.
            NMeditdata = mvarNMeditdata
        End Get
        Set(value As Int16)
            mvarNMeditdata = value
        End Set
    End Property


    Private mvarNMexists As Boolean
    Public Property NMExists() As Boolean
        Get
            NMExists = mvarNMexists
        End Get
        Set(value As Boolean)
            mvarNMexists = value
        End Set
    End Property
End Class
End Namespace
