' Code behind a form that enters a voucher for a type "1" account and a branch, with its detail
' lines held in the KtFlex1 grid. The Validating handlers look up the branch and account through
' DbService1 and store their ids in TxtBc.Tag and TxtCode.Tag. SaveData later reads those ids back
' with Val, so both handlers must succeed before saving. CmdSave_Click checks the entry and calls
' SaveData, which turns the grid into an XML table and sends it with the header fields to
' RctDataFn.AddMPDCOUTVou. SaveData reports back through the shared SaveOk flag, and Fill_BillBack
' rewrites the bill adjustments for one detail line.
Imports System.IO
Imports System.IO.File
Namespace allaNia
Partial Public Class BRPdcOut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by CmdSave_Click: when False, a voucher with a zero total and an empty first grid row
    ''' is not saved.
    ''' </summary>
    Dim Editing As Boolean
    ''' <summary>
    ''' Set by SaveData and read by CmdSave_Click right after the call, because SaveData returns no
    ''' value.
    ''' </summary>
    Dim SaveOk As Boolean
    'Declare data classes to connect 
    Private Acdata As ClassAcmas
    Private Brdata As ClassBrmas
    Private BrdataFn As ClassBrmasFn
    Private AcdataFn As ClassAcmasFn
    Private RctData As ClassPayVou
    Private RctDataFn As ClassPayVouFn

    ''' <summary>
    ''' Rebuilt at each save to hold the grid lines that are written out as XML.
    ''' </summary>
    Dim SpDt As DataTable
    ''' <summary>
    ''' Rebuilt empty by ClearColgrid with the bill-adjustment columns.
    ''' </summary>
    Dim RtcColDt As DataTable

    ''' <summary>
    ''' Enter acts like Tab, except on buttons and grids, where Enter keeps its own meaning.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) 

        Try
            If e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then
                    Exit Sub
            End If
            SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A typed semicolon is swapped out before the control receives it.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)  
        If e.KeyChar = ";" Then e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' Applies the user's save right and the service URL, then sets up the branch box according to
    ''' branch accounting.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            CmdSave.Enabled = m_MPvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' A fixed m_BranchCode locks the box to that branch and shows its name at once.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Called directly so LblBc and TxtBc.Tag are filled for the starting branch. Here e is
            ' Nothing, so the handler's Cancel paths end in its Catch.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid()
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Fills Ctl with report file names matching pattern Fl, minus the Reports folder prefix.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)

        Dim FileEntries As String() = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Dim Filename As String
        Dim Ln As Integer
        Dim Spl As Integer
        Ctl.Items.Clear()

        For Each Filename In FileEntries
            If File.Exists(Filename) Then
                Ln = Len(Filename)
                ' Example: with StartupPath "C:\App", Spl is 15, so "C:\App\Reports\a.rpt" (length
                ' 20) gives Mid(…,16,5), which is "a.rpt".
                Spl = Len(Application.StartupPath & "\Reports" & "\")
                Ctl.Items.Add(Mid(Filename, Spl + 1, Ln - Spl))
            End If
        Next

    End Sub


    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown

        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchPDCOUTSET(TxtCode, "")
            End If
        Catch : End Try
    End Sub


    ''' <summary>
    ''' Blocks leaving the box until it holds an existing account of type "1". Moving to the exit or
    ''' close buttons skips the check.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating

        Dim CshBal As Double = 0
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then : e.Cancel = True : Exit Sub : End If
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then : e.Cancel = True : Exit Sub : End If
            ' Cash and bank Account Selected
            If Acdata.Actyp <> "1" Then : e.Cancel = True : Exit Sub : End If
            LblCabank.Text = Acdata.Acnm
            ' Tag keeps the account id for SaveData.
            TxtCode.Tag = Acdata.Acid
            KtFlex1.Refresh()
            If ChkBalanc.Checked = True Then
                ' The balance is taken as at the voucher date and for the current branch.
                CshBal = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                ' Shows the magnitude and marks the sign: a balance of -1500 shows as 1500 with "
                ' Cr", and zero or positive shows " Dr".
                LblCashbal.Text = Trim(TransformN(Math.Abs(CshBal), 13, m_IDecpos, True, "")) & IIf(CshBal < 0, " Cr", " Dr")
            End If

        Catch
            ' e can be Nothing when called directly, so it is checked before cancelling.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown

        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Blocks leaving the box until the branch exists; on success the branch id goes into TxtBc.Tag
    ''' for SaveData.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating

        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then : e.Cancel = True : Exit Sub : End If
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then : e.Cancel = True : Exit Sub : End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch : End Try

    End Sub


    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        Try
            Dim Indx As Integer
            ' The total is recalculated first because the checks below read LblTotal.
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then : MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub : End If
            ' A new voucher with a zero total and an empty first line is abandoned quietly, and
            ' focus returns to the voucher number.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.get_TextMatrix(1, 1))) = 0 Then : Txtvou.Focus() : Exit Sub : End If

            If m_Backdays <> 0 Then
                ' Dates are compared as yyyyMMdd strings, which sort in date order. With
                ' m_Backdays = 3 the lower bound is m_Date minus 2 days, so m_Date and the two
                ' days before it pass. A value of 0 turns the check off.
                If Format(dtpdt.Value, "yyyyMMdd") < (Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd")) _
                Or (Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd")) Then
                    MsgBox("Date out of range") : Exit Sub
                End If
            End If

            If Len(Trim(TxtCode.Text)) = 0 Then : MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub : End If
            If Len(Trim(TxtBc.Text)) = 0 Then : MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub : End If
            ' Every line with a code in column 1 needs a branch in column 3; the message names the
            ' line by column 2.
            For Indx = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(Indx, 1)))) <> 0 Then
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(Indx, 3)))) = 0 Then MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.get_TextMatrix(Indx, 2))) : Exit Sub
                End If
            Next


            ' Disabled during the save so it cannot be clicked twice.
            CmdSave.Enabled = False
            Call SaveData()
            ' On failure, the button's state follows the user's right again and the entry stays
            ' for a retry; on success the form is cleared.
            If SaveOk = False Then CmdSave.Enabled = m_MPvRight : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch
        End Try

    End Sub

    Private Sub SaveData()
        SaveOk = False
        Try
            Dim Strm As New StringWriter
            Dim Intv As Long


            Dim Dt As New DataTable
            Dim Sw As New StringWriter

            ' The column order must match grid columns 1 to 17 because Rows.Add fills by position.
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

            For Intv = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(Intv, 1)))) <> 0 Then

                    ' le_sn takes the grid row number, so skipped blank rows leave gaps in the
                    ' numbering. rnull is used for the amount and id columns, and RnullS for the
                    ' text columns.
                    SpDt.Rows.Add(Intv, RnullS(KtFlex1.get_TextMatrix(Intv, 1)), RnullS(KtFlex1.get_TextMatrix(Intv, 2)), RnullS(KtFlex1.get_TextMatrix(Intv, 3)), RnullS(KtFlex1.get_TextMatrix(Intv, 4)), rnull(KtFlex1.get_TextMatrix(Intv, 5)), RnullS(KtFlex1.get_TextMatrix(Intv, 6)), RnullS(KtFlex1.get_TextMatrix(Intv, 7)), RnullS(KtFlex1.get_TextMatrix(Intv, 8)), RnullS(KtFlex1.get_TextMatrix(Intv, 9)), RnullS(KtFlex1.get_TextMatrix(Intv, 10)), RnullS(KtFlex1.get_TextMatrix(Intv, 11)), RnullS(KtFlex1.get_TextMatrix(Intv, 12)), rnull(KtFlex1.get_TextMatrix(Intv, 13)), rnull(KtFlex1.get_TextMatrix(Intv, 14)), rnull(KtFlex1.get_TextMatrix(Intv, 15)), RnullS(KtFlex1.get_TextMatrix(Intv, 16)), RnullS(KtFlex1.get_TextMatrix(Intv, 17)))

                End If
            Next
            ' The table name sets the element name for each row in the XML.
            SpDt.TableName = "Table"


            ' The XML text in Sw becomes RctData.Det, the detail payload sent with the header.
            Call SpDt.WriteXml(Sw)
            Dim Stz As New StringWriter
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub

            Calc_Total()

            RctData.Accod = Trim(TxtCode.Text)
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)

            RctData.Remark = Trim(TxtRem.Text)

            ' An existing voucher is sent as an edit and keeps its LeCldt and Leflg. A new one
            ' gets the voucher date and an empty flag.
            If RctData.VouExists = True Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
            End If

            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            RctData.Lern = Trim(TxtChn.Text)
            ' The first grid line also supplies the header's Leopc and Opcid.
            RctData.Leopc = Trim(RnullS(KtFlex1.get_TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.get_TextMatrix(1, 13))
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Sw.ToString

            ' The save result becomes SaveOk. Any exception before this point leaves SaveOk False
            ' and shows the error.
            SaveOk = RctDataFn.AddMPDCOUTVou(RctData, RctData.Det, DbService1)

        Catch
            MsgBox(Err.Description)

        End Try
    End Sub

    ''' <summary>
    ''' Replaces the stored bill adjustments for line slno of this voucher: it deletes all of them,
    ''' then adds one per ColGrid row.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)

        Try
            Dim r As DataGridViewRow
            ' ColGrid.Tag is "Y" only while the rewrite runs, and both exit paths set it back to
            ' "".
            ColGrid.Tag = "Y"
            Call RctDataFn.DelHashcol("PZ", Val(Txtvou.Text), slno, DbService1)
            For Each r In Me.ColGrid.Rows
                ' Rows whose adjustment plus discount is zero are skipped. For example, adjamt 100
                ' with disamt -100 sums to 0 and is not stored.
                If rnull(r.Cells("adjamt").Value) + rnull(r.Cells("disamt").Value) <> 0 Then
                    Try
                        ' billdt must be in dd/MM/yyyy form. A parse or save error on one row
                        ' shows a message, and the loop goes on with the next row.
                        Call RctDataFn.AddMHashcol("PZ", Val(Txtvou.Text), ComputerName(), slno, RnullS(r.Cells("billno").Value), DateTime.ParseExact(RnullS(r.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(r.Cells("adjamt").Value), rnull(r.Cells("disamt").Value), 0, 0, Code, RnullS(r.Cells("bc").Value), rnull(r.Cells("acid").Value), rnull(r.Cells("brid").Value), DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next r
            ColGrid.Tag = ""
        Catch
            ColGrid.Tag = ""
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Creates an empty bill table: amounts typed as Double, and branch and ids kept as strings.
    ''' </summary>
    Private Sub ClearColgrid()
        Try
            RtcColDt = New DataTable
            RtcColDt.Clear()

            RtcColDt.Columns.Add(New DataColumn("Billno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billdt", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Adjamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Disamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("bc", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(String)))

        Catch : End Try
    End Sub

End Class
End Namespace
