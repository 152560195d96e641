' Holds company master data in ClassCompany and sends it through a DBService in ClassCompanyFn.
' Insertdata and ADD_COMSUP first write to the main database named by m_Constring. On success they
' walk every row from fvGetUPDMASall, point the service at that row's URL, build a connection
' string for that row's firm and year database, and repeat the same write there. Those loops leave
' Srv.Url on the last row's address, so every method resets it to m_URL before calling the
' service.
Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
Public Class ClassCompany
    ''' <summary>
    ''' This field is private, so XmlSerializer leaves it out when a ClassCompany is serialized;
    ''' each instance still creates its own service object.
    ''' </summary>
    Private Srv As New DBService.DBService

    Private CM_NM As String
    Private CM_exist As Boolean
    Private CM_COD As String
    Private CM_SF As String
    Private CM_RCK As String
    Private CM_LOC As String
    Private CM_EDIT As Int32
    Private mvarComsup As String
    Private MVARCmid As Double
    Public Property Cmid() As Double
        Get
            Cmid = MVARCmid
        End Get
        Set(ByVal value As Double)
            MVARCmid = value
        End Set
    End Property
    Public Property Comsup() As String
        Get
            Comsup = mvarComsup
        End Get
        Set(ByVal value As String)
            mvarComsup = value
        End Set
    End Property
    Public Property CCM_LOC() As String
        Get
            CCM_LOC = CM_LOC
        End Get
        Set(ByVal value As String)
            CM_LOC = value
        End Set
    End Property
    Public Property CCM_RCK() As String
        Get
            CCM_RCK = CM_RCK
        End Get
        Set(ByVal value As String)
            CM_RCK = value
        End Set
    End Property
    Public Property CCM_SF() As String
        Get
            CCM_SF = CM_SF
        End Get
        Set(ByVal value As String)
            CM_SF = value
        End Set
    End Property
    Public Property CCM_NM() As String
        Get
            CCM_NM = CM_NM
        End Get
        Set(ByVal value As String)
            CM_NM = value
        End Set
    End Property
    Public Property CCM_COD() As String
        Get
            CCM_COD = CM_COD
        End Get
        Set(ByVal value As String)
            CM_COD = value
        End Set
    End Property
    Public Property CCM_EXIST() As Boolean
        Get
            CCM_EXIST = CM_exist
        End Get
        Set(ByVal value As Boolean)
            CM_exist = value
        End Set
    End Property

    Public Property CCM_EDIT() As Int32
        Get
            CCM_EDIT = CM_EDIT
        End Get
        Set(ByVal value As Int32)
            CM_EDIT = value
        End Set
    End Property
End Class

Public Class ClassCompanyFn
    Private Srv As New DBService.DBService
    Public Sub Insertdata(ByVal AilDataObj As ClassCompany)
        Dim xs As New XmlSerializer(GetType(ClassCompany))
        Dim sw As New StringWriter
        Dim oUpdMasDs As New DataSet
        Dim oupmas As New DataSet
        Dim str As String = ""
        Dim CompStr As String = ""
        xs.Serialize(sw, AilDataObj)
        sw.Close()
        Srv.Url = m_URL
        Dim bOk As Boolean
        bOk = Srv.fbADD_COMMAS(sw.ToString(), m_Constring, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        ' When the main write fails nothing is copied elsewhere; the loop runs only after the main
        ' database has accepted the record.
        If bOk = False Then
            MessageBox.Show("not added")
        Else
            oUpdMasDs = Srv.fvGetUPDMASall(m_Constring, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
            For Each row As DataRow In oUpdMasDs.Tables(0).Rows
                Srv.Url = Trim(RnullS(row("m_url")))
                str = Srv.fsGetCs("YOUR_SERVICE_USER", "YOUR_CS_KEY")

                ' str must hold at least three '|'-separated parts (server, user, password). For
                ' example, 'S1|u|p' gives 'Server=S1;Initial Catalog=accunit;User Id=u;Pwd=p'.
                ' Fewer parts make ConStr(2) throw, and this method has no Try to catch it.
                Dim ConStr As Array = Split(str, "|")
                CompStr = "Server=" & ConStr(0) & ";Initial Catalog=accunit;User Id=" & ConStr(1) & ";Pwd=" & ConStr(2)
                ' Looks up the row's M_FIRMCOD and M_YEARCOD in the accunit catalog to find the
                ' server and catalog for that firm and year.
                oupmas = Srv.fvGetUPDMASCS(CompStr, rnull(row("M_FIRMCOD")), rnull(row("M_YEARCOD")), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                ' With no match the row is skipped silently, and the loop moves on to the next
                ' URL.
                If oupmas.Tables(0).Rows.Count > 0 Then
                    ' The second connection string is built from that row's yr_server, i_data and
                    ' yr_pwd columns and replaces the accunit one.
                    CompStr = "Server=" & Trim(RnullS(oupmas.Tables(0).Rows(0)("yr_server"))) & ";Initial Catalog=" & Trim(RnullS(oupmas.Tables(0).Rows(0)("i_data"))) & ";User Id=sa;Pwd=" & Trim(RnullS(oupmas.Tables(0).Rows(0)("yr_pwd")))
                    bOk = Srv.fbADD_COMMAS(sw.ToString(), CompStr, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                    If bOk = False Then
                        MessageBox.Show("not added IN OTHER DATABASE")
                        ' The first failing copy ends the loop, so later rows get no copy. Copies
                        ' already written, including the main one, stay in place.
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Writes the serialized company to the main database only, with no copy loop, and returns the
    ''' service's result as a string.
    ''' </summary>
    Public Function InsertdataGRCT(ByVal AilDataObj As ClassCompany) As String
        Dim xs As New XmlSerializer(GetType(ClassCompany))
        Dim sw As New StringWriter
        xs.Serialize(sw, AilDataObj)
        sw.Close()
        Srv.Url = m_URL
        InsertdataGRCT = Srv.fbAddCOMMASGrct(sw.ToString(), m_Constring, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
    End Function
    Public Sub ADD_COMSUP(ByVal ComSupDataObj As ClassCompany)
        Dim xs As New XmlSerializer(GetType(ClassCompany))
        Dim sw As New StringWriter
        Dim oUpdMasDs As New DataSet
        Dim oupmas As New DataSet
        Dim str As String = ""
        Dim CompStr As String = ""
        xs.Serialize(sw, ComSupDataObj)
        sw.Close()
        Dim bOk As Boolean
        Srv.Url = m_URL
        ' Sends only CCM_COD and Comsup, not the XML, to the main database. The loop below repeats
        ' this call for each firm and year database and stops at the first failure, as Insertdata
        ' does.
        bOk = Srv.fbADD_COMSUP(m_Constring, ComSupDataObj.CCM_COD, ComSupDataObj.Comsup, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        If bOk = False Then
            MessageBox.Show("not added")
        Else
            oUpdMasDs = Srv.fvGetUPDMASall(m_Constring, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
            For Each row As DataRow In oUpdMasDs.Tables(0).Rows
                Srv.Url = Trim(RnullS(row("m_url")))
                str = Srv.fsGetCs("YOUR_SERVICE_USER", "YOUR_CS_KEY")

                Dim ConStr As Array = Split(str, "|")
                CompStr = "Server=" & ConStr(0) & ";Initial Catalog=accunit;User Id=" & ConStr(1) & ";Pwd=" & ConStr(2)
                oupmas = Srv.fvGetUPDMASCS(CompStr, rnull(row("M_FIRMCOD")), rnull(row("M_YEARCOD")), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                If oupmas.Tables(0).Rows.Count > 0 Then
                    CompStr = "Server=" & Trim(RnullS(oupmas.Tables(0).Rows(0)("yr_server"))) & ";Initial Catalog=" & Trim(RnullS(oupmas.Tables(0).Rows(0)("i_data"))) & ";User Id=sa;Pwd=" & Trim(RnullS(oupmas.Tables(0).Rows(0)("yr_pwd")))
                    bOk = Srv.fbADD_COMSUP(CompStr, ComSupDataObj.CCM_COD, ComSupDataObj.Comsup, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                    If bOk = False Then
                        MessageBox.Show("not added IN OTHER DATABASE")
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Dt is taken from the first table of TempDs after the call. If TempDs has no table, Tables(0)
    ''' throws, the Catch reports it, and Dt is left as it was.
    ''' </summary>
    Public Sub GetCOMSUP(ByRef Cucod As String, ByVal Cusdata As ClassCompany, ByRef Dt As DataTable)
        Dim Cusds As New DataSet
        Dim TempDs As New DataSet
        Try
            Srv.Url = m_URL
            Cusds = Srv.fvGetCOMSUP(m_Constring, Cucod, TempDs, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
            Dt = TempDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the first matching row into CMldata and sets CCM_EXIST. On an exception CCM_EXIST is
    ''' not touched, so a caller reusing the object may see an older value.
    ''' </summary>
    Public Sub GetComMas(ByRef Cucod As String, ByVal CMldata As ClassCompany)
        Dim CMLds As New DataSet
        Try
            Srv.Url = m_URL
            CMLds = Srv.fvGetComMas(m_Constring, Cucod, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
            If CMLds.Tables(0).Rows.Count > 0 Then
                CMldata.CCM_COD = RnullS(CMLds.Tables(0).Rows(0)("CM_cod"))
                CMldata.CCM_NM = RnullS(CMLds.Tables(0).Rows(0)("CM_nm"))
                CMldata.CCM_SF = RnullS(CMLds.Tables(0).Rows(0)("CM_sf"))
                CMldata.CCM_RCK = RnullS(CMLds.Tables(0).Rows(0)("CM_rck"))
                CMldata.CCM_LOC = RnullS(CMLds.Tables(0).Rows(0)("CM_loc"))
                CMldata.Cmid = rnull(CMLds.Tables(0).Rows(0)("CM_id"))
                CMldata.CCM_EXIST = True
            Else
                CMldata.CCM_EXIST = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the service reports exactly 1; 0 or any other count gives False.
    ''' </summary>
    Public Function DeleteData(ByVal Cucod As String) As Boolean
        Dim i As Integer
        Srv.Url = m_URL
        i = Srv.fiDeleteCommas(m_Constring, Cucod, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        If i = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns the code produced by the service; no code is generated locally.
    ''' </summary>
    Public Function GETNEWCODE() As String
        Srv.Url = m_URL
        GETNEWCODE = Srv.fSGetNewCOMcode(m_Constring, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
    End Function

  
End Class
End Namespace
