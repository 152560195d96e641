' Handles the form events and the save path of a branch receipt voucher screen, in which one
' account and branch are credited against the rows of a grid. Load sets the service URL and
' default branch, then runs the branch validation directly so the branch label fills in at once.
' The TxtCode and TxtBc Validating handlers look up records through DbService1 and keep the found
' ids in each box's Tag, which SaveData later reads with Val. CmdSave_Click checks the branch, the
' date window, the code and each row's branch before calling SaveData. SaveData packs the grid
' rows into XML and passes them with the header fields to RctDataFn.AddBRVOUMCR.
Imports System.IO
Namespace allaNia
Partial Public Class BRMCRVOUXgrid
    Inherits System.Windows.Forms.Form

    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each activation restores the window to Normal size, so a minimized or maximized form
        ' comes back at its designed size.
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Turning off AutoValidate lets the form close even when TxtCode or TxtBc holds an
            ' empty or unknown code, whose Validating handlers would otherwise set e.Cancel and
            ' keep focus.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter acts as Tab, except on buttons, grids, DevExpress mask boxes and
                ' GridControl2, where Enter keeps its own meaning; ?. stops the name test from
                ' throwing when no control is active.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl2" Then
                    Exit Sub
                Else
                    SendKeys.Send("{tab}")
                End If
            End If
        Catch
        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Semicolons typed on the form are swallowed by replacing them with a null char.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub
    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            ' Save is enabled only if the m_MJvCrRight flag allows it.
            CmdSave.Enabled = m_MJvCrRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""
            ' Passing Nothing as e runs the branch lookup for the default branch; if that branch
            ' is empty or unknown, the handler's Catch absorbs the error and Load carries on to
            ' ClearColgrid.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid()
        Catch
        End Try
    End Sub
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        ' Directory.GetFiles does the pattern matching on Fl; the loop strips the folder prefix,
        ' so for a startup path of C:\App, C:\App\Reports\Rct.rpt gives Pl = 15, L = 22, and
        ' Mid(Rpt, 16, 7) adds Rct.rpt.
        Dim Rptlst() As String = System.IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        Dim Rpt As String, L, Pl As Integer
        For Each Rpt In Rptlst
            If System.IO.File.Exists(Rpt) = True Then
                L = Len(Rpt)
                Pl = Len(Application.StartupPath & "\Reports" & "\")
                Ctl.Items.Add(Mid(Rpt, Pl + 1, L - Pl))
            End If
        Next
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchAcmas(TxtCode, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving to the exit or close button skips validation, so the user can leave with a
            ' blank or bad code.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            ' GetAcmas fills the shared Acdata; an unknown code keeps focus in the box.
            If Acdata.AcExists = False Then e.Cancel = True : Exit Sub
            LblCabank.Text = Acdata.Acnm
            ' SaveData reads this Tag with Val as RctData.Acid.
            TxtCode.Tag = Acdata.Acid
            If ChkBalanc.Checked Then
                ' The balance is fetched only when ChkBalanc is ticked, as of the voucher date and
                ' for the branch in TxtBc.
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "app_user", "<password>")
                ' A negative balance shows as Cr and zero or positive as Dr, so Clb = -1500 shows
                ' 1500 formatted by TransformN, followed by " Cr".
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) & IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch
            ' The guard matters because Load calls the branch handler with e as Nothing.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtBc.KeyDown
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
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm
            ' SaveData reads this Tag with Val as RctData.Brid.
            TxtBc.Tag = Brdata.Brid
        Catch
            ' Load passes Nothing as e, so an empty or unknown branch throws at e.Cancel and lands
            ' here, leaving the labels blank without cancelling anything.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Totals are recomputed first so that LblTotal matches the grid before the zero check.
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            ElseIf Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' The dates are compared as yyyyMMdd strings, which sort like dates; m_Backdays =
                ' 3 allows m_Date and the two days before it, and future dates are always refused.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            ElseIf Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            'CHECK EMPTY BRANCH ACCODE
            Dim I As Integer
            ' Every row that has an account code needs a branch; only the first offending serial
            ' number is reported.
            For I = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(I, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(I, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(I, "Sn")), MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
            Next
            ' Disabling Save blocks a second click while saving; on failure or an error it is
            ' re-enabled from m_BRVOUMCRRight.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_BRVOUMCRRight : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch
            CmdSave.Enabled = m_BRVOUMCRRight
        End Try
    End Sub
    Private Function SaveData() As Boolean
        Try
            Dim Xmlstr As New System.IO.StringWriter, Xmlstr1 As System.IO.StringWriter
            Dim vtmptable As New DataTable
            Dim Xmlstr5 As New System.IO.StringWriter
            ' The table is rebuilt on every save with string columns, whose order must match the
            ' argument order of Rows.Add below.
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

            Dim I As Integer
            For I = 0 To GridView2.DataRowCount - 1
                If Len(Trim(RnullS(GridView2.GetRowCellValue(I, "AcCode")))) <> 0 Then
                    ' le_sn is the grid position I + 1, and rows with a blank code are skipped, so
                    ' the numbers can have gaps; a null ClDate falls back to the voucher date, and
                    ' the header cheque number and date are repeated on each row.
                    SpDt.Rows.Add(I + 1, UCase(RnullS(GridView2.GetRowCellValue(I, "AcCode"))), _
                       RnullS(GridView2.GetRowCellValue(I, "Description")), _
                       UCase(RnullS(GridView2.GetRowCellValue(I, "Branch"))), _
                       RnullS(GridView2.GetRowCellValue(I, "RefNo")), _
                       rnull(GridView2.GetRowCellValue(I, "CrAmount")), _
                       RnullS(GridView2.GetRowCellValue(I, "Remark")), IIf(IsDBNull(GridView2.GetRowCellValue(I, "ClDate")), Format(dtpdt.Value, "yyyy-MM-dd"), Format(Rnulld(GridView2.GetRowCellValue(I, "ClDate")), "yyyy-MM-dd")), _
                       RnullS(GridView2.GetRowCellValue(I, "Flg")), RnullS(GridView2.GetRowCellValue(I, "PCentre")), RnullS(GridView2.GetRowCellValue(I, "Name")), _
                       RnullS(GridView2.GetRowCellValue(I, "Untyp")), RnullS(GridView2.GetRowCellValue(I, "Rc")), rnull(GridView2.GetRowCellValue(I, "Acid")), _
                       rnull(GridView2.GetRowCellValue(I, "Prid")), rnull(GridView2.GetRowCellValue(I, "Brid")), Trim(TxtChn.Text), Format(DtpChdt.Value, "yyyy-MM-dd"))
                End If
            Next
            ' The table name becomes the element name of each row in the written XML.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Xmlstr)
            Xmlstr1 = New System.IO.StringWriter

            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            ElseIf Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If
            Calc_Total()
            RctData.Accod = UCase(Trim(TxtCode.Text))
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' An existing voucher is sent as an edit and keeps its stored clear date and flag; a
            ' new one takes the voucher date and an empty flag.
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
            ' The header reference, opposite code and id come from grid row 0.
            RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(0, "RefNo")))
            RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))
            RctData.Opcid = RnullS(GridView2.GetRowCellValue(0, "Acid"))
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            ' Val turns a non-numeric voucher number into 0.
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Xmlstr.ToString
            ' The Boolean from AddBRVOUMCR decides whether CmdSave_Click clears the form.
            Return RctDataFn.AddBRVOUMCR(RctData, RctData.Det, DbService1)
        Catch
            MsgBox(Err.Description)
            ' Rethrowing after the message sends control to CmdSave_Click's Catch, which
            ' re-enables Save.
            Throw
        End Try
    End Function

End Class
End Namespace
