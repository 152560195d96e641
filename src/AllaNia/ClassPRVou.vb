Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Purchase return, credit note and debit note voucher header. The Add methods send it as XML,
''' and the public properties form the elements.
''' </summary>
<Serializable()> _
Public Class ClassPRVou
    ''' <summary>
    ''' Branch code, trimmed when FillHead reads le_bc. Every public property here becomes an XML
    ''' element in the payload of the Add methods.
    ''' </summary>
    Public Property Brcod As String
    Public Property Brnm As String
    Public Property Brid As Double
    Public Property Accod As String
    Public Property Acnm As String
    Public Property Acid As Double
    ''' <summary>
    ''' Voucher date typed as Date, unlike ClassJV. FillHead's assignment from le_dt therefore needs
    ''' a value that converts to Date.
    ''' </summary>
    Public Property Ledt As Date
    ''' <summary>
    ''' Cheque date as "yyyy-MM-dd" text, which FillHead formats from le_chdt through Rnulld.
    ''' </summary>
    Public Property Lechdt As String
    Public Property Lechn As String
    Public Property LeAmt As Double
    ''' <summary>
    ''' Also "yyyy-MM-dd" text, formatted from le_cdt.
    ''' </summary>
    Public Property LeCldt As String
    Public Property Leflg As String
    Public Property Leopc As String
    ''' <summary>
    ''' Id read from le_prid through rnull, next to the code Leopc from le_pc.
    ''' </summary>
    Public Property Opcid As Double
    Public Property Lern As String
    Public Property Nar As String
    Public Property Remark As String
    Public Property Det As String
    Public Property Rc As String
    Public Property Vouno As Double
    Public Property editdata As Integer
    ''' <summary>
    ''' The Get methods set this flag. Unlike in the journal class, they also force it to False when
    ''' loading throws.
    ''' </summary>
    Public Property VouExists As Boolean
    ''' <summary>
    ''' Text copied as it is from le_bdt through RnullS, with no date formatting.
    ''' </summary>
    Public Property Bdt As String
End Class

''' <summary>
''' Purchase return ("06"), credit note ("OC") and debit note ("OD") voucher calls.
''' </summary>
Public Class ClassPRVouFn

    ''' <summary>
    ''' Serializes the header and sends it with Det to fbAddPRVou. On an exception the Catch shows
    ''' the error description and returns nothing, so the function returns the Boolean default,
    ''' False. A failure and a refusal therefore both come back as False.
    ''' </summary>
    Public Function AddPRVou(ByVal tblDataObj As ClassPRVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPRVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            ' ComputerName goes along with the XML, as in every voucher add in this document.
            blnCheck = Srv.fbAddPRVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Returns the service's number unchanged. There is no Try, so failures reach the caller.
    ''' </summary>
    Function Get_Vou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastPRVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Fills the header from the first returned table and the lines from the first table of RsDet,
    ''' the set handed to fvGetPRVou. If anything throws, VouExists becomes False even when part of
    ''' the header was already copied, and Dt keeps its earlier value.
    ''' </summary>
    Public Sub GetPRVou(ByRef Vn As Double, ByVal Rctdata As ClassPRVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetPRVou(m_Constring, Vn, RsDet, ComputerName)
            If Dtset.Tables(0).Rows.Count > 0 Then
                FillHead(Dtset.Tables(0).Rows(0), Rctdata)
                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            Dt = RsDet.Tables(0)
        Catch ex As Exception
            Rctdata.VouExists = False
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Saves a credit note with the same flow and error handling as AddPRVou, through fbAddOCRVou.
    ''' </summary>
    Public Function AddOCRVou(ByVal tblDataObj As ClassPRVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPRVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddOCRVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Credit note counterpart of Get_Vou, returned unchanged.
    ''' </summary>
    Function Get_OCRVou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastOCRVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Loads a credit note with the same steps as GetPRVou, through fvGetOCRVou.
    ''' </summary>
    Public Sub GetOCRVou(ByRef Vn As Double, ByVal Rctdata As ClassPRVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetOCRVou(m_Constring, Vn, RsDet, ComputerName)
            If Dtset.Tables(0).Rows.Count > 0 Then
                FillHead(Dtset.Tables(0).Rows(0), Rctdata)
                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            Dt = RsDet.Tables(0)
        Catch ex As Exception
            Rctdata.VouExists = False
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Returns report rows for credit note Vn with type "OC". Failures and a result with no tables
    ''' reach the caller.
    ''' </summary>
    Public Function GetRPToCrVou(ByVal Vn As Double, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTOCRVou(m_Constring, Vn, "OC", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    Public Function GetRPTOCRVouAdj(ByVal Vn As Double, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        ' The literal "1" is the same value that AddHashcol sends as Tc when Vtyp is "OC".
        Dtset = Srv.fvGetRPTOCRVouadj(m_Constring, Vn, "OC", "1", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Saves a debit note with the same flow and error handling as AddPRVou, through fbAddODRVou.
    ''' </summary>
    Public Function AddODRVou(ByVal tblDataObj As ClassPRVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPRVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddODRVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Debit note counterpart of Get_Vou, returned unchanged.
    ''' </summary>
    Function Get_ODRVou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastODRVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Loads a debit note with the same steps as GetPRVou, through fvGetODRVou.
    ''' </summary>
    Public Sub GetODRVou(ByRef Vn As Double, ByVal Rctdata As ClassPRVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetODRVou(m_Constring, Vn, RsDet, ComputerName)
            If Dtset.Tables(0).Rows.Count > 0 Then
                FillHead(Dtset.Tables(0).Rows(0), Rctdata)
                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            Dt = RsDet.Tables(0)
        Catch ex As Exception
            Rctdata.VouExists = False
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Returns report rows for debit note Vn with type "OD". There is no error handling.
    ''' </summary>
    Public Function GetRPTodrVou(ByVal Vn As Double, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTODRVou(m_Constring, Vn, "OD", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    Public Function GetRPTODRVouAdj(ByVal Vn As Double, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        ' The literal "2" is the same value that AddHashcol sends as Tc for "OD" lines.
        Dtset = Srv.fvGetRPTODRVouadj(m_Constring, Vn, "OD", "2", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Dt receives the first table for voucher Vn, type Vtyp and serial Sno, read with this
    ''' machine's name. On error it is unchanged.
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

    ''' <summary>
    ''' Reads through fvGetMPBILLshow, which takes Vn, Code and Vtyp. Dt receives its first table.
    ''' </summary>
    Public Sub GetOCRPbillshow(ByVal Vn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetMPBILLshow(m_Constring, Vn, Code, Vtyp)
            Dt = Dtset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the voucher type, number, serial and this machine's name to fbDeleteHashcol.
    ''' Exceptions propagate.
    ''' </summary>
    Public Sub DelHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Sn As Integer, ByVal Srv As DBService.DBService)
        Srv.Url = m_URL
        Srv.fbDeleteHashcol(m_Constring, Vtyp, Vn, ComputerName, Sn)
    End Sub

    ''' <summary>
    ''' Unlike the other voucher classes, Tc is not a parameter here; it is derived from Vtyp.
    ''' </summary>
    Public Sub AddHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Avtyp As String, ByVal Avn As Double, ByVal Asn As Integer, ByVal Acid As Double, ByVal Brid As Double, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        ' Worked cases: Vtyp "06" or "OD" keeps "2", and only the exact string "OC" gives "1". Any
        ' other type code also gets "2".
        Dim Tc As String = "2"
        ' A credit note ("OC") adjusts sales bills; purchase returns and debit notes adjust purchase bills.
        If Vtyp = "OC" Then Tc = "1"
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
    Private Sub FillHead(ByVal Dr As DataRow, ByVal Rctdata As ClassPRVou)
        Rctdata.Brcod = Trim(RnullS(Dr("le_bc")))
        Rctdata.Brnm = RnullS(Dr("br_nm"))
        Rctdata.Brid = rnull(Dr("le_brid"))
        Rctdata.Accod = Trim(RnullS(Dr("le_cod")))
        Rctdata.Acnm = RnullS(Dr("ac_nm"))
        Rctdata.Acid = rnull(Dr("le_acid"))
        Rctdata.Ledt = Dr("le_dt")
        ' Rnulld's result is formatted as "yyyy-MM-dd" text, which matches Lechdt's String type.
        Rctdata.Lechdt = Format(Rnulld(Dr("le_chdt")), "yyyy-MM-dd")
        Rctdata.Lechn = RnullS(Dr("le_chn"))
        Rctdata.LeAmt = rnull(Dr("le_amt"))
        Rctdata.LeCldt = Format(Rnulld(Dr("le_cdt")), "yyyy-MM-dd")
        Rctdata.Leflg = RnullS(Dr("le_flg"))
        Rctdata.Leopc = RnullS(Dr("le_pc"))
        ' Pairs the id from le_prid with the code from le_pc above.
        Rctdata.Opcid = rnull(Dr("le_prid"))
        Rctdata.Lern = RnullS(Dr("le_rn"))
        Rctdata.Nar = RnullS(Dr("na_nar"))
        Rctdata.Remark = RnullS(Dr("le_rem"))
        Rctdata.Rc = RnullS(Dr("le_rc"))
        Rctdata.Bdt = RnullS(Dr("le_bdt"))
    End Sub
End Class

End Namespace
