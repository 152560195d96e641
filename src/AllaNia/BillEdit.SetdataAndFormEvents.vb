' Builds the saved bill from a billing form and manages the form's lifecycle. Setdata calls
' SetGrid to rebuild SpDt from the KtFlex1 item grid, then copies on-screen totals, shared fields
' and the payment and add-less tables into Billdata, with the tables serialized as XML strings.
' Calc_PayTotal recomputes the payment grid and sets PayTot, which Setdata later folds into Cramt,
' so it must run after payment edits and before saving. Load fetches settings, calls ClearAll and
' ClearFlex, and sets up branches. KeyDown maps function keys to button handlers, and FormClosing
' asks for confirmation before the form closes.
Imports System.IO
Imports allaNia.Classsetmas
Namespace allaNia
Partial Public Class BillEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Points at the add-less grid's DataTable; Setdata renames it "Table" before writing it out as
    ''' XML.
    ''' </summary>
    Private AddLessDt As DataTable
    ''' <summary>
    ''' Cess totals that Setdata copies into Billdata.Cess and Billdata.Cess2.
    ''' </summary>
    Dim TCess As Double, Tcess2 As Double
    ''' <summary>
    ''' ClearAll empties Hfil; Calc_PayTotal resets Hd to "" and sets it to "Y" when any payment row
    ''' has code "H".
    ''' </summary>
    Dim Hfil As String, Hd As String
    Private ChangedRate As Double
    ''' <summary>
    ''' PayTot is the sum of payment-grid amounts from the last Calc_PayTotal run; Cunm becomes
    ''' Billdata.Cuname.
    ''' </summary>
    Private PayTot As Double, Cunm As String
    Dim NoPort As Boolean, NoPoleDisp As Boolean
    ''' <summary>
    ''' Line-item table that SetGrid rebuilds on every call.
    ''' </summary>
    Private SpDt As DataTable
    ''' <summary>
    ''' Load uses it to fill Sysc with settings from the web service.
    ''' </summary>
    Private syscFn As New ClasssetmasFn

    Friend WithEvents DtpOrdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtShip1 As System.Windows.Forms.TextBox
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents TxtShip3 As System.Windows.Forms.TextBox
    Friend WithEvents txtorderno As System.Windows.Forms.TextBox
    Friend WithEvents LblCrcode As System.Windows.Forms.TextBox
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents TxtBillno As System.Windows.Forms.TextBox
    Friend WithEvents CmbCopyFormat As System.Windows.Forms.ComboBox
    Friend WithEvents TxtShip2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbltot As System.Windows.Forms.TextBox
    Friend WithEvents lblOffer As System.Windows.Forms.TextBox
    Friend WithEvents lblDis As System.Windows.Forms.TextBox
    Friend WithEvents LblTaxCaption As System.Windows.Forms.Label
    Friend WithEvents LblTax As System.Windows.Forms.TextBox
    Friend WithEvents TxtDisper As System.Windows.Forms.TextBox
    Friend WithEvents DgvOffer As System.Windows.Forms.DataGridView
    Friend WithEvents GrpCancel As System.Windows.Forms.GroupBox
    Friend WithEvents Lblcapcancel As System.Windows.Forms.Label

#Region "Sub Procedure"


    ''' <summary>
    ''' Skips grid row 0 and any row whose column 1 is blank. TRD_SNO takes the grid row index, not
    ''' a running count, so blank rows leave gaps: with rows 1 and 3 filled, the numbers are 1 and
    ''' 3.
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
        ' Grid columns 1 to 23 fill TRD_PC through TRD_PMID in order, and column 26 fills TRD_UOM.
        ' Columns 24 and 25 are not copied. Text columns go through RnullS and the others through
        ' rnull.
        For Rn As Integer = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(Rn, 1)))) <> 0 Then
                SpDt.Rows.Add(Rn, RnullS(KtFlex1.TextMatrix(Rn, 1)), RnullS(KtFlex1.TextMatrix(Rn, 2)), rnull(KtFlex1.TextMatrix(Rn, 3)), rnull(KtFlex1.TextMatrix(Rn, 4)), rnull(KtFlex1.TextMatrix(Rn, 5)), rnull(KtFlex1.TextMatrix(Rn, 6)), rnull(KtFlex1.TextMatrix(Rn, 7)), rnull(KtFlex1.TextMatrix(Rn, 8)), rnull(KtFlex1.TextMatrix(Rn, 9)), rnull(KtFlex1.TextMatrix(Rn, 10)), rnull(KtFlex1.TextMatrix(Rn, 11)), rnull(KtFlex1.TextMatrix(Rn, 12)), rnull(KtFlex1.TextMatrix(Rn, 13)), rnull(KtFlex1.TextMatrix(Rn, 14)), RnullS(KtFlex1.TextMatrix(Rn, 15)), rnull(KtFlex1.TextMatrix(Rn, 16)), RnullS(KtFlex1.TextMatrix(Rn, 17)), RnullS(KtFlex1.TextMatrix(Rn, 18)), rnull(KtFlex1.TextMatrix(Rn, 19)), rnull(KtFlex1.TextMatrix(Rn, 20)), rnull(KtFlex1.TextMatrix(Rn, 21)), rnull(KtFlex1.TextMatrix(Rn, 22)), rnull(KtFlex1.TextMatrix(Rn, 23)), RnullS(KtFlex1.TextMatrix(Rn, 26)))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills the shared Billdata record from the form's controls and fields. It always returns
    ''' True.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim sw As New StringWriter
        Dim Dt As New DataTable, sw1 As New StringWriter, sw2 As New StringWriter
        Dim Dt1 As New DataTable
        Dim sw4 As New StringWriter

        SetGrid()
        ' WriteXml needs a table name. "Table" gives the same NewDataSet/Table element layout as
        ' the literal Offerdet string below.
        SpDt.TableName = "Table"
        SpDt.WriteXml(sw)
        Billdata.MobileNo = Trim(TxtMob.Text)
        Billdata.Remark = Trim(TxtRemark.Text)
        ' The overall discount is the voucher discount plus whatever is typed in the discount box,
        ' each read with Val, so a blank counts as 0.
        Billdata.Odis = Val(Me.lblDisvoucher.Text) + Val(TxtDisper.Text)
        Billdata.Offerdis = Val(lblOffer.Text)
        Billdata.Billtype = CmbBtyp.SelectedIndex
        Billdata.Rc = Trim(TxtRc.Text)
        Billdata.Cuname = Cunm
        Billdata.Brcod = txtBranch.Text
        Billdata.Tdisamt = Val(lblDis.Text)
        Billdata.Taxamt = Val(LblTax.Text)
        Billdata.Netamt = Val(LblNet.Text)
        Billdata.Coiamt = Val(LblNet.Tag)
        Billdata.Cess = TCess
        Billdata.Cuid = Val(Me.TxtCrCode.Tag)
        Billdata.Cess2 = Tcess2
        Billdata.Ftyp = Cusdata.Adftyp
        Billdata.Tot = Val(Lbltot.Text)
        Billdata.Balancetopay = Val(LblBalancetopay.Text)
        Billdata.CashPaid = Val(TxtCashPaid.Text)
        Billdata.Sramt = Val(LblRtn.Text)
        Billdata.Redeemed = Val(Lblredeemed.Text)
        ' Mid from position 5 drops the first four characters and keeps at most ten more, so
        ' "ABCD1234" gives "1234".
        Billdata.RedeemNo = Trim(Mid(Trim(TxtRedeem.Text), 5, 10))
        Billdata.Srno = Trim(Mid(Trim(TxtCrno.Text), 5, 10))
        ' Uses PayTot as of the last Calc_PayTotal call, so payment edits made since then are not
        ' reflected here.
        Billdata.Cramt = PayTot + Val(Lblredeemed.Text)
        Billdata.Crcode = Trim(TxtCrCode.Text)
        Billdata.CashPartPay = 0
        Billdata.Mob = ""
        Billdata.Orddet = sw.ToString
        Billdata.Ship1 = Trim(TxtShip1.Text)
        Billdata.Ship2 = Trim(TxtShip2.Text)
        Billdata.Ship3 = Trim(TxtShip3.Text)
        Billdata.Ship4 = ""
        Billdata.Orderno = Trim(txtorderno.Text)
        Billdata.Addless = Val(TxtAdd.Text)
        ' The order date is stored as a "yyyy-MM-dd" string rather than as a Date.
        Billdata.Orderdate = Format(DtpOrdt.Value, "yyyy-MM-dd")
        ' ClearAll sets this Tag to "", and Val of that gives an Ohid of 0.
        Billdata.Ohid = Val(txtorderno.Tag)
        Billdata.RateType = CmbRtyp.SelectedIndex
        Billdata.Billno = Trim(TxtBillno.Text)
        ' Assumes the payment grid is bound to a DataTable; the same pattern is used for the
        ' add-less grid below.
        Dt = DgvPay.DataSource
        Dt.TableName = "Table"
        Dt.WriteXml(sw1)
        Billdata.Paydet = sw1.ToString
        Dt1 = DgvOffer.DataSource
        Billdata.Offerdet = "<NewDataSet><Table></Table></NewDataSet>"

        AddLessDt = DgvAddLess.DataSource
        AddLessDt.TableName = "Table"
        AddLessDt.WriteXml(sw4)
        Billdata.AddLessDet = sw4.ToString
        Return True
    End Function


    ''' <summary>
    ''' Resets the entry controls and working fields for a new bill and ends by calling
    ''' AddLess_Scatter. Setting SelectedIndex to 0 requires each combo box to hold at least one
    ''' item.
    ''' </summary>
    Private Sub ClearAll()
        Me.CmbRtyp.SelectedIndex = 0
        Me.lblOffer.Text = ""
        Me.CmbBtyp.SelectedIndex = 0
        ChangedRate = 0
        Hfil = ""
        Me.LblPack1.Text = ""
        Me.TxtIdisamt.Text = ""
        ICardno = ""

        Me.lblDisvoucher.Text = ""
        Me.TxtAdd.Text = ""
        Me.txtorderno.Text = ""
        Me.txtorderno.Tag = ""
        Me.DtpOrdt.Value = Date.Today
        Me.TxtShip1.Text = ""
        Me.TxtShip2.Text = ""
        Me.TxtShip3.Text = ""
        FraSr.Visible = False
        FraRedeem.Visible = False
        Me.LblRtn.Text = ""
        Me.Lblredeemed.Text = ""
        Me.TxtCrno.Text = ""
        Me.TxtRedeem.Text = ""

        Me.LblTax.Text = ""
        Me.LblColtot.Text = ""
        Me.lblDis.Text = ""
        Me.LblNet.Text = ""
        Me.Lbltot.Text = ""
        Me.LblBalancetopay.Text = ""
        Me.TxtCashPaid.Text = ""
        Me.TxtCrCode.Text = ""
        LblCrcode.Text = ""
        Me.TxtCrCode.Text = ""
        LblCrcode.Text = ""
        Me.TxtRc.Text = ""
        LblRc.Text = ""
        Me.CmbType.SelectedIndex = 0
        AddLess_Scatter()
    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Restores the normal window state each time the form is activated, undoing any minimize or
    ''' maximize.
    ''' </summary>
    Private Sub Billing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub Billing_CausesValidationChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The No button is the default, so pressing Enter keeps the form open. Escape and Me.Close
    ''' both pass through here.
    ''' </summary>
    Private Sub SpRct_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MsgBox("Do You Want to Exit", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = vbYes Then
            ' Each half is padded with 20 spaces and cut to exactly 20 characters, which gives the
            ' display two fixed-width 20-character lines.
            PoleDisplay(Mid("       COUNTER" & StrDup(20, " "), 1, 20) & Mid("       CLOSED" & StrDup(20, " "), 1, 20))
            ' Turns off auto-validation so that control Validating handlers cannot block the
            ' close.
            AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
            Mainform.ToolStripStatusLabel1.Text = ""
        Else
            AltCash.Visible = False
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' Handles form-level shortcut keys; it only sees keys typed into child controls when
    ''' KeyPreview is on.
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape first dismisses the FraSub panel and returns focus to the credit code box; it
            ' closes the form only when that panel is hidden.
            If FraSub.Visible = True Then
                PanelMain.Enabled = True
                FraSub.Visible = False
                TxtCrCode.Focus()
                Exit Sub
            End If
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, except on buttons and grids, so those
            ' controls keep their own Enter behaviour.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            System.Windows.Forms.SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F1 Then
            ' Printing is only offered once the net amount is nonzero.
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
            End If
        ElseIf e.KeyCode = Keys.F10 Then
            If AltCash.Visible = True Then
                CmdSr_Click(Me, e)
                TxtCrno.Focus()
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

    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    ''' <summary>
    ''' Points the web service at m_URL before any lookup, because the settings and branch queries
    ''' below all go through DbService1.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, DbService1)

        Mainform.ToolStripStatusLabel1.Text = "F5-Customer Last Rate"
        NoPort = False
        NoPoleDisp = False
        ' NoPort ends as True whatever the line above set it to.
        NoPort = True
        ClearAll()
        ClearFlex()
        PoleDisplay(Mid("     " & m_sFirm & StrDup(20, " "), 1, 20) & Mid("    WELCOMES YOU" & StrDup(20, " "), 1, 20))

        ' Get_Rpt fills the copy-format list before index 0 is selected, so the list must end up
        ' with at least one entry.
        Get_Rpt(CmbCopyFormat)

        CmbCopyFormat.SelectedIndex = 0

        txtBranch.Text = Module1.m_DefaultBranch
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

            ' When a login branch is set, the bill, copy and cancel branch boxes are all locked to
            ' it and each name is looked up. BRdata is reused, so after this block it holds the
            ' cancel branch's record.
            If Not Len(Trim(Module1.m_BranchCode)) = 0 Then
                txtBranch.ReadOnly = True
                txtBranch.Text = Module1.m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                ' The stock-check flag is taken from the first branch lookup.
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False

                TxtCopybranch.ReadOnly = True
                TxtCopybranch.Text = Module1.m_BranchCode
                BRdataFn.GetBrmas(TxtCopybranch.Text, BRdata, DbService1)
                LblCopyBranch.Text = BRdata.Brnm
                TxtCopybranch.TabStop = False

                Txtcancbrcod.ReadOnly = True
                Txtcancbrcod.Text = Module1.m_BranchCode
                BRdataFn.GetBrmas(Txtcancbrcod.Text, BRdata, DbService1)
                Lblcancelbrcod.Text = BRdata.Brnm
                Txtcancbrcod.TabStop = False
                ' A user branch on top of that also disables the three boxes, not just makes them
                ' read-only.
                If Not Len(Trim(Module1.m_UserBranch)) = 0 Then
                    txtBranch.Enabled = False
                    Txtcancbrcod.Enabled = False
                    TxtCopybranch.Enabled = False
                End If
            End If
        Else
            txtBranch.Text = Module1.m_DefaultBranch
            TxtCopybranch.Text = Module1.m_DefaultBranch
            Txtcancbrcod.Text = Module1.m_DefaultBranch

            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        End If
        ' Later BringToFront calls end up on top, so FraStock sits above DgvPack, which sits above
        ' AltCash, and so on down to GrpCusrate.
        GrpCusrate.BringToFront()
        FraPending.BringToFront()
        GrpCopy.BringToFront()
        GrpCancel.BringToFront()
        AltCash.BringToFront()
        DgvPack.BringToFront()
        FraStock.BringToFront()

        ' Runs the branch validation logic directly with a Nothing event argument, so that handler
        ' must not use e.
        txtBranch_Validating(Me, Nothing)
        BtnCopy.Enabled = False
        BtnCancel.Enabled = False
        ' With tax turned off in settings, the tax caption and amount are hidden.
        If Sysc.Tax = 0 Then
            LblTaxCaption.Visible = False
            LblTax.Visible = False
        End If
    End Sub
    Public Sub PoleDisplay(ByVal PolText As String, Optional ByVal PolVal As Double = 0)
    End Sub
    Public Function mWritePD(ByVal mdata As String, Optional ByVal mlength As Long = 0) As Long

    End Function
    Public Function mWritePD80(ByVal mdataArr As Byte) As Long

    End Function
    Public Function mPdState() As Long

    End Function
    Public Function mOpenUSBpd() As Long

    End Function

    Public Function mCloseUSBpd() As Long

    End Function
#End Region

    ''' <summary>
    ''' Recomputes every payment-grid row and the paid and balance totals. The cap below only counts
    ''' payment-grid amounts against the bill amount; cash paid, returns and redemptions are left
    ''' out, so the balance can still go negative.
    ''' </summary>
    Private Sub Calc_PayTotal()
        Hd = ""
        Dim Amt As Double, ColTot As Double = 0
        Amt = 0
        PayTot = 0
        Dim Nos As Double
        For Rn As Integer = 0 To DgvPay.Rows.Count - 1
            If Not Len(Trim(RnullS(DgvPay(0, Rn).Value))) = 0 Then
                Do
                    ' A count of 0 or blank is treated as 1, and the count is then written back to
                    ' the grid.
                    Nos = IIf(rnull(DgvPay(3, Rn).Value) = 0, 1, rnull(DgvPay(3, Rn).Value))
                    Amt = Nos * rnull(DgvPay(2, Rn).Value)
                    PayTot += Amt
                    DgvPay(3, Rn).Value = TransformN(Nos, 4, 0, True, "")
                    DgvPay(4, Rn).Value = TransformN(Amt, 10, m_IDecpos, True, "")
                    ColTot += Amt
                    If UCase(Trim(RnullS(DgvPay(0, Rn).Value))) = "H" Then Hd = "Y"
                    ' Example: with a bill of 500, a row of 300 brings ColTot to 300. A next row
                    ' of rate 100 times 3 gives 600, which is over 500, so its 300 is taken back
                    ' out of both totals and its rate and amount are zeroed.
                    If ColTot > Val(LblBIllamt.Text) And Amt <> 0 Then
                        ColTot -= Amt
                        PayTot -= Amt
                        ' Once the rate is zeroed, the next pass works out an amount of 0. The
                        ' loop then exits, since an amount of 0 is not capped again.
                        DgvPay(2, Rn).Value = 0
                        DgvPay(4, Rn).Value = 0
                        LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos, True, "")
                    Else
                        Exit Do
                    End If
                Loop
                LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos, True, "")
            End If
        Next
        ' Collected is the payment total plus cash paid, sales-return and redeemed amounts; the
        ' balance is the bill amount minus that.
        LblColtot.Text = TransformN(PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text), 12, m_IDecpos, True, "")
        LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos, True, "")
        PoleDisplay("Bill Amt " & TransformN(Val(LblBIllamt.Text), 11, m_IDecpos, True, "") & "Paid Amt " & TransformN(Val(LblColtot.Text), 11, m_IDecpos, True, ""))
    End Sub
End Class
End Namespace
