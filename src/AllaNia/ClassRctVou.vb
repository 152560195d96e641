Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Receipt-side voucher header (receipts, contra, branch credit/debit memos, PDC in). The Add
''' methods send it as XML, and the public properties form the elements.
''' </summary>
<Serializable()> _
Public Class ClassRctVou
    ''' <summary>
    ''' Brcod and Accod are the only fields FillHead trims.
    ''' </summary>
    Public Property Brcod As String
    Public Property Brnm As String
    ''' <summary>
    ''' Brid, Acid and LeAmt are Doubles filled from rnull. Opcid below is a String here.
    ''' </summary>
    Public Property Brid As Double
    Public Property Accod As String
    Public Property Acnm As String
    Public Property Acid As Double
    ''' <summary>
    ''' FillHead copies le_dt into Ledt directly, so a DBNull there stops the fill.
    ''' </summary>
    Public Property Ledt As Date
    ''' <summary>
    ''' Lechdt and LeCldt hold yyyy-MM-dd text produced in FillHead and are serialized as strings.
    ''' </summary>
    Public Property Lechdt As String
    Public Property Lechn As String
    Public Property LeAmt As Double
    Public Property LeCldt As String
    Public Property Leflg As String
    Public Property Leopc As String
    ''' <summary>
    ''' Opcid is a String here but a Double in ClassPayVou. FillHead assigns rnull's result to it,
    ''' so the number is converted to text on assignment.
    ''' </summary>
    Public Property Opcid As String
    Public Property Lern As String
    Public Property Nar As String
    Public Property Remark As String
    ''' <summary>
    ''' Det is serialized with the rest, yet every Add call also posts a separate Det argument.
    ''' FillHead leaves this property untouched.
    ''' </summary>
    Public Property Det As String
    Public Property Rc As String
    ''' <summary>
    ''' Vouno and editdata are never set by FillHead, so their values come from the caller and go
    ''' out unchanged on Add.
    ''' </summary>
    Public Property Vouno As Double
    Public Property editdata As Integer
    ''' <summary>
    ''' The Get methods set VouExists after the header query. XmlSerializer also includes it in the
    ''' XML the Add methods post.
    ''' </summary>
    Public Property VouExists As Boolean
End Class

''' <summary>
''' Receipt-side voucher calls. Bill adjustments of these vouchers are against sales bills, so
''' the hashcol rows are written with Tc "1", as the sales return voucher passes it.
''' </summary>
Public Class ClassRctVouFn

    ''' <summary>
    ''' Serializes the header and posts it with Det. This call, unlike most Add calls here, also
    ''' passes two fixed strings. The service's flag is returned, and a thrown error is shown and
    ''' yields False.
    ''' </summary>
    Public Function AddRctVou(ByVal tblDataObj As ClassRctVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassRctVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            ' The StringWriter keeps its text after Close, so ToString still returns the XML.
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddRctVou(stbuilder.ToString, Det, m_Constring, ComputerName, "SERVICE_USER", "SERVICE_PASSWORD")
            ' The message is shown here and the flag is returned as well.
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Returns the last receipt number as the service gives it. There is no Try, so web errors
    ''' reach the caller.
    ''' </summary>
    Function Get_Vou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastRctVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' The header goes through FillHead into the caller's Rctdata, and Dt gets the details the
    ''' service places in RsDet. Like AddRctVou, this call adds the two fixed strings.
    ''' </summary>
    Public Sub GetRctVou(ByRef Vn As Double, ByVal Rctdata As ClassRctVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetRctVou(m_Constring, Vn, RsDet, ComputerName, "SERVICE_USER", "SERVICE_PASSWORD")
            ' With no header row VouExists turns False but Dt is still replaced. If Dtset has no
            ' table, Tables(0) throws and VouExists and Dt keep their old values.
            If Dtset.Tables(0).Rows.Count > 0 Then
                FillHead(Dtset.Tables(0).Rows(0), Rctdata)
                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            ' Reached only after the header step. An exception in FillHead therefore leaves Dt
            ' unchanged and Rctdata partly updated.
            Dt = RsDet.Tables(0)
        Catch ex As Exception
            ' Errors are shown and swallowed, so callers must judge success from VouExists and Dt.
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the fixed type "01", so only that type is reported. Errors and an empty result set
    ''' reach the caller.
    ''' </summary>
    Public Function GetRPTRctVou(ByVal Vn As Double, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTRctVou(m_Constring, Vn, "01", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Uses the same fixed "01" plus "1", the code this class passes to every hashcol write.
    ''' </summary>
    Public Function GetRPTRctVouAdj(ByVal Vn As Double, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTRctVouadj(m_Constring, Vn, "01", "1", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' The service's argument order differs from this Sub's: Det goes second and the connection
    ''' string third. A failure shows a message, and nothing is returned.
    ''' </summary>
    Public Sub AddRctadvadj(ByVal Billno As String, ByVal Billdt As String, ByVal Code As String, ByVal Brcod As String, ByVal Det As String, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        Srv.Url = m_URL
        blnCheck = Srv.fbAddAdvRctAdj(Billno, Det, m_Constring, Billdt, Code, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
        If blnCheck = False Then
            MessageBox.Show("Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Same serialize-and-post steps as AddRctVou, without the two extra strings, sent to
    ''' fbAddMRctVou. Get_MVou and GetMRctVou are its partners.
    ''' </summary>
    Public Function AddMRCTVou(ByVal tblDataObj As ClassRctVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassRctVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddMRctVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' No Try, so an exception from fvGetLastMRctVou reaches the caller.
    ''' </summary>
    Function Get_MVou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastMRctVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Mirrors GetRctVou through fvGetMRctVou, with the same rules for VouExists and Dt on empty or
    ''' failed results.
    ''' </summary>
    Public Sub GetMRctVou(ByRef Vn As Double, ByVal Rctdata As ClassRctVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetMRctVou(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Report call whose type comes from Vtyp. Errors are not caught.
    ''' </summary>
    Public Function GetRPTMRVVou(ByVal Vn As Double, ByVal Vtyp As String, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTMRvVou(m_Constring, Vn, Vtyp, "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Calls the same service method as GetRPTRctVouAdj but with the caller's Vtyp in place of the
    ''' fixed "01". The "1" code stays.
    ''' </summary>
    Public Function GetRPTMRctVouAdj(ByVal Vn As Double, ByVal Vtyp As String, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTRctVouadj(m_Constring, Vn, Vtyp, "1", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Same service call as ClassPayVouFn.GetRPTMPVVou. Only Vtyp decides which vouchers are
    ''' reported.
    ''' </summary>
    Public Function GetRPTMPVVou(ByVal Vn As Double, ByVal Vtyp As String, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTMPvVou(m_Constring, Vn, Vtyp, "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Posts the header XML and Det to fbAddMRctVouZENNOMEX. A False reply or an exception returns
    ''' False.
    ''' </summary>
    Public Function AddMRCTVouZENNOMEX(ByVal tblDataObj As ClassRctVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassRctVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddMRctVouZENNOMEX(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Uses its own last-number method, not the generic PDC call.
    ''' </summary>
    Function Get_MVouZENNOMEX(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastMRctVouZENNOMEX(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Reads through fvGetMRctVouZENNOMEX. An empty header sets VouExists False, and an exception
    ''' leaves Dt as it was.
    ''' </summary>
    Public Sub GetMRctVouZENNOMEX(ByRef Vn As Double, ByVal Rctdata As ClassRctVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetMRctVouZENNOMEX(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Caller-supplied Vtyp, with no error handling.
    ''' </summary>
    Public Function GetRPTMRVVouZENNOMEX(ByVal Vn As Double, ByVal Vtyp As String, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTMRvVouZENNOMEX(m_Constring, Vn, Vtyp, "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Serializes the header and posts it with Det to fbAddCONTRAVou. Its number comes from
    ''' Get_ContraVouNo.
    ''' </summary>
    Public Function AddCONTRAVou(ByVal tblDataObj As ClassRctVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassRctVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddCONTRAVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Passes the fixed code "60" to fvGetLastACVou rather than a dedicated last-number method.
    ''' </summary>
    Function Get_ContraVouNo(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastACVou(m_Constring, "60")
        Return vouno
    End Function

    ''' <summary>
    ''' Reads through fvGetContraVou, using the same header, detail and VouExists handling as
    ''' GetRctVou.
    ''' </summary>
    Public Sub GetContraVou(ByRef Vn As Double, ByVal Rctdata As ClassRctVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetContraVou(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Posts to fbAddMJVCREDITVou. False is returned on a False reply and on any exception.
    ''' </summary>
    Public Function AddMJVCREDITVou(ByVal tblDataObj As ClassRctVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassRctVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddMJVCREDITVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' No Try, so errors from fvGetLastMJVCREDITVou reach the caller.
    ''' </summary>
    Function Get_MJVouCREDIT(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastMJVCREDITVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Same read pattern through fvGetMJVCREDITVou. Rctdata must be an existing instance because it
    ''' is filled in place.
    ''' </summary>
    Public Sub GetMJVCREDITVou(ByRef Vn As Double, ByVal Rctdata As ClassRctVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetMJVCREDITVou(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Posts to fbAddBRVOUMCR, with Get_BRLASTVOUMCR and GetBRVOUMCR as its numbering and read-back
    ''' partners.
    ''' </summary>
    Public Function AddBRVOUMCR(ByVal tblDataObj As ClassRctVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassRctVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddBRVOUMCR(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Returns the service's number unchanged.
    ''' </summary>
    Function Get_BRLASTVOUMCR(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastBRVOUMCR(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Reads through fvGetBRVOUMCR. An empty header table still replaces Dt from RsDet.
    ''' </summary>
    Public Sub GetBRVOUMCR(ByRef Vn As Double, ByVal Rctdata As ClassRctVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetBRVOUMCR(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Identical steps to AddBRVOUMCR, posted to fbAddBRVOUMDR.
    ''' </summary>
    Public Function AddBRVOUMDR(ByVal tblDataObj As ClassRctVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassRctVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddBRVOUMDR(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Uses fvGetLastBRVOUMDR and catches nothing.
    ''' </summary>
    Function Get_BRLASTVOUMDR(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastBRVOUMDR(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Reads through fvGetBRVOUMDR, using the same rules as the other Get methods.
    ''' </summary>
    Public Sub GetBRVOUMDR(ByRef Vn As Double, ByVal Rctdata As ClassRctVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetBRVOUMDR(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Identical to ClassPayVouFn.Get_PDCVou. The type code comes from the caller, while
    ''' Get_MPDCINCNC fixes "65".
    ''' </summary>
    Function Get_PDCVou(ByVal Vtyp As String, ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastPDCVou(m_Constring, Vtyp)
        Return vouno
    End Function

    ''' <summary>
    ''' Like AddRctVou, this passes the two fixed strings after ComputerName. The service method is
    ''' fbAddPDCIN.
    ''' </summary>
    Public Function AddPDCINVou(ByVal tblDataObj As ClassRctVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassRctVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddPDCIN(stbuilder.ToString, Det, m_Constring, ComputerName, "SERVICE_USER", "SERVICE_PASSWORD")
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Also sends the two fixed strings, through fvGetPDCINVou. The header, detail and VouExists
    ''' rules match GetRctVou.
    ''' </summary>
    Public Sub GetPDCINVou(ByRef Vn As Double, ByVal Rctdata As ClassRctVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetPDCINVou(m_Constring, Vn, RsDet, ComputerName, "SERVICE_USER", "SERVICE_PASSWORD")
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
    ''' Posts to fbAddMPDCINVou without the extra strings.
    ''' </summary>
    Public Function AddMPDCINVou(ByVal tblDataObj As ClassRctVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassRctVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddMPDCINVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Reads through fvGetMPDCINVou. Errors are shown and swallowed.
    ''' </summary>
    Public Sub GetMPDCINVou(ByRef Vn As Double, ByVal Rctdata As ClassRctVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetMPDCINVou(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Posts to fbAddPDCINVouZENNOMEX. It is read back by GetPDCINCNC, whose name differs but whose
    ''' service call matches.
    ''' </summary>
    Public Function AddPDCINVouZENNOMEX(ByVal tblDataObj As ClassRctVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassRctVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddPDCINVouZENNOMEX(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Passes the fixed "65" to the generic PDC last-number call, the same call Get_PDCVou makes
    ''' with a caller-chosen type.
    ''' </summary>
    Function Get_MPDCINCNC(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastPDCVou(m_Constring, "65")
        Return vouno
    End Function

    ''' <summary>
    ''' Reads through fvGetPDCINVouZENNOMEX, the counterpart of AddPDCINVouZENNOMEX.
    ''' </summary>
    Public Sub GetPDCINCNC(ByRef Vn As Double, ByVal Rctdata As ClassRctVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetPDCINVouZENNOMEX(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Same key as DelHashcol: voucher number, type, ComputerName and serial. On error Dt keeps its
    ''' earlier value.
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
    ''' Hands Vn, Code, Bc and Vtyp to fvGetPBillshow and returns the first table in Dt. It makes
    ''' the same call as the payment-side method, so this class passes no code of its own here.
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
    ''' The delete result is ignored and there is no Try. A False reply is silent, and an exception
    ''' reaches the caller.
    ''' </summary>
    Public Sub DelHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Sn As Integer, ByVal Srv As DBService.DBService)
        Srv.Url = m_URL
        Srv.fbDeleteHashcol(m_Constring, Vtyp, Vn, ComputerName, Sn)
    End Sub

    ''' <summary>
    ''' Arguments pass through in order, with "1" inserted between Cod and Avtyp and Vtyp placed
    ''' before the connection string. There is no Try.
    ''' </summary>
    Public Sub AddHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Avtyp As String, ByVal Avn As Double, ByVal Asn As Integer, ByVal Acid As Double, ByVal Brid As Double, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        Srv.Url = m_URL
        blnCheck = Srv.fbAddHashcol(Vtyp, m_Constring, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, "1", Avtyp, Avn, Asn, Acid, Brid)
        If blnCheck = False Then
            MessageBox.Show("Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Carries Bc in place of AddHashcol's Avtyp, Avn and Asn, with "1" just before Bc.
    ''' </summary>
    Public Sub AddMHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        Srv.Url = m_URL
        blnCheck = Srv.fbAddMHashcol(Vtyp, m_Constring, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, "1", Bc, Acid, Brid)
        If blnCheck = False Then
            MessageBox.Show("Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Bc follows "1" as in AddMHashcol, and Avtyp, Avn and Aslno are appended after Brid.
    ''' </summary>
    Public Sub AddMHashcolZENNOMEX(ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal Avtyp As String, ByVal Avn As Double, ByVal Aslno As Integer, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        Srv.Url = m_URL
        blnCheck = Srv.fbAddMHashcolZENNOMEX(Vtyp, m_Constring, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, "1", Bc, Acid, Brid, Avtyp, Avn, Aslno)
        If blnCheck = False Then
            MessageBox.Show("Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Copies the header columns of the voucher's first row. le_dt has no null guard, so a DBNull
    ''' throws and the caller's Catch shows the message.
    ''' </summary>
    Private Sub FillHead(ByVal Dr As DataRow, ByVal Rctdata As ClassRctVou)
        ' Only the branch and account codes are trimmed.
        Rctdata.Brcod = Trim(RnullS(Dr("le_bc")))
        Rctdata.Brnm = RnullS(Dr("br_nm"))
        Rctdata.Brid = rnull(Dr("le_brid"))
        Rctdata.Accod = Trim(RnullS(Dr("le_cod")))
        Rctdata.Acnm = RnullS(Dr("ac_nm"))
        Rctdata.Acid = rnull(Dr("le_acid"))
        Rctdata.Ledt = Dr("le_dt")
        ' Rnulld's result is formatted year first. Month 11, day 3 becomes the year followed by
        ' "-11-03", and le_cdt below is handled the same way.
        Rctdata.Lechdt = Format(Rnulld(Dr("le_chdt")), "yyyy-MM-dd")
        Rctdata.Lechn = RnullS(Dr("le_chn"))
        Rctdata.LeAmt = rnull(Dr("le_amt"))
        Rctdata.LeCldt = Format(Rnulld(Dr("le_cdt")), "yyyy-MM-dd")
        Rctdata.Leflg = RnullS(Dr("le_flg"))
        Rctdata.Leopc = RnullS(Dr("le_pc"))
        ' rnull's result is stored in the String property Opcid, so it arrives as text.
        Rctdata.Opcid = rnull(Dr("le_prid"))
        Rctdata.Lern = RnullS(Dr("le_rn"))
        Rctdata.Nar = RnullS(Dr("na_nar"))
        Rctdata.Remark = RnullS(Dr("le_rem"))
        ' VouExists is not set here but by the calling Get method once this returns. Det, Vouno
        ' and editdata are left as they were.
        Rctdata.Rc = RnullS(Dr("le_rc"))
    End Sub
End Class

End Namespace
