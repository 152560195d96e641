' Runs a contra voucher entry form: it sets up branch defaults and the save right on load, checks
' the branch and account codes against master records through DbService1, turns Enter into Tab,
' and submits the voucher. CmdSave_Click checks the header and grid rows, then calls SaveData.
' SaveData packs the grid rows into XML and fills RctData for RctDataFn.AddCONTRAVou. The Tag
' values set by TxtBc_Validating and TxtCode_Validating carry the branch and account ids into
' SaveData, so those handlers must have run first. On a successful save, ClearAll resets the form.
Imports VB = Microsoft.VisualBasic
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.DataRow
Imports System.Data.SqlDbType
Imports System.Data.Odbc
Imports System.IO.Ports
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.FontDialog
Namespace allaNia
Partial Public Class ContraXgrid
    Inherits System.Windows.Forms.Form

    Private Sub BRReceiptvoucher_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Each time the form gets focus it is restored to normal size, so a minimized or maximized
        ' window comes back to its normal size.
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' With AutoValidate disabled, closing no longer runs the Validating handlers, whose
            ' Cancel on a blank or unknown code would keep the form open.
            Me.AutoValidate = AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                ' On buttons, grids, DevExpress mask boxes and GridControl2 the handler exits, so
                ' Enter keeps its usual action there and does not move focus.
                If TypeOf Me.ActiveControl Is Button _
                 Or TypeOf Me.ActiveControl Is DataGridView _
                 Or TypeOf Me.ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl2" Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The semicolon is replaced with NullChar so it is never typed into any control on the form.
        If e.KeyChar = ";" Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            ' Save is enabled only when m_ContraRight is true, and CmdSave_Click restores this
            ' same value after a failed save.
            CmdSave.Enabled = m_ContraRight
            ' The service URL must be set before any lookup, because TxtBc_Validating below calls
            ' through DbService1.
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch : LblBc.Text = "" : TxtCode.Text = "" : LblCabank.Text = ""
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True : TxtBc.Visible = True : LblBr.Visible = True
                ' This is a single-line If, so every statement after Then, including the GetBrmas
                ' lookup, runs only when m_BranchCode is not blank.
                If VB.Len(VB.Trim(m_BranchCode)) <> 0 Then TxtBc.ReadOnly = True : TxtBc.Text = m_BranchCode : BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1) : LblBc.Text = Brdata.Brnm : TxtBc.TabStop = False
                If VB.Len(VB.Trim(m_UserBranch)) <> 0 Then TxtBc.Enabled = False
            Else : TxtBc.Text = m_DefaultBranch
            End If

            ' Called with Nothing for e so the branch name and Tag id are filled at load. For a
            ' blank or unknown branch, setting Cancel on the null argument raises an exception
            ' that the handler's Catch absorbs, leaving LblBc empty.
            TxtBc_Validating(Me, Nothing)

            ClearColgrid()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fills Ctl with the names of files in the Reports folder that match pattern Fl, with the
    ''' folder prefix cut off. With StartupPath "C:\App", the prefix "C:\App\Reports\" is 15
    ''' characters long, so for "C:\App\Reports\a.rpt" (20 characters) Mid takes 5 characters from
    ''' position 16, giving "a.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim FlNm As String
        Dim FlLen As Integer
        Dim DfltLen As Integer
        Dim X() As String
        Dim SCRpt As String = Application.StartupPath & "\Reports"
        X = Directory.GetFiles(SCRpt, Fl)
        Ctl.Items.Clear()
        For Each FlNm In X
            If File.Exists(FlNm) = True Then
                FlLen = Len(FlNm)
                DfltLen = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(FlNm, DfltLen + 1, FlLen - DfltLen))
            End If
        Next
    End Sub

    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If (e.KeyCode = Keys.F3) Then
                ' F3 opens the account search, limited by this condition to unit types CA and BA,
                ' the same types TxtCode_Validating accepts.
                m_SrchAcmas(TxtCode, "Ac_untyp IN('CA','BA')")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtCode_Validating(sender As Object, e As CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving toward Exit or the header close button skips validation, so the user can
            ' leave even with a blank or invalid code.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
            Else
                AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
                If Acdata.AcExists = False Then
                    e.Cancel = True
                Else
                    ' Only unit types BA and CA are accepted, and any other type keeps focus in
                    ' the box.
                    If (Acdata.AcUntyp <> "BA") And (Acdata.AcUntyp <> "CA") Then
                        e.Cancel = True
                    Else
                        LblCabank.Text = Acdata.Acnm
                        ' The account id is kept in Tag. SaveData reads it with Val(TxtCode.Tag)
                        ' into RctData.Acid.
                        TxtCode.Tag = Acdata.Acid
                        ' When ChkBalanc is checked, the balance as of the voucher date and branch
                        ' is shown as an absolute value with a suffix. A negative balance such as
                        ' -250 shows 250 followed by " Cr", while zero or a positive balance shows
                        ' " Dr".
                        If ChkBalanc.Checked = True Then Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), VB.Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "<service-user>", "<service-password>") : LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf((Clb < 0), " Cr", " Dr")
                    End If
                End If
            End If
        Catch
            ' Any failure in the lookup keeps focus in the box. The null check covers calls made
            ' without event arguments.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If (e.KeyCode = Keys.F3) Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtBc_Validating(sender As Object, e As CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
            Else
                BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
                If Brdata.BrExists = False Then
                    e.Cancel = True
                Else
                    LblBc.Text = Brdata.Brnm
                    ' The branch id is kept in Tag, and SaveData reads it as RctData.Brid.
                    TxtBc.Tag = Brdata.Brid
                End If
            End If
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        Try
            ' Totals are recalculated first, so the zero-total check below reads a current
            ' LblTotal.
            Call Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' For a new voucher with a zero total and no account in the first grid row there is
            ' nothing to save, so focus returns to the voucher number without a message.
            If Editing = False And Val(Me.LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then Txtvou.Focus() : Exit Sub
            If m_Backdays <> 0 Then
                ' The accepted dates span m_Backdays days ending at m_Date. With m_Backdays = 3
                ' and m_Date on the 10th, the lower bound is the 10th minus 2 days, so the 8th to
                ' the 10th pass. The yyyyMMdd strings sort in date order, so string comparison
                ' works, and m_Backdays = 0 skips the check.
                If VB.Format(dtpdt.Value, "yyyyMMdd") < VB.Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or VB.Format(dtpdt.Value, "yyyyMMdd") > VB.Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : Exit Sub
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            Dim J As Integer
            ' Each grid row that has an account code needs a branch. Rows without a code are
            ' ignored here, as they are in SaveData.
            For J = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(J, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(J, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(J, "Sn"))) : Exit Sub
                    End If
                End If
            Next
            ' Save stays disabled while saving, which blocks a second click. It is restored to
            ' m_ContraRight on failure or on an exception.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_ContraRight : Exit Sub
            Call ClearAll()
            Txtvou.Focus()
        Catch
            ' Exceptions rethrown by SaveData end here as a message box.
            MsgBox(Err.Description)
            CmdSave.Enabled = m_ContraRight
        End Try
    End Sub

    Private Function SaveData() As Boolean
        Try
            Dim SWDet As New StringWriter
            Dim SpDt1 As New DataTable
            Dim SWVou As New StringWriter
            ' SpDt is rebuilt on every save so its columns are not added twice. Every column is a
            ' string because the table is only used to produce XML.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_bc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_amt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_brid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chn", GetType(String)))       'Cheque No 
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(String)))      'Cheque Date

            Dim I As Integer
            ' Rows with a blank account code are skipped, but le_sn still uses the grid index plus
            ' one. If only rows 0 and 2 are filled, they get serial numbers 1 and 3.
            For I = 0 To GridView2.DataRowCount - 1
                If VB.Len(VB.Trim(RnullS(GridView2.GetRowCellValue(I, "AcCode")))) <> 0 Then
                    ' A DBNull ClDate falls back to the voucher date. The header cheque number and
                    ' cheque date are copied into every detail row.
                    SpDt.Rows.Add(I + 1, UCase(RnullS(GridView2.GetRowCellValue(I, "AcCode"))),
                        RnullS(GridView2.GetRowCellValue(I, "Description")),
                        UCase(RnullS(GridView2.GetRowCellValue(I, "Branch"))),
                        RnullS(GridView2.GetRowCellValue(I, "RefNo")),
                        rnull(GridView2.GetRowCellValue(I, "CrAmount")),
                        RnullS(GridView2.GetRowCellValue(I, "Remark")),
                        IIf(IsDBNull(GridView2.GetRowCellValue(I, "ClDate")), VB.Format(dtpdt.Value, "yyyy-MM-dd"), VB.Format(Rnulld(GridView2.GetRowCellValue(I, "ClDate")), "yyyy-MM-dd")),
                        RnullS(GridView2.GetRowCellValue(I, "Flg")),
                        RnullS(GridView2.GetRowCellValue(I, "PCentre")),
                        RnullS(GridView2.GetRowCellValue(I, "Name")),
                        RnullS(GridView2.GetRowCellValue(I, "Untyp")),
                        RnullS(GridView2.GetRowCellValue(I, "Rc")),
                        rnull(GridView2.GetRowCellValue(I, "Acid")),
                        rnull(GridView2.GetRowCellValue(I, "Prid")),
                        rnull(GridView2.GetRowCellValue(I, "Brid")),
                        Trim(TxtChn.Text),
                        VB.Format(DtpChdt.Value, "yyyy-MM-dd"))
                End If

            Next
            ' DataTable.WriteXml needs a table name, and "Table" becomes the element name of each
            ' row in the XML.
            SpDt.TableName = "Table"
            SpDt.WriteXml(SWDet)

            Dim SWdel As New System.IO.StringWriter

            If VB.Len(VB.Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Function
            If VB.Len(VB.Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Function

            ' The total is recalculated again so that LeAmt matches the rows just written to XML.
            Call Calc_Total()

            RctData.Accod = UCase(Trim(TxtCode.Text)) : RctData.Acid = Val(TxtCode.Tag) : RctData.LeAmt = Val(LblTotal.Text) : RctData.Remark = Trim(TxtRem.Text)
            ' VouExists sets editdata to 1 or 0. Only when the voucher does not exist are LeCldt
            ' set to the voucher date and Leflg cleared; otherwise both keep their earlier values.
            If RctData.VouExists = True Then RctData.editdata = 1
            If RctData.VouExists = False Then RctData.editdata = 0 : RctData.LeCldt = VB.Format(dtpdt.Value, "yyyy-MM-dd") : RctData.Leflg = ""
            RctData.Brcod = UCase(Trim(TxtBc.Text)) : RctData.Brid = Val(TxtBc.Tag) : RctData.Nar = Trim(TxtNar.Text)
            ' The header reference number, code and id are taken from grid row 0, whether or not
            ' that row is filled.
            RctData.Ledt = VB.Format(dtpdt.Value, "yyyy-MM-dd") : RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(0, "RefNo"))) : RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode"))) : RctData.Opcid = RnullS(GridView2.GetRowCellValue(0, "Acid"))
            RctData.Lechdt = VB.Format(DtpChdt.Value, "yyyy-MM-dd") : RctData.Lechn = Trim(TxtChn.Text)
            ' Det holds the detail XML, and it is passed to AddCONTRAVou both inside RctData and
            ' as its own argument.
            RctData.Vouno = Val(Txtvou.Text) : RctData.Det = SWDet.ToString

            ' The Boolean returned here is the success flag that CmdSave_Click tests before
            ' clearing the form.
            Return RctDataFn.AddCONTRAVou(RctData, RctData.Det, DbService1)

        Catch
            ' Errors are passed on, so the caller shows them and stops after a failed save.
            Throw
        End Try
    End Function
End Class
End Namespace
