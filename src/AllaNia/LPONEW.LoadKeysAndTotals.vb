' Manages purchase orders on one screen: a pending list, an entry grid, totals, approval and
' printing. Load sizes the layout, settles the branch, builds the month date windows, reads
' settings and currencies, then shows the pending list. Picking a pending voucher or starting a
' new one runs txtVouNo_Validating. That loads RctData and Dt, sets Editing and calls Scatter.
' Btncreate fills the grid through Createlpo, and grid edits feed Calc_Total. Approval runs
' Setdata, updLPO and View_LPO in that order, then clears the screen. Lookups use txtBranch.Text,
' so the branch must be valid first.
Imports DevExpress.XtraSplashScreen
Namespace allaNia
Partial Public Class LPONEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The lookup fills the shared RctData and Dt for the branch in txtBranch. TrhExists then
    ''' decides whether the form edits an existing order or starts a new one, and Scatter moves the
    ''' loaded data onto the screen.
    ''' </summary>
    Private Sub txtVouNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVouNo.Validating
        ' A blank voucher number cancels validation, so focus stays in the box.
        If Len(Trim(txtVouNo.Text)) = 0 Then
            e.Cancel = True : Exit Sub
        End If
        RctdataFn.GetTLPO(Trim(txtVouNo.Text), RctData, Trim(txtBranch.Text), Dt)
        If RctData.TrhExists = False Then
            Editing = False
        Else
            Editing = True
        End If
        ' The wait form is shown before Scatter, so the user sees it while the record is moved
        ' onto the screen.
        SplashScreenManager.ShowDefaultWaitForm()
        Scatter()
    End Sub
    Private Sub Reord_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so the window is maximised again on
        ' every return to it.
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Turning off AutoValidate before closing stops handlers that cancel validation, such as
        ' txtVouNo's, from blocking the close.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default answer, so a stray Enter press does not close
            ' the form.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab and moves to the next control. It is not sent from a button, so
            ' Enter still clicks it, and it is not sent from a DataGridView.
            If TypeOf Me.ActiveControl Is Windows.Forms.Button Or TypeOf Me.ActiveControl Is Windows.Forms.DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Semicolons typed anywhere on the form are swallowed before they reach a control.
        If e.KeyChar = ";" Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As New DataSet
        Dim dr As DataRow
        With Me
            ' Every size below comes from the working area. For a 1040-pixel-high area, KtFlex1
            ' becomes 590 px high and PnlBottom's top is 930 minus its own height.
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
        PnlMain.Height = Me.Height
        PnlMain.Width = PnlMain.Width + 100
        KtFlex1.Width = PnlMain.Width - 20
        KtFlex1.Height = Me.Height - 450
        PnlBottom.Width = PnlMain.Width - 15
        PnlBottom.Top = Me.Height - PnlBottom.Height - 110
        PnlTop.Width = PnlMain.Width - 15
        PnlLpr.Width = PnlMain.Width - 15
        ' Centres the widened main panel across the form.
        PnlMain.Left = (Me.Width - PnlMain.Width) / 2
        Panel5.Width = PnlMain.Width
        Me.cmbList.SelectedIndex = 0
        Srv.Url = m_URL
        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        ' With branch accounting, a non-empty m_BranchCode locks the box to that branch and loads
        ' its name and stock-check flag. A non-empty m_UserBranch disables the box.
        If m_Sysc.BranchAccounting Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                Call BrdataFn.GetBrmas(txtBranch.Text, Brdata, Srv)
                LblBranch.Text = Brdata.Brnm
                m_Stockcheck = Brdata.StockCheck
                txtBranch.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBranch.Enabled = False
        Else
            txtBranch.Text = m_DefaultBranch
            Call BrdataFn.GetBrmas(txtBranch.Text, Brdata, Srv)
        End If
        ' The handler gets a fresh CancelEventArgs, so an unknown branch only sets Cancel on that
        ' object and does not stop the load.
        Call txtBranch_Validating(Me, New System.ComponentModel.CancelEventArgs())
        If m_LogedinUser = "ADMIN" Then Userdata.UsrExists = True
        ' Each window starts on day 01 of a month counted back from DtpBdt. For DtpBdt of 15 Mar
        ' 2024, Lms1 covers February and Lms2 covers January. The 3-, 6- and 12-month windows
        ' start in December, September and March 2023, and all end at Lms1dtt. Cmsdtf uses m_Date,
        ' not DtpBdt.
        Lms1dtf = DateAdd(DateInterval.Month, -1, DtpBdt.Value)
        Lms1dtf = "01/" & Format(Lms1dtf, "MM/yyyy")
        Lms1dtt = LastDayInMonth(Lms1dtf)
        Lms2dtf = DateAdd(DateInterval.Month, -2, DtpBdt.Value)
        Lms2dtf = "01/" & Format(Lms2dtf, "MM/yyyy")
        Lms2dtt = LastDayInMonth(Lms2dtf)
        Cmsdtf = "01/" & Format(m_Date, "MM/yyyy")
        LMS3DTF = DateAdd(DateInterval.Month, -3, DtpBdt.Value)
        LMS3DTF = "01/" & Format(LMS3DTF, "MM/yyyy")
        LMS3DTT = Lms1dtt
        LMS6DTF = DateAdd(DateInterval.Month, -6, DtpBdt.Value)
        LMS6DTF = "01/" & Format(LMS6DTF, "MM/yyyy")
        LMS6DTT = Lms1dtt
        LMS12DTF = DateAdd(DateInterval.Month, -12, DtpBdt.Value)
        LMS12DTF = "01/" & Format(LMS12DTF, "MM/yyyy")
        LMS12DTT = Lms1dtt
        ' Puts the pending list in front of the entry panels at startup.
        FraPending.BringToFront()
        Call syscFn.GET_SETTINGS(Sysc, Srv)
        ClearAll()


        Srv.Url = m_URL
        ' Rows with the largest C_BASE come first, and that row is the one SelectedIndex 0 picks
        ' below.
        ds = Srv.fvGetAQUERY(m_Constring, "SELECT * FROM CURRENCYMAS WITH (NOLOCK) ORDER BY C_BASE DESC", "YOUR_SERVICE_USER", "YOUR_SERVICE_KEY_1")
        Me.CmbCur.Items.Clear()
        For Each dr In ds.Tables(0).Rows
            ' The name is padded and cut to 25 characters, then a space, so every code starts at
            ' character 27 of its item.
            Me.CmbCur.Items.Add(Mid(RnullS(dr!c_nm) & Space(25), 1, 25) & " " & RnullS(dr!c_cod))
        Next
        ' With no currency rows, setting index 0 throws, and the combo is left with no selection.
        Try
            Me.CmbCur.SelectedIndex = 0
        Catch ex As Exception
        End Try
        ' The pending list is loaded last, once branch and settings are in place.
        Me.Get_Pending()

    End Sub

    Private Sub DtpBdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DtpBdt.Validating
        Dim dir As String = Format(m_Date, "yyyy-MM-dd").ToString
        Dim VDF As String = Format(DtpBdt.Value, "yyyy-MM-dd").ToString
    End Sub


    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        ' F3 opens the branch search and writes the chosen code into txtBranch.
        If e.KeyCode = Keys.F3 Then
            Call ModuleSrch.m_SrchBranch(Me.txtBranch, "")
        End If
    End Sub
    ''' <summary>
    ''' Brdata is shared with Load. An unknown branch keeps focus here; a known branch shows its
    ''' name.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Call BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        If Brdata.BrExists = False Then
            e.Cancel = True : Exit Sub
        Else
            LblBranch.Text = Brdata.Brnm
        End If
    End Sub
    Private Sub txtSupCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' The search is limited to accounts whose AC_UNTYP is SC.
            Call ModuleSrch.m_SrchAcmas(txtSupCode, "AC_UNTYP='SC'")
        End If
    End Sub
    Private Sub txtSupCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSupCode.Validating
        Dim vbal As Double = 0
        ' While txtVouNo is the active control, the supplier check is skipped.
        If ActiveControl Is txtVouNo Then
            Exit Sub
        End If
        ' An unknown code reopens the search and keeps focus. A known account must also be of type
        ' SC to pass.
        Call SupdataFn.GetAcmas(txtSupCode.Text, Supdata, Srv)
        If Supdata.AcExists = False Then
            Call ModuleSrch.m_SrchAcmas(txtSupCode, "AC_UNTYP='SC'")
            e.Cancel = True
            Exit Sub
        End If
        If Supdata.AcUntyp <> "SC" Then
            e.Cancel = True
            Exit Sub
        End If
        Me.lblSuplier.Text = RnullS(Supdata.Acnm)
        Srv.Url = m_URL
        ' The balance as of m_Date is shown without its sign and with a suffix. -1500 shows as
        ' 1500 Cr, while zero and positive values show Dr.
        vbal = Srv.fDGetbalance(m_Constring, Trim(txtSupCode.Text), Format(m_Date, "yyyy-MM-dd"), "", "YOUR_SERVICE_USER", "YOUR_SERVICE_KEY_2")
        LblBal.Text = Trim(TransformN(Math.Abs(vbal), 13, m_IDecpos)) & IIf(vbal < 0, " Cr", " Dr")
        ' Each successful supplier validation resets the terms and type choices.
        CmbTerms.SelectedIndex = 0
        CmbType.SelectedIndex = 1
        LblCrLimit.Text = Supdata.Adcrllimit
        Exit Sub
    End Sub
    ''' <summary>
    ''' Delete removes the current row after confirmation. F3 in column 1 runs the product search.
    ''' Enter after that search validates the row.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent

        Dim vRow As Double
        vRow = KtFlex1.Row
        If e.keyCode = Keys.Delete Then
            If MsgBox("Delete Row", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.OkCancel + MsgBoxStyle.Information) = MsgBoxResult.Ok Then
                ' With only the header and one data row, a blank row is added first. Deleting row
                ' 1 from 2 rows then gives 3 rows, removes row 1, and leaves 2 rows, so the grid
                ' keeps an entry row.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                    KtFlex1.Row = KtFlex1.Rows - 1

                End If
                KtFlex1.RemoveItem(vRow)
                ' When one data row is left, the cursor returns to row 1, column 1. Otherwise it
                ' moves down a row if there is one.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Col = 2
                    KtFlex1.Col = 1
                    KtFlex1.Row = 1
                Else
                    If KtFlex1.Rows > KtFlex1.Row + 1 Then
                        KtFlex1.Row = KtFlex1.Row + 1
                    End If
                End If
                If KtFlex1.Row = 0 Then KtFlex1.Row = 1
                ' Totals are recomputed after each removal.
                Call Calc_Total()
                Exit Sub
            End If
        ElseIf e.keyCode = 114 Then
            Fromgrid = False
            If KtFlex1.Col = 1 Then
                Fromgrid = True
                ' Lblerror carries the cell text into the product search and brings the result
                ' back into both the edit text and the cell. A non-empty result sends Enter, which
                ' reaches the Return branch below because Fromgrid is True.
                Lblerror.Text = KtFlex1.CtlText
                Call ModuleSrch.m_srchpromas(Lblerror, "isnull(pm_inactive,0)<>1")
                KtFlex1.CtlText = Lblerror.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = Lblerror.Text
                KtFlex1.Refresh()
                If Len(Trim(Lblerror.Text)) <> 0 Then Call SendKeys.Send("{ENTER}")
                Lblerror.Text = ""
                Exit Sub
            End If
        ElseIf e.keyCode = Keys.Return And Fromgrid = True Then
            Call KtFlex1_KtValidate(Me, Nothing)
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Rows with a blank column 1 are skipped. For each other row, columns 10 and 8 are multiplied
    ''' and rounded. Column 29 is taken as a percentage of that amount, written to column 30, and
    ''' the remainder goes to column 31. For example, 4 × 12.50 = 50, and 10% gives 5 and 45. Each
    ''' part is rounded before it is added, so the labels match the sum of the row values shown.
    ''' </summary>
    Private Sub Calc_Total()
        Dim TVAT As Double = 0, TPUR As Double = 0
        Dim GRS As Double
        Dim I As Integer
        Dim vAmt As Double = 0
        GRS = 0
        For I = 1 To KtFlex1.Rows - 1

            If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) = 0 Then
            Else
                vAmt = Math.Round(rnull(KtFlex1.TextMatrix(I, 10)) * rnull(KtFlex1.TextMatrix(I, 8)), m_IDecpos)
                TPUR = TPUR + vAmt
                GRS = Math.Round(vAmt * rnull(KtFlex1.TextMatrix(I, 29)) / 100, m_IDecpos)
                KtFlex1.TextMatrix(I, 30) = Trim(TransformN(GRS, 10, m_IDecpos))
                KtFlex1.TextMatrix(I, 31) = Trim(TransformN((vAmt - GRS), 10, m_IDecpos))
                TVAT = TVAT + GRS
            End If
        Next

        Lbltotal.Text = TransformN(TPUR, 12, m_IDecpos)
        Lbldis.Text = TransformN(TVAT, 12, m_IDecpos)
        LblNet.Text = TransformN(TPUR - TVAT, 12, m_IDecpos)
        KtFlex1.Tag = ""
    End Sub
    ''' <summary>
    ''' A supplier is required. After SaveData the screen is cleared and the pending list reloaded.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Len(Trim(txtSupCode.Text)) = 0 Then
            MessageBox.Show("Supplier code not entered") : txtSupCode.Focus() : Exit Sub
        End If
        Call SaveData()
        ClearAll()
        Call Get_Pending()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Prints nos copies of barcode.rpt straight to the printer with pages 1 to 999, uncollated,
    ''' without a preview.
    ''' </summary>
    Private Sub View_BARCODE(Firmnm As String, Phoneno As String, batch As String, exp As String, code As String, name As String, rate As String, nos As Integer)
        Dim report As New Rpt_Viewer
        Dim rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        rptdoc.Load(Application.StartupPath & "\Reports\barcode.rpt")
        rptdoc.SetParameterValue("barcode", Trim(code))
        rptdoc.SetParameterValue("Nm", Trim(name))
        rptdoc.SetParameterValue("firmnm", Trim(Firmnm))
        rptdoc.SetParameterValue("rate", rate)
        rptdoc.SetParameterValue("batch", batch)
        rptdoc.SetParameterValue("exp", exp)
        rptdoc.SetParameterValue("Phone", Phoneno)
        rptdoc.PrintToPrinter(nos, False, 1, 999)
        rptdoc.Close()
        rptdoc.Dispose()
        Exit Sub
    End Sub
    Private Sub DgvPend_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPend.CellContentClick
    End Sub
    ''' <summary>
    ''' Opens the selected pending voucher for editing. Only CurrentRow is read, not e, so
    ''' DgvPend_KeyDown can call this with Nothing.
    ''' </summary>
    Private Sub DgvPend_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPend.CellDoubleClick
        If DgvPend.CurrentRow Is Nothing Then Exit Sub
        If Len(Trim(RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("VouNo").Value))) = 0 Then Exit Sub
        Editing = True
        txtVouNo.Text = RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("VouNo").Value)
        FraPending.Visible = False
        PnlTop.Enabled = True
        KtFlex1.Enabled = True
        PnlBottom.Enabled = True
        PnlMain.Visible = True
        Call txtVouNo_Validating(Me, Nothing)
    End Sub
    ''' <summary>
    ''' ClearAll runs before the voucher lookup, so a new order starts from empty fields.
    ''' </summary>
    Private Sub CmdAddNew_Click(sender As Object, e As EventArgs) Handles CmdAddnew.Click
        FraPending.Visible = False
        PnlBottom.Enabled = True
        KtFlex1.Enabled = True
        PnlTop.Enabled = True 'TOP PANEL
        BtnSave.Enabled = True
        PnlMain.Visible = True 'MAIN PANEL
        ClearAll()
        Call txtVouNo_Validating(Me, Nothing)
        txtSupCode.Focus()
    End Sub
    ''' <summary>
    ''' Enter opens the row. Delete, after a Yes, removes that voucher through DELETEREORD and
    ''' reloads the list. Rows without a voucher number are ignored.
    ''' </summary>
    Private Sub DgvPend_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvPend.KeyDown
        If e.KeyCode = Keys.Return Then
            DgvPend_CellDoubleClick(Me, Nothing) : Exit Sub
        End If
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Delete Row", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If DgvPend.CurrentRow Is Nothing Then Exit Sub
                If Len(Trim(RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("VouNo").Value))) <> 0 Then
                    RctdataFn.DELETEREORD(RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("VouNo").Value))
                    Get_Pending()
                End If
                Exit Sub
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' The date windows are rebuilt from DtpBdt because it may have changed since Load. Opt is 0
    ''' for all branches and 1 otherwise. The day count is DateDiff, so 1 Jan to 31 Jan passes 30.
    ''' </summary>
    Private Sub Btncreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        Dim Opt As Integer = 0
        SplashScreenManager.ShowDefaultWaitForm("Creating PO Please wait...")
        Lms1dtf = DateAdd(DateInterval.Month, -1, DtpBdt.Value)
        Lms1dtf = "01/" & Format(Lms1dtf, "MM/yyyy")
        Lms1dtt = LastDayInMonth(Lms1dtf)
        Lms2dtf = DateAdd(DateInterval.Month, -2, DtpBdt.Value)
        Lms2dtf = "01/" & Format(Lms2dtf, "MM/yyyy")
        Lms2dtt = LastDayInMonth(Lms2dtf)
        Cmsdtf = "01/" & Format(m_Date, "MM/yyyy")
        LMS3DTF = DateAdd(DateInterval.Month, -3, DtpBdt.Value)
        LMS3DTF = "01/" & Format(LMS3DTF, "MM/yyyy")
        LMS3DTT = Lms1dtt
        LMS6DTF = DateAdd(DateInterval.Month, -6, DtpBdt.Value)
        LMS6DTF = "01/" & Format(LMS6DTF, "MM/yyyy")
        LMS6DTT = Lms1dtt
        LMS12DTF = DateAdd(DateInterval.Month, -12, DtpBdt.Value)
        LMS12DTF = "01/" & Format(LMS12DTF, "MM/yyyy")
        LMS12DTT = Lms1dtt
        If OptAllBranch.Checked Then Opt = 0 Else Opt = 1

        ' The grid is emptied before Createlpo refills Dt and DisplayCreated shows it.
        ClearFlex()
        RctdataFn.Createlpo(Trim(txtBranch.Text), Format(DtpDtf.Value, "yyyy-MM-dd"), Format(DtpDtt.Value, "yyyy-MM-dd"), DateDiff(DateInterval.Day, DtpDtf.Value, DtpDtt.Value), Val(TxtInto.Text), 0, Trim(txtSupCode.Text), Dt, IIf(ChkAll.Checked, 1, 0), Format(Lms1dtf, "yyyy-MM-dd"), Format(Lms1dtt, "yyyy-MM-dd"), Format(Lms2dtf, "yyyy-MM-dd"), Format(Lms2dtt, "yyyy-MM-dd"), Format(Cmsdtf, "yyyy-MM-dd"), Format(DtpBdt.Value, "yyyy-MM-dd"), Format(LMS3DTF, "yyyy-MM-dd"), Format(LMS3DTT, "yyyy-MM-dd"), Format(LMS6DTF, "yyyy-MM-dd"), Format(LMS6DTT, "yyyy-MM-dd"), Format(LMS12DTF, "yyyy-MM-dd"), Format(LMS12DTT, "yyyy-MM-dd"), cmbList.SelectedIndex, Trim(TxtCode.Text), Opt)
        DisplayCreated()
        KtFlex1.Focus()
    End Sub

    ''' <summary>
    ''' Builds the report from RPT_LPONEW rows for this number and branch, keeps only rows with
    ''' RO_QTY above zero, and opens it in a non-modal viewer.
    ''' </summary>
    Private Sub View_LPO(No As String)
        Dim report As New Rpt_Viewer
        Dim tbl As DataTable
        Dim rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        tbl = New DataTable
        tbl = RctdataFn.RPT_LPONEW(No, Trim(txtBranch.Text))
        rptdoc.Load(Application.StartupPath & "\Reports\PUORD.RPT")
        rptdoc.SetDataSource(tbl)
        rptdoc.SetParameterValue("Fnm", Trim(LblBranch.Text))
        rptdoc.SetParameterValue("Fadd", "")
        rptdoc.RecordSelectionFormula = "{RPT_REORD;1.RO_QTY}>0"
        report.CrptV.ReportSource = rptdoc
        report.Show()
        Exit Sub
    End Sub
    Private Sub BtnList_Click(sender As Object, e As EventArgs) Handles BtnList.Click
        Dim vno As String : Dim eno As String
        Dim ddate As String
        ' The entered number goes to View_LPO without any check.
        vno = InputBox("Enter PO No", "", "")
        Call View_LPO(vno)
    End Sub
    Private Sub CmdSend_Click(sender As Object, e As EventArgs) Handles CmdSend.Click

    End Sub
    Private Sub Btnapprove_Click(sender As Object, e As EventArgs) Handles BtnApprove.Click
        ' LblNet holds the net from Calc_Total; zero means no order lines.
        If Val(LblNet.Text) = 0 Then MsgBox("No order entered") : Exit Sub
        If MsgBox("Update", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The order is printed and the screen cleared only when Setdata returned True.
            If Setdata() = False Then Exit Sub
            ' RctData filled by Setdata is written first, and its LPONo is printed before ClearAll
            ' resets the screen.
            RctdataFn.updLPO(RctData)
            View_LPO(RctData.LPONo)
            ClearAll()
            Call Get_Pending()

        End If

    End Sub

    Private Sub DgvRpt_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvRpt.KeyDown
        ' Escape hides DgvRpt and returns focus to the entry grid.
        If e.KeyCode = Keys.Escape Then
            DgvRpt.Visible = False
            KtFlex1.Focus()
        End If
    End Sub
End Class
End Namespace
