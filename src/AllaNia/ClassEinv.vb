Namespace allaNia
''' <summary>
''' Plain holder with one property per field. When unset, the Integer lines read 0 and the String
''' values read Nothing. No service call or serialization attribute is attached to this class.
''' </summary>
Public Class ClassEinv
    ''' <summary>
    ''' Each CB_ property reads and writes exactly one of these fields, matched by the name after
    ''' the prefix, so CB_LINE1 uses B_LINE1; the order of these declarations has no effect on
    ''' behavior.
    ''' </summary>
    Private B_LINE1 As Integer
    Private B_LINE2 As Integer
    Private B_LINE4 As Integer
    Private B_SKIP As String
    Private B_PHNO As String
    Private B_LINE3 As Integer
    Private B_NAME As String

    Public Property CB_NAME() As String
        Get
            ' Assigning to the property name sets the getter's return value in Visual Basic, so
            ' this returns the stored field as it currently stands.
            CB_NAME = B_NAME
        End Get
        Set(ByVal value As String)
            ' Stored without trimming or checking, so an empty string and Nothing stay distinct
            ' and are returned exactly as given.
            B_NAME = value
        End Set
    End Property
    Public Property CB_PHNO() As String
        Get
            CB_PHNO = B_PHNO
        End Get
        Set(ByVal value As String)
            B_PHNO = value
        End Set
    End Property
    Public Property CB_SKIP() As String
        Get
            CB_SKIP = B_SKIP
        End Get
        Set(ByVal value As String)
            B_SKIP = value
        End Set
    End Property
    Public Property CB_LINE4() As Integer
        Get
            CB_LINE4 = B_LINE4
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is accepted, including negatives, and no relation among the four line
            ' values is enforced.
            B_LINE4 = value
        End Set
    End Property
    Public Property CB_LINE1() As Integer
        Get
            CB_LINE1 = B_LINE1
        End Get
        Set(ByVal value As Integer)
            B_LINE1 = value
        End Set
    End Property
    Public Property CB_LINE2() As Integer
        Get
            CB_LINE2 = B_LINE2
        End Get
        Set(ByVal value As Integer)
            B_LINE2 = value
        End Set
    End Property
    Public Property CB_LINE3() As Integer
        Get
            CB_LINE3 = B_LINE3
        End Get
        Set(ByVal value As Integer)
            B_LINE3 = value
        End Set
    End Property
End Class
End Namespace
