' Recalculates the totals of the item grid, checks the customer account and salesman, saves the
' return through BilldataFn, and then prints or previews it with Crystal Reports. The print button
' runs Calc_Total, validates, and then calls BtnCashOk_Click, which fills Billdata, saves it,
' prints through View_DCBill and clears the form. When Sysc.SYQrcode is 1, each report routine
' first calls QRCODE. QRCODE reloads the bill header and branch into Billdata and BRdata, encodes
' a Base64 TLV string as a QR image and stores the PNG bytes through DbService1. The cancel and
' copy panels reuse the same shared Billdata, so they reset BillExists before they look up a bill.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Imaging

Namespace allaNia
Partial Public Class DCReturn
    Inherits Form

    ''' <summary>
    ''' Walks the grid rows from 1 to Rows-1, skipping any row whose column 1 is blank. It writes
    ''' each row's amount, discount and two tax values back into the grid, then fills the total,
    ''' discount, tax and net labels. Row 0 is the header row.
    ''' </summary>
    Private Sub Calc_Total()
        Try

            Dim prate, pgro, pcgst, newAmount As Double
            Dim rowind As Integer
            Dim ProAmount As Double

            Dim Amount1 As Double
            Dim Amount2 As Double
            Dim Amount3 As Double
            Dim Amount4 As Double
            Dim Amount5 As Double

            prate = 0
            Amount3 = 0
            newAmount = 0
            pcgst = 0
            Amount1 = 0
            Amount2 = 0
            pgro = 0
            Amount4 = 0
            ProAmount = 0
            Amount5 = 0
            ' Resets the round-off held in the tag, so an old value does not remain when Syrouoff
            ' is not 100.
            LblNet.Tag = 0
            For rowind = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(rowind, 1)))) = 0 Then Continue For
                prate = rnull(KtFlex1.TextMatrix(rowind, 6))

                ' Inclusive rates are turned back into net rates. For example, rate 118 with 9 in
                ' column 9 and 9 in column 19 gives 118 / 118 * 100 = 100.
                If m_Incl = 1 Then
                    prate = Math.Round(prate / (100 + rnull(KtFlex1.TextMatrix(rowind, 9)) + rnull(KtFlex1.TextMatrix(rowind, 19))) * 100, m_IDecpos)
                End If


                ' Column 3 is multiplied by the rate to give the row's gross value.
                ProAmount = rnull(KtFlex1.TextMatrix(rowind, 3)) * prate

                Amount5 = 0
                ' Column 13's discount is kept only while column 8 is zero. Otherwise Amount5
                ' stays 0, and column 13 is rewritten as zero further down.
                If rnull(KtFlex1.TextMatrix(rowind, 8)) = 0 Then Amount5 += rnull(KtFlex1.TextMatrix(rowind, 13))


                ' Both taxes are charged on the amount after discount. For example, 2 x 100 less
                ' 20 gives 180, and 9% of that is 16.20.
                newAmount = ProAmount - Amount5

                pgro = Math.Round(newAmount * rnull(KtFlex1.TextMatrix(rowind, 9)) / 100, m_IDecpos)
                pcgst = Math.Round(newAmount * rnull(KtFlex1.TextMatrix(rowind, 19)) / 100, m_IDecpos)

                ' Export is set in TxtCrCode_Validating when the account's Adftyp is 2, so those
                ' customers' rows carry no tax.
                If Export Then
                    pcgst = 0
                    pgro = 0
                End If

                Amount3 += pcgst
                Amount4 += pgro

                Amount1 += Amount5


                Amount2 += ProAmount

                ' Renumbers column 0 with the row index.
                KtFlex1.TextMatrix(rowind, 0) = rowind
                KtFlex1.TextMatrix(rowind, 10) = Trim(TransformN(ProAmount, 12, m_IDecpos, True))
                KtFlex1.TextMatrix(rowind, 13) = Trim(TransformN(Amount5, 12, m_IDecpos, True))
                KtFlex1.TextMatrix(rowind, 14) = Trim(TransformN(pgro, 12, m_IDecpos, True))
                KtFlex1.TextMatrix(rowind, 22) = Trim(TransformN(pcgst, 12, m_IDecpos, True))
            Next rowind
            ' The offer amount is read back from its label and then reformatted into the same
            ' label below.
            OfAmt = Val(lblOffer.Text)
            ' With Tax mode 2, the column 9 tax total is made evenly divisible into two halves. At
            ' two decimals, 16.25 becomes 8.125, which rounds to 8.12 (to even), and doubles back
            ' to 16.24.
            If Sysc.Tax = 2 Then
                Amount4 = Math.Round(Amount4 / 2, m_IDecpos) * 2


            End If

            lblOffer.Text = TransformN(OfAmt, 12, m_IDecpos, True)

            Lbltot.Text = TransformN(Amount2, 12, m_IDecpos, True)
            ' Setting lblDis fires LblDis_TextChanged, which writes a partial net. The full net
            ' assignment below must come after it, or the label would show only total minus
            ' discount.
            lblDis.Text = TransformN(Amount1, 12, m_IDecpos, True)


            LblTax.Text = TransformN(Amount4, 12, m_IDecpos, True)


            ' Net = gross + TxtAdd - discount + both taxes + Tcess2 - offer, rounded to m_IDecpos.
            LblNet.Text = TransformN(System.Math.Round(Amount2 + Val(TxtAdd.Text) - Amount1 + Amount4 + Amount3 + Tcess2 - OfAmt, m_IDecpos), 12, m_IDecpos, True)
            ' With Syrouoff 100, the net is rounded to whole units and LblNet.Tag keeps the
            ' difference. For example, 1234.56 becomes 1235 and the tag holds 0.44.
            If m_Sysc.Syrouoff = 100 Then
                LblNet.Tag = LblNet.Text

                LblNet.Text = TransformN(Math.Round(Amount2 + Val((TxtAdd.Text)) - Amount1 + Amount4 + Amount3 + Tcess2 - OfAmt, 0), 12, m_IDecpos, True)
                LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
            End If
            KtFlex1.Tag = ""


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Totals are recomputed before the checks, so the saved bill matches the grid. Both the
    ''' salesman code and the customer code must be non-blank. BtnPrint is disabled before the save
    ''' and is not re-enabled in this method.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Calc_Total()
        If Len(Trim(TxtRc.Text)) = 0 Then
            MsgBox("Salesman Code blank")
            TxtRc.Focus()
            Exit Sub
        End If
        If Len(Trim(TxtCrCode.Text)) = 0 Then
            MsgBox("Customer Code Not Entered")
            TxtCrCode.Focus()
            Exit Sub
        End If
        BtnPrint.Enabled = False
        BtnCashOk_Click(Me, e)
    End Sub

    Private Sub TxtCashPaid_Validating(sender As Object, e As CancelEventArgs)

        If Me.ActiveControl?.Name = "CmbCurrency" Then Exit Sub


    End Sub







    ''' <summary>
    ''' F3 opens the account search, limited to accounts whose ac_untyp is CA, BA or SD.
    ''' </summary>
    Private Sub TxtCrCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCrCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtCrCode, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If

    End Sub

    ''' <summary>
    ''' Focus stays in the box (e.Cancel) when the account is missing, when its Actyp is not "1", or
    ''' when its AcUntyp is outside CA/BA/SD. Moving focus to the exit, copy or header-close buttons
    ''' skips the check entirely.
    ''' </summary>
    Private Sub TxtCrCode_Validating(sender As Object, e As CancelEventArgs) Handles TxtCrCode.Validating
        If ActiveControl Is btnexit Or ActiveControl Is BtnCopy Or ActiveControl Is BtnHeaderClose Then Exit Sub
        ' A blank code is accepted only when the branch's Brcashier flag is 1.
        If Len(Trim(TxtCrCode.Text)) = 0 And BRdata.Brcashier = 1 Then Exit Sub
        CusdataFn.GetAcmas(TxtCrCode.Text, Cusdata, DbService1)

        If Cusdata.AcExists Then
            If Cusdata.Actyp <> "1" Then
                e.Cancel = True

                Exit Sub
            End If

            If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
                e.Cancel = True
                Exit Sub
            End If

            ' The Export flag chosen here makes Calc_Total zero both taxes on every row.
            If Cusdata.Adftyp = 2 Then
                Export = True
            Else
                Export = False
            End If

            LblCrcode.Text = Cusdata.Acnm

            TxtCrCode.Tag = Cusdata.Acid
            TxtRc.Text = Cusdata.Adrc
            Dim outstand As Double
            ' A limit of zero means no credit check. Otherwise the balance as of m_Date, plus the
            ' current net, must not exceed the limit. For example, 9000 + 1500 = 10500 against a
            ' limit of 10000 is rejected.
            If Cusdata.Adcrllimit <> 0 Then
                outstand = DbService1.fDGetbalance(m_Constring, Trim(TxtCrCode.Text), Format(m_Date, "yyyy-MM-dd"), Trim(txtBranch.Text), "<service-user>", "<service-password>")
                outstand = outstand + Val(LblNet.Text)
                If outstand > Cusdata.Adcrllimit Then
                    MsgBox("Outsanding Limit Exceeds - Outsanding is " & Trim(TransformN(outstand, 12, m_IDecpos, True)) & " Limit is " & Trim(TransformN(Cusdata.Adcrllimit, 12, m_IDecpos, True)))
                    e.Cancel = True
                Else
                End If
            Else

            End If
        Else

            e.Cancel = True
        End If

    End Sub




    ''' <summary>
    ''' Writes a net of total minus discount only, with the same whole-unit round-off as Calc_Total.
    ''' When Calc_Total is running, its full net assignment replaces this value straight afterwards.
    ''' </summary>
    Private Sub LblDis_TextChanged(sender As Object, e As EventArgs) Handles lblDis.TextChanged
        LblNet.Text = TransformN(Val(Lbltot.Text) - Val(lblDis.Text), 12, m_IDecpos, True)
        If m_Sysc.Syrouoff = 100 Then
            LblNet.Tag = LblNet.Text
            LblNet.Text = TransformN(Math.Round(Val(LblNet.Text), 0), 12, m_IDecpos, True)
            LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
        End If
    End Sub


    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Has no Handles clause and is reached from BtnPrint_Click. Nothing is saved when Setdata
    ''' returns False.
    ''' </summary>
    Private Sub BtnCashOk_Click(sender As Object, e As EventArgs)
        Dim strErrmsg As String
        strErrmsg = ""
        TxtPc.Enabled = True

        If Not Setdata() Then Exit Sub

        BilldataFn.UpdateDCRETURN(Billdata, strErrmsg)
        ' Success is judged by a non-blank start to the bill number that UpdateDCRETURN set. On
        ' failure, strErrmsg is shown and the form is left as it was.
        If Len(Trim(Mid(Billdata.Billno, 1, 2))) = 0 Then
            MsgBox(strErrmsg)

            Exit Sub
        End If

        ' The report is printed or previewed before the clears below, using type 3 and the copy
        ' label "BILL".
        View_DCBill(Billdata.Billno, Trim(txtBranch.Text), 3, "BILL", Hd)
        ClearAll()
        ClearFlex()
        ClearItems()
        TxtCrCode.Focus()
        ' Each half is padded with spaces and cut to 20 characters, so the pole display gets
        ' exactly two 20-character lines.
        PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) + Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0)
    End Sub

    ''' <summary>
    ''' Loads the fixed TRANSFER.RPT layout with the transfer rows. Because of On Error Resume Next,
    ''' a failing step is skipped and the following steps still run.
    ''' </summary>
    Private Sub View_TFRBill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next
        Dim CRVPRD As New Rpt_Viewer
        Dim prdTFRtable As DataTable
        Dim dont As DataTable
        Dim dont2 As DataTable
        Dim rptdoc As New ReportDocument
        Dim i As Object
        prdTFRtable = New DataTable
        dont = New DataTable
        dont2 = New DataTable
        prdTFRtable = BilldataFn.RPT_TFRBILL(Billno, Brcod, Typ)

        rptdoc.Load(Application.StartupPath & "\Reports\TRANSFER.RPT")
        rptdoc.SetDataSource(prdTFRtable)
        rptdoc.SetParameterValue("cpy", Trim(Opt))
        rptdoc.SetParameterValue("HD", Trim(Hd))
        If ChkPrint.Checked = True Then
            ' Sysc.TopMargin is used as the number of printed copies, and a value of 0 still
            ' prints one copy.
            For i = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                rptdoc.PrintToPrinter(1, False, 1, 999)
            Next
        Else
            CRVPRD.CrptV.ReportSource = rptdoc
            CRVPRD.Show()
        End If
    End Sub

    ''' <summary>
    ''' Builds the QR payload in three steps: five length-value fields, each prefixed with its
    ''' literal tag digits "01" to "05", are joined as hex text, converted to bytes and
    ''' Base64-encoded. The fields are branch name, Gstn, bill date and time, net amount and tax
    ''' amount. If anything throws, the message is shown and an empty string is returned.
    ''' </summary>
    Private Function QRstring() As String
        Dim Qrstr As String = ""
        Dim qrcode As String = ""
        Try
            Dim sContent1 As String = getTLV(1, BRdata.Brnm)
            Dim sContent2 As String = getTLV(2, BRdata.Gstn)
            Dim sContent3 As String = getTLV(3, Format(Billdata.BillDate, "yyyy-MM-dd") + " " + Billdata.Billtime)
            Dim sContent4 As String = getTLV(4, Trim(TransformN(Billdata.Netamt, 12, m_IDecpos, True)))
            Dim sContent5 As String = getTLV(5, Trim(TransformN(Billdata.Taxamt, 12, m_IDecpos, False)))
            Dim strtoEncode As String = "01" & sContent1 & "02" & sContent2 & "03" & sContent3 & "04" & sContent4 & "05" & sContent5
            Dim by As Byte() = HexToByte(strtoEncode)
            qrcode = Convert.ToBase64String(by)
            QRstring = qrcode
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return qrcode
    End Function

    ''' <summary>
    ''' Returns only the length and value part of a field; QRstring writes the tag digits in front
    ''' of it.
    ''' </summary>
    Private Function getTLV(tag As Integer, Data As String) As String
        Dim src As String = ""
        Dim lenStr As String
        ' The UTF-8 byte count is written as hex and padded to two digits. "ABC" gives "03414243".
        lenStr = Trim(Str(System.Text.Encoding.UTF8.GetByteCount(Data)))
        ' Hex converts the decimal digit string numerically, so a length of 20 becomes "14".
        Dim TLV As String = Hex(lenStr)
        If Len(Trim(TLV)) = 1 Then TLV = "0" & TLV
        src = src + TLV
        For Each b As Byte In System.Text.Encoding.UTF8.GetBytes(Data)
            ' Each UTF-8 byte becomes two hex digits.
            TLV = b.ToString("X2")
            src = src + TLV
        Next
        ' The lowercase output is still parsed correctly by HexToByte, because Val reads "&H"
        ' digits in either case.
        src = LCase(src)
        Return src
    End Function
    ''' <summary>
    ''' Parses each pair of hex characters into one byte, so "0a41" gives {10, 65}. Input shorter
    ''' than two characters returns Nothing, because the function result is never assigned on that
    ''' path.
    ''' </summary>
    Private Function HexToByte(ByVal HexStr As String) As Byte()
        '// Set up variables.
        Dim l As Long
        Dim b() As Byte, f() As Byte
        '// Is there any value?
        If Len(HexStr) > 1 Then

            '// Size the byte array
            l = Len(HexStr) / 2
            ReDim b(l - 1)

            '// Pack the HexStr string into hex pairs.
            Dim ll As Long
            For ll = 0 To UBound(b)
                b(ll) = Val("&H" & Mid$(HexStr, (ll * 2) + 1, 2))

            Next
            HexToByte = b
        Else
            '// Empty result.
            b = f
        End If

    End Function
    ''' <summary>
    ''' Overwrites the shared Billdata and BRdata with the stored header and branch of the given
    ''' bill, then builds the QR text from those values. It encodes the text in byte mode at scale
    ''' 10 with error correction L, and passes the PNG bytes to ADDQRIMAGE under the bill number.
    ''' </summary>
    Private Sub QRCODE(qbillno As String, Qtyp As Integer, Brcod As String)
        Billdata.Billno = Trim(qbillno)
        Billdata.Brcod = Brcod
        Billdata.Billtype = Qtyp
        BilldataFn.GetBillHead(Billdata, Brcod)
        BRdataFn.GetBrmas(Brcod, BRdata, DbService1)
        ' The temporary PNG is named after the bill number, and the next line strips any "/" from
        ' the path.
        Dim QRCodeImagePath = Application.StartupPath + "\" + qbillno + ".PNG"
        QRCodeImagePath = Replace(QRCodeImagePath, "/", "")
        Dim strdata As String = ""

        strdata = QRstring()

        Dim imageBytes As Byte()
        Dim img As Image
        Dim ms As MemoryStream
        Dim qrCodeBmp As Bitmap
        Dim qrEncoder As QRCodeEncoder = New QRCodeEncoder
        ms = New MemoryStream
        qrEncoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
        qrEncoder.QRCodeScale = 10
        qrEncoder.QRCodeVersion = 0
        qrEncoder.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.L
        img = qrEncoder.Encode(strdata)
        qrCodeBmp = New Bitmap(img)
        qrCodeBmp.Save(QRCodeImagePath)
        qrCodeBmp.Dispose()
        img.Dispose()
        PictureBox1.Load(QRCodeImagePath)
        ms = New MemoryStream
        PictureBox1.Refresh()
        PictureBox1.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
        imageBytes = ms.GetBuffer()
        Application.DoEvents()
        ' The picture box image is released before Kill removes the temporary file. Kill sits in a
        ' Try, so a failed delete is ignored.
        PictureBox1.Image.Dispose()
        PictureBox1.Image = Nothing
        DbService1.ADDQRIMAGE(m_Constring, imageBytes, qbillno)
        Application.DoEvents()
        Try
            Kill(QRCodeImagePath)
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' The report file is whatever is named in CmbCopyFormat. The offer rows feed subreport 0 and
    ''' the add/less rows feed subreport 1. Errors are skipped through On Error Resume Next.
    ''' </summary>
    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next
        Dim CRVPRD As New Rpt_Viewer
        Dim prdbilltable As DataTable
        Dim prdOfferTable As DataTable

        Dim prdbillpay As DataTable
        Dim prdbilladdless As DataTable

        Dim rptdoc As New ReportDocument
        Dim i As Object
        prdbilltable = New DataTable
        prdbillpay = New DataTable
        prdOfferTable = New DataTable
        prdbilladdless = New DataTable


        ' The QR image is generated and stored before the report data is fetched.
        If Sysc.SYQrcode = 1 Then
            QRCODE(Billno, Typ, Brcod)
        End If

        prdbilltable = BilldataFn.RPT_BILL(Billno, Brcod, Typ)

        prdbillpay = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        prdOfferTable = BilldataFn.RPT_BILLOFFER(Billno, Brcod)

        prdbilladdless = BilldataFn.RPT_BILLADDLESS(Billno, Brcod, Typ)


        rptdoc.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        rptdoc.SetDataSource(prdbilltable)

        rptdoc.SetParameterValue("cpy", Trim(Opt))
        rptdoc.SetParameterValue("HD", Trim(Hd))

        rptdoc.Subreports(0).SetDataSource(prdOfferTable)

        rptdoc.Subreports(1).SetDataSource(prdbilladdless)
        If ChkPrint.Checked = True Then
            For i = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                rptdoc.PrintToPrinter(1, False, 1, 999)
            Next
        Else
            CRVPRD.CrptV.ReportSource = rptdoc
            CRVPRD.Show()
        End If


    End Sub
    ''' <summary>
    ''' Binds the single RPT_DCRETURN table, and Typ is used only for the QR step. After printing,
    ''' the document is closed and disposed. In preview, it stays open with the viewer.
    ''' </summary>
    Private Sub View_DCBill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next
        Dim CRVPRD As New Rpt_Viewer
        Dim prdbilltable As DataTable

        Dim prdbillpay As DataTable
        Dim prdbilladdless As DataTable

        Dim rptdoc As New ReportDocument
        Dim i As Object
        prdbilltable = New DataTable
        prdbillpay = New DataTable
        prdbilladdless = New DataTable


        If Sysc.SYQrcode = 1 Then
            QRCODE(Billno, Typ, Brcod)
        End If
        prdbilltable = BilldataFn.RPT_DCRETURN(Billno, Brcod)


        rptdoc.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        rptdoc.SetDataSource(prdbilltable)
        rptdoc.SetParameterValue("cpy", Trim(Opt))
        rptdoc.SetParameterValue("HD", Trim(Hd))

        If ChkPrint.Checked = True Then
            For i = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                rptdoc.PrintToPrinter(1, False, 1, 999)
            Next
            rptdoc.Close()
            rptdoc.Dispose()
        Else
            CRVPRD.CrptV.ReportSource = rptdoc
            CRVPRD.Show()
        End If


    End Sub
    ''' <summary>
    ''' Always prints one copy of HDRCT.rpt, with payments in subreport 0 and add/less rows in
    ''' subreport 1. It has no error trap, so any failure reaches the caller.
    ''' </summary>
    Private Sub View_HD(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String)
        Dim CRVPRD As New Rpt_Viewer
        Dim prdbilltable As DataTable
        Dim prdbillpay As DataTable
        Dim prdbilladdless As DataTable
        Dim rptdoc As New ReportDocument
        prdbilltable = New DataTable
        prdbillpay = New DataTable

        prdbilladdless = New DataTable

        prdbilltable = BilldataFn.RPT_BILL(Billno, Brcod, Typ)
        prdbillpay = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        prdbilladdless = BilldataFn.RPT_BILLADDLESS(Billno, Brcod, Typ)
        rptdoc.Load(Application.StartupPath & "\Reports\HDRCT.rpt")

        rptdoc.SetDataSource(prdbilltable)
        rptdoc.Subreports(0).SetDataSource(prdbillpay)
        rptdoc.Subreports(1).SetDataSource(prdbilladdless)
        rptdoc.SetParameterValue("cpy", Trim(Opt))
        rptdoc.PrintToPrinter(1, False, 1, 999)


    End Sub
    Private Sub View_sales()

    End Sub

    Private Sub BtnCancelClose_Click(sender As Object, e As EventArgs) Handles BtnCancelClose.Click
        GrpCancel.Visible = False
        TxtCrCode.Focus()
    End Sub

    ''' <summary>
    ''' Runs only while the cancel panel is visible. The bill type is the combo index plus 1. A bill
    ''' that is not found keeps focus in the box, and exceptions are ignored.
    ''' </summary>
    Private Sub TxtLno_Validating(sender As Object, e As CancelEventArgs) Handles TxtLno.Validating
        If Me.ActiveControl?.Name = "BtnCancelClose" Or Not GrpCancel.Visible Then Exit Sub
        Try

            Billdata.Billno = Trim(TxtLno.Text)
            Billdata.Billtype = Trim(Str(CmbCtype.SelectedIndex + 1))
            BilldataFn.GetBillHead(Billdata, Txtcancbrcod.Text)

            If Billdata.BillExists Then
                LblCancelAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True)

                LblCancelBdate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")

            Else

                e.Cancel = True

            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause. Clearing BillExists makes BtnCancelOk_Click do nothing until
    ''' TxtLno_Validating finds a bill.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs)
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
    ''' <summary>
    ''' Fills the combo with DCRETURN*.RPT names relative to the Reports folder. For example,
    ''' "...\Reports\DCRETURN1.RPT" becomes "DCRETURN1.RPT", which is the form View_Bill and
    ''' View_DCBill append to "\Reports\".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox)
        Dim lstr As String = "DCRETURN"
        Dim FArray() As String
        Dim str As String
        Dim l As Integer
        Dim l1 As Integer
        FArray = Directory.GetFiles(Application.StartupPath & "\Reports", lstr & "*.RPT")
        Ctl.Items.Clear()
        For Each str In FArray
            If File.Exists(str) Then
                l = Len(str)
                l1 = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(str, l1 + 1, l - l1))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Lists the held *.xml files by name only, by cutting the "\hold\" folder prefix from each
    ''' path.
    ''' </summary>
    Private Sub Get_hold(ByRef Ctl As ListBox)
        Dim FArray() As String
        Dim str As String
        Dim l As Integer
        Dim l1 As Integer
        FArray = Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")
        Ctl.Items.Clear()
        For Each str In FArray
            If File.Exists(str) Then
                l = Len(str)
                l1 = Len(Application.StartupPath & "\hold\")
                Ctl.Items.Add(Mid(str, l1 + 1, l - l1))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Acts only after a bill has been found. The confirmation defaults to No, and the type is
    ''' re-read from CmbCtype before CancelBill returns the message that is shown. The panel closes
    ''' either way.
    ''' </summary>
    Private Sub BtnCancelOk_Click(sender As Object, e As EventArgs) Handles BtnCancelOk.Click
        If Not Billdata.BillExists Then Exit Sub
        If MsgBox("Do you want to Cancel this bill", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            Billdata.Billtype = CmbCtype.SelectedIndex + 1
            Dim str As String = BilldataFn.CancelBill(Billdata, Trim(txtUserID.Text), Txtcancbrcod.Text)
            MsgBox(str)
        End If
        GrpCancel.Visible = False
        TxtCrCode.Focus()
    End Sub

    ''' <summary>
    ''' Prefills the copy number with whatever Billdata.Billno currently holds, and clears
    ''' BillExists.
    ''' </summary>
    Private Sub BtnCopy_Click(sender As Object, e As EventArgs) Handles BtnCopy.Click
        GrpCopy.Visible = True
        GrpCopy.BringToFront()
        TxtCno.Text = Billdata.Billno
        CmbCtyp.SelectedIndex = 0
        CmbCtype.SelectedIndex = 0
        LblCopyAmt.Text = ""
        LblCopydate.Text = ""

        Billdata.BillExists = False
        If TxtCopybranch.Visible Then TxtCopybranch.Focus() Else TxtCno.Focus()


    End Sub

    Private Sub TxtCno_Validating(sender As Object, e As CancelEventArgs) Handles TxtCno.Validating

    End Sub

    ''' <summary>
    ''' Reprints through View_DCBill as "DUPLICATE COPY" with a blank heading, using the typed
    ''' branch and the CmbCtyp index plus 1.
    ''' </summary>
    Private Sub BtnCopyOk_Click(sender As Object, e As EventArgs) Handles BtnCopyOk.Click
        GrpCopy.Visible = False
        View_DCBill(Trim(TxtCno.Text), TxtCopybranch.Text, CmbCtyp.SelectedIndex + 1, "DUPLICATE COPY", "")
        TxtCrCode.Focus()

    End Sub

    Private Sub txtUserID_Validating(sender As Object, e As CancelEventArgs) Handles txtUserID.Validating

    End Sub

    ''' <summary>
    ''' Focus stays on the box while the trimmed password is blank or differs from Userdata.UsrPwd.
    ''' </summary>
    Private Sub txtPassword_Validating(sender As Object, e As CancelEventArgs) Handles txtPassword.Validating
        If Len(Trim(txtPassword.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        If Trim(txtPassword.Text) <> Userdata.UsrPwd Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Refuses while the grid has more than two rows, meaning two or more rows below the header.
    ''' Otherwise it shows the list of held xml files.
    ''' </summary>
    Private Sub BtnUpdate_Click(sender As Object, e As EventArgs)
        On Error Resume Next


        If KtFlex1.Rows > 2 Then
            MsgBox("Product Exis in Grid")
            Exit Sub
        End If
        ListHold.Visible = True
        Get_hold(ListHold)
        ListHold.Focus()
    End Sub


End Class
End Namespace
