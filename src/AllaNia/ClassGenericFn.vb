' Sends ClassGeneric records to a web service and reads them back. Insertdata and Insertdatagrct
' serialize the object to an XML string and pass it to the service; GetGenMas fills a
' caller-supplied object from the first returned row; GETNEWCODE and DeleteData are single calls.
' Every method first points the shared Srv proxy at m_URL, because Insertdata repoints that same
' proxy at other URLs while it loops.
Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
Public Class ClassGenericFn
    Dim Srv As New DBService.DBService
    Sub Insertdata(ByVal GenDataObj As ClassGeneric)
        Dim serializer As New XmlSerializer(GetType(ClassGeneric))
        Dim ms As New StringWriter

        Dim Results, ILink As String
        Dim InsStatus As Boolean

        Dim UpdYrDt_TB, UpdYrDt_TB_O As New DataSet
        Results = ""
        ILink = ""
        serializer.Serialize(ms, GenDataObj)
        ' StringWriter keeps its text after Close, so ms.ToString is reused unchanged for every
        ' database below.
        ms.Close()

        Srv.Url = m_URL
        ' The primary database goes first; if it fails, none of the other databases are tried.
        InsStatus = Srv.fbAddGenmas(ms.ToString, m_Constring, "<service-user>", "<service-password>")
        If Not InsStatus Then
            MessageBox.Show("not added")
            Return
        End If
        ' Each row names another service URL plus the firm and year codes to look up there.
        UpdYrDt_TB = Srv.fvGetUPDMASall(m_Constring, "<service-user>", "<service-password>")
        For Each iRow As DataRow In UpdYrDt_TB.Tables(0).Rows
            Srv.Url = Trim(RnullS(iRow("m_url")))
            Results = Srv.fsGetCs("<service-user>", "<service-key>")
            ' The reply is split on '|' into server, user and password in that order; a reply with
            ' fewer than three parts raises IndexOutOfRangeException.
            Dim Const_str = Split(Results, "|")
            ILink = ("Server=" + Const_str(0) + ";Initial Catalog=accunit;User Id=" + Const_str(1) + ";Pwd=" + Const_str(2))
            UpdYrDt_TB_O = Srv.fvGetUPDMASCS(ILink, rnull(iRow("M_FIRMCOD")), rnull(iRow("M_YEARCOD")), "<service-user>", "<service-password>")
            ' Rows with no match are skipped without a message; a match supplies the server,
            ' catalog and password of the target database.
            If UpdYrDt_TB_O.Tables(0).Rows.Count > 0 Then
                ILink = "Server=" + Trim(RnullS(UpdYrDt_TB_O.Tables(0).Rows(0).Item("yr_server"))) + ";Initial Catalog=" + Trim(RnullS(UpdYrDt_TB_O.Tables(0).Rows(0).Item("i_data"))) + ";User Id=sa;Pwd=" + Trim(RnullS(UpdYrDt_TB_O.Tables(0).Rows(0).Item("yr_pwd")))
                InsStatus = Srv.fbAddGenmas(ms.ToString, ILink, "<service-user>", "<service-password>")
                ' Stops at the first failure, so databases later in the list miss the record while
                ' earlier ones already hold it.
                If Not InsStatus Then
                    MessageBox.Show("not added IN OTHER DATABASE")
                    Return
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Single call to the primary database; the service's string result is returned instead of
    ''' shown.
    ''' </summary>
    Function Insertdatagrct(ByVal GenDataObj As ClassGeneric) As String
        Dim serializer As New XmlSerializer(GetType(ClassGeneric))
        Dim ms As New StringWriter

        Dim Results As String

        serializer.Serialize(ms, GenDataObj)
        ms.Close()

        Srv.Url = m_URL
        Results = Srv.fbAddGenmasGrct(ms.ToString, m_Constring, "<service-user>", "<service-password>")
        Return Results
    End Function
    ''' <summary>
    ''' Cucod is passed ByRef but never changed. After an exception, cge_exist is set to False;
    ''' the other fields of gendata keep their earlier values.
    ''' </summary>
    Sub GetGenMas(ByRef Cucod As String, ByVal gendata As ClassGeneric)
        Dim ds As New DataSet

        Try
            Srv.Url = m_URL
            ds = Srv.fvGetGenmas(m_Constring, Cucod, "<service-user>", "<service-password>")
            If ds.Tables(0).Rows.Count > 0 Then
                gendata.cge_cod = RnullS(ds.Tables(0).Rows(0).Item("ge_cod"))
                gendata.cge_nm = RnullS(ds.Tables(0).Rows(0).Item("ge_nm"))
                gendata.cge_ol = rnull(ds.Tables(0).Rows(0).Item("ge_ol"))
                gendata.cge_id = rnull(ds.Tables(0).Rows(0).Item("ge_ID"))
                gendata.cge_exist = True
            Else
                gendata.cge_exist = False
            End If
        Catch ex As Exception
            gendata.cge_exist = False
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    Function GETNEWCODE() As String
        Srv.Url = m_URL
        Return Srv.fSGetNewgmcode(m_Constring, "<service-user>", "<service-password>")
    End Function
    ''' <summary>
    ''' True only when the service reports exactly one row deleted; zero or several give False.
    ''' </summary>
    Function DeleteData(ByVal Cucod As String) As Boolean
        Srv.Url = m_URL
        Dim Count As Integer = Srv.fiDeleteGenmas(m_Constring, Cucod, "<service-user>", "<service-password>")
        If Count = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
End Class
End Namespace
