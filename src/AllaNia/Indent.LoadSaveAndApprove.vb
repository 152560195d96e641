' Drives an indent (reorder) form for a branch: the user picks a branch and a supplier branch,
' builds proposed order lines into the KtFlex1 grid through RctdataFn.CreateINDENT, edits them,
' then saves, approves, prints or mails the indent as a Crystal Reports PDF. A pending list
' (DgvPend inside FraPending) is the entry point; opening or creating an indent hides it and
' enables the header, grid and bottom panels. Brdata is a shared lookup buffer that every GetBrmas
' call here overwrites, so its fields reflect only the most recent lookup. The date window fields
' (Lms1dtf through LMS12DTT) are computed from DtpBdt on load and again before each CreateINDENT
' call.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports smartData.SalesData
Imports DevExpress.XtraPrinting

Namespace allaNia
Partial Public Class Indent
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sizes the form to the primary screen and resolves the branch. With branch accounting on, a
    ''' non-blank m_BranchCode fixes the branch as read-only, and a non-blank m_UserBranch also
    ''' disables the field; otherwise m_DefaultBranch is used and the branch controls stay hidden.
    ''' </summary>
    Private Sub SpRct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        KtFlex1.Width = Me.Width - 75
        KtFlex1.Height = Me.Height - 400
        PnlBottom.Width = Me.Width - 40
        PnlHeader.Width = Me.Width
        PnlBottom.Top = Me.Height - PnlBottom.Height - 100
        cmbList.SelectedIndex = 0
        Srv.Url = m_URL
        txtBranch.Text = m_BranchCode
        txtBranch.Visible = False
        LblBranch.Visible = False
        LblBranchCap.Visible = False
        BrdataFn.GetBrmas(m_BranchCode, Brdata, Srv)
        LblBranch.Text = Brdata.Brnm
        FraPending.BringToFront()
        FraPending.Left = (Me.Width - FraPending.Width) / 2
        txtBranch.Text = m_DefaultBranch
        ' The label is cleared here and refilled by the txtBranch_Validating call below once the
        ' final branch code is known.
        LblBranch.Text = ""
        If m_Sysc.BranchAccounting = True Then
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBranch.Text, Brdata, Srv)
                LblBranch.Text = Brdata.Brnm
                m_Stockcheck = Brdata.StockCheck
                txtBranch.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
            End If
        Else
            txtBranch.Text = m_DefaultBranch
            BrdataFn.GetBrmas(txtBranch.Text, Brdata, Srv)
        End If
        ' Runs the branch check directly so that LblBranch shows the name for whichever code the
        ' branches above settled on.
        txtBranch_Validating(Me, Nothing)
        m_globalformname = "INDENT"
        ' Each window starts on the first of a month counted back from DtpBdt. For a base date in
        ' month 5, Lms1dtf is 01/04, Lms2dtf is 01/03, LMS3DTF is 01/02, LMS6DTF is 01/11 of the
        ' prior year and LMS12DTF is 01/05 of the prior year. The 3-, 6- and 12-month windows all
        ' end at Lms1dtt, so none of them reaches into the base month. Cmsdtf instead uses m_Date.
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
        syscFn.GET_SETTINGS(Sysc, Srv)
        ClearAll()
        Get_Pending()
    End Sub

    Private Sub DtpBdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DtpBdt.Validating
        Dim lServerdate, lInvdate As String
        lServerdate = Format(m_Date, "yyyy-MM-dd").ToString
        lInvdate = Format(DtpBdt.Value, "yyyy-MM-dd").ToString
    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(Me.txtBranch, "")
        End If
    End Sub

    ''' <summary>
    ''' Rejects a branch that GetBrmas cannot find, or one equal to the supplier code. Cancelling
    ''' keeps focus in the box.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        If Not Brdata.BrExists Then
            e.Cancel = True : Exit Sub
        End If
        If Trim(txtBranch.Text) = Trim(txtSupCode.Text) Then e.Cancel = True : Exit Sub
        LblBranch.Text = Brdata.Brnm
    End Sub
    Private Sub txtSupCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(txtSupCode, "")
        End If
    End Sub

    ''' <summary>
    ''' The supplier is also looked up as a branch, so it must exist in the branch master and differ
    ''' from txtBranch. Validation is skipped when focus is moving to txtVouNo so that the user can
    ''' jump to the voucher number.
    ''' </summary>
    Private Sub txtSupCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSupCode.Validating
        If ActiveControl Is txtVouNo Then Exit Sub
        BrdataFn.GetBrmas(txtSupCode.Text, Brdata, Srv)
        If Not Brdata.BrExists Then
            e.Cancel = True : Exit Sub
        End If
        If Trim(txtBranch.Text) = Trim(txtSupCode.Text) Then e.Cancel = True : Exit Sub
        lblSuplier.Text = RnullS(Brdata.Brnm)
    End Sub

    ''' <summary>
    ''' lcrow is captured first because the two-row branch below moves KtFlex1.Row before the
    ''' removal.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim lcrow As Double = KtFlex1.Row
        If e.keyCode = Keys.Delete Then
            If MsgBox("Delete Row", vbOKCancel Or vbInformation Or vbDefaultButton2) = vbOK Then
                ' With only two rows (header plus one line), a spare row is added before removing,
                ' so the grid never loses its last editable line. For example, Rows=2 on row 1
                ' becomes Rows=3, row 1 is removed, and Rows=2 is left with an empty line.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                    KtFlex1.Row = KtFlex1.Rows - 1
                End If
                KtFlex1.RemoveItem(lcrow)
                If KtFlex1.Rows = 2 Then
                    ' Setting Col to 2 and then 1 moves the cursor back to the code column on the
                    ' single remaining line.
                    KtFlex1.Col = 2 : KtFlex1.Col = 1
                    KtFlex1.Row = 1
                Else
                    If KtFlex1.Rows > KtFlex1.Row + 1 Then
                        KtFlex1.Row = KtFlex1.Row + 1
                    End If
                End If
                ' Row 0 holds the column headers, so the cursor is pushed back to the first data
                ' row.
                If KtFlex1.Row = 0 Then KtFlex1.Row = 1
                Calc_Total()
            End If
            Exit Sub
        End If

        If e.keyCode = Keys.F3 Then
            Fromgrid = False
            ' F3 in the code column runs the product search through the hidden Lblerror label as a
            ' carrier. If a code comes back, a simulated ENTER reaches the Enter branch below
            ' while Fromgrid is True, and that triggers KtFlex1_KtValidate.
            If KtFlex1.Col = 1 Then
                Fromgrid = True
                Lblerror.Text = KtFlex1.CtlText
                m_srchpromas(Lblerror, "")
                KtFlex1.CtlText = Lblerror.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, Lblerror.Text)
                KtFlex1.Refresh()
                If Len(Trim(Lblerror.Text)) <> 0 Then SendKeys.Send("{ENTER}")
                Lblerror.Text = ""
                Exit Sub
            End If
        End If

        If e.keyCode = Keys.F6 Then
            m_Globalcode = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))
            Stock.Show()
            Exit Sub
        End If
        ' Fromgrid is reset only by an F3 keypress, so after an F3 search in column 1, later Enter
        ' presses also call KtFlex1_KtValidate until F3 is pressed in another column.
        If e.keyCode = Keys.Enter And Fromgrid Then
            KtFlex1_KtValidate(Me, Nothing)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Sums column 9 times column 8 over every row with a non-blank code in column 1; rows without
    ''' a code are skipped even if they hold numbers. Example: rows of 10 × 2.5 and 4 × 3 give 37,
    ''' formatted into LblNet at width 12 with m_IDecpos decimals.
    ''' </summary>
    Private Sub Calc_Total()
        Dim ldgrow As Integer
        Dim lacntgross As Double = 0
        Dim lNgross As Double = 0
        For ldgrow = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(ldgrow, 1)))) <> 0 Then
                lNgross = lNgross + (rnull(KtFlex1.get_TextMatrix(ldgrow, 9)) * rnull(KtFlex1.get_TextMatrix(ldgrow, 8)))
            End If
        Next ldgrow
        LblNet.Text = TransformN(lNgross, 12, m_IDecpos, True, "")
        KtFlex1.Tag = ""
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' A supplier code is required before SaveData; after saving, the form is cleared and the
        ' pending list is reloaded.
        If Len(Trim(txtSupCode.Text)) = 0 Then
            MessageBox.Show("Supplier code not entered")
            txtSupCode.Focus()
        Else
            SaveData()
            ClearAll()
            Get_Pending()
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub


    Private Sub DgvPend_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPend.CellContentClick
    End Sub

    ''' <summary>
    ''' Blank voucher numbers in the pending list are ignored. Otherwise Editing is set and the
    ''' voucher is loaded through txtVouNo_Validating after the editing panels are shown. This reads
    ''' CurrentRow rather than e, so DgvPend_KeyDown can call it with Nothing.
    ''' </summary>
    Private Sub DgvPend_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPend.CellDoubleClick
        If Len(Trim(RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("VouNo").Value))) = 0 Then Exit Sub
        Editing = True
        txtVouNo.Text = RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("VouNo").Value)
        FraPending.Visible = False
        PnlTop.Enabled = True
        KtFlex1.Enabled = True
        PnlBottom.Enabled = True
        PnlTop.Visible = True
        PnlBottom.Visible = True
        KtFlex1.Visible = True
        txtVouNo_Validating(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Unlike opening a pending indent, this leaves Editing unchanged and enables BtnSave. After
    ''' clearing, txtVouNo_Validating runs with the empty form before focus goes to the supplier.
    ''' </summary>
    Private Sub CmdAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAddnew.Click
        FraPending.Visible = False
        PnlBottom.Enabled = True
        KtFlex1.Enabled = True
        PnlTop.Enabled = True
        BtnSave.Enabled = True
        PnlTop.Visible = True
        PnlBottom.Visible = True
        KtFlex1.Visible = True
        ClearAll()

        txtVouNo_Validating(Me, Nothing)


        txtSupCode.Focus()
    End Sub

    Private Sub DgvPend_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPend.KeyDown
        ' Enter opens the selected pending indent in the same way as a double-click.
        If e.KeyCode = Keys.Enter Then DgvPend_CellDoubleClick(Me, Nothing) : Exit Sub
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Delete Row", vbYesNo Or vbDefaultButton2) = vbYes Then
                If Len(Trim(RnullS(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("VouNo").Value))) = 0 Then Exit Sub
                ' The voucher number is passed through rnull, as a number, together with the
                ' current branch code. The list is refreshed afterwards so that the deleted indent
                ' disappears.
                RctdataFn.DELETEINDENT(rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("VouNo").Value), Trim(txtBranch.Text))
                Get_Pending()
            End If
        End If
    End Sub
    Private Sub Btncreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreate.Click
        ' The windows are recomputed because DtpBdt may have changed since the form loaded.
        Editing = False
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


        ' The day count is DateDiff in days between DtpDtf and DtpDtt, so the first to the
        ' thirtieth of a month gives 29. ChkAll is sent as 1 or 0. cmbList.SelectedIndex and
        ' TxtCode together select which code type filters the proposal. Scatter then runs after
        ' the call.
        RctdataFn.CreateINDENT(Trim(txtBranch.Text), Format(DtpDtf.Value, "yyyy-MM-dd"), Format(DtpDtt.Value, "yyyy-MM-dd"), DateDiff(DateInterval.Day, DtpDtf.Value, DtpDtt.Value), Val(TxtInto.Text), 0, Trim(txtSupCode.Text), Dt, IIf(ChkAll.Checked, 1, 0), Format(Lms1dtf, "yyyy-MM-dd"), Format(Lms1dtt, "yyyy-MM-dd"), Format(Lms2dtf, "yyyy-MM-dd"), Format(Lms2dtt, "yyyy-MM-dd"), Format(Cmsdtf, "yyyy-MM-dd"), Format(DtpBdt.Value, "yyyy-MM-dd"), Format(LMS3DTF, "yyyy-MM-dd"), Format(LMS3DTT, "yyyy-MM-dd"), Format(LMS6DTF, "yyyy-MM-dd"), Format(LMS6DTT, "yyyy-MM-dd"), Format(LMS12DTF, "yyyy-MM-dd"), Format(LMS12DTT, "yyyy-MM-dd"), cmbList.SelectedIndex, Trim(TxtCode.Text))
        Scatter()
        KtFlex1.Focus()
    End Sub
    ''' <summary>
    ''' Prints one indent, using the branch name as the Fnm heading and a blank address. The
    ''' selection formula keeps only report rows whose ID_QTY is above zero. The viewer is shown
    ''' non-modally.
    ''' </summary>
    Private Sub View_Indent(No As String)
        Dim lreport As New Rpt_Viewer
        Dim lReportDoc As New ReportDocument
        Dim dt_Rct_rpt As New DataTable
        dt_Rct_rpt = RctdataFn.RPT_INDENT(No, Trim(txtBranch.Text))
        lReportDoc.Load(Application.StartupPath & "\Reports\INDENT.RPT")
        lReportDoc.SetDataSource(dt_Rct_rpt)
        lReportDoc.SetParameterValue("Fnm", Trim(LblBranch.Text))
        lReportDoc.SetParameterValue("Fadd", "")
        lReportDoc.RecordSelectionFormula = "{RPT_REORD;1.ID_QTY}>0"
        lreport.CrptV.ReportSource = lReportDoc
        lreport.Show()
    End Sub
    Private Sub BtnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnList.Click
        Dim lno As String
        ' The typed value is handed to View_Indent without any check.
        lno = InputBox("Enter Indent No", "")

        View_Indent(lno)
    End Sub

    Private Sub CmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSend.Click
        Dim lreport As New Rpt_Viewer
        Dim lReportDoc As New ReportDocument
        Dim dt_Rct_rpt As New DataTable
        Dim dtmail As New DataSet
        Dim dtCust As New DataSet
        Dim dt_Rct_head As New DataTable
        Dim lstrTo As String
        Dim lstrSubject As String
        Dim lstrfile As String
        lstrTo = ""
        ' The PDF is named from the indent's voucher number and written under the mail folder
        ' beside the executable.
        lstrfile = "Order" & Trim(RnullS(RctData.Trhvn)) & ".pdf"
        Dim lstrTo_Address As String = ""
        ' The indent's supplier is a branch (the store); the mail goes to the address of that
        ' branch's account. GetBrmas moves m_Branchid, so it is put back after the lookup.
        Dim lBrid As Double = m_Branchid
        Dim lSupBr As New ClassBrmas
        Dim lSupAc As New ClassAcmas
        BrdataFn.GetBrmas(Trim(RctData.Trhsucod), lSupBr, Srv)
        m_Branchid = lBrid
        SupdataFn.GetAcmas(Trim(lSupBr.BrAcCode), lSupAc, Srv)
        lstrTo_Address = lSupAc.Admail
        ' The branch lookup, report data and report load run before the Try, so errors in them are
        ' not caught by the handler below.
        dt_Rct_rpt = RctdataFn.RPT_INDENT(RctData.Trhvn, Trim(txtBranch.Text))


        lReportDoc.Load(Application.StartupPath & "\Reports\INDENT.rpt")
        lReportDoc.SetDataSource(dt_Rct_rpt)

        ' Unlike View_Indent, the mailed copy is headed with the firm name and address.
        lReportDoc.SetParameterValue("Fnm", Trim(m_sFirm))
        lReportDoc.SetParameterValue("Fadd", Trim(m_sFirmAdd))
        Try
            Dim diskopt As New DiskFileDestinationOptions
            Dim formatOpt As New PdfRtfWordFormatOptions
            diskopt.DiskFileName = Application.StartupPath & "\mail\" & lstrfile
            With lReportDoc.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = diskopt
                .FormatOptions = formatOpt
            End With
            lReportDoc.Export()
            lReportDoc.Close()

            Dim Mailview As New Mail_Frm
            ' lstrTo is always blank here; the recipient is the supplier account's mail address
            ' found above. Sendmail gets the attachment path that was just exported, and the mail
            ' form is then shown modally.
            Mailview.Sendmail(m_Gmailac, m_Gmailpwd, "INDENT ", Application.StartupPath & "\mail\" & lstrfile, lstrTo_Address, lstrTo, "Please find the attached Indent")
            Mailview.ShowDialog()
            CmdSend.Tag = ""

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub Btnapprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnApprove.Click
        ' Approval needs a non-zero net total, as read back from LblNet by Val.
        If Val(LblNet.Text) = 0 Then
            MsgBox("No order entered")
            Exit Sub
        End If
        If MsgBox("Update", vbYesNo Or vbQuestion Or vbDefaultButton2) = vbYes Then
            ' Only the update depends on Setdata returning True. The report, clear and pending
            ' refresh follow either way, and the report uses RctData.TrhBillno.
            If Setdata() Then RctdataFn.updIndent(RctData)
            View_Indent(RctData.TrhBillno)
            ClearAll()
            Get_Pending()
        End If


    End Sub

    Private Sub DgvRpt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvRpt.KeyDown
        If e.KeyCode = Keys.Escape Then
            DgvRpt.Visible = False
            KtFlex1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' On a row with no code, the cursor is forced back to column 1 so that a code is entered
    ''' first.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
        ' A non-zero m_globalByrate is written once into column 10 of the current row and then
        ' reset, so it is not applied again on the next move.
        If m_globalByrate <> 0 Then
            KtFlex1.set_TextMatrix(KtFlex1.Row, 10, TransformN(m_globalByrate, 10, m_IDecpos, True, ""))
            m_globalByrate = 0
        End If
        ' The labels mirror columns 11 to 23 of the current row, and m_Globalcode follows the
        ' row's code for use by F6 and the stock form.
        LblCms.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 11)
        LblLms.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 12)
        LblLms2.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 13)
        LblLms3.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 14)
        LblLms6.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 15)
        LblLms12.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 16)
        LblStoreStk.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 19)
        LblCom.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 20)
        LblCat.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 21)
        LblGeneric.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 22)

        LblSup.Text = KtFlex1.get_TextMatrix(KtFlex1.Row, 23)
        If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) <> "" Then m_Globalcode = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))

        ' Columns 24 and 25 drive the warning area. Both at zero clear it, and a positive column
        ' 24 shows the red message. A positive column 25 shows the green one, which is drawn
        ' second when both are set. Negative values neither clear nor show a warning.
        If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 25)) = 0 And rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 24)) = 0 Then
            Clearwarning()
        Else
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 24)) > 0 Then
                Displaywarning("Controlled Medicine", "Red")
            End If
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 25)) > 0 Then
                Displaywarning("GIT Qty " & Trim(KtFlex1.get_TextMatrix(KtFlex1.Row, 25)) & " Exists", "Green")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Indexes 0 to 2 map to fixed captions, and any other index falls to the Gen.Code caption. The
    ''' code and its name are cleared because the meaning of the code changes with the list.
    ''' </summary>
    Private Sub cmbList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbList.SelectedIndexChanged
        If cmbList.SelectedIndex = 0 Then
            LblList.Text = "Com.Code"
        ElseIf cmbList.SelectedIndex = 1 Then
            LblList.Text = "Sup.Code"
        ElseIf cmbList.SelectedIndex = 2 Then
            LblList.Text = "Cat.Code"
        Else
            LblList.Text = "Gen.Code"
        End If
        TxtCode.Text = ""
        LblCode.Text = ""
    End Sub

    Private Sub TxtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged

    End Sub

    ''' <summary>
    ''' A blank code is accepted, which means no filter. An unknown code opens the search that
    ''' matches cmbList and cancels validation, so focus stays until a valid code is entered. Only
    ''' the supplier lookup goes through Srv.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If Trim(TxtCode.Text) = "" Then Exit Sub
        If cmbList.SelectedIndex = 0 Then
            Comdatafn.GetComMas(Trim(TxtCode.Text), Comdata)
            If Not Comdata.CCM_EXIST Then

                Call m_SrchCommas(TxtCode)
                e.Cancel = True
                Exit Sub
            End If
            Me.LblCode.Text = Comdata.CCM_NM
        ElseIf cmbList.SelectedIndex = 1 Then
            SupdataFn.GetAcmas(Trim(TxtCode.Text), Supdata, Srv)
            If Not Supdata.AcExists Then
                Call m_SrchAcmas(TxtCode, "")

                e.Cancel = True
                Exit Sub
            End If
            Me.LblCode.Text = Supdata.Acnm
        ElseIf cmbList.SelectedIndex = 2 Then
            Catdatafn.GetProCatMas(Trim(TxtCode.Text), Catdata)
            If Not Catdata.cCAT_exist Then
                Call m_srchprocat(TxtCode)
                e.Cancel = True
                Exit Sub
            End If
            Me.LblCode.Text = Catdata.cCAT_nm
        Else
            Gendatafn.GetGenMas(Trim(TxtCode.Text), Gendata)
            If Not Gendata.cge_exist Then
                Call m_srchgenmas(TxtCode)
                e.Cancel = True
                Exit Sub
            End If
            Me.LblCode.Text = Gendata.cge_nm
        End If
    End Sub

End Class
End Namespace
