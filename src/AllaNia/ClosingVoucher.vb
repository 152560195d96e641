#Region "Import_Namespace"
Imports System.IO

#End Region

Namespace allaNia
''' <summary>
''' Closing Stock Entry (Transactions > Closing Stock Entry): the closing-stock voucher of a branch
''' and date, debit and credit lines on accounts with a narration, saved and read back through
''' ClassCLVouFn. It is laid out and keyed as Journalvoucher, without the bill panel, chart and
''' print of a journal.
''' </summary>
Public Class ClosingVoucher

#Region "variable Declare"
    ''' <summary>
    ''' drag is True between MouseDown and MouseUp on the header panel. mousex and mousey hold the
    ''' cursor's offset from the form's top-left corner at MouseDown.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Set by Txtvou_Validating: True once an existing voucher is loaded. scatter fills the header
    ''' only when it is True, and CmdSave_Click then allows a save without lines.
    ''' </summary>
    Dim Editing As Boolean
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    ''' <summary>
    ''' Holds the loaded voucher's header. SaveData overwrites its fields from the form before
    ''' saving, and decides between edit and insert from its VouExists.
    ''' </summary>
    Dim RctData As New ClassCLVou
    Dim RctDataFn As New ClassCLVouFn
    ''' <summary>
    ''' Receives the voucher lines from GetCLVou when loading. SaveData replaces it with a freshly
    ''' built table of grid lines.
    ''' </summary>
    Dim SpDt As New DataTable
    ''' <summary>
    ''' Set from the voucher number shown on entry. Txtvou_Validating and NumUpdown refuse any
    ''' number above it.
    ''' </summary>
    Dim LastVou As Double
#End Region

#Region "Form Activated"
    Private Sub ClosingVoucher_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Each activation sets the window state back to Normal, so a form maximized through
        ' BtnHeaderMax returns to normal size when it is reactivated.
        Me.WindowState = FormWindowState.Normal
    End Sub
#End Region

#Region "ClosingVoucher_FormClosing"
    Private Sub ClosingVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Turning off AutoValidate lets the form close even while TxtBc, Txtvou or dtpdt would
            ' cancel their Validating.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub
#End Region

#Region "ClosingVoucher_KeyDown"
    Private Sub ClosingVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' The exit question defaults to No, so pressing Enter on it keeps the form open.
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    Me.Close()
                Else
                    Exit Sub
                End If
            ElseIf e.KeyCode = Keys.Enter Then
                ' On a button Enter is left alone so that it clicks; everywhere else it is turned
                ' into Tab to move to the next field.
                If TypeOf Me.ActiveControl Is Button Then
                    Exit Sub
                End If
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    Private Sub ClosingVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub
#End Region

#Region "ClosingVoucher_Load"
    ''' <summary>
    ''' DbService1 gets its Url first because every lookup below uses it. Under branch accounting
    ''' the branch fields are shown. A fixed m_BranchCode locks TxtBc to that branch, and a user
    ''' branch disables it.
    ''' </summary>
    Private Sub ClosingVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' Len is used as a condition here, so any non-blank code counts as True.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    TxtBc.Tag = Brdata.Brid
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) Then TxtBc.Enabled = False
            End If
            ' Runs the branch validation so that LblBc and TxtBc.Tag (the branch id that SaveData
            ' reads) are filled for the starting branch.
            TxtBc_Validating(Me, Nothing)
        Catch
        End Try
    End Sub
#End Region

#Region "TxtBc"
    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then m_SrchBranch(TxtBc, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Skipped when focus goes to Exit or the header close button, so the user can leave with a bad
    ''' branch. A blank or unknown code cancels the move.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit() Or ActiveControl Is BtnHeaderClose() Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True : Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True : Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
        End Try
    End Sub
#End Region

#Region "CmdSave_Click"
    ''' <summary>
    ''' Totals are recomputed first so that the comparisons use the grid as it is now. A new voucher
    ''' with zero credit and no first account line is ignored. Debit and credit must match, compared
    ''' as the values Val reads from the total labels. Save stays disabled while saving and is
    ''' re-enabled only if saving fails.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                If TxtBc.Visible = True Then TxtBc.Focus()
                Exit Sub
            End If
            If Editing = False And Val(LblCrTotal.Text) = 0 And Len(RnullS(KtFlex1.get_TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If Val(LblCrTotal.Text) <> Val(LblDrtotal.Text) Then
                MessageBox.Show("Debit/Credit Not tallied ! Cannot Save")
                KtFlex1.Focus()
                Exit Sub
            End If
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = True : Exit Sub
            ClearAll()
            ' Focusing Txtvou raises its GotFocus, which clears the form again and reloads the
            ' voucher number.
            Txtvou.Focus()
        Catch
        End Try
    End Sub
#End Region

#Region "savedata"
    ''' <summary>
    ''' Collects every grid row that has an account code into an XML table, fills RctData's header
    ''' from the form, and returns AddCLVou's result. On an exception the message is shown and the
    ''' function yields False.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim Writer As New StringWriter
            SpDt = New DataTable
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_DRamt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_CRamt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            ' le_sn takes the grid row index, so blank rows leave gaps. For example, if lines sit
            ' in rows 1 and 3, they are saved with serials 1 and 3.
            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) Then
                    SpDt.Rows.Add(i,
                                  UCase(RnullS(KtFlex1.get_TextMatrix(i, 1))),
                                  RnullS(KtFlex1.get_TextMatrix(i, 2)),
                                  RnullS(KtFlex1.get_TextMatrix(i, 3)),
                                  rnull(KtFlex1.get_TextMatrix(i, 4)),
                                  rnull(KtFlex1.get_TextMatrix(i, 5)),
                                  RnullS(KtFlex1.get_TextMatrix(i, 6)),
                                  rnull(KtFlex1.get_TextMatrix(i, 7)))
                End If
            Next
            ' DataTable.WriteXml throws if the table has no name, so one is set here before
            ' writing.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Writer)
            ' editdata 1 asks the service to update an existing voucher, and 0 asks it to insert a
            ' new one.
            If RctData.VouExists = True Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
            End If
            RctData.Brcod = Trim(TxtBc.Text)
            ' Val of an empty Tag gives 0 as the branch id.
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = dtpdt.Value.Date
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = Writer.ToString
            Return RctDataFn.AddCLVou(RctData, RctData.Det, DbService1)
        Catch
            MsgBox(Err.Description)
        End Try
    End Function
#End Region

#Region "scatter"
    ''' <summary>
    ''' When editing, the header is restored from RctData first, and the branch validation runs
    ''' again to refill Tag. A saved date outside the entry window disables Save. The grid is then
    ''' rebuilt from SpDt.
    ''' </summary>
    Sub scatter()
        Try
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtBc_Validating(Me, Nothing)
                dtpdt.Value = RctData.Ledt
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False
            End If
            ClearFlex()
            For Each r As DataRow In SpDt.Rows
                ' Each line row carries the narration, so the last row's value is the one left in
                ' TxtNar.
                If Editing = True Then TxtNar.Text = Trim(RnullS(r("na_nar")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, rnull(r("le_sn")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(r("le_cod")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(r("ac_nm")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, RnullS(r("le_rn")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 4, TransformN(rnull(r("le_DRamt")), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, TransformN(rnull(r("le_CRamt")), 12, m_IDecpos, True, ""))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, RnullS(r("le_rem")))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, rnull(r("le_acid")))
                ' Every line is written into the last grid row before a new row is added. Example:
                ' ClearFlex leaves Rows at 2, and two lines fill rows 1 and 2 and leave Rows at 4,
                ' with row 3 blank for entry.
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
#End Region

#Region "Clear flex"
    ''' <summary>
    ''' The 8-column layout: Sn, account code and name, reference, debit, credit, remark and the
    ''' hidden account id. SaveData and scatter use the same indices.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = RGB(62, 122, 172)
        KtFlex1.Rows = 0 : KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 8
        KtFlex1.set_ColWidth(0, 500)
        KtFlex1.set_ColWidth(1, 2000)
        KtFlex1.set_ColWidth(2, 5500)
        KtFlex1.set_ColWidth(3, 2500)
        KtFlex1.set_ColWidth(4, 1500)
        KtFlex1.set_ColWidth(5, 1500)
        KtFlex1.set_ColWidth(6, 2500)
        ' A width of 0 hides the account id column, but SaveData still reads it and scatter still
        ' writes it.
        KtFlex1.set_ColWidth(7, 0)
        KtFlex1.set_TextMatrix(0, 0, "Sn")
        KtFlex1.set_TextMatrix(0, 1, "A/C Code")
        KtFlex1.set_TextMatrix(0, 2, "Description                 ")
        KtFlex1.set_TextMatrix(0, 3, "Ref.No.")
        KtFlex1.set_TextMatrix(0, 4, "Dr.Amount")
        KtFlex1.set_TextMatrix(0, 5, "Cr.Amount")
        KtFlex1.set_TextMatrix(0, 6, "Remark")
        KtFlex1.set_TextMatrix(0, 7, "acid")
        KtFlex1.set_ColAlignment(1, 1)
        KtFlex1.set_ColAlignment(2, 1)
        KtFlex1.set_ColAlignment(3, 1)
        KtFlex1.set_ColAlignment(4, 3)
        KtFlex1.set_ColAlignment(5, 0)
        KtFlex1.set_ColAlignment(6, 0)
        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25, 0)
        ' The amount columns use m_IDecpos decimals, the same precision TransformN uses for the
        ' totals.
        KtFlex1.ColFormat(4, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 100, 0)
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub
#End Region

#Region "Calc_total"
    ''' <summary>
    ''' Sums debit and credit only over rows that have an account code, and renumbers column 0 of
    ''' every row, blank rows included. Example: lines of Dr 100 and Cr 100 show 100 in both labels,
    ''' so the voucher can be saved.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim Dr As Double = 0 : Dim Cr As Double = 0
            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) Then
                    Dr = Dr + rnull(KtFlex1.get_TextMatrix(i, 4))
                    Cr = Cr + rnull(KtFlex1.get_TextMatrix(i, 5))
                End If
                KtFlex1.set_TextMatrix(i, 0, i)
            Next
            LblCrTotal.Text = TransformN(Cr, 12, m_IDecpos, True, "")
            LblDrtotal.Text = TransformN(Dr, 12, m_IDecpos, True, "")
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub
#End Region

#Region "Clearall"
    ''' <summary>
    ''' Prepares the form for a new voucher. Editing and RctData are not reset here;
    ''' Txtvou_Validating sets them again when a number is loaded.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = True
            TxtNar.Text = ""
            ' Txtvou shows the number Get_Vou returns. The GotFocus handler then records it as
            ' LastVou.
            Txtvou.Text = RctDataFn.Get_Vou(DbService1)
            LblCrTotal.Text = ""
            LblDrtotal.Text = ""
            SpDt.Clear()
            ClearFlex()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
#End Region

#Region "cmd_Exit_Click"
    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
#End Region

#Region "Txtvou"
    ''' <summary>
    ''' Entering the voucher box always clears the form. A number of 0 becomes 1 and becomes the
    ''' upper limit. Setting NumUpdown raises its ValueChanged whenever the value changes, which
    ''' loads that voucher.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            NumUpdown.Value = LastVou
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Blank entries and numbers above LastVou are refused, and 0 becomes 1. An existing voucher
    ''' from another branch is refused while a branch code is fixed. Without edit permission
    ''' (m_Editvoucher = 0) an existing voucher is shown with Save disabled. scatter runs whether
    ''' the voucher is new or existing.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit() Or ActiveControl Is BtnHeaderClose() Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True : Exit Sub
            End If
            ' Example: with LastVou 25, typing 26 cancels the move, while 25 or lower is loaded.
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True : Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            RctDataFn.GetCLVou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If Not RctData.VouExists Then
                Editing = False
            Else
                If Len(Trim(m_BranchCode)) Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True : Exit Sub
                    End If
                End If
                Editing = True
                If m_Editvoucher = 0 Then CmdSave.Enabled = False
            End If
            scatter()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A value above LastVou is pulled back to LastVou, which raises this event again. Any other
    ''' value is copied to Txtvou and loaded.
    ''' </summary>
    Private Sub NumUpdown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumUpdown.ValueChanged
        If CDbl(NumUpdown.Value) > LastVou Then
            NumUpdown.Value = LastVou
        Else
            Txtvou.Text = NumUpdown.Value
            Txtvou_Validating(Me, Nothing)
        End If
    End Sub
#End Region

#Region "dtpdt_validating"
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit() Or ActiveControl Is BtnHeaderClose() Then Exit Sub
            ' The date must fall inside both the accounting year and the entry window. Both sides
            ' are formatted as "yyyy-MM-dd", so text order matches date order and the time of day
            ' is ignored.
            If Format(dtpdt.Value, "yyyy-MM-dd") < Format(m_Sysc.AcStartDate, "yyyy-MM-dd") Or Format(dtpdt.Value, "yyyy-MM-dd") > Format(m_Sysc.AcEndDate, "yyyy-MM-dd") Then
                e.Cancel = True : Exit Sub
            End If
            If Format(dtpdt.Value, "yyyy-MM-dd") < Format(m_Sysc.AcEntryStartDate, "yyyy-MM-dd") Or Format(dtpdt.Value, "yyyy-MM-dd") > Format(m_Sysc.AcEntryEndDate, "yyyy-MM-dd") Then
                e.Cancel = True : Exit Sub
            End If
        Catch
        End Try
    End Sub
#End Region

#Region "KtFlex1"
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        ' F3 in the code column opens the account search. LblError carries the chosen code into
        ' the cell, and a non-blank choice is then validated.
        If e.keyCode = Keys.F3 Then
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_SrchAcmas(LblError, "")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        ' A line holds one side: a credit clears the debit of its row and a debit the credit.
        If KtFlex1.Col = 5 Then
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 5)) <> 0 Then KtFlex1.set_TextMatrix(KtFlex1.Row, 4, "")
            Calc_Total()
        ElseIf KtFlex1.Col = 4 Then
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 4)) <> 0 Then KtFlex1.set_TextMatrix(KtFlex1.Row, 5, "")
            Calc_Total()
        ElseIf KtFlex1.Col = 1 Then
            ' A "." in the code column ends line entry and moves to the narration.
            If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
            Else
                ' A known account fills the name column and the hidden id column. An unknown,
                ' non-blank code opens the search and writes the chosen code back into the cell.
                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                If Not Acdata.AcExists Then
                    If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) Then
                        LblError.Text = Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))
                        m_SrchAcmas(LblError, "")
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.set_TextMatrix(KtFlex1.Row, 1, LblError.Text)
                        KtFlex1.Refresh()
                        ' Sends Enter to the grid only when a code was picked in the search. The
                        ' row is then marked not valid and the handler exits.
                        If Len(Trim(LblError.Text)) Then SendKeys.Send("{enter}")
                        LblError.Text = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                Else
                    KtFlex1.Refresh()
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 2, Acdata.Acnm)
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 7, Acdata.Acid)
                End If
                KtFlex1.Tag = "10"
            End If
        End If
    End Sub

    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        ' While a row has no account code, any move to a later column is pushed back to the code
        ' column, so amounts cannot be entered without an account.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
    End Sub
#End Region

#Region "TxtNar_KeyDown"
    Private Sub TxtNar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNar.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 in the narration box opens the narration search, which fills TxtNar.
            m_SrchNARMdes(TxtNar)
        End If
    End Sub
#End Region

#Region "Header"
    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        ' Disposes the form directly, without the exit question that Escape asks.
        Me.Dispose()
    End Sub

    Private Sub PnlHeader_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' Example: with the cursor at X 300 and the form's Left at 200, mousex is 100. Moving the
        ' cursor to 350 then puts Left at 250.
        mousex = (System.Windows.Forms.Cursor.Position.X - Me.Left)
        mousey = (System.Windows.Forms.Cursor.Position.Y - Me.Top)
    End Sub

    Private Sub PnlHeader_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlHeader_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
#End Region

End Class
End Namespace
