' Drives a voucher entry form: keyboard navigation, lookup and validation of the branch and
' account code through DbService1, and saving the grid's detail rows. Load points the service at
' m_URL and validates the default branch. The Validating handlers fill the name labels and store
' the looked-up ids in each textbox's Tag, and SaveData later reads those Tags. CmdSave_Click
' checks the header fields, the date window and each row's branch, then calls SaveData. SaveData
' serialises the kept grid rows to XML and sends them, together with header values placed in the
' shared RctData object, to RctDataFn.AddBRVOUMDR.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Text


Imports DevExpress
Namespace allaNia
Partial Public Class BRMDRVOUXgrid
    Inherits System.Windows.Forms.Form

    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Turning off AutoValidate stops the Validating handlers, which cancel on a blank or
            ' unknown code, from holding the form open while it closes.
            Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Enter behaves like Tab for ordinary fields, but keeps its own meaning on buttons, grids,
    ''' DevExpress mask boxes and GridControl2. With no active control, the null-conditional Name
    ''' test is False, so Tab is still sent.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Or TypeOf ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or ActiveControl?.Name = "GridControl2" Then
                    Exit Sub
                End If
                System.Windows.Forms.SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Semicolons typed anywhere on the form are swallowed rather than entered.
        If (e.KeyChar) = ";" Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            CmdSave.Enabled = m_MJvDrRight

            ' The URL must be set before TxtBc_Validating runs, because that validation queries
            ' DbService1.
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""
            ' e is Nothing here, so any path that sets e.Cancel throws inside the Try and lands in
            ' the Catch, which skips the cancel; LblBc then stays blank.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid()
        Catch
        End Try
    End Sub
   
    ''' <summary>
    ''' Fills the combo with the names of files in the Reports folder that match pattern Fl, minus
    ''' the folder prefix. With startup path C:\App, the prefix "C:\App\Reports\" has 15 characters,
    ''' so "C:\App\Reports\a.rpt" (20 characters) becomes Mid(file, 16, 5) = "a.rpt".
    ''' Directory.GetFiles throws if the folder is missing, and nothing here catches it.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim File As String
        Dim Spos As Integer, l As Integer
        Dim mFiles As String() = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)

        Ctl.Items.Clear()
        For Each File In mFiles
            If System.IO.File.Exists(File) Then
                l = Len(File)
                Spos = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(File, Spos + 1, l - Spos))
            End If
        Next
    End Sub
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchAcmas(TxtCode, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Leaving through the exit or close buttons skips the check, so a bad code cannot trap
            ' the user.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub

            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' A blank or unknown code cancels the focus change. On success, the account name goes
            ' to the label and the account id to Tag, which SaveData reads as RctData.Acid.
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid
            ' Balance is fetched only when requested, as of the voucher date and for the current
            ' branch.
            If ChkBalanc.Checked = True Then
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                ' The sign picks the suffix: for example, Clb = -1500 shows the formatted 1500
                ' followed by " Cr", while zero or positive values get " Dr".
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch
            ' Any exception clears the name and id, so a stale account id cannot reach SaveData.
            LblCabank.Text = ""
            TxtCode.Tag = Nothing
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
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub

            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' On success, the branch id goes into TxtBc.Tag, which SaveData reads as RctData.Brid.
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Dim i As Integer
            ' Recalculated first so that LblTotal reflects the grid before the empty-voucher test
            ' below.
            Calc_Total()

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' A new voucher with a zero total and no account in the first row is treated as
            ' nothing to save: focus returns to the voucher number without a message.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If

            If m_Backdays <> 0 Then
                ' Accepts m_Backdays days ending at m_Date, inclusive. For example, m_Backdays = 3
                ' and m_Date on the 10th gives a lower bound of the 8th, so the 8th to the 10th
                ' pass. The yyyyMMdd strings compare in date order. Zero disables the check.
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
            ' Every row that has an account code must also carry a branch; rows without a code are
            ' ignored here and in SaveData.
            For i = 0 To GridView2.DataRowCount - 1

                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then

                    If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " + RnullS(GridView2.GetRowCellValue(i, "Sn")))
                        Exit Sub
                    End If
                End If
            Next
            ' The button stays disabled while saving. It is restored from m_MJvDrRight when
            ' SaveData returns False or anything throws.
            CmdSave.Enabled = False
            ' In this single-line If, both the re-enable and the Exit Sub run only on failure.
            If Not SaveData() Then CmdSave.Enabled = m_MJvDrRight : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch
            CmdSave.Enabled = m_MJvDrRight
        End Try
    End Sub
    ''' <summary>
    ''' Returns the service's result. The blank-field exits below return the default False, so the
    ''' caller re-enables Save. Exceptions are shown and rethrown to CmdSave_Click's Catch.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim SW As New System.IO.StringWriter, BrdtTemp As System.IO.StringWriter, SW1 As System.IO.StringWriter
            Dim i As Integer

            BrdtTemp = New System.IO.StringWriter


            ' The field is rebuilt on every save; all columns are strings, so numbers and dates
            ' travel as text.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_bc", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("le_amt", GetType(System.String)))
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
            Dim R0 As Integer = -1
            For i = 0 To GridView2.DataRowCount - 1
                ' le_sn is the grid index plus one, so gaps from skipped rows remain: codes in
                ' rows 0 and 2 give serials 1 and 3. R0 records the first kept row.
                If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode")))) <> 0 Then
                    If R0 < 0 Then R0 = i
                    SpDt.Rows.Add(i + 1, UCase(RnullS(GridView2.GetRowCellValue(i, "AcCode"))),
                                   RnullS(GridView2.GetRowCellValue(i, "Description")),
                                    UCase(RnullS(GridView2.GetRowCellValue(i, "Branch"))),
                                 RnullS(GridView2.GetRowCellValue(i, "RefNo")), rnull(GridView2.GetRowCellValue(i, "DrAmount")),
                                   RnullS(GridView2.GetRowCellValue(i, "Remark")),
                                   IIf(IsDBNull(GridView2.GetRowCellValue(i, "ClDate")),
                                        Format(dtpdt.Value, "yyyy-MM-dd"),
                                        Format(Rnulld(GridView2.GetRowCellValue(i, "ClDate")), "yyyy-MM-dd")),
                                        RnullS(GridView2.GetRowCellValue(i, "Flg")),
                                         RnullS(GridView2.GetRowCellValue(i, "PCentre")),
                                         RnullS(GridView2.GetRowCellValue(i, "Name")),
                                            RnullS(GridView2.GetRowCellValue(i, "Untyp")),
                                            RnullS(GridView2.GetRowCellValue(i, "Rc")),
                                         rnull(GridView2.GetRowCellValue(i, "Acid")),
                                         rnull(GridView2.GetRowCellValue(i, "Prid")),
                                         rnull(GridView2.GetRowCellValue(i, "Brid")),
                                         Trim(TxtChn.Text),
                                         Format(DtpChdt.Value, "yyyy-MM-dd"))

                End If

            Next

            ' DataTable.WriteXml needs a table name; "Table" also becomes the element name of each
            ' row in the XML.
            SpDt.TableName = "Table"
            SpDt.WriteXml(SW)

            'ledger

            SW1 = New System.IO.StringWriter

            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If
            ' Recomputed so that LeAmt uses the latest total.
            Calc_Total()

            RctData.Accod = UCase(Trim(TxtCode.Text))
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)


            ' VouExists selects edit (1) or insert (0). Only new vouchers set the clearing date to
            ' the voucher date and blank the flag; edits keep RctData's existing values.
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
            ' The reference number, opposite code and its id come from the first grid row that
            ' was kept above.
            If R0 < 0 Then R0 = 0
            RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(R0, "RefNo")))
            RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(R0, "AcCode")))
            RctData.Opcid = RnullS(GridView2.GetRowCellValue(R0, "Acid"))
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)

            RctData.Vouno = Val(Txtvou.Text)
            ' The detail XML is stored on RctData and also passed separately to the service call.
            RctData.Det = SW.ToString
            Return RctDataFn.AddBRVOUMDR(RctData, RctData.Det, DbService1)
        Catch
            MsgBox(Err.Description)
            Throw
        End Try
    End Function

End Class
End Namespace
