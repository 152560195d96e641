Imports System.Data.SqlClient
Imports Ionic.Zip
Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Xml
Imports allaNia.DBService
Imports Newtonsoft.Json
Namespace allaNia
Module Module1
    ''' <summary>
    ''' Win32 entry points bound by name. A Declare that passes ByVal String marshals the text as
    ''' ANSI, which fits the A-suffixed aliases used below.
    ''' </summary>
    Public Declare Function GetDesktopWindow Lib "user32" () As Long
    Public Declare Function SearchPath Lib "kernel32" _
                    Alias "SearchPathA" (ByVal lpPath As String, _
                    ByVal lpFileName As String, ByVal lpExtension As String, _
                    ByVal nBufferLength As Long, ByVal lpBuffer As String, _
                    ByVal lpFilePart As String) As Long
    Public Declare Function GetComputerName Lib "kernel32" _
    Alias "GetComputerNameA" (ByVal lpBuffer As String, _
    ByRef nSize As Long) As Long

    ''' <summary>
    ''' Exports of a native DLL. The DLL is looked up on the normal DLL search path the first time
    ''' one of these functions is called, so a missing DLL raises DllNotFoundException at that call
    ''' and not when the program starts.
    ''' </summary>
    Public Declare Function OpenUSBpd Lib "usbpd.dll" () As Long
    Public Declare Function CloseUSBpd Lib "usbpd.dll" () As Long
    Public Declare Function WritePD Lib "usbpd.dll" (ByVal data As String, _
    ByVal length As Long) As Long
    Public Declare Function PdState Lib "usbpd.dll" () As Long
    ''' <summary>
    ''' WritePD80 calls the same WritePD export, but it marshals the string as an ANSI BSTR instead
    ''' of the default ANSI character pointer.
    ''' </summary>
    Public Declare Function WritePD80 Lib "usbpd.dll" Alias "WritePD" (<MarshalAs(UnmanagedType.AnsiBStr)> ByVal data As String, _
    ByVal length As Long) As Long
    Public m_DataLoadDt As DataTable = New DataTable
    Public m_Stock As DataTable = New DataTable
    ''' <summary>
    ''' Suggestion lists for autocompleting text boxes. Members of a Module are Shared, so every
    ''' form in the process sees the same collections. getData and its sister methods fill whichever
    ''' collection they are passed.
    ''' </summary>
    Public DataCollection As AutoCompleteStringCollection = New AutoCompleteStringCollection()
    Public DispDataCollection As AutoCompleteStringCollection = New AutoCompleteStringCollection()
    ''' <summary>
    ''' The same characters that Valid_Char builds into its list, with the space placed after the
    ''' digits here instead of before them.
    ''' </summary>
    Public Valid_string As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz1234567890 `~!@#$%^&*()-_=+|\;:<>,./?شلاؤيثبلاهتنمةىخحضقسف"
    Public DataCollectionOffer As AutoCompleteStringCollection = New AutoCompleteStringCollection()
    Public DataCollectionPro As AutoCompleteStringCollection = New AutoCompleteStringCollection()
    Public m_Sysc As Classsetmas = New Classsetmas()
    Public m_SyscFn As ClasssetmasFn = New ClasssetmasFn()
    Public m_MasCode, m_Firmcode, m_Yearcode As Integer
    Public m_MsgNotFound As String
    Public m_MsgExit As String
    Public m_MsgDelete As String
    Public m_MsgCannotSave As String
    Public m_MsgDRCr As String
    Public m_MsgCannotDelete As String
    ''' <summary>
    ''' Connection that fvCloseTempcn closes and hands back.
    ''' </summary>
    Public m_Tempcn As SqlConnection
    Public m_Language As String
    Public m_sServer As String
    Public m_sDatabase As String
    Public m_sUser As String
    Public m_sAcbase As String
    Public m_sPwd As String
    Public m_sFirm As String
    Public m_sFirmAdd As String
    Public m_IDecpos As Integer
    ''' <summary>
    ''' Shared connection that m_fvCloseConnection closes.
    ''' </summary>
    Public m_oConn As SqlConnection
    ''' <summary>
    ''' Connection string passed to almost every web-service call in this module, so the service
    ''' knows which database to run against.
    ''' </summary>
    Public m_Constring As String
    Public m_Menurights As String
    Public m_BranchCode As String
    Public m_Cancelrights, m_Copyrights, m_Editrights As Boolean
    Public m_URL As String
    Public m_Date As Date
    Public m_LogedinUser As String
    ''' <summary>
    ''' m_InvConstring is the connection string getOfferMasData sends to the service in place of
    ''' m_Constring.
    ''' </summary>
    Public m_InvDbase, m_InvConstring As String
    Public m_Invmenu As Integer
    Public m_docufolder As String
    Public m_UserBranch As String
    Public m_UserTyp, m_ShowCost As Integer
    Public m_DefaultBranch As String
    Public m_UsrTyp As Integer
    Public m_sUServer As String
    Public m_sUDatabase As String
    Public m_sUUser As String
    Public m_sUPwd As String
    Public m_UConstring As String
    ''' <summary>
    ''' AES key and IV shared by EncryptString and DecryptString. Both methods must use the same
    ''' bytes or decryption fails. The byte count sets the AES key size, and AES accepts only 16, 24
    ''' or 32 key bytes and a 16-byte IV.
    ''' </summary>
    Dim Key() As Byte = System.Text.UTF8Encoding.UTF8.GetBytes("<AES_KEY_16CHAR>")
    Dim IV() As Byte = System.Text.UTF8Encoding.UTF8.GetBytes("<AES_IV_16CHARS>")
    Public M_Macid As String
    Public m_BillRpt As String
    Public m_clienthash As String
    Public m_clientid As String
    Public m_Einvip As String
    Public m_Eurl As String
    Public m_Gstin, m_Stage As String
    Public m_Backdays As Integer
    ''' <summary>
    ''' Mail host used on port 587 by both MailSend and MailSendAmazon. MailSendAmazon logs in with
    ''' m_SmtpUser and m_smtpPwd. m_Mailcopy, when it is not blank, is added as a Bcc on every
    ''' message.
    ''' </summary>
    Public m_MailHost As String
    Public m_SmtpUser As String
    Public m_smtpPwd As String
    Public m_Mailcopy As String
    Public m_maccheck As Boolean
    Public m_Qtyedit As Boolean
    Public m_couid As Integer
    Public m_Shift As Integer
    Public m_globalByrate As Double
    Public m_globalformname As String
    Public m_mjvRight As Boolean
    Public m_Branchid As Double
    ''' <summary>
    ''' Sender address for both mail methods. MailSend also uses it, with m_Gmailpwd, as its login
    ''' name.
    ''' </summary>
    Public m_Gmailac As String
    Public m_Gmailpwd As String
    Public m_Counter As String
    Public m_logedinDate As Date
    Public m_unit, m_Editvoucher As Integer
    Public m_globalPmcod As String
    Public m_Wsport As String
    Public m_Stockcheck As String
    Public m_Incl As String
    Public m_Globalcode As String
    Public m_Iqtypos As Integer
    Public m_LocalPwd As String
    Public m_OcrRight As Boolean
    Public m_OdrRight As Boolean
    Public m_RvRight As Boolean
    Public m_PvRight As Boolean
    Public m_SvRight As Boolean
    Public m_PuRight As Boolean
    Public m_JvRight As Boolean
    Public m_PrRight As Boolean
    Public m_SrRight As Boolean
    Public m_MRvRight As Boolean
    Public m_MPvRight As Boolean
    Public m_ContraRight As Boolean
    Public m_MJvDrRight As Boolean
    Public m_MJvCrRight As Boolean
    Public m_BRVOUMCRRight As Boolean
    Public m_BRVOUMDRRight As Boolean
    Public m_MRvRightZENNOMEX As Boolean
    Public m_MPvRightZENNOMEX As Boolean
    Public m_KuBill As String
    Public m_Gvouno As Double
    Public m_sPeriod As String
    ''' <summary>
    ''' Asks first, with No as the default button, and deletes only on Yes. Single quotes in Typ and
    ''' Nm are doubled so that names such as O'Brien stay inside their SQL string literals. The
    ''' service returns a Boolean, and only success is reported to the user.
    ''' </summary>
    Public Sub del_reportformat(ByVal Typ As String, ByVal Nm As String)
        Dim m_Boolresult As Boolean
        Dim ws As New DBService.DBService()
        If MsgBox("Confirm", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ws.Url = m_URL
            m_Boolresult = ws.fbUPDAquery(m_Constring, "delete from reportformat where rf_typ='" & Replace(Typ, "'", "''") & "' and rf_name='" & Replace(Nm, "'", "''") & "'", "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            If m_Boolresult = True Then MsgBox("Deleted")
        End If
    End Sub
    ''' <summary>
    ''' If the service call throws, the function name is never assigned, so the caller gets Nothing
    ''' and not an empty DataSet.
    ''' </summary>
    Public Function GET_REPORTFORMAT(ByVal Typ As String, ByVal Nm As String) As DataSet
        Try
            Dim ws As New DBService.DBService()
            Dim m_DataSet As DataSet
            m_DataSet = New DataSet
            ws.Url = m_URL
            m_DataSet = ws.Get_Reportformat(m_Constring, Typ, Nm)
            GET_REPORTFORMAT = m_DataSet
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Saves the current grid layout as a named report format. It writes one row per visible
    ''' column: first the bound columns found in M_dt, then the grid's unbound columns. The rows are
    ''' serialized to XML and sent to the service. GrpString lists grouped columns as "|Field-N"
    ''' segments; these get a group index and a width of 0, while ungrouped columns store group
    ''' index 0 and their current visible width.
    ''' </summary>
    Public Sub UPDATE_REPORTFORMAT(ByVal GrpString As String, ByVal Typ As String, ByVal M_dt As DataTable, ByVal Gridview1 As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim m_Stringresult As String
        Dim ws As New DBService.DBService()
        Dim DT As New DataTable
        Dim svar As String = ""
        Dim Hstrs As Integer = 0
        Dim GrpPos As Integer = 0
        Dim stemp As Integer = 0
        Dim m_Stringwriter As StringWriter = New StringWriter()
        Dim m_Stringwidth As Integer
        Dim NM As String
        ' An empty name, which is also what InputBox returns on Cancel, saves nothing.
        NM = InputBox("Name ", "", "")
        If NM <> "" Then
            DT.Clear()
            DT.Columns.Add(New DataColumn("CRF_TYP", GetType(String)))
            DT.Columns.Add(New DataColumn("CRF_NAME", GetType(String)))
            DT.Columns.Add(New DataColumn("CRF_FLD", GetType(String)))
            DT.Columns.Add(New DataColumn("CRF_VISIBLE", GetType(String)))
            DT.Columns.Add(New DataColumn("CRF_VINDEX", GetType(String)))
            DT.Columns.Add(New DataColumn("CRF_GRINDEX", GetType(String)))
            DT.Columns.Add(New DataColumn("CRF_WIDTH", GetType(String)))
            ' The Try sits inside the loop, so a column that throws (for example, one with no
            ' matching grid column) is skipped and the rest are still saved.
            For ik As Integer = 0 To M_dt.Columns.Count - 1
                Try
                    If Gridview1.Columns(M_dt.Columns(ik).ColumnName).Visible Then
                        m_Stringwidth = 0
                        GrpPos = InStr(GrpString, "|" & Trim(M_dt.Columns(ik).ColumnName) & "-")
                        If GrpPos > 0 Then
                            ' Hstrs is the number of "|" separators. Split returns Hstrs+1 parts,
                            ' and part 0 is the text before the first "|", so the scan starts at
                            ' index 1.
                            Hstrs = Occurancecountofsubstring(GrpString, "|")
                            Dim MS As Object
                            MS = Split(GrpString, "|")
                            For ij As Integer = 1 To Hstrs
                                stemp = InStr(MS(ij), Trim(M_dt.Columns(ik).ColumnName) & "-")
                                If stemp > 0 Then
                                    ' The up-to-three characters after "Field-" are read as a
                                    ' number and stored one higher, so 0 can mean "not grouped".
                                    ' With GrpString "|BRANCH-0|PARTY-1" and column PARTY, segment
                                    ' 2 is "PARTY-1", Mid gives "1", and the stored group index is
                                    ' 2.
                                    m_Stringwidth = Val(Mid(MS(ij), Len(Trim(M_dt.Columns(ik).ColumnName) & "-") + 1, 3)) + 1
                                End If
                            Next
                        End If
                        ' Column order is type, name, field, visible flag (always 1), visible
                        ' index, group index, width. A width is recorded only when the group index
                        ' is 0.
                        DT.Rows.Add(Typ, NM, Trim(M_dt.Columns(ik).ColumnName), 1, Gridview1.Columns(M_dt.Columns(ik).ColumnName).VisibleIndex, m_Stringwidth, IIf(m_Stringwidth = 0, Gridview1.Columns(M_dt.Columns(ik).ColumnName).VisibleWidth, 0))
                    End If
                Catch ex As Exception
                End Try
            Next
            ' A second pass for calculated (unbound) columns, which have no column in M_dt and so
            ' are missed by the first loop. The grouping rules are the same.
            For Each column As DevExpress.XtraGrid.Columns.GridColumn In Gridview1.Columns
                If Not (column.UnboundType = DevExpress.Data.UnboundColumnType.Bound) Then
                    Try
                        If column.Visible Then
                            m_Stringwidth = 0
                            svar = column.FieldName
                            GrpPos = InStr(GrpString, "|" & Trim(svar) & "-")
                            If GrpPos > 0 Then
                                Hstrs = Occurancecountofsubstring(GrpString, "|")
                                Dim MS As Object
                                MS = Split(GrpString, "|")
                                For ij As Integer = 1 To Hstrs
                                    stemp = InStr(MS(ij), Trim(svar) & "-")
                                    If stemp > 0 Then
                                        m_Stringwidth = Val(Mid(MS(ij), Len(Trim(svar) & "-") + 1, 3)) + 1
                                    End If
                                Next
                            End If
                            DT.Rows.Add(Typ, NM, Trim(svar), 1, column.VisibleIndex, m_Stringwidth, IIf(m_Stringwidth = 0, column.VisibleWidth, 0))
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Next
            ' DataTable.WriteXml refuses a table that has no TableName.
            DT.TableName = "Table"
            DT.WriteXml(m_Stringwriter)
            ws.Url = m_URL
            ' The service returns "1" on success. Any other text is its error message and is shown
            ' unchanged.
            m_Stringresult = ws.fbAddReportFormat(Typ, NM, m_Stringwriter.ToString, m_Constring)
            If m_Stringresult <> "1" Then MsgBox(m_Stringresult)
        End If
    End Sub
    ''' <summary>
    ''' Sends an HTML mail from m_Gmailac, with Frm as the display name. cc, the Bcc copy and each
    ''' attachment are added only when they are not blank. VB's Trim and Len treat Nothing as empty,
    ''' so a Nothing cc is skipped. cc and the Bcc may be comma-separated lists.
    ''' </summary>
    Public Sub MailSendAmazon(ByVal Frm As String, ByVal Toad As String, ByVal cc As String, ByVal Subj As String, ByVal body As String, ByVal PDFFIL As String, ByVal xlfil As String)
        Dim Mail As Net.Mail.SmtpClient
        Dim MsgMail As Net.Mail.MailMessage
        Dim MsgAttach As Net.Mail.Attachment
        ' This changes the protocol setting for the whole process, so every later HTTPS or SMTP
        ' connection in the app uses it too, including MailSend.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Ssl3 Or SecurityProtocolType.Tls Or SecurityProtocolType.Tls12
        Try
            MsgMail = New Net.Mail.MailMessage()
            MsgMail.IsBodyHtml = True
            ' The from address
            MsgMail.From = New System.Net.Mail.MailAddress(m_Gmailac, Frm)
            ' Who will be receiving the email
            MsgMail.To.Add(New System.Net.Mail.MailAddress(Toad))
            If Len(Trim(Trim(cc))) <> 0 Then
                MsgMail.CC.Add(cc)
            End If
            If Len(Trim(Trim(m_Mailcopy))) <> 0 Then
                MsgMail.Bcc.Add(m_Mailcopy)
            End If
            MsgMail.Subject = (Subj)
            MsgMail.Body = body
            If Len(Trim(PDFFIL)) <> 0 Then
                MsgAttach = New Net.Mail.Attachment(Trim(PDFFIL))
                MsgMail.Attachments.Add(MsgAttach)
            End If
            If Len(Trim(xlfil)) <> 0 Then
                MsgAttach = New Net.Mail.Attachment(Trim(xlfil))
                MsgMail.Attachments.Add(MsgAttach)
            End If
            ' Port 587 with EnableSsl makes SmtpClient start in plain text and then switch to TLS
            ' with STARTTLS.
            Mail = New Net.Mail.SmtpClient(m_MailHost, 587)
            Mail.Credentials = New System.Net.NetworkCredential(m_SmtpUser, m_smtpPwd)
            Mail.EnableSsl = True
            ' The inner handler reports failures during sending. The outer one catches errors
            ' while building the message, such as a malformed address or an attachment path that
            ' doesn't exist.
            Try
                Application.DoEvents()
                Mail.Send(MsgMail)
            Catch ex As Exception
                MessageBox.Show("Error message: " & ex.Message)
            End Try
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Counts non-overlapping occurrences by repeatedly cutting Str just past the last match. Str
    ''' is lowercased but Substr is not, so letters in Substr match only if they are lowercase. For
    ''' "|a-1|b-2" and "|", the first match at 1 moves the offset to 1, the second at 4 moves it to
    ''' 5, and the rest "b-2" has none, giving 2. An empty Str gives 0.
    ''' </summary>
    Public Function Occurancecountofsubstring(ByVal Str As String, ByVal Substr As String) As Integer
        Dim m_Len1, Tslen, Ts As Integer
        Dim Stmp As String
        m_Len1 = 0
        Tslen = 0
        Occurancecountofsubstring = 0
        Do Until Tslen >= Str.Length
            Stmp = Mid(LCase(Str), Tslen + 1, (Len(Str) - Tslen))
            Ts = InStr(Stmp, Substr)
            If Ts > 0 Then
                m_Len1 = m_Len1 + 1
                ' Skips past the whole match, so "aaa" contains "aa" only once.
                Tslen = Tslen + (Ts + Len(Substr) - 1)
            Else
                Tslen = Str.Length
            End If
        Loop
        Occurancecountofsubstring = m_Len1
    End Function
    Public Function ShellExecute(ByVal File As String) As Boolean
        Try
            Dim proc As New System.Diagnostics.Process()
            proc.StartInfo.FileName = File
            proc.StartInfo.UseShellExecute = True
            proc.StartInfo.RedirectStandardOutput = False
            proc.Start()
            ' Dispose frees only the Process object here. The program the shell started keeps
            ' running. Errors, such as a missing file or no associated program, are silently
            ' dropped.
            proc.Dispose()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Aes.Create defaults to CBC mode with PKCS7 padding. The text is written through a
    ''' StreamWriter, which encodes it as UTF-8, and the ciphertext is returned as Base64. Because
    ''' the key and IV are fixed, equal input always gives equal output.
    ''' </summary>
    Function EncryptString(ByVal plainText As String) As String
        Dim encrypted() As Byte
        Using csp As Aes = Aes.Create()
            csp.Key = Key
            csp.IV = IV
            Dim e As ICryptoTransform = csp.CreateEncryptor(csp.Key, csp.IV)
            Using ms As New MemoryStream()
                Using cs As New CryptoStream(ms, e, CryptoStreamMode.Write)
                    Using sw As New StreamWriter(cs)
                        sw.Write(plainText)
                    End Using
                End Using
                ' ToArray runs only after the Using blocks close the writer and the CryptoStream.
                ' Closing them flushes the final padded block; reading the buffer earlier would
                ' lose the last block.
                encrypted = ms.ToArray()
            End Using
        End Using
        Return Convert.ToBase64String(encrypted)
    End Function
    ''' <summary>
    ''' Reverses EncryptString and needs the same Key and IV. Bad Base64 throws FormatException, and
    ''' wrong bytes or padding throw CryptographicException. Neither is caught here.
    ''' </summary>
    Function DecryptString(ByVal cipherText As String) As String
        Dim fromEncrypt() As Byte
        Dim returnValue As String = Nothing
        fromEncrypt = Convert.FromBase64String(cipherText)
        Using csp As Aes = Aes.Create()
            csp.Key = Key
            csp.IV = IV
            Dim d As ICryptoTransform = csp.CreateDecryptor(csp.Key, csp.IV)
            Using ms As New MemoryStream(fromEncrypt)
                Using cs As New CryptoStream(ms, d, CryptoStreamMode.Read)
                    Using sr As New StreamReader(cs)
                        returnValue = sr.ReadToEnd()
                    End Using
                End Using
            End Using
        End Using
        Return returnValue
    End Function
    ''' <summary>
    ''' Unlike getData, getDISPData and getProfitData, this clears the collection first, so calling
    ''' it again doesn't duplicate entries. It queries with m_InvConstring. Column 0 of the first
    ''' returned table becomes the suggestions. Any failure, including an empty result with no
    ''' table, shows the same connection message.
    ''' </summary>
    Public Sub getOfferMasData(ByVal dataCollection As AutoCompleteStringCollection)
        Dim ws As New DBService.DBService()
        Dim DT As New DataSet
        Try
            dataCollection.Clear()
            ws.Url = m_URL
            DT = ws.getOffermasData(m_InvConstring, "<SERVICE_USER>", "<DATA_PASSWORD>")
            For Each row As DataRow In DT.Tables(0).Rows
                dataCollection.Add(row(0).ToString())
            Next
        Catch ex As Exception
            MessageBox.Show("Can not open connection ! ")
        End Try
    End Sub
    ''' <summary>
    ''' Matches by Form.Name, so any open form with that Name counts, including frm itself. frm only
    ''' supplies the name and doesn't have to be open.
    ''' </summary>
    Public Function isOpened(frm As Form) As Boolean
        Dim fc As FormCollection = New FormCollection()
        fc = Application.OpenForms
        Dim count As Integer = 0
        For Each f As Form In fc
            If f.Name = frm.Name Then
                count = count + 1
            End If
        Next
        Return IIf(count > 0, True, False)
    End Function
    ''' <summary>
    ''' Decodes CryptEn's output. Fields are separated by Chr(225): first the scale factor, then the
    ''' user-name length, then one number per character. Each number is divided by the scale factor
    ''' and by the multiplier for its position. The user name and password come back joined with no
    ''' separator. Any runtime error jumps to L0, so bad input gives "".
    ''' </summary>
    Public Function CryptDe(pass As String) As String
        On Error GoTo L0
        Dim usr(15) As Byte
        Dim Or1 As Single
        Dim X As Integer
        Dim return1 As String
        usr(0) = 2
        usr(1) = 8
        usr(2) = 3
        usr(3) = 2
        usr(4) = 9
        usr(5) = 5
        usr(6) = 3
        usr(7) = 7
        usr(8) = 7
        usr(9) = 3
        usr(10) = 1
        usr(11) = 4
        usr(12) = 9
        usr(13) = 7
        X = InStr(1, pass, Chr(225))
        ' Mid takes the field together with its separator, but Val stops at the first non-numeric
        ' character, so only the digits count.
        Dim tsec As Integer = Val(Mid(pass, 1, X))
        Dim strlen As Integer
        return1 = ""
        Dim i As Integer = 1
        pass = Mid(pass, X + 1)
        X = InStr(1, pass, Chr(225))
        strlen = Val(Mid(pass, 1, X))
        pass = Mid(pass, X + 1)
        For i = 1 To strlen
            X = InStr(1, pass, Chr(225))
            Or1 = Val(Mid(pass, 1, X))
            pass = Mid(pass, X + 1)
            return1 = return1 & Chr(CSng(Or1) / tsec / usr(i - 1))
        Next
        ' The password part restarts at multiplier 0, matching CryptEn's second loop, which resets
        ' i.
        i = 1
        Do While Len(pass) <> 0
            X = InStr(1, pass, Chr(225))
            Or1 = Val(Mid(pass, 1, X))
            pass = Mid(pass, X + 1)
            return1 = return1 & Chr(CSng(Or1) / tsec / usr(i - 1))
            i = i + 1
        Loop

        Return return1
L0:
        Return ""
    End Function
    ''' <summary>
    ''' Encodes usr1 then pass as a list of numbers separated by Chr(225). Each number is the
    ''' character code times a fixed position multiplier times the current second. With tsec 10,
    ''' usr1 "A" and pass "b", the output is 10, 1, 1300 (65×2×10) and 1960 (98×2×10), each followed
    ''' by Chr(225). The same input encoded in a different second gives different text.
    ''' </summary>
    Public Function CryptEn(ByVal pass As String, ByVal usr1 As String) As String
        Dim char1, return1 As String
        Dim i As Byte
        Dim Orv As Long
        Dim usr(15) As Byte
        i = 1
        Dim strlen As Integer = Len(usr1)
        return1 = ""
        usr(0) = 2
        usr(1) = 8
        usr(2) = 3
        usr(3) = 2
        usr(4) = 9
        usr(5) = 5
        usr(6) = 3
        usr(7) = 7
        usr(8) = 7
        usr(9) = 3
        usr(10) = 1
        usr(11) = 4
        usr(12) = 9
        usr(13) = 7
        ' Passwords of more than 12 characters are rejected with a message and "" is returned.
        ' Exactly 12 is accepted.
        If Len(pass) > 12 Then
            MsgBox("Password should be less than 12 Character")
            Return return1
        End If
        Dim tsec As Byte = Second(TimeOfDay)
        ' Second 0 would make every number 0 and make CryptDe divide by zero, so 29 is used
        ' instead. The factor is therefore always 1 to 59.
        If tsec = 0 Then tsec = 29
        Dim usr2 As String
        usr2 = "" & tsec & Chr(225) & strlen & Chr(225)
        Do While i <> Len(usr1) + 1
            char1 = Mid(usr1, i, 1)
            Orv = Asc(char1) * usr(i - 1)
            Orv = Orv * tsec
            usr2 = usr2 & Orv & Chr(225)
            i = i + 1
        Loop
        i = 1
        Do While i <> Len(pass) + 1
            char1 = Mid(pass, i, 1)
            Orv = Asc(char1) * usr(i - 1)
            Orv = Orv * tsec
            usr2 = usr2 & Orv & Chr(225)
            i = i + 1
        Loop
        Return usr2
    End Function
    ''' <summary>
    ''' Uses the caller's service proxy but overwrites its Url with m_URL, so the call always goes
    ''' to the configured service.
    ''' </summary>
    Public Function GetBalance(ByVal Code As String, ByVal Dt As String, ByVal Brcod As String, ByVal Srv As DBService.DBService) As Double
        Srv.Url = m_URL
        Return Srv.fDGetbalance(m_Constring, Code, Dt, Brcod, "<SERVICE_USER>", "<STOCK_PASSWORD>")
    End Function
    ''' <summary>
    ''' Like MailSendAmazon, but it logs in as m_Gmailac with m_Gmailpwd, sends plain text with no
    ''' display name, and doesn't touch ServicePointManager. It therefore uses whatever protocol
    ''' setting the process already has.
    ''' </summary>
    Public Sub MailSend(ByVal Frm As String, ByVal Toad As String, ByVal cc As String, ByVal Subj As String, ByVal body As String, ByVal PDFFIL As String, ByVal xlfil As String)
        Dim MOut As System.Net.Mail.MailMessage
        Dim MsgMail As System.Net.Mail.MailMessage
        Dim MsgAttach As System.Net.Mail.Attachment
        Dim client As System.Net.Mail.SmtpClient
        Try
            client = New System.Net.Mail.SmtpClient()
            MOut = New System.Net.Mail.MailMessage()
            client.UseDefaultCredentials = False
            client.Credentials = New System.Net.NetworkCredential(m_Gmailac, m_Gmailpwd)
            client.Port = 587
            client.Host = m_MailHost
            client.EnableSsl = True
            client.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            Application.DoEvents()
            MsgMail = New System.Net.Mail.MailMessage()

            MsgMail.From = New System.Net.Mail.MailAddress(m_Gmailac)

            ' Adding a string to To accepts a comma-separated list of recipients.
            MsgMail.To.Add(Toad)
            If Len(Trim(Trim(cc))) <> 0 Then
                MsgMail.CC.Add(cc)
            End If
            If Len(Trim(Trim(m_Mailcopy))) <> 0 Then
                MsgMail.Bcc.Add(m_Mailcopy)
            End If
            MsgMail.Subject = Subj
            MsgMail.Body = body
            If Len(Trim(PDFFIL)) <> 0 Then
                MsgAttach = New System.Net.Mail.Attachment(Trim(PDFFIL))
                MsgMail.Attachments.Add(MsgAttach)
            End If
            If Len(Trim(xlfil)) <> 0 Then
                MsgAttach = New System.Net.Mail.Attachment(Trim(xlfil))
                MsgMail.Attachments.Add(MsgAttach)
            End If
            client.Send(MsgMail)
            ' Disposing the attachments closes their file streams, so the PDF or spreadsheet can
            ' be deleted or overwritten afterwards.
            MsgMail.Attachments.Dispose()

        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Scans from row R, column by column, and selects the first visible cell whose text contains
    ''' TxtSrch, ignoring case. Passing the row after the current match gives "find next". If
    ''' nothing matches, the selection stays as it was. Exceptions are swallowed.
    ''' </summary>
    Public Sub StringSearch(ByVal Rptview As DataGridView, ByVal R As Integer, ByVal TxtSrch As TextBox)
        Try
            Dim m_visible As Integer
            Dim i, j As Integer
            m_visible = 0
            For i = R To Rptview.Rows.Count - 1
                For j = 0 To Rptview.Columns.Count - 1
                    ' RnullS turns DBNull into "". Cell.Visible is True only when both its row and
                    ' its column are shown. Contains with empty search text matches the first
                    ' visible cell.
                    If (RnullS(Rptview(j, i).Value).ToString.ToUpper().Contains(TxtSrch.Text.ToUpper()) And Rptview(j, i).Visible = True) Then
                        Rptview.Rows(i).Cells(j).Selected = True
                        Application.DoEvents()
                        Rptview.CurrentCell = Rptview.Rows(i).Cells(j)
                        Rptview.Focus()
                        m_visible = 1
                        Exit For
                    End If
                    If m_visible = 1 Then
                        Exit For
                    End If
                Next
                If m_visible = 1 Then
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds to DispdataCollection without clearing it, so a second call adds the same names again.
    ''' </summary>
    Public Sub getDISPData(ByVal DispdataCollection As AutoCompleteStringCollection)
        Dim ws As New DBService.DBService()
        Dim DT As New DataSet
        Try
            ws.Url = m_URL
            DT = ws.getDispData(m_Constring, "<SERVICE_USER>", "<DATA_PASSWORD>")
            For Each row As DataRow In DT.Tables(0).Rows
                DispdataCollection.Add(row(0).ToString())
            Next
        Catch ex As Exception
            MessageBox.Show("Can not open connection ! ")
        End Try
    End Sub
    ''' <summary>
    ''' Adds distinct profit names to the collection without clearing it. The query goes to the
    ''' service and not straight to SQL Server.
    ''' </summary>
    Public Sub getProfitData(ByVal dataCollection As AutoCompleteStringCollection)
        Dim ws As New DBService.DBService()
        Dim m_Strsql As String = Nothing
        Dim m_Adadptor As New SqlDataAdapter
        Dim Ds As DataSet
        Try
            ' NOLOCK reads without shared locks, so rows from uncommitted transactions can appear.
            m_Strsql = "SELECT DISTINCT(Pr_NM) FROM profit WITH (NOLOCK)"
            ws.Url = m_URL
            Ds = ws.fvGetAQUERY(m_Constring, m_Strsql, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            For Each row As DataRow In Ds.Tables(0).Rows
                dataCollection.Add(row(0).ToString())
            Next
        Catch ex As Exception
            MessageBox.Show("Can not open connection ! ")
        End Try
    End Sub
    ''' <summary>
    ''' Adds column 0 of the service's first table to the collection without clearing it.
    ''' </summary>
    Public Sub getData(ByVal dataCollection As AutoCompleteStringCollection)
        Dim ws As New DBService.DBService()
        Dim DT As New DataSet
        Try
            ws.Url = m_URL
            DT = ws.getData(m_Constring, "<SERVICE_USER>", "<DATA_PASSWORD>")
            For Each row As DataRow In DT.Tables(0).Rows
                dataCollection.Add(row(0).ToString())
            Next
        Catch ex As Exception
            MessageBox.Show("Can not open connection ! ")
        End Try
    End Sub
    ''' <summary>
    ''' Loads an XML string into a DataSet. It infers the schema unless a schema file is given, then
    ''' copies parent key values into their related child tables.
    ''' </summary>
    Public Function XMLToDataSet(ByVal xmlStr As String, Optional ByVal schemaFile As String = "") As DataSet
        Dim xmlSR As StringReader = New StringReader(xmlStr)
        Dim xmlDS As DataSet = New DataSet()
        Dim xmlSettings As XmlReaderSettings = New XmlReaderSettings()
        ' With DTDs prohibited and no resolver, a document that contains a DTD throws
        ' XmlException, and no external entity is fetched.
        xmlSettings.DtdProcessing = DtdProcessing.Prohibit
        xmlSettings.XmlResolver = Nothing
        Dim xmlRd As XmlReader = XmlReader.Create(xmlSR, xmlSettings)

        If schemaFile = String.Empty Then
            xmlDS.ReadXml(xmlRd, XmlReadMode.InferSchema)
        Else
            ' Loading the schema first fixes the table and column types, and ReadSchema then loads
            ' the data against it.
            xmlDS.ReadXmlSchema(schemaFile)
            xmlDS.ReadXml(xmlRd, XmlReadMode.ReadSchema)
        End If

        ' For each relation, every child row gets the value of each parent key column from its
        ' parent row, so child tables carry that value themselves.
        For Each relation As DataRelation In xmlDS.Relations
            For Each parentcolumn As DataColumn In relation.ParentColumns
                If Not relation.ChildTable.Columns.Contains(parentcolumn.ColumnName) Then relation.ChildTable.Columns.Add(parentcolumn)

                For Each row As DataRow In relation.ChildTable.Rows
                    row.Item(parentcolumn.ColumnName) = row.GetParentRow(relation).Item(parentcolumn.ColumnName)
                Next

            Next
        Next
        Return xmlDS
    End Function
    ''' <summary>
    ''' Returns the hardware address of the first adapter, in the order the OS lists them, as hex
    ''' digits without separators. That adapter may be a loopback or virtual one. A machine with no
    ''' adapters throws IndexOutOfRangeException.
    ''' </summary>
    Public Function getMacAddress() As String
        Dim nics() As Net.NetworkInformation.NetworkInterface = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Dim x As String
        x = nics(0).GetPhysicalAddress.ToString
        Return (x)
    End Function
    ''' <summary>
    ''' Builds a machine identifier from the computer name followed by the first adapter's hardware
    ''' address, cut to 50 characters. For name PC01 and address 0A1B2C3D4E5F the result is
    ''' PC010A1B2C3D4E5F. The function has no As clause, so it returns Object.
    ''' </summary>
    Public Function ComputerName()
        'Declare a constant as the maximum size of the computer name:
        Const MAX_COMPUTERNAME_LENGTH As Long = 128
        'Declare a string to receive the computer name:
        Dim RetVal As Object
        Dim CompName As String
        Dim lngLen As Long
        'Set lngLen as MAX_COMPUTERNAME_LENGTH:
        lngLen = MAX_COMPUTERNAME_LENGTH
        'Set CompName's buffer to MAX_COMPUTERNAME_LENGTH's size,
        CompName = Space$(CInt(MAX_COMPUTERNAME_LENGTH))
        ' kernel32's GetComputerName can't be had outside Windows: the framework gives the same name.
        CompName = Environment.MachineName : lngLen = Len(CompName)
        RetVal = Left$(CompName, CInt(lngLen))
        RetVal = Trim$(CStr(RetVal))
        'Add Mac address to Computer name 
        Dim nics() As Net.NetworkInformation.NetworkInterface = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Dim x As String
        x = nics(0).GetPhysicalAddress.ToString
        RetVal = Microsoft.VisualBasic.Mid(RetVal + x, 1, 50)

        ' The fallback is used only when both the machine name and the address are empty.
        If RetVal = "" Then RetVal = "GALNEREL"

        Return RetVal
    End Function

    Public Function LastDayInMonth(ByVal dtmDate As Date) As Date
        ' Day 0 of the following month rolls back to the last day of this month. December becomes
        ' month 13 of the same year, and day 0 of that is December 31, so no special case is
        ' needed for year end. Any day in February of a leap year gives the 29th.
        Return DateSerial(Year(dtmDate), Month(dtmDate) + 1, 0)
    End Function
    ''' <summary>
    ''' Lowercases everything, then capitalizes the first character and every character that follows
    ''' a space or a period, so "JOHN o'NEIL.ltd" becomes "John O'neil.Ltd". The string's length
    ''' never changes, so the loop bound stays valid.
    ''' </summary>
    Public Function Proper(ByVal PropString As String)

        '== Convert to lowercase.
        PropString = LCase(PropString)

        '== Uppercase to beginning of string.
        PropString = UCase(Left(PropString, 1)) & Mid(PropString, 2)

        '== Loop through the characters in the string, and make uppercase any that 
        '== follow a space or a period.

        For i As Integer = 1 To Len(PropString)
            If Mid(PropString, i, 1) = " " Then
                PropString = Left(PropString, i - 1) & " " & UCase(Mid(PropString, i + 1, 1)) & Mid(PropString, i + 2)
            ElseIf Mid(PropString, i, 1) = "." Then
                PropString = Left(PropString, i - 1) & "." & UCase(Mid(PropString, i + 1, 1)) & Mid(PropString, i + 2)
            End If
        Next

        '== Return the converted string to the calling procedure.
        Proper = PropString

        '== Return (resume) control to the calling procedure.
        Exit Function
        Resume Next

    End Function

    ''' <summary>
    ''' Valid_Char is True when Val_Str occurs in the allowed list. A multi-character argument
    ''' passes only if it appears as one contiguous run: "abc" passes, "ac" does not.
    ''' </summary>
    Public Function Valid_Char(ByVal Val_Str) As Boolean
        Dim m_BoolResult As String
        Dim strChars As String
        strChars = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        strChars = strChars + "abcdefghijklmnopqrstuvwxyz "
        strChars = strChars + "1234567890"
        strChars = strChars + "`~!@#$%^&*()-_=+|\;:<>,./?شلاؤيثبلاهتنمةىخحضقسف"
        m_BoolResult = InStr(1, strChars, Val_Str)
        If m_BoolResult >= 1 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Sets the shared message texts to English when m_Language is "E" and to Arabic otherwise, and
    ''' picks a font to match. Only the form's direct Label and TextBox children change. Controls
    ''' inside containers keep their fonts unless passed to M_GrpControls.
    ''' </summary>
    Public Sub M_Transalator(ByVal Fname As Form)

        If m_Language = "E" Then
            m_MsgNotFound = "Not Found"
            m_MsgExit = "Do you want to exit"
            m_MsgDelete = "This Record will be deleted"
            m_MsgDRCr = "Debit/Credit not tallied"
            m_MsgCannotDelete = "Transaction Exist . Cannot Deletce"
            m_MsgCannotSave = "Invalid entry. Cannot Save"
            For Each m_item As Control In Fname.Controls
                If TypeOf m_item Is Label Or TypeOf m_item Is TextBox Then
                    m_item.Font = New Font("Arial", 10)
                End If
            Next
        Else
            m_MsgNotFound = "غير موجود"
            m_MsgExit = "هل تريد إغلاق"
            m_MsgDelete = "سيتم حذف هذا السجل"
            m_MsgDRCr = "الخصم والائتمان لا أحصت"
            m_MsgCannotDelete = "موجود الصفقة. لا يمكن حذف"
            m_MsgCannotSave = "إدخال غير صالح. لا يمكن حفظ"
            For Each m_item As Control In Fname.Controls
                If TypeOf m_item Is Label Or TypeOf m_item Is TextBox Then
                    m_item.Font = New Font("Arial (Body CS)", 12)
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Applies the same language-based font choice as M_Transalator to the Labels and TextBoxes
    ''' placed directly in Grp.
    ''' </summary>
    Public Sub M_GrpControls(ByVal Fname As Form, ByVal Grp As GroupBox)

        For Each m_item As Control In Grp.Controls
            If m_Language = "E" Then
                If TypeOf m_item Is Label Or TypeOf m_item Is TextBox Then
                    m_item.Font = New Font("Arial", 10)
                End If
            Else
                If TypeOf m_item Is Label Or TypeOf m_item Is TextBox Then
                    m_item.Font = New Font("Arial (Body CS)", 12)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Spells out an amount using groups of lakhs (hundred thousands), thousands, hundreds and the
    ''' last two digits, then paise. 123456.75 gives "One Lakhs Twenty Three Thousand Four Hundred
    ''' Fifty Six And Paise Seventy Five Only.", with some doubled spaces.
    ''' </summary>
    Public Function ToWords(ByVal Amount As Double) As String
        Dim Units() As String
        Dim Tens() As String
        Dim WKarg As String
        Dim WCrore, WLakhs, WThousand, whun As Double
        Dim WPaise As Double
        Dim crore, Lakhs, Thousand, hun As Long
        Dim Temp As Double
        ' The cap keeps the lakhs count at 99 or less, so every group fits the Units and Tens
        ' tables.
        If Amount > 9999999 Then
            ToWords = ""
            Exit Function
        End If
        '== Initialize constants.
        ReDim Units(20)
        ReDim Tens(10)

        '== Assign the words for numbers one through ninety.
        Units(1) = "One "
        Units(2) = "Two "
        Units(3) = "Three "
        Units(4) = "Four "
        Units(5) = "Five "
        Units(6) = "Six "
        Units(7) = "Seven "
        Units(8) = "Eight "
        Units(9) = "Nine "
        Units(10) = "Ten "
        Units(11) = "Eleven "
        Units(12) = "Twelve "
        Units(13) = "Thirteen "
        Units(14) = "Forteen "
        Units(15) = "Fifteen "
        Units(16) = "Sixteen "
        Units(17) = "Seventeen "
        Units(18) = "Eighteen "
        Units(19) = "Nineteen "
        Units(20) = "Twenty "

        Tens(1) = "Ten "
        Tens(2) = "Twenty "
        Tens(3) = "Thirty "
        Tens(4) = "Forty "
        Tens(5) = "Fifty "
        Tens(6) = "Sixty "
        Tens(7) = "Seventy "
        Tens(8) = "Eighty "
        Tens(9) = "Ninety "
        Tens(10) = "Hundred "


        '== Process the argument.
        WKarg = ""
        Temp = Int(Amount)
        WPaise = Amount - Temp
        WCrore = Temp / 100000
        ' Assigning to a Long rounds to the nearest whole number. That absorbs floating-point
        ' error such as 23455.9999 when it should be 23456. Later groups use the same pattern with
        ' 1000, 100 and 10.
        crore = (WCrore - Int(WCrore)) * 100000
        WCrore = Int(WCrore)
        If WCrore > 0 Then
            If WCrore > 20 Then
                ' Values 21 to 99 are built from tens and units. A round value such as 30 picks
                ' Units(0), which is Nothing and adds no text. Values up to 20 come straight from
                ' Units.
                WKarg = WKarg + Tens(Int(WCrore / 10))
                WKarg = WKarg + Units(WCrore Mod 10)
            Else
                WKarg = WKarg + Units(WCrore)
            End If
            WKarg = WKarg + "Lakhs "
        End If

        WLakhs = crore / 1000
        Lakhs = (WLakhs - Int(WLakhs)) * 1000
        WLakhs = Int(WLakhs)
        If WLakhs > 0 Then
            If WLakhs > 20 Then
                WKarg = WKarg + Tens(Int(WLakhs / 10))
                WKarg = WKarg + Units(WLakhs Mod 10)
            Else
                WKarg = WKarg + Units(WLakhs)
            End If
            WKarg = WKarg + "Thousand "

        End If

        WThousand = Lakhs / 100
        Thousand = (WThousand - Int(WThousand)) * 100
        WThousand = Int(WThousand)
        If WThousand > 0 Then
            If WThousand > 20 Then
                WKarg = WKarg + Tens(Int(WThousand / 10))
                WKarg = WKarg + Units(WThousand Mod 10)
            Else
                WKarg = WKarg + Units(WThousand)
            End If
            WKarg = WKarg + "Hundred "
        End If

        ' 11 to 19 are single words. Otherwise the tens word comes first and then the units word:
        ' 56 gives "Fifty Six", 10 gives "Ten", 5 gives only "Five".
        If Thousand > 10 And Thousand < 20 Then
            WKarg = WKarg + Units(Thousand)
        Else
            whun = Thousand / 10
            hun = (whun - Int(whun)) * 10
            whun = Int(whun)
            If whun > 0 Then
                WKarg = WKarg + Tens(Int(whun))
                WKarg = WKarg + Units(hun)
            Else
                WKarg = WKarg + Units(hun)
            End If
        End If

        ' Rounds the fraction to two decimals through a string, then converts it back to Double.
        WPaise = Format(WPaise, "0.#0")

        If WPaise > 0 Then
            If Len(WKarg) > 0 Then WKarg = WKarg + " And"
            WKarg = WKarg + " Paise "

            If (WPaise * 100 > 10) And (WPaise * 100 < 20) Then
                WKarg = WKarg + Units(WPaise * 100)
            Else
                ' For non-teen paise the fraction is scaled to tenths. 0.75 becomes 7.5, giving
                ' Tens(7) "Seventy" and then Units(5). 0.05 becomes 0.5, so Tens(0) adds nothing
                ' and only "Five" follows.
                WPaise = WPaise * 10
                WKarg = WKarg + Tens(Int(WPaise))

                If ((WPaise - Int(WPaise)) * 10 > 0) Then
                    WKarg = WKarg + Units(((WPaise - Int(WPaise)) * 10))
                End If
            End If

        End If

        ' Reached only when every group and the paise are zero.
        If Len(WKarg) = 0 Then WKarg = "Zero "

        WKarg = WKarg + " Only."
        ToWords = WKarg
        Exit Function

    End Function

    ''' <summary>
    ''' Sends Text to a web service for the language picked by l (0 to 7) and returns the result.
    ''' Code 7 (French) uses the translate endpoint; the others use the transliterate endpoint. Any
    ''' other l leaves the language code empty. On any failure the result is "" and not the original
    ''' text.
    ''' </summary>
    Public Function ToArabic(ByVal Text As String, ByVal l As Integer) As String

        Dim m_Bustler As Object

        Dim request As Net.HttpWebRequest = Nothing
        Dim response As Net.HttpWebResponse = Nothing
        Dim XXDataSet As New DataSet
        Dim table As New DataTable
        Dim js As New ClassArabic()
        Dim webclient As New WebClient
        Dim stat As String = ""
        If l = 0 Then
            stat = "en"
        End If
        If l = 1 Then
            stat = "ar"
        End If
        If l = 2 Then
            stat = "ml"
        End If
        If l = 3 Then
            stat = "hi"
        End If
        If l = 4 Then
            stat = "ta"
        End If
        If l = 5 Then
            stat = "kn"
        End If
        If l = 6 Then
            stat = "te"
        End If
        If l = 7 Then
            stat = "fr"
        End If
        ' The text is capitalized with Proper before it goes into the URL.
        Text = Proper(Text)
        Dim m_Bustler1 As String
        m_Bustler1 = Text
        Try
            Dim url As String
            If stat = "fr" Then
                url = My.Settings.TranslateHost & "/translate_a/single?client=gtx&sl=en&tl=" & stat & "&dt=t&q=" & Trim(Text)
            Else
                url = My.Settings.TransliterateHost & "/transliterate/indic?tlqt=1&langpair=en|" & stat & "&text=" & Trim(Text)
            End If
            request = HttpWebRequest.Create(url)
            response = Nothing
            ' This first request only checks that the service answers; an HTTP error throws here
            ' and leads to "". The body is then downloaded again into a file.
            response = request.GetResponse()
            response.Close()
            ' test.txt is created in the current working directory and deleted after reading. A
            ' failed delete is ignored.
            webclient.DownloadFile(url, "test.txt")
            Dim fs As StreamReader = My.Computer.FileSystem.OpenTextFileReader("test.txt")
            Dim stitle As String
            stitle = fs.ReadLine()
            ' Drops the first and last characters of the first line, taking off one outer pair of
            ' brackets.
            stitle = Mid(stitle, 2, Len(stitle) - 2)
            If stat = "fr" Then
                ' The translation is read from the 4th character up to the first
                ' quote-comma-quote. So a stripped line that starts [["Bonjour","Hello" yields
                ' Bonjour.
                m_Bustler = InStr(4, stitle, Chr(34) & "," & Chr(34))
                m_Bustler1 = Mid(stitle, 4, m_Bustler - 4)
            Else
                ' The stripped line must be one JSON object that fits ClassArabic. The first
                ' element of hws is taken as the result.
                js = JsonConvert.DeserializeObject(Of ClassArabic)(stitle)
                m_Bustler1 = js.hws(0)
            End If
            fs.Close()
            Try
                Kill("test.txt")
            Catch ex As Exception
            End Try
        Catch ex As Exception
            m_Bustler1 = ""
        End Try
        Return m_Bustler1
    End Function
    ''' <summary>
    ''' Closes the shared temporary connection, ignoring errors such as m_Tempcn being Nothing, and
    ''' returns the same object.
    ''' </summary>
    Private Function fvCloseTempcn() As SqlConnection
        'Connection to be closed at local database
        Try
            m_Tempcn.Close()
        Catch ex As Exception
        End Try
        Return m_Tempcn
    End Function


    ''' <summary>
    ''' Measures the primary monitor only, formatted like "1920 X 1080".
    ''' </summary>
    Public Function ScreenResolution() As String
        Dim m_dwidth, m_dHeight As Integer
        m_dwidth = Screen.PrimaryScreen.Bounds.Width
        m_dHeight = Screen.PrimaryScreen.Bounds.Height
        ScreenResolution = m_dwidth & " X " & m_dHeight
    End Function
    Public Sub Centre(ByRef fname As Form)
    End Sub
    ''' <summary>
    ''' Formats Amt as a right-aligned string exactly Ln characters wide, with Dec decimals. 1234.5
    ''' with Ln 10 and Dec 2 gives "   1234.50". A longer result loses characters on the left: with
    ''' Ln 5 the same value gives "34.50". When Dec is greater than 0, Ln must be at least Dec+2, or
    ''' StrDup throws on a negative count.
    ''' </summary>
    Public Function TransformN(ByVal Amt As Object, ByVal Ln As Integer, Optional ByVal Dec As Integer = 0, Optional ByVal Zero As Boolean = False, Optional ByVal Co As String = "") As String

        Dim Ps As String
        Dim m_TranVal As String
        Dim m_Val As Double
        m_Val = Val(rnull(Amt))

        ' With Dec 0, the all-# pattern formats zero as an empty string, so zero shows as blanks
        ' whether or not Zero is set.
        If Dec = 0 Then
            If Not Zero Then
                Ps = StrDup(Ln, "#")
                m_TranVal = Space(Ln) + Format(m_Val, Ps)
            Else
                Ps = StrDup(Ln - 1, "#") + "0"
                m_TranVal = Format(m_Val, Ps)
            End If
        Else
            If Not Zero Then
                If m_Val <> 0 Then
                    ' The # digits before "0." let large values grow, while the 0 makes sure
                    ' values below 1 show a leading zero.
                    Ps = StrDup(Ln - (Dec + 2), "#") + "0." + StrDup(Dec, "0")
                    m_TranVal = Format(m_Val, Ps)
                Else
                    Ps = "0." + StrDup(Dec, "0")
                    m_TranVal = Format(m_Val, Ps)
                End If
            Else
                Ps = StrDup(Ln - (Dec + 2), "#") + "0." + StrDup(Dec, "0")
                m_TranVal = Format(m_Val, Ps)
            End If
        End If
        ' Zero blanks out a zero value. Without Zero, a zero with decimals still shows as "0.00".
        If m_Val = 0 Then
            If Zero Then
                m_TranVal = Space(Len(m_TranVal))
            End If
        End If
        m_TranVal = Right(Space(Ln) + m_TranVal, Ln)
        Return m_TranVal
    End Function
    ''' <summary>
    ''' Closes the shared m_oConn and returns it. The function has no As clause, so the return type
    ''' is Object.
    ''' </summary>
    Public Function m_fvCloseConnection()
        m_oConn.Close()
        Return m_oConn
    End Function
    ''' <summary>
    ''' Val reads only the leading number, so "12abc" gives 12 and "abc" gives 0. DBNull gives 0.
    ''' </summary>
    Public Function rnull(ByVal RData As Object) As Double
        'returns 0 for null
        Dim m_value As Double
        If IsDBNull(RData) Then
            m_value = 0
        Else

            m_value = Val(RData)
        End If
        rnull = m_value

    End Function
    ''' <summary>
    ''' Truncates toward zero by cutting the text at the decimal point. 12.7 gives 12 and -12.7
    ''' gives -12, whereas Int(-12.7) would give -13.
    ''' </summary>
    Public Function ConInt(ByVal Amt As Double) As Double
        Dim StrVal As String
        Dim IVal As Integer
        StrVal = LTrim(Str(Amt))
        IVal = InStr(1, StrVal, ".")
        If IVal = 0 Then
            Return Amt
        Else
            Return Val(Mid(StrVal, 1, IVal - 1))
        End If

    End Function
    ''' <summary>
    ''' DBNull maps to the fixed date in the code. Day and month are both 01, so how the string is
    ''' parsed doesn't depend on culture. A value CDate can't convert is swallowed, and the result
    ''' is Date's default value, Date.MinValue.
    ''' </summary>
    Public Function Rnulld(ByVal Rdata As Object) As Date
        Try
            If IsDBNull(Rdata) Then
                Rnulld = CDate("01/01/1900")
            Else
                Rnulld = CDate(Rdata)
            End If
        Catch ex As Exception
        End Try
    End Function

    Public Sub SelectAll(ByVal Ctl As TextBox)
        On Error GoTo L0
        Ctl.SelectionStart = 0
        Ctl.SelectionLength = Len(Ctl.Text)
        ' DoEvents lets the control handle pending messages so the selection shows at once. With
        ' Resume Next, an error on any step just moves on to the next step.
        System.Windows.Forms.Application.DoEvents()
        Exit Sub
L0:
        Resume Next
    End Sub
    ''' <summary>
    ''' With On Error Resume Next, a value CStr can't convert leaves the result as Nothing and not
    ''' "".
    ''' </summary>
    Function RnullS(ByVal RData As Object) As String
        'returns an empty string for null
        On Error Resume Next
        If IsDBNull(RData) Then
            RnullS = ""
        Else

            RnullS = Trim(CStr(RData))
        End If
    End Function
    ''' <summary>
    ''' The SendKeys text that types the character Ch as itself: + ^ ~ { and } go in braces.
    ''' </summary>
    Function SendKeysChar(ByVal Ch As String) As String
        If "+^~{}".Contains(Ch) Then Return "{" & Ch & "}"
        Return Ch
    End Function
    ''' <summary>
    ''' The JSON shape ToArabic deserializes for non-French replies. Json.NET matches the property
    ''' names ew and hws to JSON keys without regard to case.
    ''' </summary>
    Class ClassArabic
        Property ew As String
        Property hws As List(Of Object)
    End Class
End Module
End Namespace
