Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Purchase voucher calls for ClassPUVou.
''' </summary>
Public Class ClassPuVouFn

    ''' <summary>
    ''' Follows the payment and receipt Add pattern: the whole ClassPUVou as XML plus the Det
    ''' string. A thrown error is shown and the function falls through to False.
    ''' </summary>
    Public Function AddPuVou(ByVal tblDataObj As ClassPUVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPUVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            ' A False reply shows "Not Saved" and is still returned to the caller.
            blnCheck = Srv.fbAddPUVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' No error handling, so exceptions from fvGetLastPUVou reach the caller.
    ''' </summary>
    Function Get_Vou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastPUVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' An empty header table sets VouExists False but still takes Dt from RsDet. An exception
    ''' leaves Dt unchanged and Rctdata possibly partly filled.
    ''' </summary>
    Public Sub GetPuVou(ByRef Vn As Double, ByVal Rctdata As ClassPUVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetPuVou(m_Constring, Vn, RsDet, ComputerName)
            If Dtset.Tables(0).Rows.Count > 0 Then
                FillHead(Dtset.Tables(0).Rows(0), Rctdata)
                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            Dt = RsDet.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the header columns of the voucher's first row. le_dt has no null guard, so a DBNull
    ''' throws and the caller's Catch shows the message.
    ''' </summary>
    Private Sub FillHead(ByVal Dr As DataRow, ByVal Rctdata As ClassPUVou)
        Rctdata.Brcod = Trim(RnullS(Dr("le_bc")))
        Rctdata.Brnm = RnullS(Dr("br_nm"))
        Rctdata.Brid = rnull(Dr("le_brid"))
        Rctdata.Accod = Trim(RnullS(Dr("le_cod")))
        Rctdata.Acnm = RnullS(Dr("ac_nm"))
        Rctdata.Acid = rnull(Dr("le_acid"))
        Rctdata.Ledt = Dr("le_dt")
        Rctdata.LeAmt = rnull(Dr("le_amt"))
        ' Unlike the payment and receipt versions, le_cdt is assigned without Format, and no
        ' cheque date or cheque number is read.
        Rctdata.LeCldt = Rnulld(Dr("le_cdt"))
        Rctdata.Leflg = RnullS(Dr("le_flg"))
        Rctdata.Leopc = RnullS(Dr("le_pc"))
        Rctdata.Opcid = rnull(Dr("le_prid"))
        Rctdata.Lern = RnullS(Dr("le_rn"))
        Rctdata.Nar = RnullS(Dr("na_nar"))
        Rctdata.Remark = RnullS(Dr("le_rem"))
        Rctdata.Rc = RnullS(Dr("le_rc"))
        ' le_bdt is read through RnullS into Bdt, a field the other two FillHead versions do not
        ' fill.
        Rctdata.Bdt = RnullS(Dr("le_bdt"))
    End Sub
End Class

End Namespace
