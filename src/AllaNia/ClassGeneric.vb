' Carries one record's values as public read/write properties over private fields. ClassGenericFn
' turns an instance into XML with XmlSerializer before sending it to the service, so only the
' public properties become elements, named after the properties, and the private fields are left
' out; renaming a property changes the XML the service receives.
Imports System.Xml.Serialization
Imports System.Drawing.Image
Namespace allaNia
<Serializable()> _
Public Class ClassGeneric
    Dim GE_ID As Integer
    Dim GE_NM As String
    Dim GE_exist As Boolean
    Dim GE_COD As String
    Dim GE_GC As String
    Dim GE_OL As Double
    Dim GE_SCH As String
    Dim GE_EDIT As Integer
    ''' <summary>
    ''' Created with every instance, including ones XmlSerializer builds; being a private field, it
    ''' is never written into the XML.
    ''' </summary>
    Dim Srv As New DBService.DBService
    Public Property cge_sch() As String

        Get
            Return GE_SCH
        End Get
        Set(ByVal value As String)
            GE_SCH = value
        End Set
    End Property
    Public Property cge_ol() As Double

        Get
            Return GE_OL
        End Get
        Set(ByVal value As Double)
            GE_OL = value
        End Set
    End Property
    Public Property cge_gc() As String

        Get
            Return GE_GC
        End Get
        Set(ByVal value As String)
            GE_GC = value
        End Set
    End Property
    Public Property cge_cod() As String

        Get
            Return GE_COD
        End Get
        Set(ByVal value As String)
            GE_COD = value
        End Set
    End Property
    Public Property cge_nm() As String

        Get
            Return GE_NM
        End Get
        Set(ByVal value As String)
            GE_NM = value
        End Set
    End Property
    ''' <summary>
    ''' GetGenMas sets this after each lookup; cge_gc, cge_sch and CEDIT are not filled there and
    ''' keep the caller's values.
    ''' </summary>
    Public Property cge_exist() As Boolean

        Get
            Return GE_exist
        End Get
        Set(ByVal value As Boolean)
            GE_exist = value
        End Set
    End Property
    Public Property cge_id() As Integer

        Get
            Return GE_ID
        End Get
        Set(ByVal value As Integer)
            GE_ID = value
        End Set
    End Property
    Public Property CEDIT() As Integer

        Get
            Return GE_EDIT
        End Get
        Set(ByVal value As Integer)
            GE_EDIT = value
        End Set
    End Property
End Class
End Namespace
