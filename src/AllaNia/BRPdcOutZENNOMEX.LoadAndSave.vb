' Handles loading, Enter-key navigation, field checks and saving for a voucher form whose lines
' sit in the grid KtFlex1. Load sets up the branch box from module-level settings and then runs
' the branch check directly. The code and branch Validating handlers look records up through
' DbService1 and store the resolved ids in each text box's Tag. CmdSave_Click checks the header,
' the date window and the grid rows before calling SaveData. SaveData packs each grid row with a
' non-blank column 1 into an XML table, reads the Tag ids with Val, and sends everything through
' RctDataFn.AddPDCOUTVouZENNOMEX.
Imports System.IO
Imports System.ComponentModel
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports AxProject1
Namespace allaNia
Partial Public Class BRPdcOutZENNOMEX
    Inherits System.Windows.Forms.Form

    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Whenever the form gains focus it is put back to a normal window, undoing any minimised
        ' or maximised state.
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' With auto-validation off, the form can close even while a control holds input that
            ' its Validating handler would reject by setting Cancel.
            Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
            e.Cancel = False

        Catch

        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter is left alone on buttons and grids, where it has its own meaning.
                ' Everywhere else it becomes a Tab below, moving focus to the next control.
                If TypeOf (Me.ActiveControl) Is System.Windows.Forms.Button Or TypeOf (Me.ActiveControl) Is System.Windows.Forms.DataGridView Or TypeOf (Me.ActiveControl) Is DataGrid Then
                    Exit Sub
                End If
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If CStr(e.KeyChar) = ";" Then
            ' Replacing the character with NullChar drops the keystroke, so a typed semicolon
            ' never reaches the text.
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub
    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            ' The save button follows the m_MRvRight flag here and again whenever a save fails.
            CmdSave.Enabled = m_MRvRight
            ' The service URL must be set before any lookup below, because every lookup in this
            ' form goes through DbService1.
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""
            If m_Sysc.BranchAccounting Then

                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' A non-blank m_BranchCode fixes the branch: the box becomes read-only, drops out
                ' of tab order and shows the branch name at once.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then

                    ' When m_UserBranch is set, the branch box is disabled outright instead of
                    ' only read-only.
                    TxtBc.Enabled = False
                End If
            Else
                TxtBc.Text = m_DefaultBranch

            End If
            ' The handler is called with Nothing for e so the branch name and Tag id are filled at
            ' startup. If the branch is blank or unknown, setting e.Cancel throws, the handler's
            ' own empty Catch absorbs it, and loading still reaches ClearColgrid.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid()
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Fills the combo with the bare names of files in the Reports folder under the startup path
    ''' that match pattern Fl. There is no Try here, so a missing folder raises an exception from
    ''' Directory.GetFiles into the caller.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim _F1 As String
        Dim _f As String
        Dim _f1len As Integer
        Dim _pathlen As Integer
        Dim _filenm As String
        _f = Application.StartupPath
        _F1 = "Reports"
        Dim Fll() As String = Directory.GetFiles(_f & "\" & _F1, Fl)
        Ctl.Items.Clear()
        For Each FL1 As String In Fll
            If File.Exists(FL1) Then
                _f1len = Len(FL1)
                _pathlen = Len(_f & "\" & _F1 & "\")
                ' Mid cuts off the folder prefix. For example, with a 15-character prefix and a
                ' 20-character full path, it takes 5 characters from position 16, which is the
                ' file name.
                _filenm = Mid(FL1, _pathlen + 1, _f1len - _pathlen)
                Ctl.Items.Add(_filenm)
            End If
        Next

    End Sub
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the lookup for the account code box.
                m_SrchPDCOUTSET(TxtCode, "")
            End If
        Catch
        End Try
    End Sub
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving to the exit or close button skips validation, so the user can leave with an
            ' empty or bad code.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If

            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            AcdataFn.GetAcmas(Trim((TxtCode.Text)), Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            ' Only accounts whose Actyp is "1" are accepted; any other type keeps focus in the
            ' box.
            If Acdata.Actyp <> "1" Then
                e.Cancel = True
                Exit Sub
            End If
            LblCabank.Text = Acdata.Acnm
            ' The account id kept in Tag is what SaveData later reads with Val as RctData.Acid.
            TxtCode.Tag = Acdata.Acid
            KtFlex1.Refresh()
            If ChkBalanc.Checked Then
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "Galnerel_Kluster", "YOUR_DB_PASSWORD")
                ' The sign becomes a suffix on the absolute balance. For example, Clb = -250 shows
                ' the formatted 250 followed by " Cr", and a positive or zero balance gets " Dr".
                LblCashbal.Text = Trim(TransformN(Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch
            ' e may be Nothing when the handler is called directly, so Cancel is set only when
            ' there are event args.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then

                ' F3 opens the branch lookup for the branch box.
                m_SrchBranch(TxtBc, "")
            End If

        Catch
        End Try

    End Sub

    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If

            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub

            End If
            BrdataFn.GetBrmas(Trim((TxtBc.Text)), Brdata, DbService1)
            ' An unknown branch keeps focus. On success, Tag holds the branch id that SaveData
            ' sends as Brid.
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid

        Catch

        End Try
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Totals are recomputed first so the LblTotal check below sees the current grid.
            Calc_Total()

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' A new voucher with a zero total and an empty first grid code is not saved. Focus
            ' just returns to the voucher number, with no message.
            If Not Editing And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' The allowed range runs from m_Date minus (m_Backdays - 1) days up to m_Date. For
                ' example, m_Backdays = 3 allows the date two days before m_Date through m_Date
                ' itself. The yyyyMMdd strings compare in date order.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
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

            ' Every grid row with a code in column 1 needs a branch in column 3. The message names
            ' the row by column 2.
            For lnIx As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(lnIx, 1)))) <> 0 Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(lnIx, 3)))) = 0 Then

                        MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.TextMatrix(lnIx, 2)))
                        Exit Sub
                    End If
                End If
            Next lnIx
            ' The button is disabled during the save so it cannot be pressed twice, and is
            ' restored from m_MRvRight on failure or exception.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MRvRight : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch
            CmdSave.Enabled = m_MRvRight
        End Try

    End Sub
    ''' <summary>
    ''' Returns whatever the service call returns. After a blank-field message it exits early,
    ''' leaving the Boolean at its default of False.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim Detxr5 As New StringWriter()
            Dim dt As New DataTable()
            Dim xsr As New StringWriter()
            ' The table is rebuilt on each save. Its 19 columns must stay in the same order as the
            ' positional values passed to Rows.Add below.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_bc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_dramt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cramt", GetType(String)))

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
            For lnix As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(lnix, 1)))) <> 0 Then
                    ' le_sn takes the grid row index, so skipped blank rows leave gaps (rows 1 and
                    ' 3 filled give 1 and 3). Columns 5, 6, 14, 15 and 16 go through rnull; the
                    ' rest go through RnullS.
                    SpDt.Rows.Add(lnix, RnullS(KtFlex1.TextMatrix(lnix, 1)), RnullS(KtFlex1.TextMatrix(lnix, 2)), RnullS(KtFlex1.TextMatrix(lnix, 3)), RnullS(KtFlex1.TextMatrix(lnix, 4)), _
                                  rnull(KtFlex1.TextMatrix(lnix, 5)), _
                                  rnull(KtFlex1.TextMatrix(lnix, 6)), _
                                  RnullS(KtFlex1.TextMatrix(lnix, 7)), RnullS(KtFlex1.TextMatrix(lnix, 8)), RnullS(KtFlex1.TextMatrix(lnix, 9)), _
                                  RnullS(KtFlex1.TextMatrix(lnix, 10)), RnullS(KtFlex1.TextMatrix(lnix, 11)), _
                                  RnullS(KtFlex1.TextMatrix(lnix, 12)), RnullS(KtFlex1.TextMatrix(lnix, 13)), _
                                  rnull(KtFlex1.TextMatrix(lnix, 14)), _
                                  rnull(KtFlex1.TextMatrix(lnix, 15)), _
                                  rnull(KtFlex1.TextMatrix(lnix, 16)), _
                                  RnullS(KtFlex1.TextMatrix(lnix, 17)), RnullS(KtFlex1.TextMatrix(lnix, 18)))

                End If
            Next lnix

            ' The TableName becomes the element name of each row in the XML string that is sent as
            ' RctData.Det.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Detxr5)
            Dim srf3 As New StringWriter()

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

            ' Only a new voucher gets LeCldt and a cleared Leflg; an existing one keeps its stored
            ' values and is marked with editdata = 1.
            If RctData.VouExists Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
            End If

            RctData.Brcod = UCase(Trim(TxtBc.Text))
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            RctData.Lern = Trim(RnullS(KtFlex1.TextMatrix(1, 4)))
            ' The first grid row's column 8 or the voucher date is used here, but Lechdt is
            ' assigned again from DtpChdt below, and that later value is the one sent.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 8)))) = 0 Then
                RctData.Lechdt = Format(dtpdt.Value, "yyyy-MM-dd")
            Else
                RctData.Lechdt = Trim(RnullS(KtFlex1.TextMatrix(1, 8)))
            End If

            RctData.Leopc = Trim(RnullS(KtFlex1.TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 14))

            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Detxr5.ToString()
            RctData.Rc = Trim(TxtRc.Text)
            ' LeAmt ends as TxtAmt's value, replacing the grid total assigned from LblTotal above.
            RctData.LeAmt = Val(TxtAmt.Text)
            Return RctDataFn.AddPDCOUTVouZENNOMEX(RctData, RctData.Det, DbService1)
        Catch ex As Exception
            ' The error is shown and then rethrown, so CmdSave_Click's Catch runs and restores the
            ' save button.
            MsgBox(Err.Description)
            Throw


        End Try
    End Function


End Class
End Namespace
