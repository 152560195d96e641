' Carries one Brs entry record and queries the data service for Brs entries and balances.
' ClassBrsEntry is a serializable container for the record. ClassBrsEntryFn forwards its
' arguments, together with m_Constring and fixed service credentials, to the DBService proxy the
' caller supplies, using whatever Url that proxy already holds. Query results come back as the
' first table of the returned DataSet and are placed in the caller's ByRef DataTable.
Namespace allaNia
<Serializable()>
Public Class ClassBrsEntry
    Dim mvarBrCod As String
    Dim mvarNar As String
    Dim mvarVouno As Double
    Dim mvarDet As String
    Dim mvareditdata As Integer
    Dim mvarVouExists As Boolean
    Dim mvarLeDt As Date
    Dim mvarBrnm As String
    Dim mvarColdet As String

    Public Property Ledt As Date
        Get
            Return mvarLeDt
        End Get
        Set(value As Date)
            mvarLeDt = value
        End Set
    End Property

    Public Property Coldet As String
        Get
            Return mvarColdet
        End Get
        Set(value As String)
            mvarColdet = value
        End Set
    End Property

    Public Property Brnm As String
        Get
            Return mvarBrnm
        End Get
        Set(value As String)
            mvarBrnm = value
        End Set
    End Property

    ''' <summary>
    ''' The Integer field is only written through this Short setter, so the CShort on read always
    ''' fits and cannot overflow.
    ''' </summary>
    Public Property editdata As Short
        Get
            Return CShort(mvareditdata)
        End Get
        Set(ByVal Value As Short)
            mvareditdata = Value
        End Set
    End Property

    Public Property Det As String
        Get
            Return mvarDet
        End Get
        Set(ByVal Value As String)
            mvarDet = Value
        End Set
    End Property

    Public Property Nar As String
        Get
            Return mvarNar
        End Get
        Set(ByVal Value As String)
            mvarNar = Value
        End Set
    End Property

    Public Property Vouno As Double
        Get
            Return mvarVouno
        End Get
        Set(ByVal Value As Double)
            mvarVouno = Value
        End Set
    End Property

    Public Property Brcod As String
        Get
            Return mvarBrCod
        End Get
        Set(ByVal Value As String)
            mvarBrCod = Value
        End Set
    End Property

    Public Property VouExists As Boolean
        Get
            Return mvarVouExists
        End Get
        Set(ByVal Value As Boolean)
            mvarVouExists = Value
        End Set
    End Property

End Class

Public Class ClassBrsEntryFn

    ''' <summary>
    ''' Srv.Url is not assigned here, unlike in the branch functions. A False reply shows a message
    ''' box, and exceptions from the call are not caught.
    ''' </summary>
    Sub AddBrs(ByVal Dt As String, ByVal Flg As String, ByVal Id As Double, ByVal Srv As DBService.DBService)
        Dim IsAdded As Boolean
        IsAdded = Srv.fbUPD_BRSENT(Dt, Flg, Id, m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")

        If IsAdded = False Then MessageBox.Show("Not Saved")
    End Sub

    Sub GetbrsBAL(ByRef Code As Double, ByVal Dtt As String, ByVal Brcod As Double, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim myDs As New DataSet
        Try
            ' Brcod goes to the service as a Double here, while Getbrs passes it as a String. If
            ' the call or the table lookup throws, the error is shown and Dt is left as the caller
            ' had it.
            myDs = Srv.GetBRSBAL(m_Constring, Dtt, Brcod, Code)
            Dt = myDs.Tables(0)
        Catch Ex As Exception
            MessageBox.Show(Ex.Message & Environment.NewLine)
        End Try
    End Sub

    Sub Getbrs(ByRef Code As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Brcod As String,
               ByVal Opt As Integer, ByVal Rctdata As ClassBrsEntry,
               ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim myDs As New DataSet
        Try
            ' Dtf and Dtt are passed through as strings without parsing. On failure the message is
            ' shown and Dt keeps the caller's table.
            myDs = Srv.fvGetBrsentry(m_Constring, Dtf, Dtt, Brcod, Code, Opt, "SERVICE_USER", "SERVICE_PASSWORD")
            Dt = myDs.Tables(0)
        Catch Ex As Exception
            MessageBox.Show(Ex.Message & Environment.NewLine)
        End Try
    End Sub

End Class
End Namespace
