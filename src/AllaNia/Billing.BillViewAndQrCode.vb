' Handles the customer and settlement side of the billing form: checking the credit code, keeping
' the net amount, saving a paid bill and printing or showing it as a report. A saved bill goes
' from BtnCashOk_Click to View_Bill, View_TFRBill or View_DCBill, chosen by the bill type combo.
' When the QR setting is on, QRCODE runs first: it reloads the bill header and branch into the
' shared Billdata and BRdata, builds a Base64 tag-length-value payload through QRstring, getTLV
' and HexToByte, and stores the PNG bytes against the bill number. The cancel panel and the
' report-format list are also driven from here.
Imports allaNia.BillElectronicReceiptFn
Imports allaNia.ClassBillAddDeduct
Imports allaNia.ClassBilladdDeductFn
Imports allaNia.ClassBillDetails
Imports allaNia.ClassBilldetailsFn
Imports allaNia.ClassReasonFn
Imports allaNia.DBService
Imports allaNia.AccountSrvcRef
Imports CaptureSignatureApplet
Imports System.Drawing
Imports System.IO
Imports System.Data.SqlClient
Imports allaNia.ClassItemGroup
Imports allaNia.ClassItemGroupFn
Imports allaNia.ClassCopyformat
Imports allaNia.ClassCopyformatFn
Imports allaNia.ClassCrpos
Imports allaNia.ClassCrposFn
Imports allaNia.ClassUserRights
Imports allaNia.ClassUserRightsFn

Imports allaNia.Class2ndMobileFn
Imports allaNia.Class2ndMobile




Namespace allaNia
Partial Public Class Billing
    Inherits System.Windows.Forms.Form

#Region "Customer Credit Code"

    ''' <summary>The account of the branch the party box's last branch code was turned into.</summary>
    Private TfrAccod As String = ""
    Private Sub TxtCrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrCode.Validating
        Dim Res As Double
        ' Leaving the box for these controls skips every check, so the user can always cancel,
        ' exit or change the bill or payment type without first entering a valid code.
        If ActiveControl Is BtnCancel Or ActiveControl Is btnexit Or ActiveControl Is BtnCopy Or ActiveControl Is BtnRecall Or ActiveControl Is CmbBtyp Or ActiveControl Is BtnHeaderClose Or ActiveControl Is CmbPaytype Then
            Exit Sub
        End If
        ' A blank code is accepted only when the branch now held in BRdata is a cashier branch.
        If (Len(Trim(TxtCrCode.Text)) = 0 And BRdata.Brcashier = 1) Then
            Exit Sub
        End If
        If Me.ActiveControl?.Name = "BtnPayexit" Then Exit Sub
        Dim Od As New DataSet
        ' Transfer bills take a branch code. It must differ from this branch and is replaced by
        ' that branch's account code.
        ' The account a branch code was turned into is not looked up as a branch again: Mono checks the box
        ' once more when the form is activated after the branch search, and on each later leave.
        If CmbBtyp.SelectedIndex = 1 And (Trim(TxtCrCode.Text) <> TfrAccod Or TfrAccod = "") Then
            ' GetBrmas below loads the target branch into BRdata, and the form's own branch is
            ' reloaded at the end of this block, so later checks such as Brcashier still see this
            ' branch.
            If Trim(TxtCrCode.Text) = Trim(txtBranch.Text) Then e.Cancel = True : Exit Sub
            BRdataFn.GetBrmas(TxtCrCode.Text, BRdata, DbService1)
            If BRdata.BrExists = False Then
                ' The search leaves out this branch. If a code is picked, the sent Enter runs this
                ' validation again on it.
                m_SrchBranch(TxtCrCode, "br_cod<>'" & SqlLiteral(Trim(txtBranch.Text)) & "'")
                If Len(Trim(TxtCrCode.Text)) <> 0 Then
                    SendKeys.Send("{enter}")
                End If
                e.Cancel = True : Exit Sub
            End If
            TxtCrCode.Text = BRdata.BrAcCode
            ' Remembered so that a later validation of this account code passes the condition
            ' above and skips the branch lookup.
            TfrAccod = Trim(BRdata.BrAcCode)
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
        End If
        CusdataFn.GetAcmas(TxtCrCode.Text, Cusdata, DbService1)
        If Cusdata.AcExists = True Then
            ' 1:customer  2-supplier
            If Cusdata.Actyp <> "1" Then
                e.Cancel = True : Exit Sub
            End If
            ' Normal bills (index 0) accept only CA, BA or SD unit types. Other bill types accept
            ' any customer account.
            If CmbBtyp.SelectedIndex = 0 Then
                If (Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD") Then
                    e.Cancel = True : Exit Sub
                End If
            End If
            If Cusdata.Adftyp = 2 Then
                Export = True
                ChkExport.Checked = True
            Else
                Export = False
                ChkExport.Checked = False
            End If
            If Cusdata.AcUntyp = "SD" Then
                LblCrcode.ReadOnly = True
            Else
                LblCrcode.ReadOnly = False
            End If
            ' The account's discount is filled in only when no discount percent has been typed
            ' yet, so a typed value is kept.
            If Val(TxtDisper.Text) = 0 Then
                TxtDisper.Text = TransformN(Cusdata.AdDis, 6, 2, True, "")
            End If
            lblDisvoucher.Text = 0
            'Found Sundry Debtors
            If (Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA") Or Trim(LblCrcode.Text) = "" Then
                LblCrcode.Text = Cusdata.Acnm
                ' Points are reloaded only when the account phone is set and differs from the
                ' mobile box, so revalidating the same customer does not query again.
                If Cusdata.AdPh <> "" And Trim(TxtMob.Text) <> Cusdata.AdPh Then
                    TxtMob.Text = Cusdata.AdPh
                    If Sysc.CusLoylty = 1 Then
                        lblPoints.Text = ""
                        TxtMob.Tag = ""
                        Csrdatafn.GetLoyaltyMas(Trim(TxtMob.Text), 1, Csrdata)
                        If Csrdata.LmExist = True Then
                            TxtMob.Tag = Csrdata.LmCode
                            LtTier = Csrdata.LoyTire
                            LtCtyp = Csrdata.LoyCtyp
                            Lttyp = Csrdata.LmLtyp
                            ' An inactive or frozen member keeps no code in the Tag, and the
                            ' points label stays blank.
                            If Csrdata.LMINACTIVE = 1 Or Csrdata.Loyfreeze = 1 Then
                                TxtMob.Tag = ""
                            Else
                                Srv.Url = m_URL
                                ' The balance is the sum of point amount times p_trn, so p_trn
                                ' carries each movement's sign.
                                Od = Srv.fvGetAQUERY(m_Constring, "select sum(isnull(p_pointamt,0)*p_trn) from POINTS WITH (NOLOCK) WHERE P_LMCOD='" & SqlLiteral(Trim(TxtMob.Tag)) & "'", "<SERVICE_USER>", "<SERVICE_PASSWORD>")
                                lblPoints.Text = Trim(TransformN(rnull(Od.Tables(0).Rows(0).Item(0)), 10, m_IDecpos, True, ""))
                                ' With same-day redeem off, points earned on the login date (p_trn
                                ' = 1) are taken out. Example: a balance of 150 with 30 earned
                                ' today shows 120.
                                If Sysc.SamedayRedeem = 0 Then
                                    Od = Srv.fvGetAQUERY(m_Constring, "select sum(isnull(p_pointamt,0)) from POINTS WITH (NOLOCK) WHERE p_trn=1 and convert(char,p_dt,111)='" & Format(m_logedinDate, "yyyy'/'MM'/'dd") & "' and P_LMCOD='" & SqlLiteral(Trim(TxtMob.Tag)) & "'", "<SERVICE_USER>", "<SERVICE_PASSWORD>")
                                    lblPoints.Text = Trim(TransformN(Val(lblPoints.Text) - rnull(Od.Tables(0).Rows(0).Item(0)), 10, m_IDecpos, True, ""))
                                End If
                            End If

                        End If

                    End If
                End If

            End If
            TxtCrCode.Tag = Cusdata.Acid
            If Trim(TxtRc.Text) = "" Then
                TxtRc.Text = Cusdata.Adrc
            End If
            ' The limit is checked only for a nonzero limit, a non-cashier branch and a normal
            ' bill. The outstanding balance as of m_Date plus this bill's net is compared: 900
            ' outstanding plus a 200 net gives 1100, which exceeds a 1000 limit, so focus stays
            ' here.
            If Cusdata.Adcrllimit <> 0 And BRdata.Brcashier = 0 And CmbBtyp.SelectedIndex = 0 Then
                Res = DbService1.fDGetbalance(m_Constring, Trim(TxtCrCode.Text), Format(m_Date, "yyyy-MM-dd"), Trim(txtBranch.Text), "<SERVICE_USER>", "<BALANCE_SERVICE_PASSWORD>")
                Res = Res + Val(LblNet.Text)
                If Res > Cusdata.Adcrllimit Then
                    MsgBox("Outsanding Limit Exceeds - Outsanding is " & Trim(TransformN(Res, 12, Decpos, True, "")) & " Limit is " & Trim(TransformN(Cusdata.Adcrllimit, 12, Decpos, True, "")))
                    e.Cancel = True : Exit Sub
                End If
            End If
            CmbRtyp.SelectedIndex = 0
        Else
            ' When no account is found, normal (0) and index 2 bills search accounts limited to
            ' CA, BA and SD, and transfer bills search other branches.
            If CmbBtyp.SelectedIndex = 0 Or CmbBtyp.SelectedIndex = 2 Then
                m_SrchAcmas(TxtCrCode, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
            Else
                m_SrchBranch(TxtCrCode, "br_cod<>'" & SqlLiteral(Trim(txtBranch.Text)) & "'")
            End If
            If Len(Trim(TxtCrCode.Text)) <> 0 Then
                SendKeys.Send("{enter}")
            End If
            e.Cancel = True
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal. For example,
    ''' O'Neil becomes O''Neil. Nothing gives an empty string.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value.Replace("'", "''")
    End Function
    Private Sub LblDis_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDis.TextChanged
        ' Net is total minus discount, formatted to the currency's decimals.
        LblNet.Text = TransformN(Val(Lbltot.Text) - Val(lblDis.Text), 12, Decpos, True, "")
        ' With Syrouoff 100 the net is rounded to a whole number and the rounding difference is
        ' kept in the Tag. Example: 105.40 becomes 105 with Tag -0.4. Math.Round rounds halves to
        ' even, so 104.5 gives 104.
        If m_Sysc.Syrouoff = 100 Then
            LblNet.Tag = LblNet.Text
            LblNet.Text = TransformN(Math.Round(Val(LblNet.Text), 0), 12, Decpos, True, "")
            LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
        End If
    End Sub
    Private Sub btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()

    End Sub

    Private Sub BtnCashOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashOk.Click
        Dim Msg As String = ""
        ' A positive balance still to pay blocks saving. Zero or an overpayment lets it go on.
        If Val(LblBalancetopay.Text) > 0 Then
            MsgBox("Payment Not Tallying")
            TxtCashPaid.Focus()
            Exit Sub
        End If
        Cunm = LblCrcode.Text
        If Len(Trim(Cunm)) = 0 Then
            Cunm = InputBox("Customer Name")
        End If
        TxtPc.Enabled = True
        ' Setdata fills Billdata from the form, and UpdateOFFERBill saves it and returns the bill
        ' number in it.
        If Setdata() = False Then Exit Sub
        BilldataFn.UpdateOFFERBill(Billdata, Msg)
        AltCash.Visible = False

        ' A bill number whose first two characters are blank is treated as not saved: the service
        ' message is shown and nothing is printed or cleared.
        If Len(Trim(Mid(Billdata.Billno, 1, 2))) = 0 Then MsgBox(Msg) : Exit Sub
        ' Removes the held-bill file this bill was recalled from. A missing file is ignored.
        If Len(Trim(Hfil)) <> 0 Then
            Try
                Kill(Application.StartupPath & "\hold" & "\" & Hfil)
            Catch ex As Exception
            End Try
        End If
        If CmbBtyp.SelectedIndex = 0 Then
            ' The report type passed is the combo index plus one, matching the Billtype numbering
            ' used when reading the bill back.
            View_Bill(Billdata.Billno, Trim(txtBranch.Text), CmbBtyp.SelectedIndex + 1, "BILL", Hd)
        ElseIf CmbBtyp.SelectedIndex = 1 Then
            View_TFRBill(Billdata.Billno, Trim(txtBranch.Text), CmbBtyp.SelectedIndex + 1, "BILL", Hd)
        Else
            View_DCBill(Billdata.Billno, Trim(txtBranch.Text), CmbBtyp.SelectedIndex + 1, "BILL", Hd)
        End If

        ClearAll()
        ClearFlex()
        ClearItems()
        TxtMob.Focus()
        ' Two 20-character lines for the customer pole display, each padded with spaces and cut to
        ' width.
        PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) & Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0)
    End Sub

    Private Sub View_TFRBill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        ' Under On Error Resume Next a failing step is skipped and the next one still runs.
        On Error Resume Next
        Dim Crv As New Rpt_Viewer
        Dim Rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Ada As New DataTable
        Dim BillDS As New DataTable
        Dim OFerDS As New DataTable
        Ada = BilldataFn.RPT_TFRBILL(Billno, Brcod, Typ)
        Rptdoc.Load(Application.StartupPath & "\Reports\" & "TRANSFER" & ".RPT")
        Rptdoc.SetDataSource(Ada)
        Rptdoc.SetParameterValue("cpy", Trim(Opt))
        Rptdoc.SetParameterValue("HD", Trim(Hd))
        If ChkPrint.Checked = True Then
            ' Prints as many copies as Sysc.TopMargin, or one copy when it is zero.
            For j As Object = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                Rptdoc.PrintToPrinter(1, False, 1, 999)
            Next
            Exit Sub
        Else ' View the report
            Crv.CrptV.ReportSource = Rptdoc
            Crv.Show()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Needs Billdata and BRdata already loaded for the bill. QRCODE loads both just before calling
    ''' this. Each field is tag digits followed by getTLV's length and hex data, and the whole hex
    ''' string is turned into bytes and then Base64. On error the message is shown and an empty
    ''' string is returned.
    ''' </summary>
    Private Function QRstring() As String
        Dim Msg As String = "", Tlv As String = ""
        Try
            Dim sname1 As String = getTLV(1, BRdata.Brnm)  'Seller Name
            Dim sregno2 As String = getTLV(2, BRdata.Gstn)  'VAT Registration Number
            Dim tstamp3 As String = getTLV(3, Format(Billdata.BillDate, "yyyy-MM-dd") & " " & Billdata.Billtime)  'TimeStamp
            Dim tamount4 As String = getTLV(4, Trim(TransformN(Billdata.Netamt, 12, Decpos, True, "")))  'Invoice Total Amount with VAT
            Dim totaltax5 As String = getTLV(5, Trim(TransformN(Billdata.Taxamt, 12, Decpos, False, "")))  'Invoice Tax Amount 

            Msg = "01" & sname1 & "02" & sregno2 & "03" & tstamp3 & "04" & tamount4 & "05" & totaltax5
            Dim readbytes() As Byte = HexToByte(Msg)
            Tlv = Convert.ToBase64String(readbytes)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Tlv
    End Function
    ''' <summary>
    ''' Returns two hex digits of length followed by each character's hex code, in lower case.
    ''' Example: tag 1 with "AB" gives "024142", and QRstring puts "01" in front. The length stays
    ''' two digits only while the data is under 256 characters.
    ''' </summary>
    Private Function getTLV(ByVal tag As Integer, ByVal Data As String) As String
        Dim tlvdata As String = ""
        Dim Msg As String = Trim(Str(Data.Length))
        Dim hexstr As String = Hex(Msg)
        If Len(Trim(hexstr)) = 1 Then
            hexstr = "0" & hexstr
        End If
        tlvdata = tlvdata & hexstr
        While Data.Length > 0
            hexstr = Hex(Asc(Data.Substring(0, 1).ToString()))
            Data = Data.Substring(1, Data.Length - 1)
            tlvdata = tlvdata & hexstr
        End While
        tlvdata = LCase(tlvdata)
        Return tlvdata
    End Function
    ''' <summary>
    ''' Reads each pair of hex digits as one byte, so "0a41" gives 10 and 65. A string shorter than
    ''' two characters returns Nothing.
    ''' </summary>
    Private Function HexToByte(ByVal HexStr As String) As Byte()
        Dim TmpByte() As Byte = Nothing
        Dim RetByte() As Byte = Nothing
        Dim HexLen As Long
        Dim Cnt As Long
        If Len(HexStr) > 1 Then
            HexLen = Len(HexStr) / 2
            ReDim RetByte(HexLen - 1)
            For Cnt = 0 To UBound(RetByte)
                RetByte(Cnt) = Val("&H" & Mid(HexStr, (Cnt * 2) + 1, 2))
            Next
            HexToByte = RetByte
        Else
            HexToByte = TmpByte
        End If
    End Function

    Private Sub QRCODE(ByVal qbillno As String, ByVal Qtyp As Integer, ByVal Brcod As String)


        ' Overwrites the shared Billdata and BRdata with the stored bill and its branch, so the QR
        ' always reflects the saved header.
        Billdata.Billno = Trim(qbillno)
        Billdata.Brcod = Brcod
        Billdata.Billtype = Qtyp
        BilldataFn.GetBillHead(Billdata, Brcod)
        BRdataFn.GetBrmas(Brcod, BRdata, DbService1)

        ' The image is written to a temporary PNG named after the bill number, with any slashes
        ' taken out of the path.
        Dim filepath As String = Application.StartupPath & "\" & qbillno & ".PNG"
        filepath = Replace(filepath, "/", "")
        Dim imagedata As Byte()
        Dim Qrimg As Image
        Dim ms As MemoryStream
        Dim objBMP As Bitmap
        Dim qrEncoder As ThoughtWorks.QRCode.Codec.QRCodeEncoder
        Dim Msg As String = ""
        Msg = QRstring()
        qrEncoder = New ThoughtWorks.QRCode.Codec.QRCodeEncoder
        ms = New MemoryStream
        qrEncoder.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE

        qrEncoder.QRCodeScale = 10
        qrEncoder.QRCodeVersion = 0
        ' Byte mode carries the Base64 text as is. Level L is the lowest QR error correction.
        qrEncoder.QRCodeErrorCorrect = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.L

        Qrimg = qrEncoder.Encode(Msg)
        objBMP = New System.Drawing.Bitmap(Qrimg)
        objBMP.Save(filepath)
        objBMP.Dispose()
        Qrimg.Dispose()

        PictureBox1.Load(filepath)
        ms = New MemoryStream
        PictureBox1.Refresh()
        ' The loaded image is saved again as PNG into memory to get the bytes sent to ADDQRIMAGE.
        PictureBox1.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
        imagedata = ms.ToArray()
        System.Windows.Forms.Application.DoEvents()
        ' The picture box image is released and disposed before the temporary file is deleted
        ' below.
        Dim loadedImg As Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        If loadedImg IsNot Nothing Then loadedImg.Dispose()
        ' Stored under the untrimmed bill number passed in, while Billdata used the trimmed one.
        DbService1.ADDQRIMAGE(m_Constring, imagedata, qbillno)
        System.Windows.Forms.Application.DoEvents()
        Try
            Kill(filepath)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next
        Dim Crv As New Rpt_Viewer
        Dim CrvHd As New Rpt_Viewer
        Dim Rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Ada As New DataTable
        Dim BillDS As New DataTable
        Dim OFerDS As New DataTable
        Dim AddLessDS As New DataTable
        Dim JobIssDS As New DataTable
        ' The QR image is built and stored before the report tables are fetched.
        If Sysc.SYQrcode = 1 Then
            QRCODE(Billno, Typ, Brcod)
        End If
        Ada = BilldataFn.RPT_BILL(Billno, Brcod, Typ)
        BillDS = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        OFerDS = BilldataFn.RPT_BILLOFFER(Billno, Brcod)
        AddLessDS = BilldataFn.RPT_BILLADDLESS(Billno, Brcod, Typ)
        ' The report file is the one picked in CmbCopyFormat, which Get_Rpt fills with the BILL
        ' report files.
        Rptdoc.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        Rptdoc.SetDataSource(Ada)
        Rptdoc.SetParameterValue("cpy", Trim(Opt))
        Rptdoc.SetParameterValue("HD", Trim(Hd))
        ' Subreports are bound by name: offers, add/less lines and payments.
        Rptdoc.Subreports("TOFFER").SetDataSource(OFerDS)
        Rptdoc.Subreports("ADDLESS").SetDataSource(AddLessDS)
        Rptdoc.Subreports("SODOX").SetDataSource(BillDS)
        If ChkPrint.Checked = True Then
            For j As Object = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                Rptdoc.PrintToPrinter(1, False, 1, 999)
            Next
        Else ' View the report
            Crv.CrptV.ReportSource = Rptdoc
            Crv.Show()

        End If
        ' With job issue checked, a second report is printed or shown from the table that
        ' RPT_JOBBILL fills through its last argument.
        If ChkIss.Checked = True Then

            Dim Rptissdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Ada = BilldataFn.RPT_JOBBILL(Billno, Brcod, Typ, JobIssDS)
            Rptissdoc.Load(Application.StartupPath & "\Reports\" & "jobissuebill" & ".rpt")
            Rptissdoc.SetDataSource(JobIssDS)
            If ChkPrint.Checked = True Then
                For j As Object = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                    Rptissdoc.PrintToPrinter(1, False, 1, 999)
                Next
            Else ' View the report
                CrvHd.CrptV.ReportSource = Rptissdoc
                CrvHd.Show()
            End If

        End If
    End Sub
    Private Sub View_DCBill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next
        Dim Crv As New Rpt_Viewer
        Dim Rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Ada As New DataTable
        Dim BillDS As New DataTable
        Dim OFerDS As New DataTable
        If Sysc.SYQrcode = 1 Then
            QRCODE(Billno, Typ, Brcod)
        End If
        Ada = BilldataFn.RPT_DCBILL(Billno, Brcod, Typ)
        BillDS = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        OFerDS = BilldataFn.RPT_BILLOFFER(Billno, Brcod)

        Rptdoc.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        Rptdoc.SetDataSource(Ada)
        Rptdoc.SetParameterValue("cpy", Trim(Opt))
        Rptdoc.SetParameterValue("HD", Trim(Hd))
        ' Only the offers subreport is bound, by position.
        Rptdoc.Subreports(0).SetDataSource(OFerDS)
        If ChkPrint.Checked = True Then
            For j As Object = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                Rptdoc.PrintToPrinter(1, False, 1, 999)
            Next
        Else ' View the report
            Crv.CrptV.ReportSource = Rptdoc
            Crv.Show()

        End If
    End Sub
    ''' <summary>
    ''' Unlike the other report routines, errors are not suppressed here, and exactly one copy is
    ''' always printed with no viewer.
    ''' </summary>
    Private Sub View_HD(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String)

        Dim Crv As New Rpt_Viewer
        Dim Rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Ada As New DataTable
        Dim BillDS As New DataTable
        Dim AddLessDS As New DataTable

        Ada = BilldataFn.RPT_BILL(Billno, Brcod, Typ)
        BillDS = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        AddLessDS = BilldataFn.RPT_BILLADDLESS(Billno, Brcod, Typ)
        Rptdoc.Load(Application.StartupPath & "\Reports\" & "HDRCT" & ".rpt")
        Rptdoc.SetDataSource(Ada)
        ' Subreports are bound by position: payments first, then add/less lines.
        Rptdoc.Subreports(0).SetDataSource(BillDS)
        Rptdoc.Subreports(1).SetDataSource(AddLessDS)
        Rptdoc.SetParameterValue("cpy", Trim(Opt))

        Rptdoc.PrintToPrinter(1, False, 1, 999)


    End Sub

    Private Sub View_sales()
    End Sub

    Private Sub BtnCancelClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelClose.Click
        GrpCancel.Visible = False
        TxtMob.Focus()

    End Sub

    Private Sub TxtLno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtLno.Validating

        ' Runs only while the cancel panel is open, and not when the user is closing it.
        If Me.ActiveControl?.Name = "BtnCancelClose" Or GrpCancel.Visible = False Then Exit Sub
        Try
            Billdata.Billno = Trim(TxtLno.Text)
            ' The bill type is the cancel type index plus one, and the branch comes from the
            ' cancel branch box.
            Billdata.Billtype = Trim(Str(CmbCtype.SelectedIndex + 1))
            BilldataFn.GetBillHead(Billdata, Txtcancbrcod.Text)
            If Billdata.BillExists = True Then
                LblCancelAmt.Text = TransformN(Billdata.Netamt, 12, Decpos, True, "")
                LblCancelBdate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
            Else
                ' An unknown bill number keeps focus in the box. Any exception during the lookup
                ' is ignored and lets focus leave.
                e.Cancel = True
            End If
        Catch er As Exception
        End Try
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        GrpCancel.Visible = True
        CmbCtype.SelectedIndex = 0
        CmbCtyp.SelectedIndex = 0
        TxtLno.Text = ""
        LblCancelAmt.Text = ""
        LblCancelBdate.Text = ""
        ' Clearing BillExists keeps a bill found by an earlier lookup from counting for this
        ' cancellation.
        Billdata.BillExists = False
        txtPassword.Text = ""
        txtUserID.Text = ""
        Userdata.UsrName = ""
        Userdata.UsrPwd = ""

        CmbCtype.Focus()
    End Sub

    Private Sub Get_Rpt(ByRef Ctl As ComboBox)
        Dim fls() As String
        Dim fstr As String
        Dim ext As Integer
        Dim st As Integer
        Dim fpn As String
        ' Bill type index 2 lists report files starting with DCBIL, and every other type lists
        ' those starting with BILL.
        If CmbBtyp.SelectedIndex = 2 Then fpn = "DCBIL" Else fpn = "BILL"
        fls = Directory.GetFiles(Application.StartupPath & "\Reports", fpn & "*.RPT")
        Ctl.Items.Clear()
        For Each fstr In fls
            If File.Exists(fstr) Then
                ext = Len(fstr)
                st = Len(Application.StartupPath & "\Reports" & "\")
                ' Only the file name after the Reports folder is added, so
                ' "...\Reports\BILL80.RPT" shows as "BILL80.RPT".
                Ctl.Items.Add(Mid(fstr, st + 1, ext - st))
            End If
        Next
    End Sub


End Class
End Namespace
