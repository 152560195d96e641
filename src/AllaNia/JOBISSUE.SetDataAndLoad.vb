' Partial form class that issues a job's item lines and collects payment for them, sharing
' form-level state across its methods. SetGrid copies the filled rows of KtFlex1 into SpDt.
' Setdata then serializes SpDt to XML into Billdata along with the screen totals, while
' Btnsave_Click writes the same XML to a hold file named by Hfil. Calc_PayTotal sums the DgvPay
' rows into PayTot, which Setdata reads for Billdata.Cramt, so it must run first for that value to
' be current. The load handler resolves the branch into BRdata, and Calc_PayTotal only runs when
' BRdata.Brcashier is nonzero.
Imports System.Data.OleDb
Imports System.Math
Imports System.IO
Imports allaNia.DBService

Namespace allaNia
Partial Public Class JOBISSUE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds SpDt from scratch on every call, with 28 string columns, so rows from an earlier
    ''' call never carry over. Setdata and Btnsave_Click both call it just before serializing.
    ''' </summary>
    Private Sub SetGrid()
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("TRD_SNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_PC", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_QTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_BUN", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_FRQ", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_SRT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_MRP", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DIS", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TAX", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TOT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_STID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_INV", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DISAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TAXAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DEPT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_NRT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DES", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_OCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESS", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESS2", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_ART", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESSAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_PMID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_UOM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DCQTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DCSTCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DCSTID", GetType(String)))
        Dim i As Integer
        ' Grid row 0 is skipped, and a row is taken only when its column 1 is not blank after
        ' trimming. TRD_SNO takes the grid row index, so if rows 1 and 3 are filled and row 2 is
        ' blank, the table gets serials 1 and 3 with a gap.
        For i = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) Then
                ' Values map by position. Grid cells 1 to 23 fill TRD_PC through TRD_PMID, cells
                ' 26 to 29 fill TRD_UOM through TRD_DCSTID, and cells 24 and 25 are not copied.
                ' Cells 1, 2, 17, 26 and 28 go through RnullS, and the rest go through rnull.
                SpDt.Rows.Add(i, RnullS(KtFlex1.get_TextMatrix(i, 1)), RnullS(KtFlex1.get_TextMatrix(i, 2)), rnull(KtFlex1.get_TextMatrix(i, 3)), rnull(KtFlex1.get_TextMatrix(i, 4)), rnull(KtFlex1.get_TextMatrix(i, 5)), rnull(KtFlex1.get_TextMatrix(i, 6)), rnull(KtFlex1.get_TextMatrix(i, 7)), rnull(KtFlex1.get_TextMatrix(i, 8)), rnull(KtFlex1.get_TextMatrix(i, 9)), rnull(KtFlex1.get_TextMatrix(i, 10)), rnull(KtFlex1.get_TextMatrix(i, 11)), rnull(KtFlex1.get_TextMatrix(i, 12)), rnull(KtFlex1.get_TextMatrix(i, 13)), rnull(KtFlex1.get_TextMatrix(i, 14)), rnull(KtFlex1.get_TextMatrix(i, 15)), rnull(KtFlex1.get_TextMatrix(i, 16)), RnullS(KtFlex1.get_TextMatrix(i, 17)), rnull(KtFlex1.get_TextMatrix(i, 18)), rnull(KtFlex1.get_TextMatrix(i, 19)), rnull(KtFlex1.get_TextMatrix(i, 20)), rnull(KtFlex1.get_TextMatrix(i, 21)), rnull(KtFlex1.get_TextMatrix(i, 22)), rnull(KtFlex1.get_TextMatrix(i, 23)), RnullS(KtFlex1.get_TextMatrix(i, 26)), rnull(KtFlex1.get_TextMatrix(i, 27)), RnullS(KtFlex1.get_TextMatrix(i, 28)), rnull(KtFlex1.get_TextMatrix(i, 29)))
            End If
        Next
    End Sub


    ''' <summary>
    ''' Copies the grid XML, the screen totals and the customer, job and payment fields into
    ''' Billdata, then returns True. Blank labels and text boxes read as 0 through Val, so a field
    ''' reads as 0 after ClearAll until it is filled in again.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim ms As New StringWriter
        Dim Itemds As New DataTable
        Dim Itemdetails As New StringWriter

        Dim StockDetdetails As New StringWriter
        Dim StockDetails As New StringWriter
        Dim Stdt As New DataTable
        SetGrid()
        ' DataTable.WriteXml throws when the table has no name, and "Table" also becomes the
        ' element name of each row in the XML.
        SpDt.TableName = "Table"
        SpDt.WriteXml(ms)
        Billdata.Odis = 0
        Billdata.Rc = Trim(TxtRc.Text)
        Billdata.Cuname = Cunm
        Billdata.JobNo = Trim(TxtJob.Text)
        Billdata.JobId = Val(TxtJob.Tag)
        Billdata.Brcod = txtBranch.Text
        Billdata.Tdisamt = Val(lblDis.Text)
        Billdata.Taxamt = Val(LblTax.Text)
        Billdata.Netamt = Val(LblNet.Text)
        Billdata.Coiamt = Val(LblNet.Tag)
        Billdata.Cess = TCess
        Billdata.Cuid = Val(TxtCrCode.Tag)
        Billdata.Cess2 = Tcess2
        Billdata.Ftyp = Cusdata.Adftyp
        Billdata.Tot = Val(Lbltot.Text)
        Billdata.Balancetopay = Val(LblBalancetopay.Text)
        Billdata.CashPaid = Val(TxtCashPaid.Text)
        Billdata.Sramt = Val(LblRtn.Text)
        Billdata.Redeemed = Val(Lblredeemed.Text)
        ' Mid from position 5 drops the first four characters and keeps up to ten more, so
        ' "ABCD12345" gives "12345". The same is done for the sales return number below.
        Billdata.RedeemNo = Trim(Mid(Trim(TxtRedeem.Text), 5, 10))
        Billdata.Srno = Trim(Mid(Trim(TxtCrno.Text), 5, 10))
        ' PayTot is whatever Calc_PayTotal last computed, plus the redeemed amount.
        Billdata.Cramt = PayTot + Val(Lblredeemed.Text)
        Billdata.Crcode = Trim(TxtCrCode.Text)
        Billdata.CashPartPay = 0
        Billdata.Mob = ""
        Billdata.Orddet = ms.ToString
        Billdata.Remark = Trim(TxtRemark.Text)
        Billdata.Addless = Val(TxtAdd.Text)
        Billdata.Orderdate = Format(DtpOrdt.Value, "yyyy-MM-dd")
        Billdata.BillDate = m_Date

        Return True

    End Function
    ''' <summary>
    ''' Resets the screen for the next job. Clearing Hfil makes the next hold create a new file
    ''' instead of overwriting the previous one.
    ''' </summary>
    Private Sub ClearAll()
        LblWar.Visible = False
        TxtRemark.Text = ""
        BtnPrint.Enabled = True
        lblOffer.Text = ""
        TxtJob.Text = ""
        ChangedRate = 0
        Hfil = ""
        LblPack1.Text = ""
        ICardno = ""
        lblDisvoucher.Text = ""
        TxtAdd.Text = ""
        DtpOrdt.Value = Date.Today()
        FraSr.Visible = False
        FraRedeem.Visible = False
        LblRtn.Text = ""
        Lblredeemed.Text = ""
        TxtCrno.Text = ""
        TxtRedeem.Text = ""
        LblTax.Text = ""
        LblColtot.Text = ""
        lblDis.Text = ""
        LblNet.Text = ""
        Lbltot.Text = ""
        LblBalancetopay.Text = ""
        TxtCashPaid.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        ' Selecting index 0 needs CmbType to hold at least one item, or this line throws.
        CmbType.SelectedIndex = 0
    End Sub

    Private Sub Billing_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Runs on every activation, so a minimized or maximized form returns to normal size
        ' whenever it gets focus.
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub Billing_CausesValidationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.CausesValidationChanged

    End Sub

    ''' <summary>
    ''' Set by the Escape path once the user has already confirmed, so FormClosing does not ask a
    ''' second time.
    ''' </summary>
    Private mExitConfirmed As Boolean = False

    Private Sub SpRct_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing goes ahead when the Escape path confirmed it or the user answers Yes. The
        ' default button is No, so an accidental Enter keeps the form open.
        If mExitConfirmed OrElse MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
            ' Each half is padded with spaces and cut to exactly 20 characters. "       COUNTER"
            ' is 14 characters and gets 6 trailing spaces, giving a 40-character two-line text.
            PoleDisplay(Mid("       COUNTER" & StrDup(20, " "), 1, 20) & Mid("       CLOSED" & StrDup(20, " "), 1, 20))
            m_globalPmcod = ""
            ' Turning off AutoValidate keeps the Validating handlers of focused controls from
            ' blocking the close.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
            Mainform.ToolStripStatusLabel1.Text = ""
        Else
            ' When the user declines, the cash panel is hidden and the close is cancelled.
            AltCash.Visible = False
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            If MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
                mExitConfirmed = True
                Me.Close()
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab except on buttons, grids and KtFlex1, where the key is left to the
            ' control itself.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or Me.ActiveControl Is KtFlex1 Then

                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F1 Then
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F2 Then
            If AltCash.Visible Then
                BtnCashOk_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            Btnsave_Click(Me, e)
        ElseIf e.Alt = True And e.KeyCode = Keys.F10 Then
            If AltCash.Visible Then
                BtnRedeem_Click(Me, e)
                TxtRedeem.Focus()
            End If
        ElseIf e.KeyCode = Keys.F10 Then
            If AltCash.Visible Then
                CmdSr_Click(Me, e)
                TxtCrno.Focus()
            End If
        ElseIf e.KeyData = (Keys.C Or Keys.Alt) Then
            Btnsave_Click(Me, e)
        End If

    End Sub

    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Holds the issue (F4, Alt+C): the grid lines go into an XML file in the hold folder, and
        ' the screen is cleared for the next job. BtnCashOk_Click removes the held file once the
        ' issue is saved.
        If Totqty = 0 Then KtFlex1.Focus() : Exit Sub
        ' With a zero total quantity the method returns early with focus on the grid, so no hold
        ' file is written.
        SetGrid()
        SpDt.TableName = "Table"
        ' CreateDirectory does nothing when the folder already exists.
        Directory.CreateDirectory(Application.StartupPath & "\hold")
        ' A reopened hold keeps its Hfil name and is overwritten. Otherwise the name is the branch
        ' code followed by twelve digits for day, month, two-digit year, hour, minute and second.
        If Len(Trim(Hfil)) = 0 Then Hfil = Trim(txtBranch.Text) & Format(Now, "ddMMyyHHmmss") & ".xml"
        SpDt.WriteXml(Application.StartupPath & "\hold\" & Hfil)
        ClearAll()
        ClearFlex()
        ClearItems()
        TxtJob.Focus()
    End Sub

    Private Sub QtyPlus()


    End Sub
    Private Sub QtyMinus()

    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub


    ''' <summary>
    ''' Points the web service at m_URL and loads settings into Sysc before anything else uses them,
    ''' then sets up the three branch boxes for issue, copy and cancel.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DbService1.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, DbService1)
        Mainform.ToolStripStatusLabel1.Text = "F5-Customer Last Rate"
        NoPort = False : NoPoleDisp = False
        NoPort = True

        If Sysc.CashDiscountinBill = 0 Then
            lblOffer.Enabled = False
        End If
        ClearAll()
        ClearFlex()

        PoleDisplay(Mid("     " & m_sFirm & StrDup(20, " "), 1, 20) & Mid("    " & "WELCOMES YOU" & StrDup(20, " "), 1, 20))
        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""

        FraStock.BringToFront()
        DgvPack.BringToFront()
        If m_Sysc.BranchAccounting Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            Lblcopybranchcaption.Visible = True
            Lblcapcancel.Visible = True
            TxtCopybranch.Visible = True
            Txtcancbrcod.Visible = True
            Lblcancelbrcod.Visible = True
            LblCopyBranch.Visible = True
            ' With a fixed branch code, all three boxes are locked to it and each looks up the
            ' same branch, so BRdata ends up holding that branch's record.
            If Len(Trim(m_BranchCode)) Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False

                TxtCopybranch.ReadOnly = True
                TxtCopybranch.Text = m_BranchCode
                BRdataFn.GetBrmas(TxtCopybranch.Text, BRdata, DbService1)
                LblCopyBranch.Text = BRdata.Brnm
                TxtCopybranch.TabStop = False

                Txtcancbrcod.ReadOnly = True
                Txtcancbrcod.Text = m_BranchCode
                BRdataFn.GetBrmas(Txtcancbrcod.Text, BRdata, DbService1)
                Lblcancelbrcod.Text = BRdata.Brnm
                Txtcancbrcod.TabStop = False

            End If
            ' A user-level branch only disables the three boxes. The values set above stay
            ' unchanged.
            If Len(Trim(m_UserBranch)) Then
                txtBranch.Enabled = False
                TxtCopybranch.Enabled = False
                Txtcancbrcod.Enabled = False
            End If
        Else
            ' Without branch accounting, BRdata is loaded once for the default branch, which is
            ' the record Calc_PayTotal checks for Brcashier.
            txtBranch.Text = m_DefaultBranch
            TxtCopybranch.Text = m_DefaultBranch
            Txtcancbrcod.Text = m_DefaultBranch
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        End If

        ' The validating handler is called directly with Nothing for its event arguments, so it
        ' must not use e.
        txtBranch_Validating(Me, Nothing)
        If Sysc.Tax = 0 Then
            LblTaxCaption.Visible = False
            LblTax.Visible = False

        End If
        ' Each BringToFront puts its control above the ones before it, so GrpCancel ends up
        ' topmost.
        AltCash.BringToFront()
        GrpCusrate.BringToFront()
        GrpCopy.BringToFront()
        GrpCancel.BringToFront()


    End Sub

    Public Sub PoleDisplay(ByVal PolText As String, Optional ByVal PolVal As Double = 0)

    End Sub

    Public Function mWritePD(ByVal mdata As String, ByVal mlength As Long) As Long



    End Function

    Public Function mWritePD80(ByVal mdataArr As Byte) As Long

    End Function
    Public Function mPdState() As Long

    End Function

    Public Function mOpenUSBpd() As Long

    End Function

    Public Function mCloseUSBpd() As Long

    End Function

    ''' <summary>
    ''' Totals the payment grid into PayTot and refreshes the collected and balance labels. When the
    ''' branch's Brcashier is 0, it leaves PayTot and both labels untouched.
    ''' </summary>
    Private Sub Calc_PayTotal()
        If BRdata.Brcashier = 0 Then Exit Sub
        Dim newval As Double
        Dim PaidSoFar As Double
        Hd = "" : PaidSoFar = 0
        Dim ppay As Double
        ppay = 0
        PayTot = 0
        For r As Integer = 0 To DgvPay.Rows.Count - 1
            If Len(Trim(RnullS(DgvPay(0, r).Value))) = 0 Then
                Continue For
            End If
Recalc:
            ' A blank or zero count is treated as 1, so a row with only a rate pays that rate
            ' once.
            newval = IIf(rnull(DgvPay(3, r).Value) = 0, 1, rnull(DgvPay(3, r).Value))
            ppay = newval * rnull(DgvPay(2, r).Value)
            PayTot = PayTot + ppay
            DgvPay(3, r).Value = TransformN(newval, 4, 0)
            DgvPay(4, r).Value = TransformN(ppay, 10, m_IDecpos)
            PaidSoFar = PaidSoFar + ppay
            If UCase(Trim(RnullS(DgvPay(0, r).Value))) = "H" Then
                Hd = "Y"
            End If
            ' The cap compares grid payments alone against the bill amount, without cash, return
            ' or redeemed amounts. For a bill of 100, a first row of 60 passes, and a second row
            ' of 50 makes 110, so that row is backed out and its rate and amount are zeroed.
            If PaidSoFar > Val(LblBIllamt.Text) Then
                PaidSoFar = PaidSoFar - ppay
                PayTot = PayTot - ppay
                DgvPay(2, r).Value = 0
                DgvPay(4, r).Value = 0
                LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos)
                ' The row is recomputed with its rate now 0, so ppay is 0 and the second pass
                ' cannot exceed the bill again.
                GoTo Recalc
            Else
            End If
            LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos)
        Next
        ' The collected total adds cash, sales return and redeemed amounts to the grid payments.
        ' The balance below is the bill amount minus that total.
        LblColtot.Text = TransformN(PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text), 12, m_IDecpos)
        LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos)
        PoleDisplay("Bill Amt " & TransformN(Val(LblBIllamt.Text), 11, m_IDecpos) & "Paid Amt " & TransformN(Val(LblColtot.Text), 11, m_IDecpos))

    End Sub

End Class
End Namespace
