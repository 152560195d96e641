' Handles the job-billing form's print step, including checks before saving, taking payment,
' saving the bill, printing or previewing the reports, and an optional QR image stored with the
' bill, plus bill cancellation, copy and report/hold file lists. BtnPrint_Click validates and
' totals the bill, then either opens the cash panel for a cashier branch or posts the whole net
' amount as one payment and calls BtnCashOk_Click itself. BtnCashOk_Click saves through Setdata
' and UpdateJOBBill, then View_Bill runs QRCODE, loads the report data and prints. The shared
' Billdata, BRdata and Cusdata records are filled by lookups and read by later steps, so QRCODE
' and the customer validation reload BRdata for the form's own branch before it is reused.
Imports CrystalDecisions.CrystalReports.Engine
Namespace allaNia
Partial Public Class JOBBILL
    Inherits System.Windows.Forms.Form

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim I As Integer
        ' A cash bill (type index 0) with a zero net amount has nothing to save, so focus goes
        ' back to the item grid.
        If Val(LblNet.Text) = 0 And CmbBtyp.SelectedIndex = 0 Then
            KtFlex1.Focus()
            Exit Sub
        End If
        ' Totals are recalculated first so that LblNet is current for the payment and credit-limit
        ' figures below.
        Calc_Total()
        If Len(Trim(TxtRc.Text)) = 0 Then
            MsgBox("Salesman Code blank")
            TxtRc.Focus()
            Exit Sub
        End If
        ' A customer code is required only when the branch is not a cashier branch (Brcashier 0).
        If Len(Trim(TxtCrCode.Text)) = 0 And (BRdata.Brcashier = 0) Then
            MsgBox("Customer Code Not Entered")
            TxtCrCode.Focus()
            Exit Sub
        End If
        ' CHECK COST RATE
        For I = 1 To KtFlex1.Rows - 1
            ' Rows with a blank code in column 1 are skipped. A row is blocked when column 3 is
            ' positive and the column 6 value divided by column 4 and multiplied by column 24,
            ' rounded to 2 places, is below the nonzero column 16 value. For example, 100 / 2 * 1
            ' = 50 against 60 stops the print.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                If rnull(KtFlex1.TextMatrix(I, 3)) > 0 And (Math.Round(rnull(KtFlex1.TextMatrix(I, 6)) / rnull(KtFlex1.TextMatrix(I, 4)) * rnull(KtFlex1.TextMatrix(I, 24)), 2) < Math.Round(rnull(KtFlex1.TextMatrix(I, 16)), 2) And rnull(KtFlex1.TextMatrix(I, 16)) <> 0) Then
                    MsgBox("Selling Rate less than Cost  " & RnullS(KtFlex1.TextMatrix(I, 1)) & " " & RnullS(KtFlex1.TextMatrix(I, 2)))
                    KtFlex1.Focus()
                    Exit Sub
                End If
            End If

        Next


        ' On a cashier branch a cash bill opens the AltCash panel with the full net as the balance
        ' still to pay. The bill is saved later from that panel's OK button.
        If BRdata.Brcashier = 1 And CmbBtyp.SelectedIndex = 0 Then
            AltCash.Visible = True
            ClearPayFlex()
            LblColtot.Text = ""
            LblBalancetopay.Text = LblNet.Text
            LblBIllamt.Text = LblNet.Text
            LblSod.Text = ""
            TxtSod.Text = ""
            TxtSod.Focus()
            Exit Sub
        End If
        ClearPayFlex()
        ' Other cases post one payment row against the customer code for the full net amount. Once
        ' collected equals net and the balance is blank, the tally check in BtnCashOk_Click
        ' passes.
        Paydt.Rows.Add(New Object() {Trim(TxtCrCode.Text), "", Val(LblNet.Text), 1, Val(LblNet.Text), ""})
        DgvPay.DataSource = Paydt
        LblColtot.Text = ""
        LblBalancetopay.Text = LblNet.Text
        LblBIllamt.Text = LblNet.Text
        TxtCashPaid.Text = 0
        LblColtot.Text = LblNet.Text
        LblBalancetopay.Text = ""
        BtnCashOk_Click(Me, e)


    End Sub
    Private Sub TxtCashPaid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid.LostFocus
        Calc_PayTotal()
    End Sub

    Private Sub TxtCashPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid.TextChanged
        Calc_PayTotal()
    End Sub

    Private Sub TxtCashPaid_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCashPaid.Validating
        If Me.ActiveControl?.Name = "CmbCurrency" Then
            Exit Sub
        End If

    End Sub
    Private Sub TxtCrCode_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCrCode.GotFocus
        ' After the first grid row has an item code, the customer box is disabled so the customer
        ' cannot change under lines already entered.
        If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 1)))) <> 0 Then
            TxtCrCode.Enabled = False
        Else
            TxtCrCode.Enabled = True
        End If
    End Sub

    Private Sub TxtCrCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCrCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' Types 0 and 2 search accounts of unit types CA, BA or SD. Other types search
            ' branches other than this one, with single quotes doubled for the SQL filter.
            If CmbBtyp.SelectedIndex = 0 Or CmbBtyp.SelectedIndex = 2 Then
                m_SrchAcmas(TxtCrCode, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
            Else
                m_SrchBranch(TxtCrCode, "br_cod<>'" & Replace(Trim(txtBranch.Text), "'", "''") & "'")
            End If

        End If
    End Sub

    Private Sub TxtCrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrCode.Validating
        ' Leaving for cancel, exit, copy, bill type or header close skips validation so the user
        ' is not trapped in an invalid code.
        If ActiveControl Is BtnCancel Or ActiveControl Is btnexit Or ActiveControl Is BtnCopy Or ActiveControl Is CmbBtyp Or ActiveControl Is BtnHeaderClose Then Exit Sub
        If Len(Trim(TxtCrCode.Text)) = 0 And (BRdata.Brcashier = 1) Then Exit Sub
        If Me.ActiveControl?.Name = "BtnPayexit" Then Exit Sub
        ' For type 1 the entry is a branch code. It must differ from this branch and exist, and is
        ' then replaced by that branch's account code. BRdata is reloaded for this branch on every
        ' path because later steps read its cashier flag, name and tax number.
        If CmbBtyp.SelectedIndex = 1 Then
            If Trim(TxtCrCode.Text) = Trim(txtBranch.Text) Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(TxtCrCode.Text, BRdata, DbService1)
            If Not BRdata.BrExists Then
                BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
                e.Cancel = True
                Exit Sub
            End If
            TxtCrCode.Text = BRdata.BrAcCode
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
        End If
        CusdataFn.GetAcmas(TxtCrCode.Text, Cusdata, DbService1)
        If Cusdata.AcExists Then
            ' The account must have Actyp "1". For a type 0 bill its unit type must also be CA, BA
            ' or SD.
            If Cusdata.Actyp <> "1" Then
                e.Cancel = True
                Exit Sub
            End If
            If CmbBtyp.SelectedIndex = 0 Then
                If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If Cusdata.Adftyp = 2 Then Export = True Else Export = False

            lblDisvoucher.Text = 0
            LblCrcode.Text = Cusdata.Acnm
            TxtCrCode.Tag = Cusdata.Acid
            If Trim(TxtRc.Text) = "" Then TxtRc.Text = Cusdata.Adrc
            If Trim(Cusdata.AdPh) <> "" Then TxtMob.Text = Cusdata.AdPh
            ' The credit check adds this bill's net to the stored balance. With a balance of 900,
            ' net of 150 and limit of 1000, the total of 1050 exceeds the limit and the entry is
            ' refused.
            If Cusdata.Adcrllimit <> 0 Then
                Dim AMT As Double = DbService1.fDGetbalance(m_Constring, Trim(TxtCrCode.Text), Format(m_Date, "yyyy-MM-dd"), Trim(txtBranch.Text), "CRYPTO_NAME_PLACEHOLDER", "CRYPTO_KEY_PLACEHOLDER")
                AMT = AMT + Val(LblNet.Text)
                If AMT > Cusdata.Adcrllimit Then
                    MsgBox("Outsanding Limit Exceeds - Outsanding is " & Trim(TransformN(AMT, 12, m_IDecpos, True, "")) & " Limit is " & Trim(TransformN(Cusdata.Adcrllimit, 12, m_IDecpos, True, "")))
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            CmbRtyp.SelectedIndex = 0

        Else
            e.Cancel = True
        End If

    End Sub
    Private Sub LblDis_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDis.TextChanged
        ' Net is total minus discount. When Syrouoff is 100, net is rounded to a whole number and
        ' the Tag keeps the rounding difference. For example, 105.40 becomes 105 with a Tag of
        ' -0.40. Math.Round rounds halves to even, so 104.5 becomes 104.
        LblNet.Text = TransformN(Val(Lbltot.Text) - Val(lblDis.Text), 12, m_IDecpos, True, "")
        If m_Sysc.Syrouoff = 100 Then
            LblNet.Tag = LblNet.Text
            LblNet.Text = TransformN(Math.Round(Val(LblNet.Text), 0), 12, m_IDecpos, True, "")
            LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
        End If

    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnCashOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashOk.Click
        Dim ERRMESSAGE As String = ""
        ' Any positive balance left to pay blocks saving. A blank or zero balance passes.
        If Val(LblBalancetopay.Text) > 0 Then
            MsgBox("Payment Not Tallying")
            TxtCashPaid.Focus()
            Exit Sub
        End If
        Cunm = LblCrcode.Text
        ' A walk-in bill with no account name asks for a customer name, and Setdata uses that
        ' name.
        If Len(Trim(Cunm)) = 0 Then Cunm = InputBox("Customer Name", "")
        TxtPc.Enabled = True
        If Setdata() Then
            BilldataFn.UpdateJOBBill(Billdata, ERRMESSAGE)
            AltCash.Visible = False
            ' After the save, a bill number that is blank in its first two characters is treated
            ' as a failed save, and the message from UpdateJOBBill is shown.
            If Len(Trim(Mid(Billdata.Billno, 1, 2))) = 0 Then
                MsgBox(ERRMESSAGE)
                Exit Sub
            End If
            ' A bill restored from a held file has that XML file deleted from the hold folder once
            ' it is saved. Deletion errors are ignored.
            If Len(Trim(Hfil)) <> 0 Then
                Try
                    Kill(Application.StartupPath & "\hold\" & Hfil)
                Catch ex As Exception
                End Try
            End If
            ' Report type is the bill-type index plus one, matching the Billtype numbering used in
            ' the cancel and lookup code.
            View_Bill(Billdata.Billno, Trim(txtBranch.Text), CmbBtyp.SelectedIndex + 1, "BILL", Hd)

            ClearAll()
            ClearFlex()
            ClearItems()
            TxtCrCode.Focus()
            ' Each half of the pole display message is padded with spaces and cut to 20
            ' characters, so two fixed 20-character lines are sent.
            PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) & Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0)
        End If

    End Sub
    ''' <summary>
    ''' Builds the QR text from the branch name, tax number, bill date and time, net amount and tax
    ''' amount. Each part is a tag written here as two hex digits, followed by the length and data
    ''' hex from getTLV. The hex is turned into bytes and then Base64. On any error the message is
    ''' shown and an empty string is returned.
    ''' </summary>
    Private Function QRstring() As String
        Dim StrData As String = ""
        Dim Comdata As String = ""
        Dim BinData() As Byte
        Try
            Dim SellerName As String = getTLV(1, BRdata.Brnm)
            Dim tin As String = getTLV(2, BRdata.Gstn)
            Dim inv_date As String = getTLV(3, Format(Billdata.BillDate, "yyyy-MM-dd") & " " & Billdata.Billtime)
            Dim invValue As String = getTLV(4, Trim(TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")))
            Dim TaxAmt As String = getTLV(5, Trim(TransformN(Billdata.Taxamt, 12, m_IDecpos, False, "")))
            StrData = "01" & SellerName & "02" & tin & "03" & inv_date & _
                                                "04" & invValue & "05" & TaxAmt
            BinData = HexToByte(StrData)
            Comdata = Convert.ToBase64String(BinData)

            Comdata = Comdata

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Comdata

    End Function
    ''' <summary>
    ''' Returns the length as two hex digits followed by each character's Asc code in hex, all
    ''' lowercase. The tag argument is not written. For example, "AB" gives "02" &amp; "41" &amp;
    ''' "42" = "024142". A length of 255 or less fits in the two digits.
    ''' </summary>
    Private Function getTLV(ByVal tag As Integer, ByVal Data As String) As String
        Dim TLVdata As String = ""
        Dim LenDecstr As String = Trim(Str(Data.Length))
        Dim LenHex As String = Hex(LenDecstr)
        If Len(Trim(LenHex)) = 1 Then LenHex = "0" & LenHex
        TLVdata = TLVdata & LenHex
        While Data.Length > 0
            LenHex = Hex(Asc(Data.Substring(0, 1).ToString))
            Data = Data.Substring(1, Data.Length - 1)
            TLVdata = TLVdata & LenHex
        End While
        TLVdata = LCase(TLVdata)
        Return TLVdata
    End Function
    ''' <summary>
    ''' Reads the string as pairs of hex digits, so "0102" becomes the bytes {1, 2}. A string
    ''' shorter than two characters returns Nothing.
    ''' </summary>
    Private Function HexToByte(ByVal HexStr As String) As Byte()
        Dim B() As Byte = Nothing
        Dim BINARY() As Byte = Nothing
        If Len(HexStr) > 1 Then
            Dim BINARYLEN As Long = Len(HexStr) / 2
            ReDim BINARY(0 To BINARYLEN - 1)
            Dim i As Long
            For i = 0 To UBound(BINARY)
                BINARY(i) = Val("&H" & Mid(HexStr, i * 2 + 1, 2))
            Next i
            B = BINARY
        Else
            B = BINARY
        End If
        Return B
    End Function
    ''' <summary>
    ''' Reloads the bill head and branch into the shared Billdata and BRdata, so it must run after
    ''' saving and before the form is cleared.
    ''' </summary>
    Private Sub QRCODE(ByVal qbillno As String, ByVal Qtyp As Integer, ByVal Brcod As String)
        Dim Bytes() As Byte
        Billdata.Billno = Trim(qbillno)
        Billdata.Brcod = Brcod
        Billdata.Billtype = Qtyp
        BilldataFn.GetBillHead(Billdata, Brcod)
        BRdataFn.GetBrmas(Brcod, BRdata, DbService1)
        Dim myfile As String = Application.StartupPath & "\" & qbillno & ".PNG"

        ' Slashes are removed from the whole path so that a bill number containing "/" does not
        ' point into a subfolder.
        myfile = Replace(myfile, "/", "")
        Dim MyImg As System.Drawing.Image
        Dim qms As System.IO.MemoryStream
        Dim Strdata As String = ""
        Strdata = QRstring()

        Dim encoder As New ThoughtWorks.QRCode.Codec.QRCodeEncoder()
        qms = New System.IO.MemoryStream()
        ' The encoder uses byte mode, scale 10 and the lowest error correction level. Version 0 is
        ' passed as the version setting.
        encoder.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
        encoder.QRCodeScale = 10
        encoder.QRCodeVersion = 0
        encoder.QRCodeErrorCorrect = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.L
        MyImg = encoder.Encode(Strdata)
        Dim QrBitmap As Bitmap
        QrBitmap = New Bitmap(MyImg)

        QrBitmap.Save(myfile)
        QrBitmap.Dispose()
        MyImg.Dispose()
        ' The PNG round trip goes from the temporary file into the PictureBox and back to a memory
        ' stream. The PNG bytes in the stream are what ADDQRIMAGE stores against the bill number.
        ' The file is then deleted and deletion errors are ignored.
        PictureBox1.Load(myfile)
        qms.Dispose()
        qms = New System.IO.MemoryStream()

        PictureBox1.Refresh()

        PictureBox1.Image.Save(qms, System.Drawing.Imaging.ImageFormat.Png)
        Bytes = qms.ToArray()
        qms.Dispose()

        Application.DoEvents()
        PictureBox1.Image = Nothing
        DbService1.ADDQRIMAGE(m_Constring, Bytes, qbillno)
        Application.DoEvents()
        Try
            Kill(myfile)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' On Error Resume Next makes any failing step, such as a missing report file or subreport, be
    ''' skipped silently while the rest still runs.
    ''' </summary>
    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next


        Dim reportForm As New Rpt_Viewer
        Dim issreportForm As New Rpt_Viewer
        Dim LP As Object
        Dim Rct As New ReportDocument
        Dim TbillDet, TPayment, Toffer, Tadj, TIssue As New DataTable
        ' The QR image is stored before the report data is read, so a report that shows it can
        ' pick it up for this bill.
        If Sysc.SYQrcode = 1 Then QRCODE(Billno, Typ, Brcod)
        TbillDet = BilldataFn.RPT_JOBBILL(Billno, Brcod, Typ, TIssue)

        TPayment = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        Toffer = BilldataFn.RPT_BILLOFFER(Billno, Brcod)
        Tadj = BilldataFn.RPT_BILLADDLESS(Billno, Brcod, Typ)

        ' The bill layout is the file chosen in CmbCopyFormat, which Get_Rpt fills with
        ' JOBBILL*.RPT names from the Reports folder.
        Rct.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        Rct.SetDataSource(TbillDet)
        Rct.SetParameterValue("cpy", Trim(Opt))
        Rct.SetParameterValue("HD", Trim(Hd))


        Rct.Subreports(0).SetDataSource(Toffer)
        Rct.Subreports(1).SetDataSource(Tadj)
        If ChkPrint.Checked = True Then
            'Print
            For LP = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                Rct.PrintToPrinter(1, False, 1, 999)
            Next LP
            Rct.Close()
            Rct.Dispose()

        Else
            reportForm.CrptV.ReportSource = Rct
            reportForm.Show()
        End If
        ' The issue report uses the TIssue table filled by RPT_JOBBILL above, and prints or
        ' previews by the same rule as the bill.
        If ChkIss.Checked Then
            Dim PT As New ReportDocument
            PT.Load(Application.StartupPath & "\Reports\jobissuebill.rpt")
            PT.SetDataSource(TIssue)

            If ChkPrint.Checked = True Then

                For LP = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                    PT.PrintToPrinter(1, False, 1, 999)
                Next LP
                PT.Close()
                PT.Dispose()
            Else
                issreportForm.CrptV.ReportSource = PT
                issreportForm.Show()
            End If
        End If


    End Sub
    ''' <summary>
    ''' Prints HDRCT.rpt once to the default printer, with the payment and add/less tables as its
    ''' first and second subreports.
    ''' </summary>
    Private Sub View_HD(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String)


        Dim reportForm As New Rpt_Viewer
        Dim Rct As New ReportDocument
        Dim Tbill, TPayment, Tadj As New DataTable
        Tbill = BilldataFn.RPT_BILL(Billno, Brcod, Typ)

        TPayment = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)

        Tadj = BilldataFn.RPT_BILLADDLESS(Billno, Brcod, Typ)

        Rct.Load(Application.StartupPath & "\Reports\HDRCT.rpt")
        Rct.SetDataSource(Tbill)


        Rct.Subreports(0).SetDataSource(TPayment)

        Rct.Subreports(1).SetDataSource(Tadj)
        Rct.SetParameterValue("cpy", Trim(Opt))
        Rct.PrintToPrinter(1, False, 1, 999)

    End Sub

    Private Sub View_sales()


    End Sub

    Private Sub BtnCancelClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelClose.Click
        GrpCancel.Visible = False
        TxtCrCode.Focus()
    End Sub

    ''' <summary>
    ''' The lookup runs only while the cancel panel is open and not when closing it. BillExists, set
    ''' by GetBillHead, is what BtnCancelOk_Click requires before it cancels.
    ''' </summary>
    Private Sub TxtLno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtLno.Validating
        If Me.ActiveControl?.Name = "BtnCancelClose" Or GrpCancel.Visible = False Then Exit Sub
        Try

            Billdata.Billno = Trim(TxtLno.Text)
            ' The bill type is the combo index plus one, written as text.
            Billdata.Billtype = Trim(Str(CmbCtype.SelectedIndex + 1))
            BilldataFn.GetBillHead(Billdata, Txtcancbrcod.Text)

            If Billdata.BillExists Then
                LblCancelAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
                LblCancelBdate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            e.Cancel = True

        End Try
    End Sub

    ''' <summary>
    ''' BillExists is reset and the credentials are blanked so that OK does nothing until a bill
    ''' number has passed validation again.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        GrpCancel.Visible = True
        CmbCtype.SelectedIndex = 0
        CmbCtyp.SelectedIndex = 0
        TxtLno.Text = ""
        LblCancelAmt.Text = ""
        LblCancelBdate.Text = ""
        Billdata.BillExists = False
        txtPassword.Text = ""
        txtUserID.Text = ""
        Userdata.UsrName = ""
        Userdata.UsrPwd = ""

        CmbCtype.Focus()
    End Sub
    Private Sub Get_Rpt(ByRef Ctl As ComboBox)
        Dim fils() As String
        Dim bmax As Integer
        Dim iLen As Integer
        Dim Typ As String = "JOBBILL"
        ' Lists JOBBILL*.RPT files in the Reports folder as bare file names, with the folder
        ' prefix cut off by its length.
        fils = System.IO.Directory.GetFiles(Application.StartupPath & "\Reports", Typ & "*.RPT")
        Ctl.Items.Clear()
        For Each iFName In fils

            If System.IO.File.Exists(iFName) = True Then
                iLen = Len(iFName)
                bmax = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(iFName, bmax + 1, iLen - bmax))

            End If
        Next
    End Sub
    Private Sub Get_hold(ByRef Ctl As ListBox)
        Dim fils() As String
        Dim bmax As Integer
        Dim iLen As Integer
        ' Lists held bills as XML file names in the hold folder, named the same way the save step
        ' deletes them through Hfil.
        fils = System.IO.Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")
        Ctl.Items.Clear()
        For Each iFName In fils

            If System.IO.File.Exists(iFName) = True Then
                iLen = Len(iFName)
                bmax = Len(Application.StartupPath & "\hold\")
                Ctl.Items.Add(Mid(iFName, bmax + 1, iLen - bmax))
            End If
        Next
    End Sub

    Private Sub BtnCancelOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelOk.Click
        If Not Billdata.BillExists Then Exit Sub
        If MsgBox("Do you want to Cancel this bill", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

            Dim Errmessage As String
            ' The type is taken from the combo again at confirm time, and the user ID from the
            ' cancel panel is passed to CancelBill. The returned text is shown whether or not the
            ' cancel succeeded.
            Billdata.Billtype = CmbCtype.SelectedIndex + 1
            Errmessage = BilldataFn.CancelBill(Billdata, Trim(txtUserID.Text), Txtcancbrcod.Text)
            MsgBox(Errmessage)

        End If
        GrpCancel.Visible = False
        TxtCrCode.Focus()
    End Sub

    Private Sub BtnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopy.Click
        GrpCopy.Visible = True
        ' Copy starts from the last saved bill number with BillExists cleared, so a bill must be
        ' looked up again before a copy prints.
        TxtCno.Text = Billdata.Billno
        CmbCtyp.SelectedIndex = 0
        CmbCtype.SelectedIndex = 0
        LblCopyAmt.Text = ""
        LblCopydate.Text = ""
        Billdata.BillExists = False
        If TxtCopybranch.Visible Then
            TxtCopybranch.Focus()
        Else
            TxtCno.Focus()
        End If
    End Sub

    Private Sub DgvPay_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPay.CellEndEdit
        Calc_PayTotal()
    End Sub

    Private Sub DgvPay_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvPay.CellValidating

    End Sub

    Private Sub DgvPay_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DgvPay.GotFocus
        TxtSod.Tag = ""
    End Sub
    Private Sub DgvPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPay.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter in the payment grid is sent on as Tab.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub BtnWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWeight.Click
        ' Offers are not reapplied once a discount voucher value is set.
        If Val(lblDisvoucher.Text) <> 0 Then Exit Sub
        CheckOffer()
        Calc_Total()
    End Sub
    Private Sub TxtSod_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSod.KeyDown
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()

        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 in this box uses the same account search and CA, BA or SD filter as the customer
            ' code.
            m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If
    End Sub

End Class
End Namespace
