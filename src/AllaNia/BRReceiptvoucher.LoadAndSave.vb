' Drives the header of a receipt voucher form: loading applies save rights and branch settings,
' the account and branch boxes are checked as focus leaves them, and saving checks the header and
' grid before posting the voucher. Each validating handler stores the looked-up id in its text
' box's Tag, and SaveData reads those ids back with Val, so a save relies on both boxes having
' validated first. Saving packs each filled grid row into a DataTable, turns it into XML, and
' sends it with the header fields through the web service. Fill_BillBack rewrites the stored bill
' adjustments for one grid line, and ClearColgrid builds an empty eight-column bill table.
Namespace allaNia
Partial Public Class BRReceiptvoucher
    Inherits System.Windows.Forms.Form

    Private Sub ReceiptVoucher_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try
            ' Enter acts like Tab by sending a Tab keystroke, except on buttons and grids, so that
            ' buttons still click and grids keep their own Enter handling.
            If e.KeyCode = Keys.Enter Then
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then
                Else
                    System.Windows.Forms.SendKeys.Send("{tab}")

                End If

            End If
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is swapped for another character, so it never reaches the focused
        ' control's text.
        If e.KeyChar = ";" Then
            e.KeyChar = ""

        End If

    End Sub

    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Save stays disabled for the whole session when the user lacks the right held in
            ' m_MRvRight.
            CmdSave.Enabled = m_MRvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = m_Sysc.CashCode
            LblCabank.Text = ""

            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' A fixed branch code locks the branch box to that branch, shows its name, and
                ' takes the box out of the tab order.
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

            ' Passing Nothing means a blank or unknown branch makes the handler's e.Cancel line
            ' fail, and its Catch then skips the cancel. A valid branch still fills the label and
            ' the Tag that SaveData reads.
            TxtBc_Validating(Me, Nothing)

            ClearColgrid()


        Catch

        End Try


    End Sub
    ''' <summary>
    ''' Fills the combo with the names of files in the Reports folder under the startup path that
    ''' match the pattern Fl. For StartupPath C:\App and file C:\App\Reports\rc.rpt, CpyPos is 15
    ''' and LenStr is 21, so Mid returns rc.rpt.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)

        Dim SDir As String = Application.StartupPath
        Dim SFle() As String
        Dim Fstr As String
        SFle = System.IO.Directory.GetFiles(SDir & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each Fstr In SFle
            If System.IO.File.Exists(Fstr) Then
                Dim LenStr, CpyPos As Integer
                LenStr = Len(Fstr)
                CpyPos = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(Fstr, CpyPos + 1, LenStr - CpyPos))
            End If
        Next
    End Sub
    Private Sub TxtCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown

        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 searches only cash and bank accounts, which is the same CA/BA rule that
                ' TxtCode_Validating enforces.
                m_SrchAcmas(TxtCode, "(ac_untyp='CA' or ac_untyp='BA')")

            End If

        Catch
        End Try
    End Sub
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving to Exit or the header close button skips validation, so the form can be
            ' closed while the code is still invalid.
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
            ' Cancelling keeps focus in the box until the code names an existing account of type
            ' CA or BA.
            If Acdata.AcUntyp <> "CA" And Acdata.AcUntyp <> "BA" Then
                e.Cancel = True
                Exit Sub
            End If

            LblCabank.Text = Acdata.Acnm
            ' The account id kept in Tag becomes RctData.Acid when the voucher is saved.
            TxtCode.Tag = Acdata.Acid
            If ChkBalanc.Checked = True Then
                ' The balance is fetched as of the voucher date for the chosen branch. It is shown
                ' as an absolute value with Cr when negative and Dr otherwise, so -1500 shows the
                ' formatted 1500 followed by Cr.
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If

        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try

    End Sub
    Private Sub TxtBc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try
    End Sub
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            ' Exit and the header close button bypass the branch check, just as they do for the
            ' account code.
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
            ' The branch id in Tag is later read with Val into RctData.Brid.
            TxtBc.Tag = Brdata.Brid
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        Try
            Dim I As Integer
            ' The total is recalculated first, so the zero-total check below sees the current grid
            ' amounts.
            Calc_Total()

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' A new voucher with a zero total and no code in grid row 1 is not saved, and focus
            ' simply returns to the voucher number without a message.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()

                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' Allowed dates run from m_Date minus (m_Backdays - 1) days up to m_Date. With
                ' m_Backdays 3 and m_Date on the 10th, the 8th to the 10th pass. The yyyyMMdd
                ' strings compare in the same order as the dates they stand for.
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
            ' Every grid row that has an account code must also have a branch code in column 3.
            ' The message names the row by its column 2 text.
            For I = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 3)))) = 0 Then
                        MsgBox("No Branch Code Entered for " + RnullS(KtFlex1.TextMatrix(I, 2)))
                        Exit Sub
                    End If
                End If
            Next
            ' Save is disabled before the call so a second click cannot post the voucher twice.
            ' SaveData reports its own errors and rethrows them, and answers False when the
            ' voucher is not saved, so ClearAll runs only when the save succeeded.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MRvRight : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch
            ' SaveData rethrows its errors after showing them, so this Catch only has to restore
            ' the Save button.
            CmdSave.Enabled = m_MRvRight
        End Try
    End Sub
    Private Function SaveData() As Boolean

        Try
            Dim strWriter As New System.IO.StringWriter()
            Dim dt As New DataTable()
            Dim Strwr1 As New System.IO.StringWriter()
            Dim I As Integer
            ' SpDt is rebuilt on every save with 18 string columns. le_sn holds the grid row
            ' number, and the rest follow grid columns 1 to 17 in order.
            SpDt = New DataTable()
            SpDt.Clear()
            SpDt.Columns.Add(New System.Data.DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_bc", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_amt", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_cdt", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_prid", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_brid", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_chn", GetType(String)))
            SpDt.Columns.Add(New System.Data.DataColumn("le_chdt", GetType(String)))
            For I = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    With SpDt.Rows
                        ' Codes in columns 1 and 3 are upper-cased. Columns 5, 13, 14 and 15 pass
                        ' through rnull while the rest pass through RnullS, and all of them are
                        ' stored in string columns.
                        .Add(I, UCase(RnullS(KtFlex1.TextMatrix(I, 1))), RnullS(KtFlex1.TextMatrix(I, 2)), UCase(RnullS(KtFlex1.TextMatrix(I, 3))), RnullS(KtFlex1.TextMatrix(I, 4)), rnull(KtFlex1.TextMatrix(I, 5)), RnullS(KtFlex1.TextMatrix(I, 6)), RnullS(KtFlex1.TextMatrix(I, 7)), RnullS(KtFlex1.TextMatrix(I, 8)), RnullS(KtFlex1.TextMatrix(I, 9)), RnullS(KtFlex1.TextMatrix(I, 10)), RnullS(KtFlex1.TextMatrix(I, 11)), RnullS(KtFlex1.TextMatrix(I, 12)), rnull(KtFlex1.TextMatrix(I, 13)), rnull(KtFlex1.TextMatrix(I, 14)), rnull(KtFlex1.TextMatrix(I, 15)), RnullS(KtFlex1.TextMatrix(I, 16)), RnullS(KtFlex1.TextMatrix(I, 17)))

                    End With
                End If
            Next

            ' WriteXml uses the table name for each row element, so the name is set before the
            ' table is written out.
            SpDt.TableName = "Table"
            SpDt.WriteXml(strWriter)
            Dim str1Writer As New System.IO.StringWriter()

            ' These early exits return the Function's default False, which makes CmdSave_Click
            ' re-enable Save and skip ClearAll.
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

            ' An existing voucher is sent as an edit (1). A new one (0) also gets its creation
            ' date and an empty flag, while an edit leaves those fields as they are.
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

            ' The reference, the opposite account code and its id are taken from grid row 1 only.
            RctData.Lern = Trim(RnullS(KtFlex1.TextMatrix(1, 4)))
            If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 7)))) = 0 Then
                RctData.Lechdt = Format(dtpdt.Value, "yyyy-MM-dd")
            Else
                RctData.Lechdt = Trim(RnullS(KtFlex1.TextMatrix(1, 7)))
            End If
            RctData.Leopc = Trim(RnullS(KtFlex1.TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 13))
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = strWriter.ToString()

            ' The service call's result becomes SaveData's result, and CmdSave_Click clears the
            ' form only when it is True.
            Return RctDataFn.AddMRCTVou(RctData, RctData.Det, DbService1)

        Catch
            ' The error is shown here and then rethrown to the caller's Catch.
            MsgBox(Err.Description)
            Throw
        End Try

    End Function
    ''' <summary>
    ''' Deletes the stored M1 bill rows for this voucher and serial number, then adds one row for
    ''' each ColGrid line whose adjusted plus discount amount is not zero. A line with adjusted 200
    ''' and discount -200 sums to zero and is skipped.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)

        Try
            Dim rowC As DataGridViewRow
            ' Tag stays "Y" while rows are written. If the delete throws, the outer Catch reports
            ' the error and clears it.
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("M1", Val(Txtvou.Text), slno, DbService1)
            For Each rowC In ColGrid.Rows
                If rnull(rowC.Cells("adjamt").Value) + rnull(rowC.Cells("disamt").Value) <> 0 Then
                    Try
                        ' The bill date must be in dd/MM/yyyy form. A line that fails to parse or
                        ' fails to add shows its error, and the loop goes on with the next line.
                        RctDataFn.AddMHashcol("M1", Val(Txtvou.Text), ComputerName(), slno, RnullS(rowC.Cells("billno").Value), Date.ParseExact(Trim(RnullS(rowC.Cells("billdt").Value)), "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture), rnull(rowC.Cells("adjamt").Value), rnull(rowC.Cells("disamt").Value), 0, 0, Code, RnullS(rowC.Cells("bc").Value), rnull(rowC.Cells("acid").Value), rnull(rowC.Cells("brid").Value), DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try

                End If

            Next
            ColGrid.Tag = ""


        Catch
            MessageBox.Show(Err.Description)
            ColGrid.Tag = ""
        End Try
    End Sub
    ''' <summary>
    ''' Builds a new empty bill table with bill number and date as strings, the three amounts as
    ''' Double, and bc, acid and brid as strings.
    ''' </summary>
    Private Sub ClearColgrid()
        Try
            RtcColDt = New DataTable()
            RtcColDt.Clear()
            RtcColDt.Columns.Add(New System.Data.DataColumn("Billno", GetType(String)))
            RtcColDt.Columns.Add(New System.Data.DataColumn("Billdt", GetType(String)))
            RtcColDt.Columns.Add(New System.Data.DataColumn("Billamt", GetType(Double)))
            RtcColDt.Columns.Add(New System.Data.DataColumn("Adjamt", GetType(Double)))
            RtcColDt.Columns.Add(New System.Data.DataColumn("Disamt", GetType(Double)))
            RtcColDt.Columns.Add(New System.Data.DataColumn("bc", GetType(String)))
            RtcColDt.Columns.Add(New System.Data.DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New System.Data.DataColumn("brid", GetType(String)))
        Catch

        End Try
    End Sub

End Class
End Namespace
