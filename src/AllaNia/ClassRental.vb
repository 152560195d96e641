' Holds one rental record's values as plain auto-implemented properties with no logic, so unset
' members keep their .NET defaults: Nothing for strings, zero for numbers, False for Boolean and
' Date.MinValue for dates.
Namespace allaNia
Public Class ClassRental
    ''' <summary>
    ''' Identifier-style members such as this one, CRH_BRID, CRH_LOCID and CRH_ACID are typed
    ''' Double, so callers must convert when they hold integer keys.
    ''' </summary>
    Public Property CRH_ID As Double
    Public Property CRH_BRCOD As String
    Public Property CRH_BRID As Double
    Public Property CRH_VN As Double
    Public Property CRH_NO As String
    Public Property CRH_DT As Date
    Public Property CRH_NAME As String
    Public Property CRH_AD1 As String
    Public Property CRH_AD2 As String
    Public Property CRH_AD3 As String
    Public Property CRH_MOB As String
    Public Property CRH_FLG As Integer
    Public Property CRH_ADV As Double
    Public Property CRH_TYP As Integer
    Public Property CRH_DURATION As Integer
    Public Property CRH_RDT As Date
    Public Property CRH_LOCID As Double
    Public Property CRH_EXIST As Boolean
    Public Property CRH_LOCNM As String
    Public Property CRH_LOCCOD As String
    Public Property CRH_ORDDET As String
    Public Property CRH_ACCOD As String
    Public Property CRH_ACID As Double
    Public Property CRH_TOT As Double
    Public Property CRH_TAXAMT As Double
    Public Property CRH_BILLNO As String
End Class
End Namespace
