Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Payment-side voucher header (payments, branch debit journals, PDC out). The Add methods send
''' it as XML, and the public properties form the elements.
''' </summary>
<Serializable()> _
Public Class ClassPayVou
    ''' <summary>
    ''' Only Brcod and Accod are trimmed by FillHead. Every other text field keeps the spacing that
    ''' came back in the row.
    ''' </summary>
    Public Property Brcod As String
    Public Property Brnm As String
    ''' <summary>
    ''' Brid, Acid, LeAmt and Opcid are Doubles here, filled in FillHead from rnull's result.
    ''' ClassRctVou keeps Opcid as a String instead.
    ''' </summary>
    Public Property Brid As Double
    Public Property Accod As String
    Public Property Acnm As String
    Public Property Acid As Double
    ''' <summary>
    ''' Ledt is the only Date in the header. FillHead copies le_dt into it with no null guard, and
    ''' XmlSerializer writes it as a dateTime element.
    ''' </summary>
    Public Property Ledt As Date
    ''' <summary>
    ''' Lechdt and LeCldt are strings that FillHead fills as yyyy-MM-dd text. They therefore travel
    ''' in the XML as plain text, not as dateTime values.
    ''' </summary>
    Public Property Lechdt As String
    Public Property Lechn As String
    Public Property LeAmt As Double
    Public Property LeCldt As String
    Public Property Leflg As String
    Public Property Leopc As String
    Public Property Opcid As Double
    Public Property Lern As String
    Public Property Nar As String
    Public Property Remark As String
    ''' <summary>
    ''' Det is serialized with the other properties, but each Add method also posts a separate Det
    ''' argument. FillHead never sets this property, so after a load it keeps whatever the object
    ''' already held.
    ''' </summary>
    Public Property Det As String
    Public Property Rc As String
    ''' <summary>
    ''' FillHead sets neither Vouno nor editdata. Both carry whatever the caller last assigned, and
    ''' that value is what the Add methods serialize.
    ''' </summary>
    Public Property Vouno As Double
    Public Property editdata As Integer
    ''' <summary>
    ''' Only the Get methods set VouExists. As a public read/write property, it is also written into
    ''' the XML that the Add methods send.
    ''' </summary>
    Public Property VouExists As Boolean
End Class

''' <summary>
''' Payment-side voucher calls. Bill adjustments of these vouchers are against purchase bills, so
''' the hashcol rows are written with Tc "2" (sales-bill adjustments use "1").
''' </summary>
Public Class ClassPayVouFn

    ''' <summary>
    ''' Returns the service's last number as it comes back. There is no Try, so a failing web call
    ''' raises to the caller. The other Get_ methods in this class differ only in the service method
    ''' they call and, for PDC, the type code.
    ''' </summary>
    Function Get_Vou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastPayVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Rctdata is filled in place, so the caller must pass an existing instance. The header goes
    ''' through FillHead into it, and Dt receives the detail table. Vn is passed on to the service
    ''' and is not changed here.
    ''' </summary>
    Public Sub GetPayVou(ByRef Vn As Double, ByVal Rctdata As ClassPayVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            ' RsDet is handed to the service and read afterwards. The detail rows are therefore
            ' taken from it after the call returns, not from Dtset.
            Dtset = Srv.fvGetPayVou(m_Constring, Vn, RsDet, ComputerName)
            ' An empty header table means no voucher, so VouExists turns False while Dt is still
            ' taken from RsDet. If Dtset has no table at all, Tables(0) throws. The Catch then
            ' shows the message, and both VouExists and Dt keep their earlier values.
            If Dtset.Tables(0).Rows.Count > 0 Then
                FillHead(Dtset.Tables(0).Rows(0), Rctdata)
                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            ' Dt is set only after the header step. An exception there, such as a DBNull le_dt in
            ' FillHead, leaves Dt unchanged while Rctdata may already be partly overwritten.
            Dt = RsDet.Tables(0)
        Catch ex As Exception
            ' The error is shown, not rethrown. The caller can only tell a failed load from a
            ' finished one through VouExists and Dt.
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the fixed type "03", so this report reads only that type, whereas GetRPTMPVVou takes
    ''' the type from the caller. There is no Try, so a web error or a missing table reaches the
    ''' caller.
    ''' </summary>
    Public Function GetRPTPayVou(ByVal Vn As Double, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTPayVou(m_Constring, Vn, "03", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Uses the same fixed "03" as GetRPTPayVou plus the "2" code that this class also passes to
    ''' the hashcol writes. An empty result set throws at Tables(0).
    ''' </summary>
    Public Function GetRPTPayVouAdj(ByVal Vn As Double, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTPayVouadj(m_Constring, Vn, "03", "2", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' The service takes its arguments in a different order from this Sub: Det moves to second
    ''' place and the connection string to third. A change to either list needs the other checked. A
    ''' False reply only shows a message, because nothing is returned.
    ''' </summary>
    Public Sub AddPayadvadj(ByVal Billno As String, ByVal Billdt As String, ByVal Code As String, ByVal Brcod As String, ByVal Det As String, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        Srv.Url = m_URL
        blnCheck = Srv.fbAddAdvpayAdj(Billno, Det, m_Constring, Billdt, Code, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
        If blnCheck = False Then
            MessageBox.Show("Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Serializes the whole header into an XML string and posts it together with the detail string
    ''' Det. The service's flag is returned. If serialization or the call throws, the Catch shows
    ''' the error and the function ends without a Return, so it yields False.
    ''' </summary>
    Public Function AddPayVou(ByVal tblDataObj As ClassPayVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPayVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            ' Closing the StringWriter does not drop its text. ToString below still returns the
            ' full XML.
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddPayVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            ' A False reply gets its message here and is also returned, so callers that check the
            ' result should not show a second one.
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Same steps as AddPayVou, posted to fbAddMPayVou. Get_MVou gives the last number of this
    ''' kind, and GetMPayVou reads one back.
    ''' </summary>
    Public Function AddMPayVou(ByVal tblDataObj As ClassPayVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPayVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddMPayVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Mirrors Get_Vou against fvGetLastMPayVou, with no error handling.
    ''' </summary>
    Function Get_MVou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastMPayVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Mirrors GetPayVou against fvGetMPayVou. An empty header sets VouExists False, and an
    ''' exception leaves Dt as it was.
    ''' </summary>
    Public Sub GetMPayVou(ByRef Vn As Double, ByVal Rctdata As ClassPayVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetMPayVou(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Takes the type from Vtyp rather than fixing "03". ClassRctVouFn has a method with the same
    ''' service call.
    ''' </summary>
    Public Function GetRPTMPVVou(ByVal Vn As Double, ByVal Vtyp As String, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTMPvVou(m_Constring, Vn, Vtyp, "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Passes the caller's Vtyp with this class's fixed "2". There is no Try, so errors reach the
    ''' caller.
    ''' </summary>
    Public Function GetRPTMPayVouAdj(ByVal Vn As Double, ByVal Vtyp As String, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTMPayVouadj(m_Constring, Vn, Vtyp, "2", "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Serializes and posts the header like AddPayVou, but to fbAddMPAYVouZENNOMEX.
    ''' Get_MPAYVouZENNOMEX and GetMPAYVouZENNOMEX are its numbering and read-back partners.
    ''' </summary>
    Public Function AddMPAYVouZENNOMEX(ByVal tblDataObj As ClassPayVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPayVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddMPAYVouZENNOMEX(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Asks its own last-number service method, not the PDC one with a type code.
    ''' </summary>
    Function Get_MPAYVouZENNOMEX(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastMPAYVouZENNOMEX(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Same state rules as GetPayVou: the header goes to Rctdata, the details go to Dt, and
    ''' VouExists reports whether a header row came back.
    ''' </summary>
    Public Sub GetMPAYVouZENNOMEX(ByRef Vn As Double, ByVal Rctdata As ClassPayVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetMPAYVouZENNOMEX(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Report call with a caller-supplied Vtyp. Unlike the other report methods here, it has no
    ''' adjustment counterpart.
    ''' </summary>
    Public Function GetRPTMPVVouZENNOMEX(ByVal Vn As Double, ByVal Vtyp As String, ByVal Srv As DBService.DBService) As DataTable
        Dim Dtset As New DataSet
        Srv.Url = m_URL
        Dtset = Srv.fvGetRPTMPvVouZENNOMEX(m_Constring, Vn, Vtyp, "SERVICE_USER", "SERVICE_PASSWORD")
        Return Dtset.Tables(0)
    End Function

    ''' <summary>
    ''' Posts the serialized header and Det to fbAddMJVDEBITVou. A thrown error is shown and the
    ''' function returns False.
    ''' </summary>
    Public Function AddMJVDEBITVou(ByVal tblDataObj As ClassPayVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPayVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddMJVDEBITVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' No Try, so exceptions from fvGetLastMJVDEBITVou reach the caller.
    ''' </summary>
    Function Get_MJVDEBITVou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastMJVDEBITVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Reads through fvGetMJVDEBITVou. A missing header row sets VouExists False but still replaces
    ''' Dt from RsDet.
    ''' </summary>
    Public Sub GetMJVDEBITVou(ByRef Vn As Double, ByVal Rctdata As ClassPayVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetMJVDEBITVou(m_Constring, Vn, RsDet, ComputerName)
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
    ''' The type code comes from the caller. Get_PDCOUTVouZENNOMEX calls the same service method
    ''' with "70" fixed, and ClassRctVouFn.Get_PDCVou is identical.
    ''' </summary>
    Function Get_PDCVou(ByVal Vtyp As String, ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastPDCVou(m_Constring, Vtyp)
        Return vouno
    End Function

    ''' <summary>
    ''' Posts the header XML and Det to fbAddPDCOUTVou. Its last number is read through Get_PDCVou
    ''' with a caller-chosen type.
    ''' </summary>
    Public Function AddPDCOUTVou(ByVal tblDataObj As ClassPayVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPayVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddPDCOUTVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Reads through fvGetPDCOUTVou, using the same header, detail and VouExists handling as the
    ''' other Get methods.
    ''' </summary>
    Public Sub GetPDCOUTVou(ByRef Vn As Double, ByVal Rctdata As ClassPayVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetPDCOUTVou(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Same serialize-and-post steps, sent to fbAddMPDCOUTVou. False is returned both on a False
    ''' reply and on an exception.
    ''' </summary>
    Public Function AddMPDCOUTVou(ByVal tblDataObj As ClassPayVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPayVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddMPDCOUTVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Uses its own last-number service method instead of fvGetLastPDCVou with a type code.
    ''' </summary>
    Function Get_MPDCOUTVou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastMPDCOUTVou(m_Constring)
        Return vouno
    End Function

    ''' <summary>
    ''' Named without "Vou", unlike its siblings, and calls fvGetMPDCOUT. The handling of header,
    ''' details and VouExists is unchanged.
    ''' </summary>
    Public Sub GetMPDCOUT(ByRef Vn As Double, ByVal Rctdata As ClassPayVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetMPDCOUT(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Posts to fbAddPDCOUTVouZENNOMEX. Its numbering comes from Get_PDCOUTVouZENNOMEX below.
    ''' </summary>
    Public Function AddPDCOUTVouZENNOMEX(ByVal tblDataObj As ClassPayVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassPayVou))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddPDCOUTVouZENNOMEX(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Passes the fixed code "70" to the generic PDC last-number call. The result equals
    ''' Get_PDCVou("70").
    ''' </summary>
    Function Get_PDCOUTVouZENNOMEX(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        Srv.Url = m_URL
        vouno = Srv.fvGetLastPDCVou(m_Constring, "70")
        Return vouno
    End Function

    ''' <summary>
    ''' Reads through fvGetPDCOUTVouZENNOMEX, with the same empty-header and error rules as
    ''' GetPayVou.
    ''' </summary>
    Public Sub GetPDCOUTVouZENNOMEX(ByRef Vn As Double, ByVal Rctdata As ClassPayVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetPDCOUTVouZENNOMEX(m_Constring, Vn, RsDet, ComputerName)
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
    ''' Fetches the adjustment rows stored for one voucher line. The key is voucher number, type,
    ''' ComputerName and serial, the same key that DelHashcol deletes by. On error Dt keeps its
    ''' previous value.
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
    ''' Passes the voucher number, Code, Bc and Vtyp to fvGetPBillshow and hands back its first
    ''' table in Dt. On error, or if the result has no table, Dt is left as it was.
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
    ''' The result of fbDeleteHashcol is discarded and there is no Try. A False reply therefore
    ''' passes silently, while an exception reaches the caller.
    ''' </summary>
    Public Sub DelHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Sn As Integer, ByVal Srv As DBService.DBService)
        Srv.Url = m_URL
        Srv.fbDeleteHashcol(m_Constring, Vtyp, Vn, ComputerName, Sn)
    End Sub

    ''' <summary>
    ''' Arguments pass through in order, except that Vtyp comes before the connection string and the
    ''' fixed "2" is inserted between Cod and Avtyp. There is no Try, so exceptions reach the
    ''' caller, and a False reply only shows a message.
    ''' </summary>
    Public Sub AddHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Avtyp As String, ByVal Avn As Double, ByVal Asn As Integer, ByVal Acid As Double, ByVal Brid As Double, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        Srv.Url = m_URL
        blnCheck = Srv.fbAddHashcol(Vtyp, m_Constring, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, "2", Avtyp, Avn, Asn, Acid, Brid)
        If blnCheck = False Then
            MessageBox.Show("Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Takes Bc instead of AddHashcol's Avtyp, Avn and Asn. The fixed "2" sits just before Bc.
    ''' </summary>
    Public Sub AddMHashcol(ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        Srv.Url = m_URL
        blnCheck = Srv.fbAddMHashcol(Vtyp, m_Constring, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, "2", Bc, Acid, Brid)
        If blnCheck = False Then
            MessageBox.Show("Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Combines both layouts: Bc follows "2" as in AddMHashcol, and Avtyp, Avn and Aslno are
    ''' appended after Brid.
    ''' </summary>
    Public Sub AddMHashcolZENNOMEX(ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal Avtyp As String, ByVal Avn As Double, ByVal Aslno As Integer, ByVal Srv As DBService.DBService)
        Dim blnCheck As Boolean
        Srv.Url = m_URL
        blnCheck = Srv.fbAddMHashcolZENNOMEX(Vtyp, m_Constring, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, "2", Bc, Acid, Brid, Avtyp, Avn, Aslno)
        If blnCheck = False Then
            MessageBox.Show("Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Copies the header columns of the voucher's first row. le_dt has no null guard, so a DBNull
    ''' throws and the caller's Catch shows the message.
    ''' </summary>
    Private Sub FillHead(ByVal Dr As DataRow, ByVal Rctdata As ClassPayVou)
        ' Trim is applied only to the two code fields, so the branch and account codes come back
        ' without padding.
        Rctdata.Brcod = Trim(RnullS(Dr("le_bc")))
        Rctdata.Brnm = RnullS(Dr("br_nm"))
        ' Brid, Acid, LeAmt and Opcid take rnull's result directly as Doubles.
        Rctdata.Brid = rnull(Dr("le_brid"))
        Rctdata.Accod = Trim(RnullS(Dr("le_cod")))
        Rctdata.Acnm = RnullS(Dr("ac_nm"))
        Rctdata.Acid = rnull(Dr("le_acid"))
        Rctdata.Ledt = Dr("le_dt")
        ' Rnulld's result is turned into year-first text. A value in month 2 on day 7 gives the
        ' year followed by "-02-07". le_cdt on the LeCldt line is treated the same way.
        Rctdata.Lechdt = Format(Rnulld(Dr("le_chdt")), "yyyy-MM-dd")
        Rctdata.Lechn = RnullS(Dr("le_chn"))
        Rctdata.LeAmt = rnull(Dr("le_amt"))
        Rctdata.LeCldt = Format(Rnulld(Dr("le_cdt")), "yyyy-MM-dd")
        Rctdata.Leflg = RnullS(Dr("le_flg"))
        Rctdata.Leopc = RnullS(Dr("le_pc"))
        Rctdata.Opcid = rnull(Dr("le_prid"))
        Rctdata.Lern = RnullS(Dr("le_rn"))
        Rctdata.Nar = RnullS(Dr("na_nar"))
        Rctdata.Remark = RnullS(Dr("le_rem"))
        ' Det, Vouno, editdata and VouExists are not touched here. The calling Get method sets
        ' VouExists after this returns.
        Rctdata.Rc = RnullS(Dr("le_rc"))
    End Sub
End Class

End Namespace
