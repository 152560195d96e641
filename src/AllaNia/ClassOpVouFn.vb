Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Opening voucher calls for ClassOpVou.
''' </summary>
Public Class ClassOpVouFn

    ''' <summary>
    ''' Serializes the ClassOpVou header and sends it, with Det and the machine name, to fbAddOpVou.
    ''' A False answer shows "Not Saved" and is returned, and exceptions are rethrown as they are.
    ''' </summary>
    Public Function AddOpVou(ByVal tblDataObj As ClassOpVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            ' Every public read/write property of ClassOpVou becomes an element of the XML.
            Dim Serializer As New XmlSerializer(GetType(ClassOpVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            ' The caller owns Srv, so each method here points it at m_URL before calling.
            Srv.Url = m_URL
            blnCheck = Srv.fbAddOpVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns the service's number unchanged, with no increment. There is no Try, so failures
    ''' reach the caller.
    ''' </summary>
    Function Get_Vou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastOpVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Dt receives the same first table whose first row fills the header. On an exception the
    ''' message box is the only outcome, and Dt and VouExists keep their earlier values.
    ''' </summary>
    Public Sub GetOpVou(ByRef Vn As Double, ByVal Rctdata As ClassOpVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetOpVou(m_Constring, Vn, ComputerName)
            If Dtset.Tables(0).Rows.Count > 0 Then
                FillHead(Dtset.Tables(0).Rows(0), Rctdata)
                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            Dt = Dtset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Dt receives the first table for voucher Vn, type Vtyp and serial Sno, read with this
    ''' machine's name. On error Dt is left as it was.
    ''' </summary>
    Public Sub GetHashcolgrid(ByVal Vn As Double, ByVal Sno As Integer, ByVal Vtyp As String, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetHashColgrid(m_Constring, Vn, Vtyp, ComputerName, Sno)
            Dt = Dtset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Dt receives the first table that fvGetPBillshow returns for Vn, Code, Bc and Vtyp. Errors
    ''' only show a message.
    ''' </summary>
    Public Sub GetPbillshow(ByVal Vn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetPBillshow(m_Constring, Vn, Code, Bc, Vtyp)
            Dt = Dtset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Same shape as GetPbillshow, but reads through fvGetPPAYshow.
    ''' </summary>
    Public Sub GetPpayshow(ByVal Vn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetPPAYshow(m_Constring, Vn, Code, Bc, Vtyp)
            Dt = Dtset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the voucher type, number, serial and this machine's name to fbDeleteHashcol. There is
    ''' no Try, so exceptions reach the caller.
    ''' </summary>
    Public Sub DelHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Sn As Integer, ByVal Srv As DBService.DBService)
        Srv.Url = m_URL
        Srv.fbDeleteHashcol(m_Constring, Vtyp, Vn, ComputerName, Sn)
    End Sub

    ''' <summary>
    ''' Tc comes from the caller unchanged, as in the journal class. A False answer shows "Not
    ''' Saved", and the Sub returns nothing.
    ''' </summary>
    Public Sub AddHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String, ByVal Avtyp As String, ByVal Avn As Double, ByVal Asn As Integer, ByVal Acid As Double, ByVal Brid As Double, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        Srv.Url = m_URL
        blnCheck = Srv.fbAddHashcol(Vtyp, m_Constring, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, Avtyp, Avn, Asn, Acid, Brid)
        If blnCheck = False Then
            MessageBox.Show("Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Copies the header columns of the voucher's first row. le_dt has no null guard, so a DBNull
    ''' throws and the caller's Catch shows the message.
    ''' </summary>
    Private Sub FillHead(ByVal Dr As DataRow, ByVal Rctdata As ClassOpVou)
        Rctdata.Brcod = Trim(RnullS(Dr("le_bc")))
        Rctdata.Brnm = RnullS(Dr("br_nm"))
        Rctdata.Brid = rnull(Dr("le_brid"))
        Rctdata.Ledt = Dr("le_dt")
        Rctdata.Nar = RnullS(Dr("na_nar"))
    End Sub
End Class

End Namespace
