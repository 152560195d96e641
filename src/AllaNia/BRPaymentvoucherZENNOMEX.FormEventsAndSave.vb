' Runs the payment voucher form from load to save. On load it applies the save right, the service
' Url, the branch and the default cash code, then validates the branch and clears the collection
' grid. Validating the branch and cash/bank code boxes looks each value up through DbService1 and
' keeps the found id in the box's Tag, which SaveData reads later. On save, CmdSave_Click checks
' the header, the date window and the grid rows. SaveData then packs the grid into XML, fills
' RctData and passes both to the service, and the form is cleared only when the service reports
' success.
Imports System.ComponentModel
Imports System.IO

Namespace allaNia
Partial Public Class BRPaymentvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the window back to normal size whenever the form becomes active, so it never stays
    ''' minimized or maximized.
    ''' </summary>
    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Validation is turned off before closing so the Validating handlers of TxtCode and
            ' TxtBc cannot cancel the close when a box is blank or invalid.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab so focus moves to the next control. On buttons and grids, Enter
    ''' keeps its own meaning, such as clicking or grid editing.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Replacing the character with NullChar discards any typed semicolon.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub


    ''' <summary>
    ''' Order matters here. The service Url is set before any lookup, and the default branch is
    ''' filled before the branch-accounting block may replace it. TxtBc_Validating runs last with e
    ''' as Nothing, so on a blank or unknown branch its e.Cancel line throws and is caught, which
    ''' leaves LblBc empty and the Tag unset instead of holding focus.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            CmdSave.Enabled = m_MRvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = m_Sysc.CashCode
            LblCabank.Text = ""

            ' With branch accounting on, a non-blank m_BranchCode locks the box to that branch and
            ' shows its name. A non-blank m_UserBranch also disables the box.
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True

                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then
                    TxtBc.Enabled = False
                End If
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            TxtBc_Validating(Me, Nothing)
            ClearColgrid()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fills Ctl with the names of files in the Reports folder under the startup path that match
    ''' the pattern Fl, with the folder prefix cut off. For example, with startup path C:\App the
    ''' prefix "C:\App\Reports\" is 15 characters, so "C:\App\Reports\Pv.rpt" (21 characters) gives
    ''' Mid from 16 for 6, which is "Pv.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim FlName() As String
        Dim FN As String
        Dim PrvStr As Integer
        Dim Lena As Integer

        FlName = System.IO.Directory.GetFiles(Application.StartupPath + "\Reports", Fl)
        Ctl.Items.Clear()
        For Each FN In FlName
            If System.IO.File.Exists(FN) Then
                Lena = Len(FN)
                PrvStr = Len(Application.StartupPath + "\Reports\")
                Ctl.Items.Add(Mid(FN, PrvStr + 1, Lena - PrvStr))
            End If
        Next
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            ' F3 opens the account search limited to ac_untyp CA or BA. These are the same two
            ' types that TxtCode_Validating accepts.
            If e.KeyCode = Keys.F3 Then
                m_SrchAcmas(TxtCode, "(ac_untyp='CA' or ac_untyp='BA')")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving to the exit or close buttons skips all checks, so the user can leave with a
            ' blank or unknown code.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            End If

            ' Only cash or bank type accounts pass. Any other type cancels, which keeps focus in
            ' the box.
            If Not (Acdata.AcUntyp = "CA" Or Acdata.AcUntyp = "BA") Then
                e.Cancel = True
                Exit Sub
            End If

            LblCabank.Text = Acdata.Acnm
            ' Tag keeps the account id; SaveData turns it into RctData.Acid with Val.
            TxtCode.Tag = Acdata.Acid
            ' The balance is fetched only when ChkBalanc is ticked, as at the voucher date and
            ' branch. The sign picks the side: a Clb of -2500 shows 2500 formatted to m_IDecpos
            ' decimals plus " Cr", while zero or a positive value shows " Dr".
            If ChkBalanc.Checked = True Then
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format$(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch
            ' e is Nothing when this runs from the load handler, so the cancel is set only for a
            ' real validation event.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            ' As with the code box, leaving for the exit or close buttons skips the branch checks.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            ' The branch id kept in Tag becomes RctData.Brid on save.
            TxtBc.Tag = Brdata.Brid
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' The total is recalculated first so that the empty-voucher test below reads a current
            ' LblTotal.
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If

            ' A new voucher with a zero total and no code in the first grid row is treated as
            ' nothing to save. Focus goes back to the voucher number with no message.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' When m_Backdays is set, the date must fall within the last m_Backdays days
                ' ending at m_Date, both ends included. For example, m_Backdays 3 and m_Date 10
                ' March allow 8 to 10 March. The yyyyMMdd strings compare in the same order as the
                ' dates.
                If Format$(dtpdt.Value, "yyyyMMdd") < Format$(DateAdd(DateInterval.Day, ((m_Backdays - 1) * -1), m_Date), "yyyyMMdd") Or Format$(dtpdt.Value, "yyyyMMdd") > Format$(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If

            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            Dim I As Integer
            ' Every grid row with a code in column 1 needs a branch code in column 3. The message
            ' names the row by its column 2 text.
            For I = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 3)))) = 0 Then
                        MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.TextMatrix(I, 2)))
                        Exit Sub
                    End If
                End If
            Next
            ' The button is disabled while saving so a second click cannot resend the voucher. It
            ' is re-enabled from m_MRvRight on failure or exception.
            CmdSave.Enabled = False
            ' SaveData reports its errors and passes them on, and answers False when the service did not save, so ClearAll runs only after a successful save.
            If Not SaveData() Then CmdSave.Enabled = m_MRvRight : Exit Sub
            ClearAll()

            Txtvou.Focus()
        Catch
            CmdSave.Enabled = m_MRvRight
        End Try
    End Sub


    ''' <summary>
    ''' Builds SpDt with le_sn plus one string column for each of grid columns 1 to 18, in the same
    ''' order that Rows.Add fills them. It returns the service result, and the two early Exit
    ''' Function paths return the default False.
    ''' </summary>
    Private Function SaveData() As Boolean

        Try
            Dim Wr As StringWriter = New StringWriter()
            Dim DtNw As New DataTable
            Dim sw As System.IO.StringWriter = New IO.StringWriter
            Dim I As Integer
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_bc", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_dramt", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_cramt", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_brid", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_chn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(System.String)))


            ' Rows with a blank column 1 are skipped, but le_sn keeps the grid row index I. So if
            ' rows 1 and 3 are filled, le_sn is 1 and 3. Code and branch are upper-cased; columns
            ' 5, 6, 14, 15 and 16 go through rnull and the rest through RnullS.
            For I = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    SpDt.Rows.Add(I, UCase(RnullS(KtFlex1.TextMatrix(I, 1))), RnullS(KtFlex1.TextMatrix(I, 2)), UCase(RnullS(KtFlex1.TextMatrix(I, 3))), RnullS(KtFlex1.TextMatrix(I, 4)), rnull(KtFlex1.TextMatrix(I, 5)), rnull(KtFlex1.TextMatrix(I, 6)), RnullS(KtFlex1.TextMatrix(I, 7)), RnullS(KtFlex1.TextMatrix(I, 8)), RnullS(KtFlex1.TextMatrix(I, 9)), RnullS(KtFlex1.TextMatrix(I, 10)), RnullS(KtFlex1.TextMatrix(I, 11)), RnullS(KtFlex1.TextMatrix(I, 12)), RnullS(KtFlex1.TextMatrix(I, 13)), rnull(KtFlex1.TextMatrix(I, 14)), rnull(KtFlex1.TextMatrix(I, 15)), rnull(KtFlex1.TextMatrix(I, 16)), RnullS(KtFlex1.TextMatrix(I, 17)), RnullS(KtFlex1.TextMatrix(I, 18)))
                End If
            Next
            ' The table name is set before WriteXml, because it becomes the element name of each
            ' row in the XML.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Wr)

            Dim Xo As New StringWriter()
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If

            Calc_Total()

            RctData.Accod = UCase(Trim(TxtCode.Text))
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' VouExists picks the mode: editdata 1 for an existing voucher, 0 for a new one. Only
            ' new vouchers get LeCldt from the voucher date and a cleared Leflg.
            If RctData.VouExists = True Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = CDate(Format$(Me.dtpdt.Value, "yyyy-MM-dd"))
                RctData.Leflg = ""
            End If
            RctData.Brcod = UCase(Trim(TxtBc.Text))
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = CDate(Format$(Me.dtpdt.Value, "yyyy-MM-dd"))
            ' Lern, Leopc and Opcid are taken from the first grid row (columns 4, 1 and 14), not
            ' from the header controls.
            RctData.Lern = Trim(RnullS(KtFlex1.TextMatrix(1, 4)))
            If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 8)))) = 0 Then
                RctData.Lechdt = CDate(Format$(Me.dtpdt.Value, "yyyy-MM-dd"))
            Else
                RctData.Lechdt = CDate(Trim(RnullS(KtFlex1.TextMatrix(1, 8))))
            End If
            RctData.Leopc = Trim(RnullS(KtFlex1.TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 14))
            RctData.Lechdt = CDate(Format$(Me.DtpChdt.Value, "yyyy-MM-dd"))
            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Wr.ToString()
            RctData.Rc = Trim(TxtRc.Text)
            RctData.LeAmt = Val(TxtAmt.Text)

            ' The row XML travels both inside RctData.Det and as its own argument, and the
            ' service's Boolean reply becomes SaveData's result.
            Return RctDataFn.AddMPAYVouZENNOMEX(RctData, RctData.Det, DbService1)


        Catch ex As Exception
            ' The error is shown, then rethrown so CmdSave_Click's Catch turns the save button
            ' back on.
            MsgBox(Err.Description)
            Throw
        End Try
    End Function

End Class
End Namespace
