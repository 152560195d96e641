' Receipt-voucher entry form covering the header (branch, cash or bank account, dates, cheque
' details) and a grid of contra lines in KtFlex1. Load sets the web-service URL and defaults, then
' runs the branch check once. The Validating handlers look up the branch and account through
' DbService1, show their names, and keep their ids in each text box's Tag. CmdSave_Click checks
' the entries and calls SaveData. SaveData writes the non-blank grid rows as XML, fills RctData
' from the header and those Tags, and passes both to RctDataFn.AddMRCTVouZENNOMEX.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel

Namespace allaNia
Partial Public Class BRReceiptvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

    Private Sub BRReceiptvoucher_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The form returns to Normal size each time it is activated, for example after being
        ' minimized.
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' With validation off, a pending Validating handler that sets e.Cancel cannot keep the
            ' form from closing.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter acts as Tab, moving to the next control, except on buttons and grids,
                ' where Enter keeps its own meaning.
                If TypeOf (Me.ActiveControl) Is Button Or TypeOf (Me.ActiveControl) Is DataGridView Or TypeOf (Me.ActiveControl) Is DataGrid Then
                    Exit Sub
                Else
                    SendKeys.Send("{tab}")
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' A semicolon typed while the form handles the key press is thrown away, so it never
        ' reaches a field.
        If CStr(e.KeyChar) = ";" Then e.KeyChar = ""
    End Sub

    Private Sub AccMas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            CmdSave.Enabled = m_MRvRight

            ' The service URL must be set before the branch and account lookups below use
            ' DbService1.
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = m_Sysc.CashCode
            LblCabank.Text = ""

            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' Under branch accounting, a non-blank m_BranchCode fixes the branch: the box
                ' becomes read-only, shows that code and name, and is skipped by Tab.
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

            ' The handler runs here with e as Nothing. Any path that sets e.Cancel raises an
            ' exception, and the handler's Catch skips the cancel because e is Nothing. So the
            ' load only fills LblBc and TxtBc.Tag when the branch is valid.
            Call TxtBc_Validating(Me, Nothing)
            ClearColgrid()
        Catch
        End Try
    End Sub

    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)


        ' Lists report files matching pattern Fl and adds their names without the folder. With a
        ' startup path of C:\App, the prefix C:\App\Reports\ is 15 characters, so
        ' C:\App\Reports\a.rpt (20 characters) gives Mid(F, 16, 5) = "a.rpt".
        Dim DirList() As String = System.IO.Directory.GetFiles(Application.StartupPath + "\Reports", Fl)
        Ctl.Items.Clear()
        Dim F As String
        Dim LenFls As Integer
        Dim LenAppPath As Integer

        For Each F In DirList
            If File.Exists(F) Then
                LenFls = Len(F)
                LenAppPath = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(F, LenAppPath + 1, LenFls - LenAppPath))
            End If
        Next
    End Sub

    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the account search, limited to account types CA and BA, which are the
                ' same two types the Validating handler accepts.
                ModuleSrch.m_SrchAcmas(TxtCode, "(ac_untyp='CA' or ac_untyp='BA')")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtCode_Validating(sender As Object, e As CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Focus already moving to Exit or the header Close button skips validation, so the
            ' user can leave with an empty or invalid code.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub

            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            Else

                ' Only cash (CA) or bank (BA) accounts are accepted as the receiving account. Any
                ' other type keeps focus in the box.
                If Acdata.AcUntyp <> "CA" And Acdata.AcUntyp <> "BA" Then
                    e.Cancel = True
                    Exit Sub
                End If
                LblCabank.Text = Acdata.Acnm
                ' The Tag holds the account id that SaveData later reads with Val into
                ' RctData.Acid.
                TxtCode.Tag = Acdata.Acid

                If ChkBalanc.Checked = True Then
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "<db-user>", "<db-password>")
                    ' The balance's absolute value is formatted and given a suffix. A value of
                    ' -250 shows the formatted 250 with " Cr", and 0 or more shows " Dr".
                    LblCashbal.Text = (Trim(TransformN((System.Math.Abs(Clb)), 13, m_IDecpos, True, ""))) + IIf(Clb < 0, " Cr", " Dr")
                End If
            End If
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub


    Private Sub TxtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ModuleSrch.m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtBc_Validating(sender As Object, e As CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub

            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblBc.Text = Brdata.Brnm
                ' The Tag holds the branch id that SaveData reads into RctData.Brid.
                TxtBc.Tag = Brdata.Brid
            End If
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        Try
            Dim i, k As Integer
            Calc_Total()

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If

            ' A new voucher with a zero total and no code in the first grid row is not saved;
            ' focus goes back to the voucher number instead.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If

            If m_Backdays <> 0 Then
                ' Dates are compared as yyyyMMdd strings, which sort in date order. With
                ' m_Backdays = 3 and m_Date on the 10th, the lower bound is 10 - (3 - 1) = the
                ' 8th, so only the 8th through the 10th pass.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") _
                Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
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

            ' Each grid row that has a code in column 1 needs a branch code in column 3. The
            ' message names the row by its column 2 text.
            For k = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(k, 1)))) <> 0 Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(k, 3)))) = 0 Then
                        MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.TextMatrix(k, 2)))
                        Exit Sub
                    End If
                End If
            Next k

            ' Save stays disabled during the save so it cannot be started twice. It is enabled
            ' again only if the save fails or throws; after a success the form is cleared.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MRvRightZENNOMEX : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch
            CmdSave.Enabled = m_MRvRightZENNOMEX
        End Try
    End Sub

    Private Function SaveData() As Boolean
        Try
            Dim i As Integer
            Dim strWriter As New StringWriter
            Dim dt As New DataTable
            Dim SchemaXML As New StringWriter

            ' SpDt is rebuilt on each save. All its columns are strings, and their order must
            ' match the argument order of Rows.Add below.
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

            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                    ' le_sn takes the grid row index rather than a running count, so skipped blank
                    ' rows leave gaps. With rows 1 and 3 filled, the serial numbers are 1 and 3.
                    SpDt.Rows.Add(i, UCase(RnullS(KtFlex1.TextMatrix(i, 1))), RnullS(KtFlex1.TextMatrix(i, 2)), UCase(RnullS(KtFlex1.TextMatrix(i, 3))), RnullS(KtFlex1.TextMatrix(i, 4)),
                                rnull(KtFlex1.TextMatrix(i, 5)), rnull(KtFlex1.TextMatrix(i, 6)), RnullS(KtFlex1.TextMatrix(i, 7)), RnullS(KtFlex1.TextMatrix(i, 8)), RnullS(KtFlex1.TextMatrix(i, 9)),
                                RnullS(KtFlex1.TextMatrix(i, 10)), RnullS(KtFlex1.TextMatrix(i, 11)), RnullS(KtFlex1.TextMatrix(i, 12)), RnullS(KtFlex1.TextMatrix(i, 13)), rnull(KtFlex1.TextMatrix(i, 14)), rnull(KtFlex1.TextMatrix(i, 15)), rnull(KtFlex1.TextMatrix(i, 16)), RnullS(KtFlex1.TextMatrix(i, 17)), RnullS(KtFlex1.TextMatrix(i, 18)))
                End If
            Next i

            ' DataTable.WriteXml needs a table name set before it can write. The resulting XML
            ' becomes RctData.Det.
            SpDt.TableName = "Table"
            SpDt.WriteXml(strWriter)

            Dim Sw As New StringWriter


            ' Leaving here returns the function's default of False, and CmdSave_Click then
            ' re-enables Save.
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


            ' VouExists picks edit mode (1) or insert mode (0). Only a new voucher gets its
            ' creation date and an empty flag.
            If RctData.VouExists = True Then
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
            If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 8)))) = 0 Then
                RctData.Lechdt = Format(dtpdt.Value, "yyyy-MM-dd")
            Else
                RctData.Lechdt = Trim(RnullS(KtFlex1.TextMatrix(1, 8)))
            End If

            ' The first grid row supplies the contra code and its id (column 14) for the header
            ' record.
            RctData.Leopc = Trim(RnullS(KtFlex1.TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 14))

            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)

            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = strWriter.ToString()
            RctData.Rc = Trim(TxtRc.Text)
            RctData.LeAmt = Val(TxtAmt.Text)
            ' The result of the add call becomes SaveData's result, and CmdSave_Click clears the
            ' form only when it is True.
            Return RctDataFn.AddMRCTVouZENNOMEX(RctData, RctData.Det, DbService1)


        Catch ex As Exception
            ' The error is shown and then rethrown, so CmdSave_Click's Catch re-enables Save.
            MsgBox(Err.Description)
            Throw
        End Try

    End Function

End Class
End Namespace
