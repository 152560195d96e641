' Holds one branch record and moves it to and from a remote data service. ClassBrmas is a plain
' serializable container whose properties mirror the service's br_ columns. ClassBrmasFn points a
' DBService proxy at the shared m_URL and passes the shared m_Constring on every call. AddBrmas
' sends the object as XML, and GetBranchall returns all branches as a table. GetBrmas fills a
' caller-supplied ClassBrmas from the first returned row and also records its id in m_Branchid,
' while DeleteBrmas reports whether the service confirmed the removal.
Namespace allaNia
<Serializable()>
Public Class ClassBrmas
    Dim mvarBrcod As String
    Dim mvarBrnm As String
    Dim mvarBrad1 As String
    Dim mvarBrad2 As String
    Dim mvarBrpl As String
    Dim mvarBreditdata As Short
    Dim mvarBrExists As Boolean
    Dim mvarBrCashier As Integer
    Dim mvarBrAcCode As String
    Dim mvarstockcheck As String
    ''' <summary>
    ''' Kept as Double; GetBrmas copies the value read into it on to the shared m_Branchid as well.
    ''' </summary>
    Dim mvarBrid As Double
    Property Bunit As Integer
    Property Autoskip As Integer
    Property Defaulttyp As Integer
    ''' <summary>
    ''' A public field rather than a property; XmlSerializer still writes public fields, so Gstn
    ''' travels with the XML sent by AddBrmas.
    ''' </summary>
    Public Gstn As String

    Public Property Brid() As Double
        Get
            Return mvarBrid
        End Get
        Set(ByVal Value As Double)
            mvarBrid = Value
        End Set
    End Property

    Public Property StockCheck() As String
        Get
            Return mvarstockcheck
        End Get
        Set(ByVal Value As String)
            mvarstockcheck = Value
        End Set
    End Property

    Public Property Brcashier As Integer
        Get
            Return mvarBrCashier
        End Get
        Set(value As Integer)
            mvarBrCashier = value
        End Set
    End Property

    ''' <summary>
    ''' GetBrmas leaves this True only when a row was found and every column read succeeded, because
    ''' its catch block resets it to False.
    ''' </summary>
    Public Property BrExists As Boolean
        Get
            Return mvarBrExists
        End Get
        Set(value As Boolean)
            mvarBrExists = value
        End Set
    End Property

    Public Property Breditdata As Short
        Get
            Return mvarBreditdata
        End Get
        Set(value As Short)
            mvarBreditdata = value
        End Set
    End Property

    Public Property Brpl As String
        Get
            Return mvarBrpl
        End Get
        Set(value As String)
            mvarBrpl = value
        End Set
    End Property

    Public Property Brad2 As String
        Get
            Return mvarBrad2
        End Get
        Set(value As String)
            mvarBrad2 = value
        End Set
    End Property

    Public Property Brad1 As String
        Get
            Return mvarBrad1
        End Get
        Set(value As String)
            mvarBrad1 = value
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

    Public Property Brcod As String
        Get
            Return mvarBrcod
        End Get
        Set(value As String)
            mvarBrcod = value
        End Set
    End Property

    Public Property BrAcCode As String
        Get
            Return mvarBrAcCode
        End Get
        Set(value As String)
            mvarBrAcCode = value
        End Set
    End Property
End Class

Public Class ClassBrmasFn

    ''' <summary>
    ''' Serializes the whole object, properties and the Gstn field alike, to an XML string and hands
    ''' it to the service. A False reply only raises a message box; nothing is returned, and an
    ''' exception from the call itself is not caught and reaches the caller.
    ''' </summary>
    Sub AddBrmas(ByVal tblDataObj As ClassBrmas, ByVal Srv As DBService.DBService)

        Dim IsAdded As Boolean

        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(ClassBrmas))
        Dim strWriter As New System.IO.StringWriter()
        serializer.Serialize(strWriter, tblDataObj)
        ' Closing the writer does not discard its text, so ToString below still returns the full
        ' XML.
        strWriter.Close()
        Srv.Url = m_URL
        IsAdded = Srv.fbAddBranch(strWriter.ToString(), m_Constring)

        If IsAdded = False Then
            MessageBox.Show("not added")
        End If
    End Sub

    ''' <summary>
    ''' Builds its own proxy instead of taking one from the caller. On failure the message is shown
    ''' and Dt keeps whatever table the caller passed in.
    ''' </summary>
    Sub GetBranchall(ByRef Dt As DataTable)
        Dim myDs As New DataSet
        Dim Srv As New DBService.DBService

        Try
            Srv.Url = m_URL
            myDs = Srv.fvGetBranchall(m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
            Dt = myDs.Tables(0)
        Catch Ex As Exception
            MessageBox.Show(Ex.Message & Environment.NewLine)
        End Try
    End Sub

    Sub GetBrmas(ByRef Brcod As String, ByVal Brdata As ClassBrmas, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet

        Try
            Srv.Url = m_URL
            ds = Srv.fvGetBrmas(m_Constring, Brcod)

            ' A missing table or column throws and is caught below. The copy then stops part-way,
            ' leaving earlier fields set and BrExists False.
            If ds.Tables(0).Rows.Count > 0 Then
                ' The address, code, name and place fields are trimmed; BrAcCode, StockCheck and
                ' Gstn below are copied without trimming.
                Brdata.Brad1 = Trim(RnullS(ds.Tables(0).Rows(0)("br_ad1")))
                Brdata.Brad2 = Trim(RnullS(ds.Tables(0).Rows(0)("br_ad2")))
                Brdata.Brcod = Trim(RnullS(ds.Tables(0).Rows(0)("br_cod")))
                Brdata.Brnm = Trim(RnullS(ds.Tables(0).Rows(0)("br_nm")))
                Brdata.Brpl = Trim(RnullS(ds.Tables(0).Rows(0)("br_pl")))
                Brdata.Brcashier = CInt(rnull(ds.Tables(0).Rows(0)("br_cashier")))
                Brdata.BrAcCode = RnullS(ds.Tables(0).Rows(0)("br_accod"))
                Brdata.StockCheck = RnullS(ds.Tables(0).Rows(0)("br_stockcheck"))
                Brdata.Gstn = RnullS(ds.Tables(0).Rows(0)("br_gstn"))
                Brdata.Brid = rnull(ds.Tables(0).Rows(0)("br_id"))
                ' The shared branch id is updated before the last three columns are read, so a
                ' failure on one of those still leaves m_Branchid holding this row's id.
                m_Branchid = Brdata.Brid
                Brdata.BrExists = True

                ' These three columns are read after BrExists is set True; if one of them throws,
                ' the catch turns BrExists back to False.
                Brdata.Autoskip = CInt(rnull(ds.Tables(0).Rows(0)("br_skipfields")))
                Brdata.Defaulttyp = CInt(rnull(ds.Tables(0).Rows(0)("br_deftyp")))
                Brdata.Bunit = CInt(rnull(ds.Tables(0).Rows(0)("br_bunit")))

            Else
                Brdata.BrExists = False
            End If

        Catch Ex As Exception
            Brdata.BrExists = False
            MessageBox.Show(Ex.Message & Environment.NewLine)
        End Try
    End Sub
    Function DeleteBrmas(ByVal Cod As String, ByVal Srv As DBService.DBService) As Boolean
        Dim Iret As Integer
        Srv.Url = m_URL
        ' Only a reply of exactly 1 yields True; a reply of 0, 2 or any other number yields False.
        Iret = Srv.fiDeleteBrmas(m_Constring, Cod)
        If Iret = 1 Then '' 1 denotes that record is deleted
            Return True
        Else
            Return False
        End If
    End Function
End Class
End Namespace
