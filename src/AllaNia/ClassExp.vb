Namespace allaNia
''' <summary>
''' Holder for a branch code and a detail text.
''' </summary>
Public Class ClassExp
    Private Srv As New DBService.DBService
    ''' <summary>
    ''' Brcod and Det are independent, so setting one never changes the other, and each keeps
    ''' whatever string is assigned, Nothing included.
    ''' </summary>
    Private mvarBrcod As String
    Private mvarDet As String

    Public Property Det() As String
        Get
            ' Assigning the property name supplies the getter's result, so Det returns mvarDet
            ' unchanged.
            Det = mvarDet
        End Get
        Set(ByVal Value As String)
            mvarDet = Value
        End Set
    End Property

    Public Property Brcod() As String
        Get
            Brcod = mvarBrcod
        End Get
        Set(ByVal Value As String)
            mvarBrcod = Value
        End Set
    End Property
End Class
End Namespace
