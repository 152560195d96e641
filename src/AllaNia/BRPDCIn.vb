' Records a voucher for a validated branch and account, and saves it with its detail lines through
' the DBService web service. The branch code is validated first, then the account code. Each fills
' a name label and stores the record id in its text box's Tag, and SaveData reads those Tags. The
' account must have type "1". CmdSave_Click checks the form, then SaveData turns the grid's
' non-blank rows into XML and sends them with the header fields in RctData. Fill_BillBack copies
' bill adjustments from ColGrid into hash rows keyed by "PX", the voucher number and a serial.
' ClearColgrid rebuilds the empty bill table.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Namespace allaNia
Partial Public Class BRPDCIn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When False, CmdSave_Click ignores a save attempt whose total is zero and whose first grid
    ''' row has no code.
    ''' </summary>
    Dim Editing As Boolean
    ''' <summary>
    ''' Filled by AcdataFn.GetAcmas in TxtCode_Validating; its AcExists, Actyp, Acnm and Acid decide
    ''' whether the account code is accepted.
    ''' </summary>
    Dim Acdata As ClassAcmas
    ''' <summary>
    ''' Filled by BrdataFn.GetBrmas both at load and in TxtBc_Validating; BrExists gates the branch
    ''' code.
    ''' </summary>
    Dim Brdata As ClassBrmas
    Dim BrdataFn As ClassBrmasFn
    Dim AcdataFn As ClassAcmasFn
    ''' <summary>
    ''' Header record sent on save; its VouExists flag makes SaveData choose edit mode over insert
    ''' mode.
    ''' </summary>
    Dim RctData As ClassRctVou
    Dim RctDataFn As ClassRctVouFn
    ''' <summary>
    ''' SpDt is rebuilt on every save to carry the grid lines as XML; RtcColDt holds the bill
    ''' columns created by ClearColgrid.
    ''' </summary>
    Dim SpDt, RtcColDt As DataTable

    Friend WithEvents Txtvou As System.Windows.Forms.TextBox
    Friend WithEvents LblBc As System.Windows.Forms.TextBox
    Friend WithEvents TxtNar As System.Windows.Forms.TextBox
    Friend WithEvents LblTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtBc As System.Windows.Forms.TextBox
    Friend WithEvents dtpdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCabank As System.Windows.Forms.TextBox
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents LblBr As System.Windows.Forms.Label
    Friend WithEvents TxtRem As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its Url is set from m_URL at load, so every lookup, balance query and save made before that
    ''' uses the designer value.
    ''' </summary>
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents ColGrid As System.Windows.Forms.DataGridView
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    ''' <summary>
    ''' Data rows start at index 1, with row 0 as the header; column 1 holds the code, 2 the name
    ''' and 3 the branch code required on save.
    ''' </summary>
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents TxtChn As System.Windows.Forms.TextBox
    Friend WithEvents DtpChdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCashbal As System.Windows.Forms.TextBox
    Friend WithEvents ChkBalanc As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Enter is turned into Tab to move through fields, except on buttons and grids, where Enter
    ''' keeps its own action; errors are ignored.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then Exit Sub
                    SendKeys.Send("{tab}")
            End Select
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)


        ' Replacing the character with a null char drops the typed semicolon.
        If e.KeyChar = ";" Then
            e.KeyChar = ControlChars.NullChar
        End If

    End Sub


    ''' <summary>
    ''' The save button follows the user right m_MRvRight. With branch accounting on, a non-blank
    ''' m_BranchCode fixes the branch field to that code and looks up its name, and a non-blank
    ''' m_UserBranch disables the field.
    ''' </summary>
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            CmdSave.Enabled = m_MRvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""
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

            ' The call passes Nothing as the event args; if the branch is blank or unknown,
            ' setting e.Cancel throws, and TxtBc_Validating's empty Catch swallows it, so loading
            ' continues.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid()
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Lists the files in the Reports folder under the startup path that match pattern Fl, keeping
    ''' only the part after the folder prefix. For example, with StartupPath C:\App, lbr is 15, and
    ''' C:\App\Reports\a.rpt (length 20) yields Mid(s, 16, 5), which is a.rpt.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)

        Dim fls() As String
        Dim s As String
        Dim lbr, llen As Integer
        fls = IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each s In fls
            If IO.File.Exists(s) = True Then
                llen = Len(s)
                lbr = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(s, lbr + 1, llen - lbr))
            End If
        Next s
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Try
            ' F3 opens the search that fills TxtCode.
            If e.KeyCode = Keys.F3 Then
                m_SrchPDCINSET(TxtCode, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Keeps focus in TxtCode while the code is blank, unknown or not of account type "1". It is
    ''' skipped when the user is moving to the exit or close button, so the form can still be left.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim mbal As Double = 0.0

        Try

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
            If Acdata.Actyp <> "1" Then
                e.Cancel = True
                Exit Sub
            End If

            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid
            ' The balance is read for this account, the voucher date and the branch. Its absolute
            ' value is shown with " Cr" when negative and " Dr" otherwise, so -1500 displays as
            ' 1500 with Cr.
            If ChkBalanc.Checked = True Then
                mbal = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "<DB_USER>", "<DB_PASSWORD>")
                LblCashbal.Text = Trim(TransformN(Math.Abs(mbal), 13, m_IDecpos, True, "")) & IIf(mbal < 0, " Cr", " Dr")
            End If
            KtFlex1.Refresh()
        Catch
            ' e is Nothing when the handler is called from code, so it is tested before
            ' cancelling.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same gate as TxtCode_Validating, for branches. The empty Catch means a failed lookup does
    ''' not block focus, and it leaves LblBc and the Tag unchanged.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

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
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
        End Try

    End Sub


    ''' <summary>
    ''' Checks run in order: total, branch, empty new voucher, date window, code, branch, then each
    ''' line's branch code. Only then does it save and clear.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim i As Integer
        Try
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' An empty new voucher is ignored without a message, and focus goes back to the
            ' voucher number.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' Dates are compared as yyyyMMdd strings, which sort like dates. With m_Backdays 3
                ' and m_Date on the 10th, the lower bound is DateAdd of -2 days, so only the 8th
                ' to the 10th are accepted.
                If (Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, ((m_Backdays - 1) * -1), m_Date), "yyyyMMdd")) Or (Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd")) Then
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

            ' Every grid row that has a code must also have a branch code in column 3.
            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 3)))) = 0 Then
                        MsgBox("No Branch Code Entered for " & RnullS(KtFlex1.TextMatrix(i, 2)))
                        Exit Sub
                    End If
                End If
            Next
            ' The button stays disabled while saving, to stop a second submit. It is re-enabled
            ' when SaveData returns False or throws.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MRvRight : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch
            CmdSave.Enabled = m_MRvRight
        End Try

    End Sub

    ''' <summary>
    ''' Returns the service result of AddMPDCINVou. Exit Function on a blank code or branch returns
    ''' False, which makes the caller restore the save button.
    ''' </summary>
    Private Function SaveData() As Boolean

        Try

            Dim strxml As New StringWriter
            Dim dt As DataTable = New DataTable
            Dim strsplit As New StringWriter

            Dim Row As Integer
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New Data.DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_bc", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_amt", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_cdt", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_prid", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_brid", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_chn", GetType(String)))
            SpDt.Columns.Add(New Data.DataColumn("le_chdt", GetType(String)))

            ' Only rows with a code are written. le_sn is the grid row index, so a blank row in
            ' between leaves a gap in the serials. le_rn and le_chdt take TxtChn and DtpChdt for
            ' every row, and grid column 4 is not copied.
            For Row = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(Row, 1)))) <> 0 Then
                    SpDt.Rows.Add(Row, RnullS(KtFlex1.TextMatrix(Row, 1)), RnullS(KtFlex1.TextMatrix(Row, 2)), RnullS(KtFlex1.TextMatrix(Row, 3)), Trim(TxtChn.Text), rnull(KtFlex1.TextMatrix(Row, 5)), RnullS(KtFlex1.TextMatrix(Row, 6)), RnullS(KtFlex1.TextMatrix(Row, 7)), RnullS(KtFlex1.TextMatrix(Row, 8)), RnullS(KtFlex1.TextMatrix(Row, 9)), RnullS(KtFlex1.TextMatrix(Row, 10)), RnullS(KtFlex1.TextMatrix(Row, 11)), RnullS(KtFlex1.TextMatrix(Row, 12)), rnull(KtFlex1.TextMatrix(Row, 13)), rnull(KtFlex1.TextMatrix(Row, 14)), rnull(KtFlex1.TextMatrix(Row, 15)), RnullS(KtFlex1.TextMatrix(Row, 16)), Format(DtpChdt.Value, "yyyy-MM-dd"))
                End If
            Next
            ' The table name becomes the row element name in the XML written without a schema.
            SpDt.TableName = "Table"
            SpDt.WriteXml(strxml)

            Dim StringWriter = New StringWriter()




            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If

            ' The total is recalculated here, so LeAmt matches the grid at the moment of saving.
            Calc_Total()
            RctData.Accod = UCase(Trim(TxtCode.Text))
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' An existing voucher is sent with editdata 1. Only a new one gets LeCldt set to the
            ' voucher date and Leflg cleared.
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
            RctData.Lern = Trim(TxtChn.Text)
            If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 7)))) = 0 Then
                RctData.Lechdt = Format(dtpdt.Value, "yyyy-MM-dd")
            Else
                RctData.Lechdt = (Trim(RnullS(KtFlex1.TextMatrix(1, 7))))
            End If
            ' Leopc and Opcid come from the first grid row's code and column 13.
            RctData.Leopc = (Trim(RnullS(KtFlex1.TextMatrix(1, 1))))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 13))

            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            RctData.Vouno = Val(Txtvou.Text)

            ' The same XML is stored in RctData.Det and also passed as the detail argument.
            RctData.Det = (strxml.ToString())
            Return RctDataFn.AddMPDCINVou(RctData, RctData.Det, DbService1)

        Catch
            ' Errors are shown here and passed back, so the caller does not clear the form.
            MsgBox(Err.Description)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Sets ColGrid.Tag to "Y" while it runs and resets it on both paths. It deletes the hash rows
    ''' for this voucher and slno, then re-adds one per ColGrid row whose adjusted plus discount
    ''' amount is non-zero.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)

        Dim RowCol As DataGridViewRow

        Try
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("PX", Val(Txtvou.Text), slno, DbService1)
            For Each RowCol In ColGrid.Rows
                ' Rows are tested on the sum, so adjusted 100 with discount -100 totals 0 and is
                ' skipped.
                If rnull(RowCol.Cells.Item("adjamt").Value) + rnull(RowCol.Cells.Item("disamt").Value) <> 0 Then
                    Try
                        ' The bill date must parse as dd/MM/yyyy. A row that fails shows its error
                        ' and the loop goes on with the next row.
                        RctDataFn.AddMHashcol("PX", Val(Txtvou.Text), ComputerName(), slno, RnullS(RowCol.Cells.Item("billno").Value), DateTime.ParseExact(RnullS(RowCol.Cells.Item("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(RowCol.Cells.Item("adjamt").Value), rnull(RowCol.Cells.Item("disamt").Value), 0, 0, Code, RnullS(RowCol.Cells.Item("bc").Value), rnull(RowCol.Cells.Item("acid").Value), rnull(RowCol.Cells.Item("brid").Value), DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ColGrid.Tag = ""
        Catch
            ColGrid.Tag = ""
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Makes a new, empty RtcColDt with bill number, date, amounts, branch code and the two ids.
    ''' The amount columns are Double and the ids are strings.
    ''' </summary>
    Private Sub ClearColgrid()
        Try
            RtcColDt = New DataTable
            RtcColDt.Clear()
            RtcColDt.Columns.Add(New Data.DataColumn("Billno", GetType(String)))
            RtcColDt.Columns.Add(New Data.DataColumn("Billdt", GetType(String)))
            RtcColDt.Columns.Add(New Data.DataColumn("Billamt", GetType(Double)))
            RtcColDt.Columns.Add(New Data.DataColumn("Adjamt", GetType(Double)))
            RtcColDt.Columns.Add(New Data.DataColumn("Disamt", GetType(Double)))
            RtcColDt.Columns.Add(New Data.DataColumn("bc", GetType(String)))
            RtcColDt.Columns.Add(New Data.DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New Data.DataColumn("brid", GetType(String)))

        Catch
        End Try
    End Sub

End Class
End Namespace
