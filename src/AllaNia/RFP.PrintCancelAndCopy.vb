' Handles printing, cancelling and duplicate copies of bills on the bill entry form, along with
' lookups for salesman, branch and product. Print first recalculates totals and checks the
' salesman code. It then either shows a selection list when Ebillno is empty, or saves through
' Update_BIll, which prints each returned bill number with View_Bill. The cancel and copy panels
' share the Billdata object with the save path: BtnCancel_Click and BtnCopy_Click reset it,
' TxtLno_Validating fills it from a web service, and BtnCancelOk_Click and BtnCopyOk_Click act on
' it. Validating handlers refuse input by setting e.Cancel, which keeps focus in the control until
' a known code is entered.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Namespace allaNia
Partial Public Class RFP
    Inherits System.Windows.Forms.Form

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        ' Totals are recalculated before any check, so they are refreshed even when the salesman
        ' check below stops the print.
        CALC_TOTAL()

        ' A blank or spaces-only salesman code stops the print and puts focus back in TxtRc.
        If Len(Trim(TxtRc.Text)) = 0 Then
            MsgBox("Sales Man Not Entered")
            TxtRc.Focus()
            Exit Sub

        End If


        ' When Ebillno is empty nothing is saved here; the rows from Csrdatafn.GetList("S") are
        ' shown in FraSel for the user to choose from.
        If Ebillno = "" Then
            Csrdatafn.GetList("S", ListDt)
            ListCom.View = View.Details
            ListCom.GridLines = True
            ListCom.Items.Clear()

            For Each dtrow As DataRow In ListDt.Rows
                Dim lvitem As ListViewItem
                ' Each row's second column becomes the item text and its first column the
                ' sub-item, both passed through RnullS.
                lvitem = ListCom.Items.Add(RnullS(dtrow(1)))
                lvitem.SubItems.Add(RnullS(dtrow(0)))

            Next
            FraSel.Visible = True
        Else
            Update_BIll()


        End If
    End Sub
    Private Sub Update_BIll()


        Dim ds As New DataSet
        TxtPc.Enabled = True
        ' Print is disabled before saving and is enabled again here only when the save is refused.
        BtnPrint.Enabled = False
        ' When Setdata returns False nothing is saved or printed, Print stays disabled and TxtPc
        ' stays enabled.
        If Setdata() Then

            ' UpdateRFP receives the shared Billdata and fills ds; only the first table of ds is
            ' read below.
            BilldataFn.UpdateRFP(Billdata, ds)

            ' Each returned row is one result. An id of 0 carries an error message and leaves the
            ' method with the entered items kept. Any other id prints the bill number in "no" for
            ' the branch in txtBranch.
            For Each dtrow As DataRow In ds.Tables(0).Rows
                If rnull(dtrow("id")) = 0 Then
                    MsgBox(RnullS(dtrow("errmsg")))
                    BtnPrint.Enabled = True
                    Exit Sub


                Else

                    ' The "BILL" option goes to the report's cpy parameter and Hd goes to its HD
                    ' parameter.
                    View_Bill(RnullS(dtrow("no")), Trim(txtBranch.Text), 1, "BILL", Hd)

                End If
            Next


            ' This runs after the loop only when no row reported an error.
            ClearAll()
            ClearFlex()
            ClearItems()
        End If

    End Sub
    Private Sub TxtCashPaid_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtcancbrcod.Validating

        If Me.ActiveControl?.Name = "CmbCurrency" Then
        End If
    End Sub

    Private Sub LblDis_TextChanged(sender As Object, e As EventArgs) Handles lblDis.TextChanged
        ' Net is total minus discount, formatted to width 12 with m_IDecpos decimals; for example,
        ' a total of 150.00 and a discount of 20.00 give 130.00. Val reads blank or non-numeric
        ' text as 0, so an empty discount leaves net equal to total.
        LblNet.Text = TransformN(Val(Lbltot.Text) - Val(lblDis.Text), 12, m_IDecpos, True, "")

    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Each pole display line is padded with 20 spaces and then cut to 20 characters; for
            ' example, the 14-character counter text gains 6 trailing spaces.
            PoleDisplay(Mid("       COUNTER" & StrDup(20, " "), 1, 20) & Mid("       CLOSED" & StrDup(20, " "), 1, 20), 0)
            ' With AutoValidate disabled, the Validating handlers cannot cancel focus changes and
            ' so cannot block the close.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            Me.Close()
            Me.Dispose()
        End If

    End Sub
    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        ' Any failure here, such as a missing report file or subreport, is shown in a message and
        ' the remaining steps are skipped.

        Dim frmView As New Rpt_Viewer()
        ' The subreport is given dttax, which is a new, empty table in this method.
        Dim dt As DataTable, dttax As DataTable, dtpay As DataTable
        Dim Cryrpt As New ReportDocument()
        dt = New DataTable
        dtpay = New DataTable
        dttax = New DataTable

        Try
        dt = BilldataFn.RPT_RFP(Trim(Billno), Brcod)

        ' The report file is the name selected in CmbCopyFormat, which Get_Rpt fills with RFP*.RPT
        ' names from the Reports folder.
        Cryrpt.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        Cryrpt.SetDataSource(dt)
        Cryrpt.SetParameterValue("cpy", Trim(Opt))
        Cryrpt.SetParameterValue("HD", Trim(Hd))
        Cryrpt.Subreports(0).SetDataSource(dttax)

        If ChkPrint.Checked Then
            ' Sysc.TopMargin sets how many prints are sent, with 0 treated as 1; a value of 3
            ' makes three calls, each printing one uncollated copy of pages 1 to 999.
            For I = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                Cryrpt.PrintToPrinter(1, False, 1, 999)
            Next
            Cryrpt.Close()
            Cryrpt.Dispose()
        Else
            ' In preview mode the document is handed to the viewer and left open, because the
            ' viewer still displays it.
            frmView.CrptV.ReportSource = Cryrpt
            frmView.Show()
        End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Cryrpt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads HDRCT.rpt with the bill rows and, in its first subreport, the payment rows, then
    ''' prints one copy directly with no preview and no error handling; Typ is passed to both data
    ''' queries.
    ''' </summary>
    Private Sub View_HD(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String)
        Dim frmView As New Rpt_Viewer()
        Dim dt As DataTable, dtpay As DataTable
        Dim Cryrpt As New ReportDocument()
        dt = New DataTable
        dtpay = New DataTable
        dt = BilldataFn.RPT_BILL(Billno, Brcod, Typ)
        dtpay = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        Cryrpt.Load(Application.StartupPath & "\Reports\HDRCT.rpt")
        Cryrpt.SetDataSource(dt)
        Cryrpt.Subreports(0).SetDataSource(dtpay)
        Cryrpt.SetParameterValue("cpy", Trim(Opt))
        Cryrpt.PrintToPrinter(1, False, 1, 999)
    End Sub
    Private Sub View_sales()

    End Sub

    Private Sub BtnCancelClose_Click(sender As Object, e As EventArgs) Handles BtnCancelClose.Click
        GrpCancel.Visible = False

    End Sub

    Private Sub TxtLno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtLno.Validating
        Dim ds As New DataSet
        Dim Obj As New DBService.DBService


        Try


            ' The lookup is skipped when focus is moving to the close button or the panel is
            ' hidden, so the panel can be left with an unknown number.
            If ActiveControl Is BtnCancelClose Or GrpCancel.Visible = False Then
                Exit Sub
            End If
            Billdata.Billno = Trim(TxtLno.Text)
            ' CmbCtype index 0 becomes bill type 1: Str gives " 1", Trim removes the space and
            ' CInt converts the result.
            Billdata.Billtype = CInt(Trim(Str(CmbCtype.SelectedIndex + 1)))
            Obj.Url = m_URL
            ' The bill is looked up by its number and by the branch code typed in Txtcancbrcod.
            ds = Obj.fvRptRFP(m_Constring, Trim(TxtLno.Text), Trim(Txtcancbrcod.Text), "<SERVICE_USER>", "<SERVICE_PASSWORD>")

            ' An unknown bill number keeps focus in TxtLno. If the service call throws, the
            ' bill number is refused as an unknown one is and focus stays in TxtLno.
            If ds.Tables(0).Rows.Count > 0 Then
                ' The bill id is stored on the shared Billdata, which BtnCancelOk_Click later
                ' passes to CancelRFP.
                LblCancelBdate.Text = Rnulld(ds.Tables(0).Rows(0)("rh_dt"))
                Billdata.Salid = rnull(ds.Tables(0).Rows(0)("rh_id"))

            Else
                e.Cancel = True
            End If

        Catch ex As Exception
            e.Cancel = True
        End Try

    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' Opening the panel resets both type combos, the bill fields, the login fields and the
        ' stored user name and password.
        GrpCancel.BringToFront()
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

        ' Directory.GetFiles throws out of this method if the Reports folder does not exist.
        Dim FileList As String() = Directory.GetFiles(Application.StartupPath & "\Reports", "RFP*.RPT")

        Ctl.Items.Clear()
        For Each FFile As String In FileList
            If File.Exists(FFile) Then
                Dim Lenpath As Integer = Len(FFile)
                Dim bpath As Integer = Len(Application.StartupPath & "\Reports\")
                ' Only the file name is kept: with a StartupPath of C:\App the prefix is 15
                ' characters long, so "C:\App\Reports\RFP1.rpt" (23 characters) becomes Mid(…, 16,
                ' 8), which is "RFP1.rpt".
                Ctl.Items.Add(Mid(FFile, bpath + 1, Lenpath - bpath))
            End If
        Next

    End Sub
    Private Sub Get_hold(ByRef Ctl As ListBox)
        ' Lists the held bills saved as .xml files in the hold folder, with names cut the same way
        ' as in Get_Rpt and the extension kept.
        Dim FileList As String() = Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")

        Ctl.Items.Clear()
        For Each FFile As String In FileList
            If File.Exists(FFile) Then
                Dim Lenpath As Integer = Len(FFile)
                Dim bpath As Integer = Len(Application.StartupPath & "\hold\")
                Ctl.Items.Add(Mid(FFile, bpath + 1, Lenpath - bpath))
            End If
        Next
    End Sub

    Private Sub BtnCancelOk_Click(sender As Object, e As EventArgs) Handles BtnCancelOk.Click
        ' Either answer hides the panel; only Yes calls CancelRFP, whose returned text is shown
        ' unchanged.
        If MsgBox("Do you want to Cancel this ", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim msg As String
            ' The cancelling user comes from txtUserID, and the branch code is passed without
            ' trimming.
            msg = BilldataFn.CancelRFP(Billdata, Trim(txtUserID.Text), Txtcancbrcod.Text)
            MsgBox(msg)

        End If
        GrpCancel.Visible = False
    End Sub

    Private Sub BtnCopy_Click(sender As Object, e As EventArgs) Handles BtnCopy.Click
        GrpCopy.BringToFront()
        GrpCopy.Visible = True
        ' The copy panel starts with the bill number currently held in Billdata.
        TxtCno.Text = Billdata.Billno
        CmbCtyp.SelectedIndex = 0
        CmbCtype.SelectedIndex = 0
        LblCopyAmt.Text = ""
        LblCopydate.Text = ""
        Billdata.BillExists = False
        If TxtCopybranch.Visible = True Then
            TxtCopybranch.Focus()
        Else
            TxtCno.Focus()
        End If


    End Sub

    Private Sub TxtCno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCno.Validating

    End Sub

    Private Sub BtnCopyOk_Click(sender As Object, e As EventArgs) Handles BtnCopyOk.Click
        GrpCopy.Visible = False
        ' Typ is CmbCtyp's index plus one, the HD parameter is left empty, and the copy text goes
        ' into the report's cpy parameter.
        View_Bill(Trim(TxtCno.Text), TxtCopybranch.Text, CmbCtyp.SelectedIndex + 1, "DUPLICATE BILL COPY", "")
    End Sub

    Private Sub txtUserID_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtUserID.Validating

    End Sub

    Private Sub txtPassword_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
        ' A blank password and a password that differs from Userdata.UsrPwd are both refused, and
        ' focus stays in txtPassword.
        If Len(Trim(txtPassword.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        If Trim(txtPassword.Text) <> Userdata.UsrPwd Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub BtnUpdate_Click(sender As Object, e As EventArgs) Handles BtnUpdate.Click
        ' Any runtime error in this handler, such as a missing hold folder, is skipped and
        ' execution continues at the next statement.
        On Error Resume Next

        ' The hold list opens only when KtFlex1 has 2 rows or fewer; a higher count is treated as
        ' products already entered.
        If KtFlex1.Rows > 2 Then
            MsgBox("Product Exis in Grid")
        Else
            ListHold.Visible = True
            Get_hold(ListHold)
            ListHold.Focus()

        End If

    End Sub

    Private Sub DgStock_KeyDown(sender As Object, e As KeyEventArgs) Handles DgStock.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 takes the st_id of the current row into Stid and closes the stock panel.
            Stid = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
            FraStock.Visible = False
        End If
    End Sub

    Public Sub m_srchpromasBILL(ByVal Pctrl As Control)
        ' fildname has seven slots; the name search fills six of them and the part-number search
        ' fills all seven, one for each bar-separated header column.
        Dim fildname(6) As String, fildhed As String, qstr As String

        Dim smsr As New Search_FrmNew
        ' Both searches return at most 200 products and leave out any with pm_inv equal to 3 or
        ' pm_inactive equal to 1.
        If Sysc.Partno = 0 Then
            qstr = "SELECT TOP 200 max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) where isnull(pm_inv,0)<>3 and isnull(pm_inactive,0)<>1 "
            fildhed = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "
            fildname(0) = "pm_nm"
            fildname(1) = "cm_nm"
            fildname(2) = "pm_srt"
            fildname(3) = "pm_mrp"
            fildname(4) = "pm_mbcod"
            fildname(5) = "pm_cod"
            smsr.RtnControl = Pctrl
            smsr.SearchData(qstr, "pm_nm", "pm_nm", Pctrl.Text, 5, fildhed, fildname, "D", "pm_cod", 0)
        Else
            ' Stock is joined for the branch whose id txtBranch_Validating stored in
            ' txtBranch.Tag; Val turns that Tag into a number before it is placed in the query
            ' text.
            qstr = "SELECT TOP 200 max(pm_barcode) pm_barcode,max(pm_nm) pm_nm ,MAX(ISNULL(VST_QTY,0)) Stock,max(str(pm_srt,9,2)) pm_srt,max(str(pm_crt,9,2)) pm_crt,max(VBK_RACKNO) RACK, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN VIEWBRSTOCK ON (PM_ID=VST_PMID AND VST_BRID=" & Val(txtBranch.Tag) & ") where isnull(pm_inv,0)<>3  and isnull(pm_inactive,0)<>1 "
            fildhed = "Part No                        |Name                                 |Stock            |Se.Rate   |C.Price     |Rack         |Code        "
            fildname(0) = "pm_barcode"
            fildname(1) = "pm_nm"
            fildname(2) = "Stock"
            fildname(3) = "pm_srt"
            fildname(4) = "pm_crt"
            fildname(5) = "RACK"
            fildname(6) = "pm_cod"
            smsr.RtnControl = Pctrl
            smsr.Width = Me.Width
            smsr.SearchData(qstr, "pm_barcode", "pm_barcode", Pctrl.Text, 6, fildhed, fildname, "D", "pm_cod", 0)
        End If

        ' ShowDialog blocks until the search closes; the chosen value goes back to Pctrl through
        ' RtnControl.
        smsr.ShowDialog()
    End Sub

    Private Sub BtnCopyExit_Click(sender As Object, e As EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        ' Closing the copy panel also re-enables PanelMain.
        PanelMain.Enabled = True

    End Sub

    Private Sub TxtPc_TextChanged_1(sender As Object, e As EventArgs) Handles TxtPc.TextChanged

    End Sub

    Private Sub TxtRc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)
    End Sub

    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' Moving to Cancel, Exit, Copy or Update skips the salesman check, so those buttons still
        ' work while the code is invalid.
        If ActiveControl Is BtnCancel Or ActiveControl Is btnexit Or ActiveControl Is BtnCopy Or ActiveControl Is BtnUpdate Then
            Exit Sub
        End If

        Repdatafn.GetRepMas(TxtRc.Text, RepData)


        ' An unknown code keeps focus; a non-blank unknown code also opens the salesman search and
        ' then sends a Tab keystroke, while a blank code is refused without a search.
        If RepData.CRM_EXIST = False Then

            e.Cancel = True
            If Len(Trim(TxtRc.Text)) <> 0 Then
                m_srchRepMas(TxtRc)
                SendKeys.Send("{tab}")
            End If
        Else
            LblRc.Text = RepData.CRM_NM
        End If
    End Sub

    Private Sub txtBranch_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback

    End Sub

    Private Sub txtBranch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBranch.KeyDown
        Try
            ' F3 opens the branch search, and any exception it throws is ignored; the other two
            ' branch fields below behave the same way.
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBranch, "")
            End If
        Catch

        End Try
    End Sub

    Private Sub txtBranch_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try
            ' A blank branch, an unknown branch or any exception keeps focus here; a known branch
            ' sets the name label, stores the branch id in Tag for the product search, and sets
            ' m_Stockcheck.
            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblBranch.Text = BRdata.Brnm
                txtBranch.Tag = BRdata.Brid
                m_Stockcheck = BRdata.StockCheck
            End If
        Catch
            e.Cancel = True
        End Try
    End Sub

    Private Sub Txtcancbrcod_KeyDown(sender As Object, e As KeyEventArgs) Handles Txtcancbrcod.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(Txtcancbrcod, "")
            End If
        Catch

        End Try
    End Sub

    Private Sub TxtCopybranch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCopybranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtCopybranch, "")
            End If
        Catch

        End Try
    End Sub

    Private Sub Txtcancbrcod_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtcancbrcod.Validating
        Try
            If Len(Trim(Txtcancbrcod.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            ' BRdata is shared with the other branch lookups, so it holds whichever branch was
            ' validated last. Unlike txtBranch, an exception here does not set e.Cancel, so focus
            ' moves on.
            BRdataFn.GetBrmas(Trim(Txtcancbrcod.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                Lblcancelbrcod.Text = BRdata.Brnm
            End If
        Catch

        End Try
    End Sub

    Private Sub TxtCopybranch_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCopybranch.Validating
        Try
            If Len(Trim(TxtCopybranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            ' Blank and unknown codes keep focus, as in the cancel branch field, and an exception
            ' likewise lets focus leave.
            BRdataFn.GetBrmas(Trim(TxtCopybranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblCopyBranch.Text = BRdata.Brnm
            End If
        Catch

        End Try
    End Sub
End Class
End Namespace
