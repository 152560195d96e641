Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Tax master calls for ClassPTxmas (classptxmas.vb); the tax percentage is the key. Keeps its own
''' service instance and points it at m_URL on every call.
''' </summary>
Public Class ClassPTxMasFn
    ''' <summary>
    ''' One service instance per ClassPTxMasFn object, shared by all three methods. Each method sets
    ''' its Url first.
    ''' </summary>
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Only the first row is read. On an exception Txdata keeps its earlier values, Txexists
    ''' included.
    ''' </summary>
    Public Sub GetPTxMas(ByVal Txper As Double, ByVal Txdata As ClassPTxmas)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetPTxmas(m_Constring, Txper, "SERVICE_USER", "SERVICE_PASSWORD")
            ' Text columns are trimmed, while tx_per and the two ast percentages go through rnull.
            ' Txper is therefore overwritten with the stored value.
            If ds.Tables(0).Rows.Count > 0 Then
                Txdata.TxCod = Trim(RnullS(ds.Tables(0).Rows(0)("tx_cod")))
                Txdata.Txnm = Trim(RnullS(ds.Tables(0).Rows(0)("tx_nm")))
                Txdata.Txper = rnull(ds.Tables(0).Rows(0)("tx_per"))
                Txdata.Txsacod = Trim(RnullS(ds.Tables(0).Rows(0)("tx_sacod")))
                Txdata.TxSrcod = Trim(RnullS(ds.Tables(0).Rows(0)("tx_srcod")))
                Txdata.TxPucod = Trim(RnullS(ds.Tables(0).Rows(0)("tx_pucod")))
                Txdata.TxPrcod = Trim(RnullS(ds.Tables(0).Rows(0)("tx_prcod")))
                Txdata.Sgstac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_sgstac")))
                Txdata.Cgstac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_cgstac")))
                Txdata.Igstac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_igstac")))
                Txdata.SgstPuac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_sgstpuac")))
                Txdata.CgstPUac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_cgstpuac")))
                Txdata.IgstPUac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_igstpuac")))
                Txdata.SgstSrac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_sgstsrac")))
                Txdata.CgstSrac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_cgstsrac")))
                Txdata.Igstsrac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_igstsrac")))
                Txdata.SgstPrac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_sgstprac")))
                Txdata.CgstPrac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_cgstprac")))
                Txdata.IgstPrAC = Trim(RnullS(ds.Tables(0).Rows(0)("tx_igstprac")))
                Txdata.IgstSaAc = Trim(RnullS(ds.Tables(0).Rows(0)("tx_igstsaac")))
                Txdata.IgstPUStac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_igstpustac")))
                Txdata.IgstSrstac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_igstsrstac")))
                Txdata.IgstPrStac = Trim(RnullS(ds.Tables(0).Rows(0)("tx_igstprstac")))
                Txdata.Txast1des = Trim(RnullS(ds.Tables(0).Rows(0)("tx_ast1des")))
                Txdata.Txast2des = Trim(RnullS(ds.Tables(0).Rows(0)("tx_ast2des")))
                Txdata.Txast1per = rnull(ds.Tables(0).Rows(0)("tx_ast1per"))
                Txdata.TxAst2per = rnull(ds.Tables(0).Rows(0)("tx_ast2per"))
                ' Set last, so a throw on any column above leaves Txexists at its earlier value
                ' while some fields may already be overwritten.
                Txdata.Txexists = True
            Else
                Txdata.Txexists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Serializes the tax record and sends it to fbAddPTxmas. A False answer shows "not added".
    ''' There is no Try, so serialization and service exceptions reach the caller, and the caller
    ''' gets no result.
    ''' </summary>
    Public Sub Insertdata(ByVal tblDataObj As ClassPTxmas)
        Dim x As New XmlSerializer(GetType(ClassPTxmas))
        Dim strm As New StringWriter
        Dim b As Boolean
        ' Each public read/write property of ClassPTxmas becomes an element.
        x.Serialize(strm, tblDataObj)
        strm.Close()
        ' Url is reset here as well, because the instance is shared with the other two methods.
        Srv.Url = m_URL
        b = Srv.fbAddPTxmas(strm.ToString(), m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
        If b = False Then
            MessageBox.Show("not added")
        End If
    End Sub

    ''' <summary>
    ''' True only when the service answers 1.
    ''' </summary>
    Public Function DeleteData(ByVal Txper As Double) As Boolean
        Dim a As Integer
        Srv.Url = m_URL
        ' Worked cases: 1 gives True, while 0, 2 or any other value gives False. There is no Try,
        ' so service errors reach the caller.
        a = Srv.fiDeletePTxmas(m_Constring, Txper, "SERVICE_USER", "SERVICE_PASSWORD")
        If a = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
End Namespace
