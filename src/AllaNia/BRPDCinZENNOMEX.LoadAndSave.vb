' Runs a Windows form that enters and saves a voucher. On load it points DbService1 at m_URL, sets
' up the branch box and validates it. The Validating handlers look up the branch and the account
' code through DbService1 and store their ids in the text boxes' Tag properties. The save button
' checks the header and the grid, then calls SaveData. SaveData packs the filled grid rows into
' XML, copies header fields into RctData and passes both to RctDataFn.AddPDCINVouZENNOMEX. The
' shared fields Brdata, Acdata and RctData are filled by one step and read by later ones.
Imports System.IO

Namespace allaNia
Partial Public Class BRPDCinZENNOMEX
    Inherits System.Windows.Forms.Form


    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each time the form is activated it returns to normal size, even if it was minimized or
        ' maximized.
        Me.WindowState() = FormWindowState.Normal
    End Sub
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Turning off AutoValidate stops the Validating handlers from holding the form open,
            ' since they cancel on blank or unknown input. Clearing e.Cancel drops any cancel that
            ' was already set.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try

    End Sub


    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter is left alone on buttons and grids so those controls can handle it
                ' themselves. On any other control it is turned into Tab, which moves focus to the
                ' next field.
                If TypeOf Me.ActiveControl Is System.Windows.Forms.Button Or TypeOf Me.ActiveControl Is System.Windows.Forms.DataGridView Or TypeOf Me.ActiveControl Is System.Windows.Forms.DataGrid Then
                    Exit Sub
                End If
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced before it reaches the focused control.
        If e.KeyChar = ";" Then
            e.KeyChar = ""
        End If

    End Sub
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            FraCol.BringToFront()
            FraOut.BringToFront()


            ' The save button is enabled according to m_MRvRight, and the same flag re-enables it
            ' after a failed save.
            CmdSave.Enabled = m_MRvRight

            ' The URL must be set before any lookup, because the GetBrmas calls below go through
            ' DbService1.
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""
            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' A non-empty m_BranchCode fixes the branch: the box becomes read-only, its name
                ' is looked up and it is taken out of the tab order. A non-empty m_UserBranch
                ' disables the box entirely.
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
            ' Checks the branch once at load to fill LblBc and TxtBc.Tag. Here e is Nothing, so a
            ' blank or unknown branch raises an exception at e.Cancel. The handler's own Catch
            ' absorbs it, and loading goes on.
            TxtBc_Validating(Me, Nothing)

            ClearColgrid()
        Catch
        End Try
     
    End Sub
    ''' <summary>
    ''' Fills Ctl with the files in the Reports folder under the startup path that match pattern Fl,
    ''' each shown as a name relative to that folder. Example: with StartupPath "C:\App", J is 15
    ''' for "C:\App\Reports\". For "C:\App\Reports\a.rpt", K is 20, so Mid(sTmp, 16, 5) gives
    ''' "a.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim sStr As String()
        Dim sTmp As String
        Dim J As Integer
        Dim K As Integer
        sStr = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each sTmp In sStr
            If File.Exists(sTmp) Then
                K = Len(sTmp)
                J = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(sTmp, J + 1, K - J))

            End If
        Next
    End Sub
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 passes TxtCode to m_SrchPDCINSET.
                m_SrchPDCINSET(TxtCode, "")
            End If
        Catch
        End Try
    End Sub
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Dim sVarTmp As String
        Try
            ' Moving to the exit or close button skips validation, so the form can be left with an
            ' invalid code.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If

            ' A blank code, an unknown code, or an account whose Actyp is not "1" keeps focus in
            ' the box without a message.
            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            sVarTmp = Trim(TxtCode.Text)
            AcdataFn.GetAcmas(sVarTmp, Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True
                Exit Sub
            End If
            If Not Acdata.Actyp = "1" Then
                e.Cancel = True
                Exit Sub
            End If
            LblCabank.Text = Acdata.Acnm
            ' The account id kept in Tag is later read by SaveData as RctData.Acid. A code that
            ' has not passed this handler therefore saves whatever id Tag last held.
            TxtCode.Tag = Acdata.Acid

            If ChkBalanc.Checked Then
                ' When ChkBalanc is checked, the balance for the code is fetched as at the voucher
                ' date and branch. It is shown as an absolute value with a suffix: a negative Clb
                ' gets " Cr", anything else " Dr". Example: Clb = -1500 shows the TransformN text
                ' for 1500 followed by " Cr".
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
            KtFlex1.Refresh()
        Catch
            ' In the load-time call e is Nothing, so a cancel is set only when the framework
            ' supplied e.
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
        Dim sVarTmp As String
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            sVarTmp = Trim(TxtBc.Text)
            BrdataFn.GetBrmas(sVarTmp, Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            ' SaveData reads this Tag into RctData.Brid.
            TxtBc.Tag = Brdata.Brid
        Catch
        End Try
    End Sub


    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Dim I As Integer
            ' Totals are recalculated first so that the LblTotal check below reflects the grid as
            ' it is now.
            Call Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' A new voucher with a zero total and no code in grid row 1 is not saved. Focus goes
            ' back to the voucher number without a message.
            If Editing = False And Val(LblTotal.Text) = 0 And RnullS(KtFlex1.get_TextMatrix(1, 1)) = "" Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' A non-zero m_Backdays allows only dates in a window of m_Backdays days ending at
                ' m_Date. Example: m_Backdays = 3 and m_Date on the 10th allow the 8th to the
                ' 10th. Comparing yyyyMMdd strings orders them the same way as the dates.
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
            ' the row by its column 2 text.
            For I = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(I, 1)))) <> 0 Then
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(I, 3)))) = 0 Then
                        MsgBox("No Branch Code Entered for " + RnullS(KtFlex1.get_TextMatrix(I, 2)))
                        Exit Sub
                    End If
                End If
            Next

            ' The button stays disabled while SaveData runs. It is re-enabled when SaveData
            ' returns False or anything throws.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MRvRight : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch
            CmdSave.Enabled = m_MRvRight
        End Try

    End Sub
   
    Private Function SaveData() As Boolean
        Try
            Dim Xstring As New StringWriter
            Dim daText As System.Data.DataTable = New DataTable()
            Dim sw As StringWriter = New StringWriter()
            Dim l As Integer
            ' SpDt is rebuilt on every save with all columns as strings. The column order must
            ' match the order of values in Rows.Add below.
            SpDt = New DataTable()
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

            ' Only rows with a code in column 1 are packed. le_sn takes the grid row index, so
            ' skipped rows leave gaps; for example, rows 1 and 3 give le_sn 1 and 3.
            For l = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(l, 1)))) <> 0 Then
                    SpDt.Rows.Add(l, _
                                  RnullS(KtFlex1.get_TextMatrix(l, 1)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 2)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 3)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 4)), _
                                  rnull(KtFlex1.get_TextMatrix(l, 5)), _
                                  rnull(KtFlex1.get_TextMatrix(l, 6)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 7)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 8)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 9)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 10)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 11)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 12)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 13)), _
                                  rnull(KtFlex1.get_TextMatrix(l, 14)), _
                                  rnull(KtFlex1.get_TextMatrix(l, 15)), _
                                  rnull(KtFlex1.get_TextMatrix(l, 16)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 17)), _
                                  RnullS(KtFlex1.get_TextMatrix(l, 18)))

                End If
            Next
            ' The table name becomes the element name of each row in the XML written to Xstring,
            ' which is sent as RctData.Det.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Xstring)

            Dim Dw As New StringWriter

            ' Exit Function without a value returns False, which makes CmdSave_Click re-enable the
            ' button.
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If
            
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If
            Call Calc_Total()
            RctData.Accod = UCase(Trim(TxtCode.Text))
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' VouExists chooses editdata 1 or 0. Only a new voucher gets LeCldt and an empty
            ' Leflg; an existing one keeps the values already in RctData.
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
            ' The reference, the code and the id in Lern, Leopc and Opcid come from grid row 1,
            ' columns 4, 1 and 14.
            RctData.Lern = Trim(RnullS(KtFlex1.get_TextMatrix(1, 4)))
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(1, 8)))) = 0 Then
                RctData.Lechdt = Format(dtpdt.Value, "yyyy-MM-dd")
            Else
                RctData.Lechdt = Trim(RnullS(KtFlex1.get_TextMatrix(1, 8)))
            End If
            RctData.Leopc = Trim(RnullS(KtFlex1.get_TextMatrix(1, 1)))

            RctData.Opcid = rnull(KtFlex1.get_TextMatrix(1, 14))

            ' This assignment is the Lechdt value that goes into the save, taken from DtpChdt.
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Xstring.ToString
            RctData.Rc = Trim(TxtRc.Text)
            ' LeAmt leaves this method holding Val(TxtAmt.Text), the last value assigned to it.
            RctData.LeAmt = Val(TxtAmt.Text)
            ' The method's result is the service call's result. The XML goes both inside
            ' RctData.Det and as a separate argument.
            Return RctDataFn.AddPDCINVouZENNOMEX(RctData, RctData.Det, DbService1)

        Catch
            
            ' The error text is shown and then rethrown, so CmdSave_Click's Catch restores the
            ' save button.
            MsgBox(Err.Description)
            Throw

        End Try
    End Function

End Class
End Namespace
