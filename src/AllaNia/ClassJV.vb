Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Journal voucher header. AddJv sends it as XML, and the public properties form the elements.
''' </summary>
<Serializable()> _
Public Class ClassJV
    ''' <summary>
    ''' Branch code, trimmed when FillHead reads le_bc. Like every public property here, it becomes
    ''' one element of the XML that AddJv and AddMJV send.
    ''' </summary>
    Public Property Brcod As String
    Public Property Brnm As String
    ''' <summary>
    ''' Branch id held as a Double, read from le_brid through rnull.
    ''' </summary>
    Public Property Brid As Double
    ''' <summary>
    ''' Voucher date held as text. FillHead assigns the le_dt value to it directly, so Visual
    ''' Basic's implicit conversion turns a Date into a string in the current culture's format.
    ''' </summary>
    Public Property Ledt As String
    Public Property Nar As String
    Public Property Det As String
    ''' <summary>
    ''' Voucher number. GetJv and GetMJV take the number as a separate argument and do not set this
    ''' property.
    ''' </summary>
    Public Property Vouno As Double
    Public Property editdata As Integer
    ''' <summary>
    ''' GetJv and GetMJV set this to True when the service returns a header row and to False when it
    ''' returns none. If the call throws first, it keeps its earlier value. Because it is public,
    ''' AddJv also serializes it.
    ''' </summary>
    Public Property VouExists As Boolean
End Class

''' <summary>
''' Journal voucher calls. A journal line can be debit or credit, so the hashcol calls take Tc from
''' the caller.
''' </summary>
Public Class ClassJVFn

    ''' <summary>
    ''' Serializes the header to XML and sends it, with the detail text Det and the machine name, to
    ''' fbAddJV. A False answer shows "Not Saved" and is returned. Any exception, from serialization
    ''' or from the service, is rethrown to the caller as it is.
    ''' </summary>
    Public Function AddJv(ByVal tblDataObj As ClassJV, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassJV))
            Dim stbuilder As New System.IO.StringWriter()
            ' XmlSerializer writes each public read/write property of ClassJV as an element. A
            ' StringWriter reports UTF-16, so the XML declaration names that encoding.
            Serializer.Serialize(stbuilder, tblDataObj)
            ' Closing the writer keeps its text: ToString below still returns the buffer's
            ' content.
            stbuilder.Close()
            Dim blnCheck As Boolean
            ' The caller owns the service instance, so every method in this class resets its Url
            ' to m_URL before calling.
            Srv.Url = m_URL
            blnCheck = Srv.fbAddJV(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns the service's number exactly as given, with no increment. There is no Try, so a
    ''' service failure reaches the caller.
    ''' </summary>
    Function Get_Vou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastJV(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Loads voucher Vn. The first row of the first table fills the header, and Dt receives that
    ''' same table. An exception only shows a message box, leaving Dt and Rctdata.VouExists
    ''' unchanged.
    ''' </summary>
    Public Sub GetJv(ByRef Vn As Double, ByVal Rctdata As ClassJV, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetJV(m_Constring, Vn, ComputerName)
            ' A result with no tables makes Tables(0) throw, which ends in the message box below.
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
    ''' Follows the same flow as AddJv, but calls fbAddMJV, which also takes service credentials.
    ''' </summary>
    Public Function AddMJV(ByVal tblDataObj As ClassJV, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassJV))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddMJV(stbuilder.ToString, Det, m_Constring, ComputerName, "SERVICE_USER", "SERVICE_PASSWORD")
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Like Get_Vou, returns the service's number unchanged, and any failure propagates.
    ''' </summary>
    Function Get_MVou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastMJV(m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
        Return vouno
    End Function

    ''' <summary>
    ''' Differs from GetJv in where the lines come from. The header is read from the returned set,
    ''' while Dt receives the first table of RsDet, the set handed to fvGetMJV.
    ''' </summary>
    Public Sub GetMJV(ByRef Vn As Double, ByVal Rctdata As ClassJV, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetMJV(m_Constring, Vn, ComputerName, RsDet, "SERVICE_USER", "SERVICE_PASSWORD")
            If Dtset.Tables(0).Rows.Count > 0 Then
                FillHead(Dtset.Tables(0).Rows(0), Rctdata)
                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            ' If RsDet has no tables, this line throws after VouExists is already set, so the flag
            ' reflects the header while Dt keeps its earlier value.
            Dt = RsDet.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Returns report rows for voucher Vn under the type code "05". There is no Try, so a failure
    ''' or a result with no tables reaches the caller.
    ''' </summary>
    Public Function GetRPTJVVou(ByVal Vn As Double, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTJvVou(m_Constring, Vn, "05", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Dt receives the first table for voucher Vn, type Vtyp and serial Sno, read together with
    ''' this machine's name. Errors only show a message.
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

    Public Sub DelHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Sn As Integer, ByVal Srv As DBService.DBService)
        Srv.Url = m_URL
        Srv.fbDeleteHashcol(m_Constring, Vtyp, Vn, ComputerName, Sn)
    End Sub

    ''' <summary>
    ''' Passes the caller's Tc through unchanged, because a journal line can be either side. A False
    ''' answer shows "Not Saved", but the caller gets no result, and exceptions propagate.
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
    ''' The service takes the arguments in a different order: Tc moves ahead of Bc, and Avtyp, Avn
    ''' and Aslno go last. Keep that mapping if a parameter is added.
    ''' </summary>
    Public Sub AddMHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal Avtyp As String, ByVal Avn As Double, ByVal Aslno As Integer, ByVal Tc As String, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        Srv.Url = m_URL
        blnCheck = Srv.fbAddMHashcolZENNOMEX(Vtyp, m_Constring, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, Bc, Acid, Brid, Avtyp, Avn, Aslno)
        If blnCheck = False Then
            MessageBox.Show("Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Copies the header columns of the voucher's first row. le_dt has no null guard, so a DBNull
    ''' throws and the caller's Catch shows the message.
    ''' </summary>
    Private Sub FillHead(ByVal Dr As DataRow, ByVal Rctdata As ClassJV)
        Rctdata.Brcod = Trim(RnullS(Dr("le_bc")))
        Rctdata.Brnm = RnullS(Dr("br_nm"))
        Rctdata.Brid = rnull(Dr("le_brid"))
        Rctdata.Ledt = Dr("le_dt")
        Rctdata.Nar = RnullS(Dr("na_nar"))
    End Sub
End Class

End Namespace
