' Code for a job-billing form: it turns the on-screen bill into the data passed on for saving,
' resets the form, handles keyboard shortcuts and closing, and totals the payment grid. KtFlex1
' holds the item lines, DgvPay the payments and DgvAddLess the add/less entries; SetGrid copies
' the item lines into SpDt, which Setdata serializes to XML with the payments and add/less rows
' into the shared Billdata object. Calc_PayTotal keeps PayTot and the balance labels current, and
' Setdata later reads PayTot. SpRct_Load fetches settings, clears the form, sets up the branch
' fields and loads the user's rights.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Printing
Namespace allaNia
Partial Public Class JOBBILL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the earlier bills for the customer (Cusdata.Acid) and the product code in column 23 of
    ''' the current KtFlex1 row, one row per earlier bill, in the DgvRate grid inside GrpCusrate.
    ''' </summary>
    Private Sub Get_RateDetails()
        GrpCusrate.Visible = True
        Lblcusrate.Visible = True
        ' The label shows column 2 of the selected item row, so the rate history carries that
        ' line's text.
        Lblcusrate.Text = KtFlex1.TextMatrix(KtFlex1.Row, 2)

        Dim Table As New DataTable
        Table = New DataTable

        Table.Clear()
        Table.Columns.Add(New DataColumn("Branch", GetType(String)))
        Table.Columns.Add(New DataColumn("BillNo", GetType(String)))
        Table.Columns.Add(New DataColumn("Date", GetType(String)))
        Table.Columns.Add(New DataColumn("Rate", GetType(String)))
        Table.Columns.Add(New DataColumn("Packing", GetType(String)))
        Table.Columns.Add(New DataColumn("Discount%", GetType(String)))

        ' GetCusrate fills the shared Dt table, which the loop below reads. Every column of the
        ' display table is a string, so the values are formatted here and not by the grid.
        BilldataFn.GetCusrate(Dt, rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)), Cusdata.Acid)

        For Each dr As DataRow In Dt.Rows

            ' The rate is formatted with m_IDecpos decimals and the discount with 2. Packing joins
            ' the unit and bundle, so "BOX" and " 10" become "BOX(10)".
            Table.Rows.Add(RnullS(dr("SD_BRCOD")),
                           RnullS(dr("SD_NO")),
                           Format(Rnulld(dr("SD_DT")), "dd/MM/yyyy"),
                           TransformN(rnull(dr("SD_SRT")), 12, m_IDecpos, True, ""),
                           RnullS(dr("SD_UOM")) & "(" & Trim(RnullS(dr("SD_BUN"))) & ")",
                           TransformN(rnull(dr("SD_DISPER")), 6, 2, True, ""))

        Next

        DgvRate.DataSource = Table
        DgvRate.EnableHeadersVisualStyles = False
        DgvRate.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRate.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgvPend.Columns
        End With
        ' Focus moves to the pending grid, not to DgvRate, so keyboard entry carries on there.
        DgvPend.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds SpDt from scratch on each call. It adds one string-typed row for each KtFlex1 line
    ''' from row 1 onward whose column 1 is not blank, so row 0 of the grid is never read.
    ''' </summary>
    Private Sub SetGrid()
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("TRD_SNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_PC", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_NM", GetType(String)))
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
        SpDt.Columns.Add(New DataColumn("TRD_SHID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_SDID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_JOBID", GetType(String)))

        ' The serial number is the grid row index, so skipped blank rows leave gaps: with rows 1
        ' and 3 filled, TRD_SNO values are 1 and 3.
        For S As Integer = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(S, 1)))) <> 0 Then

                ' Grid columns 1 to 23 fill TRD_PC through TRD_ART in order. Columns 24 and 25 are
                ' not copied, and columns 26 to 29 fill TRD_CESSAMT through TRD_JOBID, so the
                ' column order here must match the order of the Columns.Add calls above.
                SpDt.Rows.Add(S,
                              RnullS(KtFlex1.TextMatrix(S, 1)),
                              RnullS(KtFlex1.TextMatrix(S, 2)),
                              rnull(KtFlex1.TextMatrix(S, 3)),
                              rnull(KtFlex1.TextMatrix(S, 4)),
                              rnull(KtFlex1.TextMatrix(S, 5)),
                              rnull(KtFlex1.TextMatrix(S, 6)),
                              rnull(KtFlex1.TextMatrix(S, 7)),
                              rnull(KtFlex1.TextMatrix(S, 8)),
                              rnull(KtFlex1.TextMatrix(S, 9)),
                              rnull(KtFlex1.TextMatrix(S, 10)),
                              rnull(KtFlex1.TextMatrix(S, 11)),
                              rnull(KtFlex1.TextMatrix(S, 12)),
                              rnull(KtFlex1.TextMatrix(S, 13)),
                              rnull(KtFlex1.TextMatrix(S, 14)),
                              RnullS(KtFlex1.TextMatrix(S, 15)),
                              rnull(KtFlex1.TextMatrix(S, 16)),
                              RnullS(KtFlex1.TextMatrix(S, 17)),
                              RnullS(KtFlex1.TextMatrix(S, 18)),
                              rnull(KtFlex1.TextMatrix(S, 19)),
                              rnull(KtFlex1.TextMatrix(S, 20)),
                              rnull(KtFlex1.TextMatrix(S, 21)),
                              rnull(KtFlex1.TextMatrix(S, 22)),
                              rnull(KtFlex1.TextMatrix(S, 23)),
                              RnullS(KtFlex1.TextMatrix(S, 26)),
                              rnull(KtFlex1.TextMatrix(S, 27)),
                              rnull(KtFlex1.TextMatrix(S, 28)),
                              rnull(KtFlex1.TextMatrix(S, 29)))

            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies every bill field from the controls into Billdata and returns True on each path.
    ''' Totals are read back from the display labels with Val, so the totals on screen must already
    ''' be current.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim Sw As New StringWriter
        Dim Ds As New DataTable
        Dim SwW As New StringWriter
        Dim DsOff As New DataTable
        Dim SwOff As New StringWriter
        Dim SwAddLess As New StringWriter
        SetGrid()
        ' The table name sets the element name of each row in the XML that becomes
        ' Billdata.Orddet.
        SpDt.TableName = "Table"
        SpDt.WriteXml(Sw)
        ' The discount percent stored is the voucher discount plus the typed discount, for example
        ' 5 + 2.5 = 7.5.
        Billdata.Odis = Val(lblDisvoucher.Text) + Val(TxtDisper.Text)
        Billdata.Offerdis = Val(lblOffer.Text)

        Billdata.Billtype = CmbBtyp.SelectedIndex
        Billdata.BillDate = m_Date
        Billdata.Rc = Trim(TxtRc.Text)
        Billdata.Cuname = Cunm

        Billdata.Brcod = txtBranch.Text
        Billdata.Tdisamt = Val(lblDis.Text)
        Billdata.Taxamt = Val(LblTax.Text)
        Billdata.Netamt = Val(LblNet.Text)
        ' The net amount's Tag holds a second amount, kept apart from the displayed net text.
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

        ' Mid takes up to 10 characters starting at position 5 of the trimmed entry, skipping the
        ' first four. "SR0012345" gives "12345", and an entry of four characters or fewer gives an
        ' empty string.
        Billdata.RedeemNo = Trim(Mid(Trim(TxtRedeem.Text), 5, 10))
        Billdata.Srno = Trim(Mid(Trim(TxtCrno.Text), 5, 10))
        ' PayTot is the field that Calc_PayTotal sets, so that method must run before this line to
        ' give the current payment total.
        Billdata.Cramt = PayTot + Val(Lblredeemed.Text)
        Billdata.Crcode = Trim(TxtCrCode.Text)


        Billdata.CashPartPay = 0
        Billdata.MobileNo = Trim(TxtMob.Text)
        Billdata.Mob = ""
        Billdata.Orddet = Sw.ToString
        Billdata.Ship1 = Trim(TxtShip1.Text)
        Billdata.Ship2 = Trim(TxtShip2.Text)
        Billdata.Ship3 = Trim(TxtShip3.Text)
        Billdata.Ship4 = ""
        Billdata.Orderno = Trim(txtorderno.Text)
        Billdata.Addless = Val(TxtAdd.Text)
        Billdata.Orderdate = Format(DtpOrdt.Value, "yyyy-MM-dd")
        Billdata.Ohid = Val(txtorderno.Tag)
        Billdata.RateType = CmbRtyp.SelectedIndex
        ' The grid's data source is cast to a DataTable and renamed in place, so DgvPay and
        ' DgvAddLess must be bound to DataTables before this method runs.
        Ds = DgvPay.DataSource
        Ds.TableName = "Table"
        Ds.WriteXml(SwW)
        Billdata.Paydet = SwW.ToString
        DsOff = DgvOffer.DataSource
        ' Offer details are always sent as an empty table, whatever DgvOffer holds.
        Billdata.Offerdet = "<NewDataSet><Table></Table></NewDataSet>"
        AddLessDt = DgvAddLess.DataSource
        AddLessDt.TableName = "Table"
        AddLessDt.WriteXml(SwAddLess)
        Billdata.AddLessDet = SwAddLess.ToString
        Billdata.Remark = Trim(TxtRemark.Text)
        Return True
    End Function

    ''' <summary>
    ''' Resets the bill header, the return and redeem panels, and all total labels to empty or index
    ''' 0. It ends by calling AddLess_Scatter, so the add/less section resets too.
    ''' </summary>
    Private Sub ClearAll()

        TxtRemark.Text = ""
        TxtMob.Text = ""
        CmbRtyp.SelectedIndex = 0
        lblOffer.Text = ""
        CmbBtyp.SelectedIndex = 0

        ChangedRate = 0
        Hfil = ""
        LblPack1.Text = ""
        ICardno = ""

        lblDisvoucher.Text = ""
        TxtAdd.Text = ""
        txtorderno.Text = ""
        txtorderno.Tag = ""
        DtpOrdt.Value = Date.Today
        TxtShip1.Text = ""
        TxtShip2.Text = ""
        TxtShip3.Text = ""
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

        CmbType.SelectedIndex = 0
        AddLess_Scatter()
    End Sub

    Private Sub Billing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Billing_CausesValidationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.CausesValidationChanged

    End Sub

    ''' <summary>
    ''' Set only after the Escape handler has already confirmed exit, so that FormClosing does not
    ''' ask a second time.
    ''' </summary>
    Private mExitConfirmed As Boolean = False

    Private Sub SpRct_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If mExitConfirmed OrElse MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
            ' Each half is padded with 20 spaces and cut to 20 characters, which gives two fixed
            ' 20-character display lines.
            PoleDisplay(Mid("       COUNTER" & StrDup(20, " "), 1, 20) & Mid("       CLOSED" & StrDup(20, " "), 1, 20))
            ' Turns off auto-validation so that Validating handlers on the controls cannot block
            ' the form from closing.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
            Mainform.ToolStripStatusLabel1.Text = ""
        Else
            ' If the user declines, the close is cancelled and the cash panel is hidden.
            AltCash.Visible = False
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Escape first closes the FraSub sub-panel if it is open and returns focus to the customer
    ''' code. Only when the panel is closed does it offer to exit.
    ''' </summary>
    Private Sub SpRct_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If FraSub.Visible = True Then
                PanelMain.Enabled = True
                FraSub.Visible = False
                TxtCrCode.Focus()
            Else
                If MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
                    ' Close raises FormClosing, which does not ask again once the exit is
                    ' confirmed here.
                    mExitConfirmed = True
                    Me.Close()
                Else
                End If
            End If


        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab except on buttons and grids, which keep their own Enter behaviour.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
            Else
                SendKeys.Send("{tab}")
            End If

        ElseIf e.KeyCode = Keys.F1 Then
            ' Printing is skipped while the net amount is zero.
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, e)
            End If

        ElseIf e.KeyCode = Keys.F2 Then
            If AltCash.Visible = True Then
                BtnCashOk_Click(Me, e)
            End If

        ElseIf e.KeyCode = Keys.F4 Then
            Btnsave_Click(Me, e)
        ElseIf e.KeyCode = Keys.F9 Then
            CmdCust_Click(Me, e)
        ElseIf e.Alt = True And e.KeyCode = Keys.F10 Then
            If AltCash.Visible = True Then
                BtnRedeem_Click(Me, e)
                TxtRedeem.Focus()
            Else
            End If

        ElseIf e.KeyCode = Keys.F10 Then
            If AltCash.Visible = True Then
                CmdSr_Click(Me, e)
                TxtCrno.Focus()
            Else
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            BtnUpdate_Click(Me, e)
        ElseIf e.KeyCode = Keys.F7 Then
            BtnSub_Click(Me, e)
        ElseIf e.KeyData = (Keys.Alt Or Keys.C) Then
            Btnsave_Click(Me, e)
        End If

    End Sub

    Private Sub QtyPlus()

    End Sub
    Private Sub QtyMinus()

    End Sub

    Private Sub SpRct_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    Private Sub SpRct_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The service URL is set before GET_SETTINGS, which reads the settings through this
        ' service.
        DbService1.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, DbService1)
        Mainform.ToolStripStatusLabel1.Text = "F5-Customer Last Rate"

        NoPort = False
        NoPoleDisp = False
        NoPort = True

        ClearAll()
        ClearFlex()

        PoleDisplay(Mid("     " & m_sFirm & StrDup(20, " "), 1, 20) & Mid("    WELCOMES YOU" & StrDup(20, " "), 1, 20))

        Get_Rpt(CmbCopyFormat)
        CmbCopyFormat.SelectedIndex = 0

        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        FraSub.BringToFront()

        If m_Sysc.BranchAccounting = True Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            Lblcopybranchcaption.Visible = True
            Lblcapcancel.Visible = True
            TxtCopybranch.Visible = True
            Txtcancbrcod.Visible = True
            Lblcancelbrcod.Visible = True
            LblCopyBranch.Visible = True

            ' With a fixed branch code, the bill, copy and cancel branch fields are locked to it
            ' and their names looked up. BRdata is overwritten by each lookup, and m_Stockcheck
            ' comes from the first one.
            If Len(Trim(m_BranchCode)) <> 0 Then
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
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
                TxtCopybranch.Enabled = False
                Txtcancbrcod.Enabled = False
            End If


        Else
            txtBranch.Text = m_DefaultBranch

            TxtCopybranch.Text = m_DefaultBranch
            Txtcancbrcod.Text = m_DefaultBranch
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        End If
        ' Called directly with Nothing for its event arguments, so the default or fixed branch is
        ' checked once at load without a focus change.
        txtBranch_Validating(Me, Nothing)
        If Sysc.Tax = 0 Then
            LblTaxCaption.Visible = False
            LblTax.Visible = False
        End If


        ' Each BringToFront puts its panel above the ones before it, so GrpCancel ends up on top.
        FraPending.BringToFront()
        AltCash.BringToFront()
        GrpCusrate.BringToFront()
        GrpCopy.BringToFront()
        GrpCancel.BringToFront()

        ' User type 0 gets all four rights. Other users get the rights stored for the "Job
        ' Billing"/"INVJOB" entry.
        If m_UserTyp = 0 Then
            With Userdata
                .Add = True
                .Edit = True
                .delete = True
                .View = True
            End With
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Job Billing", "INVJOB", Userdata)

        End If

        ' The Cancel button follows the Add right and the Copy button follows the delete right.
        If Userdata.Add = False Then
            BtnCancel.Enabled = False
        End If

        If Userdata.delete = False Then
            BtnCopy.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The body is empty, so every PoleDisplay call on this form produces no output. The
    ''' pole-display functions below also return the default 0.
    ''' </summary>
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
    ''' Adds up the payment grid into PayTot and updates the collected and balance labels. A row
    ''' counts only when its column 0 is not blank. Column 3 is the quantity, which defaults to 1,
    ''' column 2 the rate, and column 4 the line amount.
    ''' </summary>
    Private Sub Calc_PayTotal()
        Hd = ""

        Dim PayTotrate As Double = 0
        Dim Paynetamt As Double = 0
        PayTot = 0
        For j As Integer = 0 To DgvPay.Rows.Count - 1
            If Len(Trim(RnullS(DgvPay.Item(0, j).Value))) <> 0 Then
                Do
                    Dim PayQty As Double

                    ' A quantity of 0 or blank counts as 1, so a rate alone gives a line amount
                    ' equal to that rate.
                    PayQty = IIf(rnull(DgvPay.Item(3, j).Value) = 0, 1, rnull(DgvPay.Item(3, j).Value))

                    Paynetamt = PayQty * rnull(DgvPay.Item(2, j).Value)
                    PayTot = PayTot + Paynetamt
                    DgvPay.Item(3, j).Value = TransformN(PayQty, 4, 0, True, "")
                    DgvPay.Item(4, j).Value = TransformN(Paynetamt, 10, m_IDecpos, True, "")
                    PayTotrate = PayTotrate + Paynetamt

                    ' Hd becomes "Y" if any counted row's code is "H", even if that row is zeroed
                    ' below.
                    If UCase(Trim(RnullS(DgvPay.Item(0, j).Value))) = "H" Then
                        Hd = "Y"
                    End If

                    ' If this row pushes the running total above the bill amount, its amount is
                    ' backed out and its rate and amount are set to 0. The loop then runs again,
                    ' and the row now adds 0 and exits. Example: with a bill of 500, rows of 300
                    ' and 250 give 550, so the second row is zeroed and PayTot stays 300.
                    If PayTotrate > Val(LblBIllamt.Text) Then
                        PayTotrate = PayTotrate - Paynetamt
                        PayTot = PayTot - Paynetamt
                        DgvPay.Item(2, j).Value = 0
                        DgvPay.Item(4, j).Value = 0
                        LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos, True, "")
                    Else
                        Exit Do
                    End If
                Loop
                LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos, True, "")
            End If
        Next

        ' The amount collected is the card or other payments plus cash paid, returns and redeemed
        ' amount. The balance is the bill amount minus that sum, and it can go negative when cash
        ' alone is more than the bill.
        LblColtot.Text = TransformN(PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text), 12, m_IDecpos, True, "")
        LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos, True, "")
        PoleDisplay("Bill Amt " & TransformN(Val(LblBIllamt.Text), 11, m_IDecpos, True, "") & "Paid Amt " & TransformN(Val(LblColtot.Text), 11, m_IDecpos, True, ""))
    End Sub

End Class
End Namespace
