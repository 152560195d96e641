' ClassCompopack is a property bag of codes, names, dates and numeric fields. ClassCombopackFn
' saves and loads it through a DBService it creates itself and points at m_URL before each call.
' Insertdata serializes the object to XML and sends it with its Tdet text and m_LogedinUser.
' Getcombopack reads by Pmcod, copies the first row's co_ and pm_nm columns into the object, sets
' TrhExists and returns TempDs's first table in Dt.
Imports System.IO
Imports System.Xml.Serialization

#Region "ClassCompoPack"
Namespace allaNia
''' <summary>
''' Every property here has a public getter and setter, so all of them reach the XML on save.
''' TrhQty, TrhTps, Trhbc and TrhBrnm are serialized but never filled by Getcombopack.
''' </summary>
Public Class ClassCompopack


    Private M_Trhpmcod As String
    Private M_Trhbc As String
    Private M_Tdet As String
    Private M_TrhExists As Boolean


    Private M_TrhQty As Double
    Private M_Pmnm As String
    Private M_Brnm As String
    Private M_TrhNrt As Double
    Private M_TrhSrt As Double
    Private M_TrhMrp As Double
    Private M_trhTps As Double
    Private M_trhDtf As Date
    Private M_TrhDtt As Date


    Public Property TrhDtt() As Date
        Get
            TrhDtt = M_TrhDtt
        End Get
        Set(ByVal value As Date)
            M_TrhDtt = value
        End Set
    End Property

    Public Property TrhDtf() As Date
        Get
            TrhDtf = M_trhDtf
        End Get
        Set(ByVal value As Date)
            M_trhDtf = value
        End Set
    End Property

    Public Property TrhTps() As Double
        Get
            TrhTps = M_trhTps
        End Get
        Set(ByVal value As Double)
            M_trhTps = value
        End Set
    End Property

    Public Property TrhMrp() As Double
        Get
            TrhMrp = M_TrhMrp
        End Get
        Set(ByVal value As Double)
            M_TrhMrp = value
        End Set
    End Property
    Public Property TrhSrt() As Double
        Get
            TrhSrt = M_TrhSrt
        End Get
        Set(ByVal value As Double)
            M_TrhSrt = value
        End Set
    End Property
    Public Property TrhNrt() As Double
        Get
            TrhNrt = M_TrhNrt
        End Get
        Set(ByVal value As Double)
            M_TrhNrt = value
        End Set
    End Property

    Public Property TrhQty() As Double
        Get
            TrhQty = M_TrhQty
        End Get
        Set(ByVal value As Double)
            M_TrhQty = value
        End Set
    End Property

    Public Property TrhBrnm() As String
        Get
            TrhBrnm = M_Brnm
        End Get
        Set(ByVal value As String)
            M_Brnm = value
        End Set
    End Property

    Public Property TrhPmnm() As String
        Get
            TrhPmnm = M_Pmnm
        End Get
        Set(ByVal value As String)
            M_Pmnm = value
        End Set
    End Property
    
    Public Property Tdet() As String
        Get
            Tdet = M_Tdet
        End Get
        Set(ByVal value As String)
            M_Tdet = value
        End Set
    End Property
    
    Public Property TrhExists() As Boolean
        Get
            TrhExists = M_TrhExists
        End Get
        Set(ByVal value As Boolean)
            M_TrhExists = value
        End Set
    End Property

    Public Property TrhPmcod() As String
        Get
            TrhPmcod = M_Trhpmcod
        End Get
        Set(ByVal value As String)
            M_Trhpmcod = value
        End Set
    End Property
    Public Property Trhbc() As String
        Get
            Trhbc = M_Trhbc
        End Get
        Set(ByVal value As String)
            M_Trhbc = value
        End Set
    End Property

End Class
Public Class ClassCombopackFn
    Dim Srv As New DBService.DBService
    Public Sub Insertdata(ByVal SpRctObj As ClassCompopack)
        Dim xs As New XmlSerializer(GetType(ClassCompopack))
        Dim sw As New StringWriter
        xs.Serialize(sw, SpRctObj)
        sw.Close()
        Srv.Url = m_URL
        Dim Vounb As Double
        ' Tdet goes to the service twice: inside the XML as a property and as its own argument,
        ' alongside m_LogedinUser.
        Vounb = Srv.fbAddCombopack(sw.ToString(), m_Constring, SpRctObj.Tdet, m_LogedinUser)
        If Vounb = False Then
            MessageBox.Show("not added")
        End If
    End Sub

    ''' <summary>
    ''' Pmcod is ByRef but is never reassigned here.
    ''' </summary>
    Public Sub Getcombopack(ByRef Pmcod As String, ByVal Rctdata As ClassCompopack, ByRef Dt As DataTable)
        Dim Rctds As New DataSet
        Dim TempDs As New DataSet
        Try
            Srv.Url = m_URL
            Rctds = Srv.fvGetCOMBOPACK(m_Constring, Pmcod, TempDs)
            If Rctds.Tables(0).Rows.Count > 0 Then
                Rctdata.TrhPmcod = RnullS(Rctds.Tables(0).Rows(0)("co_pmcod"))
                ' co_dtf and co_dtt are assigned straight to Date properties, so a DBNull in
                ' either throws. The Catch below reports it, and TrhExists and Dt keep their prior
                ' values.
                Rctdata.TrhDtf = Rctds.Tables(0).Rows(0)("co_dtf")
                Rctdata.TrhDtt = Rctds.Tables(0).Rows(0)("co_dtt")
                Rctdata.TrhNrt = rnull(Rctds.Tables(0).Rows(0)("co_nrt"))
                Rctdata.TrhSrt = rnull(Rctds.Tables(0).Rows(0)("co_srt"))
                Rctdata.TrhMrp = rnull(Rctds.Tables(0).Rows(0)("co_mrp"))
                Rctdata.TrhPmnm = RnullS(Rctds.Tables(0).Rows(0)("pm_nm"))

                ' TrhExists tells callers whether the fields above were filled; when it is False
                ' they keep their earlier values.
                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
            End If
            ' Dt comes from TempDs, not Rctds, and is set whether or not a row was found. If
            ' TempDs holds no table, the Catch reports the error.
            Dt = TempDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

End Class
End Namespace
#End Region
