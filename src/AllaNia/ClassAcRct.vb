Namespace allaNia
''' <summary>
''' Cash receipt, cheque receipt and cheque return header (CR_* fields). The screens build the
''' saved head and lines themselves as XML in HDET and TDET.
''' </summary>
<Serializable()> _
Public Class ClassAcRct
    ''' <summary>
    ''' FillHead fills these from a stored voucher. When saving, the service receives HDET and TDET,
    ''' and of these fields only CR_RCTNO is also passed on its own (by Addcashrct).
    ''' </summary>
    Public Property CR_RCTNO As String
    ''' <summary>
    ''' Dates are held as dd/MM/yyyy text, ready for the screens' date pickers; CR_CDT is the only
    ''' date kept as a Date.
    ''' </summary>
    Public Property CR_DT As String
    Public Property CR_RC As String
    Public Property CR_CUCOD As String
    Public Property CR_PARTY As String
    Public Property CR_USER As String
    Public Property CR_CHEQUENO As String
    Public Property CR_CHEQUEDT As String
    ''' <summary>
    ''' Amounts and ids are Double, matching rnull's result in FillHead.
    ''' </summary>
    Public Property CR_CHEQUEAMT As Double
    Public Property CR_BRCOD As String
    Public Property CR_BRID As Double
    Public Property CR_OBC As String
    Public Property CR_OBCNAME As String
    Public Property CR_LBC As String
    Public Property CR_CDT As Date
    Public Property CR_FLG As String
    Public Property HDET As String
    Public Property TDET As String
    ''' <summary>
    ''' Set by the three Get methods: True after a voucher row was found and copied, False when the
    ''' service returned no row.
    ''' </summary>
    Public Property CR_EXIST As Boolean
End Class

''' <summary>
''' Cash receipt ("Ca"), cheque receipt and cheque return calls for ClassAcRct. Keeps its own
''' service instance and points it at m_URL on every call. The Add methods show the service's
''' answer only when it starts with "Error".
''' </summary>
Public Class ClassAcRctFn
    ''' <summary>
    ''' One instance per ClassAcRctFn object. Each method sets its Url first, so a changed m_URL
    ''' takes effect on the next call.
    ''' </summary>
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Copies the head columns of the voucher's first row; the dates as the screens' date
    ''' pickers take them as text (dd/MM/yyyy).
    ''' </summary>
    Private Sub FillHead(ByVal Dr As DataRow, ByVal Rctdata As ClassAcRct)
        ' Only the row handed in is read; the Get methods always pass the first row of the first
        ' table.
        Rctdata.CR_RCTNO = RnullS(Dr("cr_rctno"))
        Rctdata.CR_DT = Format(Rnulld(Dr("cr_dt")), "dd/MM/yyyy")
        Rctdata.CR_RC = RnullS(Dr("cr_rc"))
        Rctdata.CR_CUCOD = RnullS(Dr("cr_cucod"))
        Rctdata.CR_PARTY = RnullS(Dr("cr_party"))
        Rctdata.CR_USER = RnullS(Dr("cr_user"))
        Rctdata.CR_CHEQUENO = RnullS(Dr("cr_chequeno"))
        Rctdata.CR_CHEQUEDT = Format(Rnulld(Dr("cr_chequedt")), "dd/MM/yyyy")
        Rctdata.CR_CHEQUEAMT = rnull(Dr("cr_chequeamt"))
        Rctdata.CR_BRCOD = RnullS(Dr("cr_brcod"))
        Rctdata.CR_BRID = rnull(Dr("cr_brid"))
        Rctdata.CR_OBC = RnullS(Dr("cr_obc"))
        Rctdata.CR_OBCNAME = RnullS(Dr("cr_obcname"))
        Rctdata.CR_LBC = RnullS(Dr("cr_lbc"))
        Rctdata.CR_CDT = Rnulld(Dr("cr_cdt"))
        Rctdata.CR_FLG = RnullS(Dr("cr_flg"))
    End Sub

    ''' <summary>
    ''' Vn and Brcod pick the voucher. If the call throws, the message is shown and CR_EXIST keeps
    ''' its earlier value, so a caller reusing the object should clear it first.
    ''' </summary>
    Public Sub GetCASHRCT(ByVal Vn As Double, ByVal Brcod As String, ByVal Rctdata As ClassAcRct)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetCASHRCT(m_Constring, Vn, Brcod)
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Rctdata)
                Rctdata.CR_EXIST = True
            Else
                Rctdata.CR_EXIST = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as GetCASHRCT, reading the cheque receipt through fvGetCHRCT.
    ''' </summary>
    Public Sub GetCHRCT(ByVal Vn As Double, ByVal Brcod As String, ByVal Rctdata As ClassAcRct)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetCHRCT(m_Constring, Vn, Brcod)
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Rctdata)
                Rctdata.CR_EXIST = True
            Else
                Rctdata.CR_EXIST = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern again for the cheque return through fvGetCHRTN; all three fill the object
    ''' through FillHead.
    ''' </summary>
    Public Sub GetCHRTN(ByVal Vn As Double, ByVal Brcod As String, ByVal Rctdata As ClassAcRct)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetCHRTN(m_Constring, Vn, Brcod)
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Rctdata)
                Rctdata.CR_EXIST = True
            Else
                Rctdata.CR_EXIST = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub Addcashrct(ByVal Rctdata As ClassAcRct, ByVal Vn As Double, ByVal Editflg As Integer, ByVal Brcod As String)
        Dim Rslt As String
        Srv.Url = m_URL
        ' Unlike the cheque calls, the cash receipt also sends CR_RCTNO. Editflg and the logged-in
        ' user are passed through unchanged.
        Rslt = Srv.Add_CASHRCT(Vn, Rctdata.CR_RCTNO, Brcod, m_LogedinUser, Rctdata.HDET, Editflg, Rctdata.TDET, "SERVICE_USER", "SERVICE_PASSWORD", m_Constring)
        ' Any answer starting with "Error" becomes an exception carrying that text, so callers
        ' need their own Try; any other answer counts as success.
        If Mid(Rslt, 1, 5) = "Error" Then
            Throw New Exception(Rslt)
        End If
    End Sub

    Public Sub Addchrct(ByVal Rctdata As ClassAcRct, ByVal Vn As Double, ByVal Editflg As Integer, ByVal Brcod As String)
        Dim Rslt As String
        Srv.Url = m_URL
        ' The cheque receipt sends HDET and TDET but no receipt number.
        Rslt = Srv.Add_CHRCT(Vn, Brcod, m_LogedinUser, Rctdata.HDET, Editflg, Rctdata.TDET, "SERVICE_USER", "SERVICE_PASSWORD", m_Constring)
        If Mid(Rslt, 1, 5) = "Error" Then
            Throw New Exception(Rslt)
        End If
    End Sub

    Public Sub AddChRtn(ByVal Rctdata As ClassAcRct, ByVal Vn As Double, ByVal Editflg As Integer, ByVal Brcod As String)
        Dim Rslt As String
        Srv.Url = m_URL
        ' The cheque return sends HDET only, with Editflg placed before it in the argument list.
        Rslt = Srv.ADD_CHRTN(Vn, Brcod, m_LogedinUser, Editflg, Rctdata.HDET, "SERVICE_USER", "SERVICE_PASSWORD", m_Constring)
        If Mid(Rslt, 1, 5) = "Error" Then
            Throw New Exception(Rslt)
        End If
    End Sub

    ''' <summary>
    ''' Uses the Srv passed in, which hides the class field, and points that instance at m_URL.
    ''' There is no Try, so a service failure, or an answer with no table, reaches the caller.
    ''' </summary>
    Public Function GetRPTRctVou(ByVal Vn As Double, ByVal Vtyp As String, ByVal Srv As DBService.DBService) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvGetRPTRctVou(m_Constring, Vn, Vtyp, "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' The bills the receipt settled. Receipts settle sales bills, so Tc is "1".
    ''' </summary>
    Public Function GetRPTRctVouAdj(ByVal Vn As Double, ByVal Vtyp As String, ByVal Srv As DBService.DBService) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvGetRPTRctVouadj(m_Constring, Vn, Vtyp, "1", "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function
End Class
End Namespace
