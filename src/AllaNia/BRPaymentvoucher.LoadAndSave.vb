' Runs the payment voucher form: it sets up branch and cash/bank fields on load, checks the
' account and branch codes as they are entered, and saves the voucher. Each successful Validating
' pass keeps the database id in the text box's Tag, and SaveData reads those Tags back later.
' Saving packs every used grid row into an XML table held in Det. It then fills the shared RctData
' header and hands both to RctDataFn.AddMPayVou. Fill_BillBack and ClearColgrid look after the
' bill-adjustment rows that belong to one voucher line.
Imports System.IO

Namespace allaNia
Partial Public Class BRPaymentvoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A semicolon keystroke has its character replaced here, so the semicolon itself is never
    ''' entered.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Applies the save right, the service URL, the default branch and the cash code. With branch
    ''' accounting on, it shows the branch controls and can lock them to the user's own branch. Any
    ''' exception during load is ignored.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmdSave.Enabled = m_MPvRight
            DbService1.Url = m_Url
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = m_Sysc.CashCode
            LblCabank.Text = ""
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' Len gives a count that VB turns into a Boolean, so any non-blank m_BranchCode
                ' counts as True.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    Call BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If

                If Len(Trim(m_UserBranch)) Then
                    TxtBc.Enabled = False
                End If
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Passing Nothing for e fills LblBc and TxtBc.Tag for a valid branch. For a blank or
            ' unknown branch, the e.Cancel assignment raises, and the Catch there absorbs it
            ' through its IsNot Nothing test.
            Call TxtBc_Validating(Me, Nothing)
            Call ClearColgrid()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fills Ctl with file names from the Reports folder that match the pattern Fl, with the folder
    ''' prefix removed. For example, with StartupPath "C:\App" the prefix "C:\App\Reports\" has 15
    ''' characters, so "C:\App\Reports\pv.rpt" (21 characters) becomes Mid(sFile, 16, 6) = "pv.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, Fl As String)
        Dim Fls() As String
        Fls = System.IO.Directory.GetFiles(System.Windows.Forms.Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        Dim I As Integer
        Dim L As Integer
        For Each sFile As String In Fls
            If File.Exists(sFile) Then
                L = Len(sFile)
                I = Len(System.Windows.Forms.Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(sFile, I + 1, L - I))
            End If
        Next
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            ' F3 opens the account search with the same CA/BA unit-type filter that
            ' TxtCode_Validating enforces.
            If e.KeyCode = Windows.Forms.Keys.F3 Then
                m_SrchAcmas(TxtCode, "(ac_untyp='CA' or ac_untyp='BA')")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in TxtCode until the code is non-blank, exists and has unit type CA
    ''' or BA. The check is skipped when focus is moving to an exit button, so the user can still
    ''' leave.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            Call AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            If Acdata.AcUntyp <> "CA" And Acdata.AcUntyp <> "BA" Then
                e.Cancel = True
                Exit Sub
            End If

            LblCabank.Text = Acdata.Acnm
            ' SaveData reads this id back through Val(TxtCode.Tag).
            TxtCode.Tag = Acdata.Acid
            If (ChkBalanc.Checked) Then
                ' The balance is fetched only while ChkBalanc is checked, as of the picked date
                ' and the branch in TxtBc.
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                ' The sign becomes a suffix: a Clb of -250 shows the formatted 250 followed by "
                ' Cr", while zero or a positive value gets " Dr".
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If

        Catch
            ' e is Nothing when this handler is called directly, as it is from Load.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same rules as the code box, but for branches. The Brid stored in Tag is what
    ''' SaveData sends as RctData.Brid.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            Call BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If

            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Call Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' A new voucher with a zero total and no code in the first grid row is treated as
            ' nothing to save, and focus goes back to the voucher number.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' Fixed-width yyyyMMdd strings compare in date order. With m_Backdays = 3, only
                ' m_Date and the two days before it pass. A zero m_Backdays skips the range check
                ' entirely.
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
            ' Every grid row that has a code in column 1 must also carry a branch code in column
            ' 3. The message names the row by its column 2 text.
            For I As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 3)))) = 0 Then
                        MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.TextMatrix(I, 2)))
                        Exit Sub
                    End If
                End If
            Next
            ' Disabled before saving so a second click cannot submit twice; it is re-enabled
            ' here only when the save fails.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MPvRight : Exit Sub
            ' SaveData reports its own errors and rethrows them, and answers False when the service
            ' did not save, so ClearAll runs only when the save went through.
            Call ClearAll()

            Txtvou.Focus()
        Catch
            ' SaveData shows its own message before rethrowing, so this Catch only turns the
            ' button back on.
            CmdSave.Enabled = m_MPvRight
        End Try
    End Sub

    ''' <summary>
    ''' Returns the service's answer. It returns False without saving when a blank-code or
    ''' blank-branch check exits early, because the Function's default result is False.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim Det As StringWriter
        Dim Mcol As StringWriter
        Dim DtSp As DataTable
        Dim i As Long
        Try
            Det = New StringWriter
            DtSp = New DataTable
            Mcol = New StringWriter
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New System.Data.DataColumn("le_sn") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_cod") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("ac_nm") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_bc") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_rn") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_amt") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_rem") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_cdt") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_flg") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_pc") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("pr_nm") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("ac_untyp") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_rc") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_acid") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_prid") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_brid") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_chn") With {.DataType = GetType(String)})
            SpDt.Columns.Add(New System.Data.DataColumn("le_chdt") With {.DataType = GetType(String)})

            ' The grid row number i becomes le_sn, so skipped blank rows leave gaps in the
            ' serials. Codes and branch codes are upper-cased, and every value lands in a String
            ' column.
            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) Then
                    SpDt.Rows.Add(i, UCase(RnullS(KtFlex1.TextMatrix(i, 1))), RnullS(KtFlex1.TextMatrix(i, 2)) _
               , UCase(RnullS(KtFlex1.TextMatrix(i, 3))), RnullS(KtFlex1.TextMatrix(i, 4)) _
               , rnull(KtFlex1.TextMatrix(i, 5)), RnullS(KtFlex1.TextMatrix(i, 6)) _
               , RnullS(KtFlex1.TextMatrix(i, 7)), RnullS(KtFlex1.TextMatrix(i, 8)) _
               , RnullS(KtFlex1.TextMatrix(i, 9)), RnullS(KtFlex1.TextMatrix(i, 10)) _
               , RnullS(KtFlex1.TextMatrix(i, 11)), RnullS(KtFlex1.TextMatrix(i, 12)) _
               , rnull(KtFlex1.TextMatrix(i, 13)), rnull(KtFlex1.TextMatrix(i, 14)) _
               , rnull(KtFlex1.TextMatrix(i, 15)), RnullS(KtFlex1.TextMatrix(i, 16)) _
               , RnullS(KtFlex1.TextMatrix(i, 17)))
                End If
            Next
            ' DataTable.WriteXml needs a table name, so it is set before serializing.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Det)
            Mcol = New System.IO.StringWriter

            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If

            Call Calc_Total()
            RctData.Accod = Trim(TxtCode.Text)
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' VouExists decides between editing and adding. Only a new voucher gets LeCldt and an
            ' empty Leflg.
            If RctData.VouExists = True Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = CDate(Format(dtpdt.Value, "yyyy-MM-dd"))
                RctData.Leflg = ""
            End If
            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = CDate(Format(dtpdt.Value, "yyyy-MM-dd"))
            ' The reference number, the opposite code and its id are all taken from the first grid
            ' row only.
            RctData.Lern = Trim(RnullS(KtFlex1.TextMatrix(1, 4)))
            If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 7)))) = 0 Then
                RctData.Lechdt = CDate(Format(dtpdt.Value, "yyyy-MM-dd"))
            Else
                RctData.Lechdt = CDate(Trim(RnullS(KtFlex1.TextMatrix(1, 7))))
            End If

            RctData.Leopc = Trim(RnullS(KtFlex1.TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 13))
            RctData.Lechdt = CDate(Format(DtpChdt.Value, "yyyy-MM-dd"))
            RctData.Lechn = (Trim(TxtChn.Text))
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Det.ToString
            ' CmdSave_Click uses this Boolean to decide whether ClearAll runs.
            Return RctDataFn.AddMPayVou(RctData, RctData.Det, DbService1)

        Catch ex As Exception
            ' The exception is rethrown after the message so that CmdSave_Click's Catch re-enables
            ' the save button.
            MsgBox(Err.Description)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Replaces the stored "M3" bill adjustments for this voucher number and line slno. The old
    ''' rows are deleted first, then each ColGrid row is written back.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try

            ' ColGrid.Tag holds "Y" only while rows are being written, and it is reset to empty on
            ' both the normal path and the error path.
            ColGrid.Tag = "Y"
            Call RctDataFn.DelHashcol("M3", Val(Txtvou.Text), slno, DbService1)
            For Each row As DataGridViewRow In ColGrid.Rows
                ' Rows whose adjustment plus discount sum to zero are skipped, including a pair
                ' such as 100 and -100.
                If rnull(row.Cells("adjamt").Value) + rnull(row.Cells("disamt").Value) = 0 Then Continue For
                ' Each row has its own Try, so a row whose billdt is not in dd/MM/yyyy form shows
                ' a message and the loop moves on to the next row.
                Try
                    Call RctDataFn.AddMHashcol("M3", Val(Txtvou.Text), ComputerName(), slno, RnullS(row.Cells("billno").Value) _
                                               , Date.ParseExact(Trim(RnullS(row.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(row.Cells("adjamt").Value), rnull(row.Cells("disamt").Value), 0, 0, Code, RnullS(row.Cells("bc").Value) _
                                               , rnull(row.Cells("acid").Value), rnull(row.Cells("brid").Value), DbService1)
                Catch Ex As Exception
                    MessageBox.Show(Err.Description)
                End Try
            Next
            ColGrid.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
            ColGrid.Tag = ""
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds RtcColDt as an empty bill table. The amount columns are Double and the codes and
    ''' ids are String. Load calls this so the form starts with no bill rows.
    ''' </summary>
    Private Sub ClearColgrid()
        Try
            RtcColDt = New DataTable
            RtcColDt.Clear()
            RtcColDt.Columns.Add(New System.Data.DataColumn("Billno") With {.DataType = GetType(String)})
            RtcColDt.Columns.Add(New System.Data.DataColumn("Billdt") With {.DataType = GetType(String)})
            RtcColDt.Columns.Add(New System.Data.DataColumn("Billamt") With {.DataType = GetType(Double)})
            RtcColDt.Columns.Add(New System.Data.DataColumn("Adjamt") With {.DataType = GetType(Double)})
            RtcColDt.Columns.Add(New System.Data.DataColumn("Disamt") With {.DataType = GetType(Double)})
            RtcColDt.Columns.Add(New System.Data.DataColumn("bc") With {.DataType = GetType(String)})
            RtcColDt.Columns.Add(New System.Data.DataColumn("acid") With {.DataType = GetType(String)})
            RtcColDt.Columns.Add(New System.Data.DataColumn("brid") With {.DataType = GetType(String)})
        Catch
        End Try
    End Sub

End Class
End Namespace
