' Holds one record's values in memory as read/write properties, with no logic, validation or
' storage of its own. Each property reads and writes one private field, so whatever is assigned
' comes back unchanged. It has no Serializable attribute, so binary serialization cannot handle it
' directly.
Namespace allaNia
Public Class ClassLocIssue
    Private MvarVno As Double
    Private MvarLocno As String

    Private mvarRc As String
    Private mvarBrcod As String
    Private mvarExists As Boolean
    Private mvarDate As Date
    Private mvarUflg As Integer
    Private mvarLocDes As String
    Private mvarRmnm As String
    Private mvarOrddet As String
    ''' <summary>
    ''' Locid and Vno are Double, which holds whole numbers exactly only up to 2^53
    ''' (9007199254740992); larger ids round to a nearby value.
    ''' </summary>
    Private mvarLocid As Double

    Public Property Locid() As Double
        Get
            Locid = mvarLocid
        End Get
        Set(ByVal value As Double)
            mvarLocid = value
        End Set
    End Property
    Public Property Orddet() As String
        Get
            ' mvarORddet is the same field as mvarOrddet because Visual Basic identifiers ignore
            ' case; mvarrmnm below is likewise mvarRmnm.
            Orddet = mvarORddet
        End Get
        Set(ByVal value As String)
            mvarORddet = value
        End Set
    End Property
    Public Property Rmnm() As String
        Get
            Rmnm = mvarrmnm
        End Get
        Set(ByVal value As String)
            mvarrmnm = value
        End Set
    End Property
    Public Property LocDes() As String
        Get
            LocDes = mvarLocDes
        End Get
        Set(ByVal value As String)
            mvarLocDes = value
        End Set
    End Property
    Public Property Uflg() As Integer
        Get
            Uflg = mvarUflg
        End Get
        Set(ByVal value As Integer)
            mvarUflg = value
        End Set
    End Property
    Public Property Bdt() As Date
        Get
            ' Bdt is backed by mvarDate and reads Date.MinValue until it is assigned.
            Bdt = mvarDate
        End Get
        Set(ByVal value As Date)
            mvarDate = value
        End Set
    End Property
    Public Property Exists() As Boolean
        Get
            Exists = mvarExists
        End Get
        Set(ByVal value As Boolean)
            mvarExists = value
        End Set
    End Property
    Public Property Brcod() As String
        Get
            Brcod = mvarBrcod
        End Get
        Set(ByVal value As String)
            mvarBrcod = value
        End Set
    End Property
    Public Property Rc() As String
        Get
            Rc = mvarRc
        End Get
        Set(ByVal value As String)
            mvarRc = value
        End Set
    End Property
    ''' <summary>
    ''' Locno has no As clause, so it is typed Object. Under Option Strict Off, an assigned value is
    ''' converted to String when stored in MvarLocno. A read returns that String, or Nothing if it
    ''' was never set.
    ''' </summary>
    Public Property Locno
        Get
            Locno = MvarLocno
        End Get
        Set(value)
            MvarLocno = value
        End Set
    End Property
    Public Property Vno() As Double
        Get
            Vno = MvarVno
        End Get
        Set(ByVal value As Double)
            MvarVno = value
        End Set
    End Property
End Class
End Namespace
