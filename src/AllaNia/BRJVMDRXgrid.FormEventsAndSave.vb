' Runs the entry form for a debit journal voucher. Load sets the service URL and the branch, then
' validates it. The Validating handlers look up branch and account codes through DbService1, fill
' the name labels and store the ids in each box's Tag. The save button checks the input and calls
' SaveData, which turns the grid rows into an XML detail table, fills RctData's header and hands
' both to RctDataFn.AddMJVDEBITVou. The ids that SaveData reads from TxtBc.Tag and TxtCode.Tag are
' only current once the matching Validating handler has run.
Imports DevExpress.XtraEditors

Namespace allaNia
Partial Public Class BRJVMDRXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each time the form gets focus, it is taken out of the minimized or maximized state.
    ''' </summary>
    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' With AutoValidate off, the form can still close when a Validating handler would
            ' cancel, for example on a blank account code.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch ex As Exception
        End Try


    End Sub

    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter is left to buttons, DataGridView, DevExpress mask text boxes and
                ' GridControl2 so they can use it. Anywhere else it is turned into Tab to move
                ' focus on.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl2" Then
                    Return
                End If
                SendKeys.Send("{tab}")
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced here, so it never reaches the focused control.
        If CStr(e.KeyChar) = ";" Then
            e.KeyChar = ""
        End If


    End Sub

    ''' <summary>
    ''' DbService1.Url is set before the branch lookups below, which go through that service.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            CmdSave.Enabled = m_MJvDrRight
            DbService1.Url = m_URL

            TxtBc.Text = m_DefaultBranch
            LblBc.Text = "" : TxtCode.Text = "" : LblCabank.Text = ""


            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True : TxtBc.Visible = True : LblBr.Visible = True
                ' A non-zero length counts as True here. A fixed branch code locks the box to that
                ' branch and shows its name.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True : TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1) : LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Called with Nothing for e so that LblBc and TxtBc.Tag are filled at load. A blank or
            ' unknown branch then fails on e.Cancel, and the handler's Catch absorbs that.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid() : ClearFlex()
        Catch : End Try

    End Sub

    ''' <summary>
    ''' Fills the combo with the names of files in the Reports folder under the startup path that
    ''' match pattern Fl, with the folder prefix cut off. Example: C:\App\Reports\jv.rpt gives PLEN
    ''' 21 and fno 15, so Mid(file, 16, 6) adds "jv.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As System.Windows.Forms.ComboBox, ByVal Fl As String)
        Dim fno As Integer, PLEN As Integer, Strings() As String
        Strings = System.IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        Dim file As String
        For Each file In Strings
            If System.IO.File.Exists(file) Then
                PLEN = Len(file) : fno = Len(Application.StartupPath & "\Reports\") : Ctl.Items.Add(Mid(file, fno + 1, PLEN - fno))
            End If
        Next file
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            ' F3 hands this box to m_SrchAcmas.
            If e.KeyCode = Windows.Forms.Keys.F3 Then m_SrchAcmas(TxtCode, "")
        Catch ex As Exception : End Try
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' When focus is moving to an exit or close button, validation is skipped so the user
            ' can leave with bad input.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Not Acdata.AcExists Then e.Cancel = True : Exit Sub
            LblCabank.Text = Acdata.Acnm
            ' The account id kept in Tag is read back by SaveData as RctData.Acid.
            TxtCode.Tag = Acdata.Acid
            If ChkBalanc.Checked Then
                ' The balance is fetched only while ChkBalanc is ticked, as of the date in dtpdt
                ' and for the branch in TxtBc.
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "<service-user>", "<service-password>")
                ' The sign is shown as a suffix. For example, Clb = -1500 shows the formatted 1500
                ' followed by " Cr", while zero or a positive value shows " Dr".
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch ex As Exception
            ' e is Nothing when this handler is called directly rather than by the framework.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.F3 Then m_SrchBranch(TxtBc, "")
        Catch ex As Exception : End Try
    End Sub

    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then e.Cancel = True : Exit Sub
            ' The branch id in Tag becomes RctData.Brid in SaveData.
            LblBc.Text = Brdata.Brnm : TxtBc.Tag = Brdata.Brid
        Catch ex As Exception
            If e IsNot Nothing Then e.Cancel = True
        End Try

    End Sub

    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Totals are recomputed first so that LblTotal is current for the empty-voucher check.
            Call Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' A new voucher with a zero total and an empty first row just returns focus to the
            ' voucher number, without a message.
            If Not Editing And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus() : Exit Sub
            End If
            ' When m_Backdays is non-zero, the date must fall between m_Date minus (m_Backdays -
            ' 1) days and m_Date; for example, 3 allows two days back. The yyyyMMdd strings
            ' compare in date order.
            If Not (m_Backdays = 0) AndAlso (Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd")) Then
                MsgBox("Date out of range") : Exit Sub
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub

            ' Every grid row that has an account code must also have a branch.
            For Ro As Integer = 0 To GridView2.DataRowCount - 1
                If ((Trim(RnullS(GridView2.GetRowCellValue(Ro, "AcCode"))) <> "")) Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(Ro, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(Ro, "Sn"))) : Exit Sub
                    End If
                End If
            Next Ro

            ' Save stays disabled while saving, which blocks a second click. On failure it goes
            ' back to the user's right; on success the form is cleared.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MJvDrRight : Exit Sub
            ClearAll() : Txtvou.Focus()
        Catch
            ' Reached when SaveData rethrows, so Save is enabled again.
            CmdSave.Enabled = m_MJvDrRight
        End Try
    End Sub

    ''' <summary>
    ''' Returns False on the early exits below; otherwise it returns the service call's result.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try

            Dim StringWriter As New IO.StringWriter
            Dim tmpDt As New DataTable
            Dim strwr As New IO.StringWriter

            ' The column order must match the positional values given to Rows.Add below, so adding
            ' or moving a column means changing both places.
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
            SpDt.Columns.Add(New DataColumn("le_chn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(String)))
            For Ro As Integer = 0 To GridView2.DataRowCount - 1
                ' Rows with a blank code are skipped, but le_sn uses Ro + 1 so each serial keeps
                ' its grid position. For example, filled rows 0 and 2 are saved as 1 and 3.
                If Len(Trim(RnullS(GridView2.GetRowCellValue(Ro, "AcCode")))) <> 0 Then
                    ' A blank ClDate falls back to the voucher date. The cheque number and date
                    ' from the header are repeated on every detail row.
                    SpDt.Rows.Add((Ro + 1), UCase(RnullS(GridView2.GetRowCellValue(Ro, "AcCode"))), RnullS(GridView2.GetRowCellValue(Ro, "Description")), UCase(RnullS(GridView2.GetRowCellValue(Ro, "Branch"))), RnullS(GridView2.GetRowCellValue(Ro, "RefNo")), rnull(GridView2.GetRowCellValue(Ro, "DrAmount")),
                                  RnullS(GridView2.GetRowCellValue(Ro, "Remark")), IIf(IsDBNull(GridView2.GetRowCellValue(Ro, "ClDate")), Format(dtpdt.Value, "yyyy-MM-dd"), Format(Rnulld(GridView2.GetRowCellValue(Ro, "ClDate")), "yyyy-MM-dd")), RnullS(GridView2.GetRowCellValue(Ro, "Flg")), RnullS(GridView2.GetRowCellValue(Ro, "PCentre")), RnullS(GridView2.GetRowCellValue(Ro, "Name")), RnullS(GridView2.GetRowCellValue(Ro, "Untyp")), RnullS(GridView2.GetRowCellValue(Ro, "Rc")),
                                  rnull(GridView2.GetRowCellValue(Ro, "Acid")), rnull(GridView2.GetRowCellValue(Ro, "Prid")), rnull(GridView2.GetRowCellValue(Ro, "Brid")), Trim(TxtChn.Text), Format(DtpChdt.Value, "yyyy-MM-dd"))
                End If
            Next Ro
            ' The table name becomes the element name for each row in the XML written below.
            SpDt.TableName = "Table"
            SpDt.WriteXml(StringWriter)
            Dim Sw As New IO.StringWriter
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Function
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Function
            Call Calc_Total()

            ' Val on a Tag that was never set gives 0.
            RctData.Accod = UCase(Trim(TxtCode.Text)) : RctData.Acid = Val(TxtCode.Tag) : RctData.LeAmt = Val(LblTotal.Text) : RctData.Remark = Trim(TxtRem.Text)

            ' VouExists decides between an update (editdata 1) and an insert (0). An insert also
            ' sets the cleared date to the voucher date and blanks the flag.
            If RctData.VouExists Then
                RctData.editdata = 1 '1=Update
            Else
                RctData.editdata = 0 : RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd") : RctData.Leflg = ""
            End If

            RctData.Brcod = UCase(Trim(TxtBc.Text)) : RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            ' The header's reference number, the opposite account code and its id are all taken
            ' from grid row 0.
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd") : RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(0, "RefNo"))) : RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode"))) : RctData.Opcid = RnullS(GridView2.GetRowCellValue(0, "Acid"))
            RctData.Lechdt = (Format(DtpChdt.Value, "yyyy-MM-dd"))

            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            ' The XML detail is passed twice: inside RctData and as a separate argument.
            RctData.Det = StringWriter.ToString

            Return RctDataFn.AddMJVDEBITVou(RctData, RctData.Det, DbService1)

        Catch ex As Exception
            ' The error is shown and then rethrown, so CmdSave_Click's Catch enables Save again.
            MsgBox(Err.Description)
            Throw
        End Try
    End Function

End Class
End Namespace
