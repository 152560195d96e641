' Holds a group of values for callers to set and read. Some are auto-implemented properties and
' others pass straight through to private fields without checks. Nothing here combines the values,
' so they may be set in any order.
Imports allaNia.DBService
Namespace allaNia
Public Class ClassBarcode
    Dim Srv As DBService.DBService = New DBService.DBService
    ''' <summary>
    ''' These are the backing fields for CB_LINE1, CB_LINE2 and CB_LINE4; each reads 0 until it is
    ''' set.
    ''' </summary>
    Dim B_LINE1, B_LINE2, B_LINE4 As Integer
    Dim B_SKIP As String
    Dim B_PHNO As String

    Dim B_LINE3 As Integer
    Dim B_NAME As String

    ''' <summary>
    ''' Auto-implemented properties default to False for Boolean, 0 for Double and Nothing for
    ''' String.
    ''' </summary>
    Public Property Barcodeexists As Boolean
    Public Property CB_Rate As Boolean
    Public Property CB_Pack As Double
    Public Property BarcodeWrt As Double
    Public Property CB_pmcode() As String
    Public Property CB_UOM() As String
    ''' <summary>
    ''' Setters store any value as given, including Nothing or an empty string.
    ''' </summary>
    Public Property CB_NAME() As String
        Get
            Return B_NAME
        End Get
        Set(ByVal value As String)
            B_NAME = value
        End Set
    End Property
    Public Property CB_PHNO() As String
        Get
            Return B_PHNO
        End Get
        Set(ByVal value As String)
            B_PHNO = value
        End Set
    End Property
    Public Property CB_SKIP() As String
        Get
            Return B_SKIP
        End Get
        Set(ByVal value As String)
            B_SKIP = value
        End Set
    End Property
    Public Property CB_LINE4() As Integer
        Get
            Return B_LINE4
        End Get
        Set(ByVal value As Integer)
            B_LINE4 = value
        End Set
    End Property
    Public Property CB_LINE1() As Integer
        Get
            Return B_LINE1
        End Get
        Set(ByVal value As Integer)
            B_LINE1 = value
        End Set
    End Property
    Public Property CB_LINE2() As Integer
        Get
            Return B_LINE2
        End Get
        Set(ByVal value As Integer)
            B_LINE2 = value
        End Set
    End Property
    Public Property CB_LINE3() As Integer
        Get
            Return B_LINE3
        End Get
        Set(ByVal value As Integer)
            B_LINE3 = value
        End Set
    End Property



End Class
End Namespace
