' Saves a ClassCHEmas record by serializing it to XML and passing it to the caller's DBService. It
' also loads a record by code, copying the first returned row's CH_ columns into a ClassCHEmas and
' setting EXISTS. Both methods use m_Constring and leave the service URL to the caller.
Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
Public Class ClassCH_CHEFn
    Public Sub Add_CHE(ByVal tblDataObj As ClassCHEmas, ByVal Srv As DBService.DBService)
        Dim xs As New XmlSerializer(GetType(ClassCHEmas))
        Dim sw As New StringWriter
        xs.Serialize(sw, tblDataObj)
        ' Closing first is harmless, because StringWriter.ToString still returns the written XML
        ' after Close.
        sw.Close()
        Dim bOk As Boolean
        bOk = Srv.fbADD_CHE(sw.ToString(), m_Constring)
        If bOk = False Then
            MessageBox.Show("not saved")
        End If
    End Sub
    Public Sub GET_CHE(ByRef CH_cod As String, ByVal CHdata As ClassCHEmas, ByVal Srv As DBService.DBService)
        Dim Ds As New DataSet
        Try

            Ds = Srv.fvGET_CHE(m_Constring, CH_cod)
            If Ds.Tables(0).Rows.Count > 0 Then
                CHdata.VOUNO = Val(rnull(Ds.Tables(0).Rows(0)("CH_VN")))
                ' CH_DT and CH_CHDT are assigned without null handling, so a DBNull in either
                ' throws. The Catch below reports it, CHdata stays partly filled, and EXISTS keeps
                ' its earlier value.
                CHdata.DT = Ds.Tables(0).Rows(0)("CH_DT")
                CHdata.CHENO = Trim(RnullS(Ds.Tables(0).Rows(0)("CH_CHN")))
                CHdata.CHEDATE = Ds.Tables(0).Rows(0)("CH_CHDT")
                CHdata.BANKCODE = Trim(RnullS(Ds.Tables(0).Rows(0)("CH_OBC")))
                CHdata.TYPE = Trim(RnullS(Ds.Tables(0).Rows(0)("CH_TYP")))
                CHdata.PARTY = Trim(RnullS(Ds.Tables(0).Rows(0)("CH_COD")))
                CHdata.AMOUNT = Val(rnull(Ds.Tables(0).Rows(0)("CH_AMT")))
                CHdata.BANKNAME = Trim(RnullS(Ds.Tables(0).Rows(0)("CH_BN")))
                CHdata.BRANCH = Trim(RnullS(Ds.Tables(0).Rows(0)("CH_BR")))
                CHdata.BANKCODE1 = Trim(RnullS(Ds.Tables(0).Rows(0)("CH_BNK")))
                CHdata.BRANCHCODE = Trim(RnullS(Ds.Tables(0).Rows(0)("CH_bc")))
                CHdata.EXISTS = True
            Else
                CHdata.EXISTS = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
End Class
End Namespace
