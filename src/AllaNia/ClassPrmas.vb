' Holds one record keyed by Prcod and passes it to and from the database service, with the caller
' supplying the DBService instance. Add_Profit serializes a ClassPrmas to XML and sends the text.
' Get_Profit copies the first returned row into a ClassPrmas and sets PrExists. Del_profit turns
' the service's integer reply into a Boolean. This code never sets the service's Url.
Namespace allaNia
<Serializable()> _
Public Class ClassPrmas
    Private mvarprcod As String
    Private mvarPrnm As String
    Private mvarPrsn As Integer
    ''' <summary>
    ''' Get_Profit never sets Preditdata, so after a read it keeps whatever value the caller gave
    ''' it.
    ''' </summary>
    Private mvarPreditdata As Short
    Private mvarPrExists As Boolean
    Public Property Prid() As Double
        Get
            Return mvarprid
        End Get
        Set(ByVal Value As Double)
            mvarprid = Value
        End Set
    End Property
    Private mvarprid As Double
    Public Property Prcod() As String
        Get
            Return mvarprcod
        End Get
        Set(ByVal Value As String)
            mvarprcod = Value
        End Set
    End Property


    Public Property Prnm() As String
        Get
            Return mvarPrnm
        End Get
        Set(ByVal Value As String)
            mvarPrnm = Value
        End Set
    End Property

    Public Property Prsn() As Integer
        Get
            Return mvarPrsn
        End Get
        Set(ByVal Value As Integer)
            mvarPrsn = Value
        End Set
    End Property

    Public Property Preditdata() As Short
        Get
            Return mvarPreditdata
        End Get
        Set(ByVal Value As Short)
            mvarPreditdata = Value
        End Set
    End Property


    Public Property PrExists() As Boolean
        Get
            Return mvarPrExists
        End Get
        Set(ByVal Value As Boolean)
            mvarPrExists = Value
        End Set
    End Property


End Class
Public Class ClassPrmasFn
    Public Sub Add_Profit(ByVal tblDataObj As ClassPrmas, Srv As DBService.DBService)
        Dim x As System.Xml.Serialization.XmlSerializer
        Dim strm As System.IO.StringWriter
        Dim b As Boolean
        ' Every public read/write property, including Preditdata and PrExists, ends up in the XML
        ' sent to the service.
        x = New System.Xml.Serialization.XmlSerializer(GetType(ClassPrmas))
        strm = New System.IO.StringWriter
        x.Serialize(strm, tblDataObj)
        strm.Close()
        b = Srv.fbAdd_PROFIT(strm.ToString(), m_Constring)
        ' A False reply only shows a message. The caller gets no result back, and exceptions from
        ' the call are not caught.
        If b = False Then
            MessageBox.Show("not added")
        End If
    End Sub
    Public Sub Get_Profit(ByRef Prcod As String, ByVal prdata As ClassPrmas, Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            ds = Srv.fvGet_PROFIT(m_Constring, Prcod)
            ' Only the first row of the first table is used. If an exception occurs, the error is
            ' shown, prdata keeps any fields already copied, and PrExists is left unchanged.
            If ds.Tables(0).Rows.Count > 0 Then
                prdata.Prcod = Trim(RnullS(ds.Tables(0).Rows(0).Item("pr_cod")))
                prdata.Prnm = Trim(RnullS(ds.Tables(0).Rows(0).Item("pr_nm")))
                prdata.Prsn = rnull(ds.Tables(0).Rows(0).Item("pr_sn"))
                prdata.Prid = rnull(ds.Tables(0).Rows(0).Item("pr_id"))
                prdata.PrExists = True
            Else
                prdata.PrExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)
        End Try
    End Sub
    Public Function Del_profit(ByVal Cod As String, Srv As DBService.DBService) As Boolean
        Dim a As Integer
        a = Srv.fiDel_PROFIT(m_Constring, Cod)
        ' Only a reply of exactly 1 counts as success. A reply of 0, 2 or any negative number
        ' returns False.
        If a = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class

End Namespace
