' Gives the quotation form its cancel, duplicate-copy, hold and exit handling, plus branch, rep,
' password and product lookups. Cancelling is a sequence: BtnCancel resets the cancel panel,
' TxtLno_Validating fetches the quotation and fills Billdata, and BtnCancelOk sends Billdata to
' the web service. Copying sends the chosen number, branch and type to View_Bill, which fills the
' Crystal Reports template picked in CmbCopyFormat and then either prints it or shows it. Saving
' writes the grid and header fields to an XML file in the hold folder, and Get_hold lists those
' files so BtnUpdate can offer them for recall.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Partial Public Class QUOTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every field the cancel flow depends on, including the Billdata and Userdata values.
    ''' This ensures nothing from an earlier cancel can reach BtnCancelOk before TxtLno is validated
    ''' again.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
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

    Private Sub BtnCancelClose_Click(sender As Object, e As EventArgs) Handles BtnCancelClose.Click
        GrpCancel.Visible = False

    End Sub

    Private Sub BtnCancelOk_Click(sender As Object, e As EventArgs) Handles BtnCancelOk.Click
        ' DefaultButton2 makes No the default, so pressing Enter does not cancel the quotation.
        If MsgBox("Do you want to Cancel this ", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim msg As String
            DbService1.Url = m_URL
            ' Billno, Salid and BillDate come from TxtLno_Validating. The type is sent as text,
            ' and the date is sent in yyyy-MM-dd form whatever the local culture is.
            msg = DbService1.fsCancelQUOTE(m_Constring, Billdata.Billno, CStr(Billdata.Billtype), Txtcancbrcod.Text, Trim(txtUserID.Text), Billdata.Salid, Format(Billdata.BillDate, "yyyy-MM-dd"), "SERVICE_USER", "SERVICE_PASSWORD")
            MsgBox(msg)

        End If
        ' Runs whether the answer was Yes or No, so the panel always closes after OK.
        GrpCancel.Visible = False
    End Sub

    Private Sub BtnCopy_Click(sender As Object, e As EventArgs) Handles BtnCopy.Click
        GrpCopy.BringToFront()
        GrpCopy.Visible = True
        ' Prefills the number with the current bill, but the user can overwrite it before
        ' confirming.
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

    Private Sub BtnCopyExit_Click(sender As Object, e As EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        ' Re-enables the main panel when the copy panel is left through Exit.
        PanelMain.Enabled = True

    End Sub

    Private Sub BtnCopyOk_Click(sender As Object, e As EventArgs) Handles BtnCopyOk.Click
        GrpCopy.Visible = False
        ' The combo index is zero-based, so the first entry gives type 1. The fourth argument
        ' becomes the report's cpy parameter, and the last becomes HD.
        View_Bill(Trim(TxtCno.Text), TxtCopybranch.Text, CmbCtyp.SelectedIndex + 1, "DUPLICATE BILL COPY", "")
    End Sub

    Private Sub BtnUpdate_Click(sender As Object, e As EventArgs) Handles BtnUpdate.Click
        On Error Resume Next

        ' More than two grid rows is taken to mean products are present, and recalling a hold
        ' would mix them in.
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
            ' F12 takes st_id from the selected stock row into Stid and closes the stock frame.
            Stid = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
            FraStock.Visible = False
        End If
    End Sub

    Private Sub TxtCno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCno.Validating

    End Sub

    Private Sub TxtCopybranch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCopybranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtCopybranch, "")
            End If
        Catch

        End Try
    End Sub

    Private Sub TxtCopybranch_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCopybranch.Validating
        Try
            ' A blank branch keeps focus in the box until a code is entered.
            If Len(Trim(TxtCopybranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            ' Fills the same BRdata record that txtBranch_Validating uses. A copy-branch lookup
            ' therefore replaces those contents, but txtBranch.Tag and m_Stockcheck keep the main
            ' branch's values.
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

    Private Sub TxtLno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtLno.Validating
        Dim ds As New DataSet
        Dim Obj As New DBService.DBService


        Try


            ' Skips the lookup when the user is heading for Close or the panel is hidden, so
            ' leaving the panel is never blocked.
            If ActiveControl Is BtnCancelClose Or GrpCancel.Visible = False Then
                Exit Sub
            End If
            Billdata.Billno = Trim(TxtLno.Text)
            ' Str adds a leading space for positive numbers and Trim removes it. Index 0 becomes
            ' "1", which CInt turns into type 1.
            Billdata.Billtype = CInt(Trim(Str(CmbCtype.SelectedIndex + 1)))
            Obj.Url = m_URL
            ds = Obj.fvRptQUOTE(m_Constring, Trim(TxtLno.Text), Trim(Txtcancbrcod.Text), Billdata.Billtype, "SERVICE_USER", "SERVICE_PASSWORD")

            ' With no matching quotation, focus stays in the box. The date and id that BtnCancelOk
            ' sends are only set when a row is found.
            If ds.Tables(0).Rows.Count > 0 Then
                LblCancelBdate.Text = Rnulld(ds.Tables(0).Rows(0)("qh_dt"))
                Billdata.BillDate = Rnulld(ds.Tables(0).Rows(0)("qh_dt"))
                Billdata.Salid = rnull(ds.Tables(0).Rows(0)("qh_id"))

            Else
                e.Cancel = True
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TxtPc_TextChanged(sender As Object, e As EventArgs) Handles TxtPc.TextChanged

    End Sub

    Private Sub TxtRc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)
    End Sub

    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' Moving focus to these buttons skips rep validation, so they stay usable with an invalid
        ' rep code.
        If ActiveControl Is BtnCancel Or ActiveControl Is btnexit Or ActiveControl Is BtnCopy Or ActiveControl Is BtnUpdate Then
            Exit Sub
        End If

        Repdatafn.GetRepMas(TxtRc.Text, RepData)


        If RepData.CRM_EXIST = False Then

            e.Cancel = True
            ' A non-blank unknown code opens the rep search and then tabs onward. A blank code
            ' just keeps focus here.
            If Len(Trim(TxtRc.Text)) <> 0 Then
                m_srchRepMas(TxtRc)
                SendKeys.Send("{tab}")
            End If
        Else
            LblRc.Text = RepData.CRM_NM
        End If
    End Sub

    Private Sub Txtcancbrcod_KeyDown(sender As Object, e As KeyEventArgs) Handles Txtcancbrcod.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(Txtcancbrcod, "")
            End If
        Catch

        End Try
    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Mid of the text plus 20 spaces pads or cuts each line to exactly 20 characters. "
            ' COUNTER" has 14, so 6 spaces are added, and the display gets 40 characters in all.
            PoleDisplay(Mid("       COUNTER" & StrDup(20, " "), 1, 20) & Mid("       CLOSED" & StrDup(20, " "), 1, 20), 0)
            ' Turns validation off so the Validating handlers cannot cancel the focus change and
            ' stop the form from closing.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            Me.Close()
            Me.Dispose()
        End If

    End Sub

    Private Sub txtBranch_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback

    End Sub

    Private Sub txtBranch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBranch, "")
            End If
        Catch

        End Try
    End Sub

    Private Sub txtBranch_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try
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
                ' The branch id kept in Tag is what m_srchpromasBILL uses to join branch stock.
                ' Val turns an empty Tag into 0.
                txtBranch.Tag = BRdata.Brid
                m_Stockcheck = BRdata.StockCheck
            End If
        Catch

        End Try
    End Sub

    Private Sub txtPassword_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
        If Len(Trim(txtPassword.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        ' Focus is held until the entry is non-blank and equals Userdata.UsrPwd after trimming.
        If Trim(txtPassword.Text) <> Userdata.UsrPwd Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub txtUserID_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtUserID.Validating

    End Sub

    Public Sub m_srchpromasBILL(ByVal Pctrl As Control)
        Dim fildname(6) As String, fildhed As String, qstr As String

        Dim smsr As New Search_FrmNew
        ' Partno 0 gives a name-keyed search with six columns. Any other value gives a part-number
        ' search that adds this branch's stock and rack.
        If Sysc.Partno = 0 Then
            ' TOP 200 caps the rows returned. The filters drop products whose pm_inv is 3 or whose
            ' pm_inactive is 1, and MAX collapses each product to one row.
            qstr = "SELECT TOP 200 max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) where isnull(pm_inv,0)<>3 and isnull(pm_inactive,0)<>1 "
            fildhed = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "
            fildname(0) = "pm_nm"
            fildname(1) = "cm_nm"
            fildname(2) = "pm_srt"
            fildname(3) = "pm_mrp"
            fildname(4) = "pm_mbcod"
            fildname(5) = "pm_cod"
            smsr.RtnControl = Pctrl
            ' The 5 here, like the 6 in the other branch, is the last index filled in fildname.
            ' The heading widths set the column layout.
            smsr.SearchData(qstr, "pm_nm", "pm_nm", Pctrl.Text, 5, fildhed, fildname, "D", "pm_cod", 0)
        Else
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

        ' ShowDialog blocks until the search closes, and RtnControl names the control that
        ' receives the pick.
        smsr.ShowDialog()
    End Sub

    Private Sub Get_Rpt(ByRef Ctl As ComboBox)

        ' GetFiles throws if the Reports folder does not exist, and each match is returned with
        ' its full path.
        Dim FileList As String() = Directory.GetFiles(Application.StartupPath & "\Reports", "BILL*.RPT")

        Ctl.Items.Clear()
        For Each FFile As String In FileList
            If File.Exists(FFile) Then
                Dim Lenpath As Integer = Len(FFile)
                Dim bpath As Integer = Len(Application.StartupPath & "\Reports\")
                ' This strips the folder prefix to leave the file name. For example, with a
                ' startup path of C:\App, the prefix is 15 characters and
                ' "C:\App\Reports\BILL1.RPT" (24 characters) gives "BILL1.RPT".
                Ctl.Items.Add(Mid(FFile, bpath + 1, Lenpath - bpath))
            End If
        Next

    End Sub

    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next

        Dim frmView As New Rpt_Viewer()
        Dim dt As DataTable, dttax As DataTable, dtpay As DataTable
        Dim Cryrpt As New ReportDocument()
        dt = New DataTable
        dtpay = New DataTable
        dttax = New DataTable


        DbService1.Url = m_URL
        ' Only table 0 of the quotation data set feeds the main report.
        dt = DbService1.fvRptQUOTE(m_Constring, Trim(Billno), Brcod, Typ, "SERVICE_USER", "SERVICE_PASSWORD").Tables(0)

        ' The file name comes from CmbCopyFormat, which Get_Rpt fills with the BILL*.RPT files in
        ' the Reports folder.
        Cryrpt.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        Cryrpt.SetDataSource(dt)
        Cryrpt.SetParameterValue("cpy", Trim(Opt))
        Cryrpt.SetParameterValue("HD", Trim(Hd))
        ' Subreport 0 is given dttax, a new DataTable that is never filled here.
        Cryrpt.Subreports(0).SetDataSource(dttax)

        If ChkPrint.Checked Then
            ' TopMargin sets how many copies are printed, with 0 treated as 1. A value of 2 loops
            ' twice, and each pass prints one copy of pages 1 to 999.
            For I = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                Cryrpt.PrintToPrinter(1, False, 1, 999)
            Next
        Else
            ' Without ChkPrint, the report opens in a viewer that does not block.
            frmView.CrptV.ReportSource = Cryrpt
            frmView.Show()
        End If


    End Sub
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        ' Holds the quotation: each grid line, with the header fields the hold reader reads back,
        ' goes into an XML file in the hold folder, and the screen is cleared for the next one.
        If Val(LblNet.Text) = 0 Then KtFlex1.Focus() : Exit Sub
        SetGrid()
        ' These header columns are added to SpDt after SetGrid. Every row then gets the same
        ' header values, so the hold file repeats them on each line.
        For Each Hc As String In New String() {"TRH_DISPER", "TRH_CUCOD", "TRH_REM", "TRH_RC", "TRH_SHIP1", "TRH_SHIP2", "TRH_SHIP3", "TRH_ORNO", "TRH_ORDT", "TRH_OHID", "TRH_RTYP"}
            SpDt.Columns.Add(New DataColumn(Hc, GetType(String)))
        Next
        For Each Dr As DataRow In SpDt.Rows
            Dr("TRH_DISPER") = Val(TxtDisper.Text)
            Dr("TRH_CUCOD") = Trim(TxtCrCode.Text)
            Dr("TRH_REM") = Trim(TxtRemark.Text)
            Dr("TRH_RC") = Trim(TxtRc.Text)
            Dr("TRH_SHIP1") = TxtShip1.Text
            Dr("TRH_SHIP2") = TxtShip2.Text
            Dr("TRH_SHIP3") = TxtShip3.Text
            Dr("TRH_ORNO") = Trim(txtorderno.Text)
            Dr("TRH_ORDT") = Format(DtpOrdt.Value, "yyyy-MM-dd")
            Dr("TRH_OHID") = rnull(txtorderno.Tag)
            Dr("TRH_RTYP") = CmbRtyp.SelectedIndex
        Next
        ' Naming the table Table gives each XML row element that name.
        SpDt.TableName = "Table"
        ' Creates the hold folder if needed and does nothing when it already exists.
        Directory.CreateDirectory(Application.StartupPath & "\hold")
        ' A quotation recalled from the hold list is written back under its own file name.
        If Len(Trim(Hfil)) = 0 Then Hfil = Trim(txtBranch.Text) & Format(Now, "ddMMyyHHmmss") & ".xml"
        SpDt.WriteXml(Application.StartupPath & "\hold\" & Hfil)
        ' The screen is cleared only after the file is written.
        ClearAll()
        ClearFlex()
        ClearItems()
    End Sub

    Private Sub Get_hold(ByRef Ctl As ListBox)
        ' Throws if no hold has ever been saved, because Btnsave is what creates the folder.
        Dim FileList As String() = Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")

        Ctl.Items.Clear()
        For Each FFile As String In FileList
            If File.Exists(FFile) Then
                Dim Lenpath As Integer = Len(FFile)
                Dim bpath As Integer = Len(Application.StartupPath & "\hold\")
                ' Lists just the file name, stripping the hold folder prefix the same way Get_Rpt
                ' strips Reports.
                Ctl.Items.Add(Mid(FFile, bpath + 1, Lenpath - bpath))
            End If
        Next
    End Sub

End Class
End Namespace
