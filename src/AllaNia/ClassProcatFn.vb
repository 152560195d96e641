' Reads and writes category and subcategory records through a DBService web-service proxy, sending
' each record as XML made by serializing a ClassProcat. Each method first points the shared Srv
' proxy at m_URL, and the two insert methods later repoint it row by row. After a successful
' primary insert, Insertdata and ADDSUBCAT replay the same XML against each database listed by
' fvGetUPDMASall and stop at the first replica that fails. Lookups fill a caller-supplied
' ClassProcat or DataTable, and the methods with Try blocks show exceptions in a message box
' instead of rethrowing them.
Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
Public Class ClassProcatFn
    ''' <summary>
    ''' Srv is shared by every method and its Url changes between calls, so each method sets Url
    ''' before its first service call.
    ''' </summary>
    Dim Srv As New DBService.DBService

    Public Sub Insertdata(PrdDataObj As ClassProcat)
        Dim Srlzr As New XmlSerializer(GetType(ClassProcat))
        Dim SwObj As New StringWriter()
        Dim Ds As New DataSet
        Dim Rslt As String
        Dim dss As New DataSet
        Dim CoinfxmlS, Confxml As String
        Dim confStrgs
        CoinfxmlS = ""
        Confxml = ""
        ' The record is serialized once, and the same XML string goes to the primary database and
        ' to every replica; StringWriter.ToString still returns the text after Close.
        Srlzr.Serialize(SwObj, PrdDataObj)
        SwObj.Close()
        Srv.Url = m_URL
        Rslt = Srv.fbAddProCatmas(SwObj.ToString(), m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
        ' Only the result "1" counts as success; any other value shows a message and skips
        ' replication entirely.
        If Rslt <> "1" Then
            MessageBox.Show("not added")
        Else
            Ds = Srv.fvGetUPDMASall(m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
            For Each dataRow As DataRow In Ds.Tables(0).Rows
                ' Each listed row names its own service endpoint, and fsGetCs on that endpoint
                ' returns a pipe-separated server, user and password.
                Srv.Url = Trim(RnullS(dataRow("m_url")))
                CoinfxmlS = Srv.fsGetCs("SERVICE_USER", "SERVICE_KEY")
                confStrgs = Split(CoinfxmlS, "|")
                ' For example, "srv1|u|p" gives "Server=srv1;Initial Catalog=accunit;User
                ' Id=u;Pwd=p"; a reply with fewer than three parts makes the indexing throw, and
                ' nothing here catches it.
                Confxml = "Server=" + confStrgs(0) + ";Initial Catalog=accunit;User Id=" + confStrgs(1) + ";Pwd=" + confStrgs(2)
                dss = Srv.fvGetUPDMASCS(Confxml, CInt(rnull(dataRow("M_FIRMCOD"))), CInt(rnull(dataRow("M_YEARCOD"))), "SERVICE_USER", "SERVICE_PASSWORD")
                ' If no row matches the firm and year codes, this replica is skipped without any
                ' message.
                If dss.Tables(0).Rows.Count > 0 Then
                    Confxml = "Server=" + Trim(RnullS(dss.Tables(0).Rows(0).Item("yr_server"))) + ";Initial Catalog=" + Trim(RnullS(dss.Tables(0).Rows(0).Item("i_data"))) + ";User Id=sa;Pwd=" + Trim(RnullS(dss.Tables(0).Rows(0).Item("yr_pwd")))
                    Rslt = Srv.fbAddProCatmas(SwObj.ToString(), Confxml, "SERVICE_USER", "SERVICE_PASSWORD")
                    If Rslt <> "1" Then
                        MessageBox.Show("not added IN OTHER DATABASE")
                        ' Leaving here stops the loop, so replicas already updated keep the record
                        ' and later ones never receive it.
                        Exit Sub
                    End If
                End If

            Next
        End If

    End Sub
    ''' <summary>
    ''' Follows the same primary-then-replicas flow as Insertdata, but calls fbAddProSUBCatmas and
    ''' passes Bs and Edit through unchanged to every target.
    ''' </summary>
    Public Sub ADDSUBCAT(PrdDataObj As ClassProcat, Bs As String, Edit As Integer)
        Dim Srlzr As New XmlSerializer(GetType(ClassProcat))
        Dim SwObj As New StringWriter()
        Dim Ds As New DataSet
        Dim Rslt As String
        Dim dss As New DataSet
        Dim CoinfxmlS, Confxml As String
        Dim confStrgs
        CoinfxmlS = ""
        Confxml = ""
        Srlzr.Serialize(SwObj, PrdDataObj)
        SwObj.Close()
        Srv.Url = m_URL
        Rslt = Srv.fbAddProSUBCatmas(SwObj.ToString(), Bs, m_Constring, Edit, "SERVICE_USER", "SERVICE_PASSWORD")
        If Rslt <> "1" Then
            MessageBox.Show("not added")
        Else
            Ds = Srv.fvGetUPDMASall(m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
            For Each dataRow As DataRow In Ds.Tables(0).Rows
                Srv.Url = Trim(RnullS(dataRow("m_url")))
                CoinfxmlS = Srv.fsGetCs("SERVICE_USER", "SERVICE_KEY")
                confStrgs = Split(CoinfxmlS, "|")
                Confxml = "Server=" + confStrgs(0) + ";Initial Catalog=accunit;User Id=" + confStrgs(1) + ";Pwd=" + confStrgs(2)
                dss = Srv.fvGetUPDMASCS(Confxml, CInt(rnull(dataRow("M_FIRMCOD"))), CInt(rnull(dataRow("M_YEARCOD"))), "SERVICE_USER", "SERVICE_PASSWORD")
                If dss.Tables(0).Rows.Count > 0 Then
                    Confxml = "Server=" + Trim(RnullS(dss.Tables(0).Rows(0).Item("yr_server"))) + ";Initial Catalog=" + Trim(RnullS(dss.Tables(0).Rows(0).Item("i_data"))) + ";User Id=sa;Pwd=" + Trim(RnullS(dss.Tables(0).Rows(0).Item("yr_pwd")))
                    Rslt = Srv.fbAddProSUBCatmas(SwObj.ToString(), Bs, Confxml, Edit, "SERVICE_USER", "SERVICE_PASSWORD")
                    If Rslt <> "1" Then
                        MessageBox.Show("not added IN OTHER DATABASE")
                        Exit Sub
                    End If
                End If

            Next
        End If

    End Sub
    ''' <summary>
    ''' Returns the raw service result to the caller and does no replication.
    ''' </summary>
    Public Function InsertdataGRCT(PrdDataObj As ClassProcat) As String
        Dim Srlzr As New XmlSerializer(GetType(ClassProcat))
        Dim SwObj As New StringWriter()

        Dim Rslt As String
        Srlzr.Serialize(SwObj, PrdDataObj)
        SwObj.Close()
        Srv.Url = m_URL
        Rslt = Srv.fbAddSGMASGrct(SwObj.ToString(), m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")

        Return Rslt
    End Function

    Public Function GETNEWCODE() As String
        Srv.Url = m_URL
        Dim Nwcod As String
        Nwcod = Srv.fSGetNewSGcode(m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
        Return Nwcod

    End Function

    ''' <summary>
    ''' Only the first returned row is read; Cucod is never reassigned despite being ByRef.
    ''' </summary>
    Public Sub GetProCatMas(ByRef Cucod As String, proddata As ClassProcat)
        Dim Ds As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetProCatmas(m_Constring, Cucod, "SERVICE_USER", "SERVICE_PASSWORD")
            If Ds.Tables(0).Rows.Count > 0 Then
                proddata.cCAT_cod = RnullS(Ds.Tables(0).Rows(0).Item("sg_cod"))
                proddata.cCAT_nm = RnullS(Ds.Tables(0).Rows(0).Item("sg_nm"))
                proddata.CCAT_RPER = rnull(Ds.Tables(0).Rows(0).Item("sg_RPER"))
                proddata.CCAT_WPER = rnull(Ds.Tables(0).Rows(0).Item("sg_WPER"))
                proddata.CCAT_CPER = rnull(Ds.Tables(0).Rows(0).Item("sg_CPER"))
                proddata.CCAT_NPER = rnull(Ds.Tables(0).Rows(0).Item("sg_NPER"))
                proddata.Sgid = rnull(Ds.Tables(0).Rows(0).Item("sg_id"))
                proddata.cCAT_exist = True
            Else
                ' cCAT_exist is cleared both when no row is found and in the catch, so callers can
                ' rely on it after any call.
                proddata.cCAT_exist = False
            End If
        Catch ex As Exception
            proddata.cCAT_exist = False
            MessageBox.Show(ex.Message + Environment.NewLine)

        End Try
    End Sub
    ''' <summary>
    ''' The first row of table 0 fills the subcategory fields, and table 1 is handed back through
    ''' Bdt.
    ''' </summary>
    Public Sub GetProsubCatMas(ByRef Cucod As String, ByRef Bdt As DataTable, proddata As ClassProcat)
        Dim Ds As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetSUBCAT(m_Constring, Cucod, "SERVICE_USER", "SERVICE_PASSWORD")
            If Ds.Tables(0).Rows.Count > 0 Then
                proddata.CSC_COD = RnullS(Ds.Tables(0).Rows(0).Item("sc_cod"))
                proddata.CSC_NM = RnullS(Ds.Tables(0).Rows(0).Item("sC_nm"))
                proddata.CSC_ID = rnull(Ds.Tables(0).Rows(0).Item("sC_id"))
                proddata.CSCEXISTS = True
            Else
                proddata.CSCEXISTS = False
            End If

            ' Bdt is replaced even when no subcategory row was found, so a second table must be
            ' present whenever the call succeeds.
            Bdt = Ds.Tables(1)
        Catch ex As Exception

            ' Unlike GetProCatMas, an exception leaves CSCEXISTS and Bdt as they were before the
            ' call.
            MessageBox.Show(ex.Message + Environment.NewLine)

        End Try
    End Sub



    ''' <summary>
    ''' True only when the service reports exactly one.
    ''' </summary>
    Public Function DeleteData(Cucod As String) As Boolean
        Dim Rslt As Integer
        Srv.Url = m_URL
        Rslt = Srv.fiDeletePromas(m_Constring, Cucod, "SERVICE_USER", "SERVICE_PASSWORD")
        If Rslt = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Sends the four percentages in the order R, W, C, N and returns the service's integer without
    ''' interpreting it.
    ''' </summary>
    Public Function UpdateRate(Cucod As String, Rper As Double, Wper As Double, Cper As Double, Nper As Double) As Integer
        Dim Rslt As Integer
        Srv.Url = m_URL
        Rslt = Srv.fiUPdatGrprates(m_Constring, Cucod, Rper, Wper, Cper, Nper, "SERVICE_USER", "SERVICE_PASSWORD")

        Return Rslt
    End Function
    Public Sub GetGrpList(ByRef Dttbl As DataTable)
        Dim Ds As New DataSet

        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetSubgroupLIst(m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")


            ' Dttbl is replaced only on success; on an exception the caller's table stays as it
            ' was.
            Dttbl = Ds.Tables(0)


        Catch ex As Exception

            MessageBox.Show(ex.Message + Environment.NewLine)

        End Try
    End Sub

End Class
End Namespace
