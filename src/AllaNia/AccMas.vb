Imports allaNia.DBService.DBService
Imports Microsoft.Office.Interop
Imports System.IO

Namespace allaNia
Public Class AccMas
    ''' <summary>
    ''' Set to True when the typed code matches an existing account and to False for a new one. The
    ''' shown code only writes it and never reads it.
    ''' </summary>
    Dim Editing As Boolean
    ''' <summary>
    ''' The single account record shared by the whole form. Txtcode_Validating fills it through
    ''' GetAcmas, scatter copies it into the controls, and CmdSave_Click overwrites its fields from
    ''' the controls before passing it to AddAcmas. Its Aceditdata flag (0 for a new code, 1 for an
    ''' existing one) is set during validation and still travels with it at save time.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    ''' <summary>
    ''' Reused by TxtGroup_Validating and scatter. Its Grid value is parked in TxtGroup.Tag, which
    ''' CmdSave_Click reads back as Acgrid.
    ''' </summary>
    Dim Groupdata As New ClassGrmas
    Dim GroupdataFn As New ClassGrmasFn
    Dim AcdataFn As New ClassAcmasFn
    ''' <summary>
    ''' Document rows for the current account. Each btndocument click replaces this table, and
    ''' ScatterDoc adds helper columns to it and binds it to Dgv.
    ''' </summary>
    Dim Spdt As New DataTable
    ''' <summary>
    ''' Privilege flags filled at load. Add decides whether a new code may be entered, Edit decides
    ''' whether an existing one may be saved, and delete enables CmdDelete.
    ''' </summary>
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn
    ''' <summary>
    ''' Filled by TxtRc_Validating, where only its existence flag is used.
    ''' </summary>
    Dim Repdata As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn

    Private Sub Txtcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtcode.KeyDown
        ' F3 opens the same account search as BtnSrch and writes the chosen code into Txtcode.
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(Txtcode, "")
        End If
    End Sub

    Private Sub AccMas_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub AccMas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disabling validation first keeps the Validating handlers, which cancel on an empty code
        ' or group, from blocking the close.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False

    End Sub

    Private Sub AccMas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape asks for confirmation; answering No leaves the form open with focus
            ' unchanged.
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            Else
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter behaves as Tab everywhere except on buttons and the grid, where it keeps its
            ' own meaning.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub AccMas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Semicolons typed anywhere on the form are intercepted here before the focused control
        ' handles them.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub Txtcode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtcode.Validating
        ' Moving to Exit must not be blocked by the empty-code check below.
        If ActiveControl Is CmdExit Then Exit Sub
        ' An empty code cancels validation, so focus stays in Txtcode until something is typed.
        If Len(Trim(Txtcode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' GetAcmas fills Acdata and its AcExists flag, and the branch below treats the code as a
        ' new account or an edit.
        AcdataFn.GetAcmas(Trim(Txtcode.Text), Acdata, DBService1)
        If Not Acdata.AcExists Then
            ' A new code is accepted only with the Add privilege; otherwise focus is held in
            ' Txtcode.
            If Not Userdata.Add Then
                e.Cancel = True
                Exit Sub
            End If
            ' Re-enables Save in case an earlier existing code without Edit rights disabled it.
            CmdSave.Enabled = True
            Editing = False
            ' 0 here and 1 in the other branch mark the record as an insert or an update for the
            ' save.
            Acdata.Aceditdata = 0
        Else
            Editing = True
            Acdata.Aceditdata = 1
            ' Without Edit rights an existing account can still be viewed, but Save stays off
            ' until a new code re-enables it.
            If Not Userdata.Edit Then CmdSave.Enabled = False
            ' Copies the loaded record into the controls and refreshes the group name.
            scatter()
        End If
    End Sub

    Private Sub TxtGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGroup.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtGroup)
        End If
    End Sub

    Private Sub TxtGroup_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtGroup.Validating
        ' The group is mandatory: an empty or unknown group code cancels validation and keeps
        ' focus here.
        If Len(Trim(TxtGroup.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        GroupdataFn.GetGrmas(Trim(TxtGroup.Text), Groupdata, DBService1)
        If Not Groupdata.GrExists Then
            e.Cancel = True
            Exit Sub
        Else
            LblGroup.Text = Groupdata.Grnm
            ' The group id is kept in the Tag because CmdSave_Click stores Val(TxtGroup.Tag) as
            ' Acgrid.
            TxtGroup.Tag = Groupdata.Grid
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Code, name and group must be non-blank; any missing one stops the save with the same
        ' message and nothing is written.
        If Len(Trim(Txtcode.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        If Len(Trim(TxtName.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        If Len(Trim(TxtGroup.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        Acdata.Admail = Trim(TxtMail.Text)
        Acdata.AdDis = Val(TxtDis.Text)
        Acdata.Accod = Trim(Txtcode.Text)
        Acdata.Acnm = Trim(TxtName.Text)
        Acdata.Acpl = Trim(TxtPlace.Text)
        ' The combo index is zero-based while Actyp is one-based: index 0 saves Actyp 1, and
        ' scatter subtracts 1 again.
        Acdata.Actyp = CmbType.SelectedIndex + 1
        Acdata.AcGc = Trim(TxtGroup.Text)
        Acdata.Acseq = Val(TxtSeqNo.Text)
        ' The GST ledger fields, VAT and GST percentage are blanked or zeroed on every save,
        ' whatever the record held before.
        Acdata.Acsgstac = ""
        Acdata.AcVat = 0
        Acdata.Acgstper = 0
        Acdata.Adad1 = Trim(TxtAddress1.Text)
        Acdata.Adad2 = Trim(TxtAddress2.Text)
        Acdata.Adad3 = Trim(TxtAddress3.Text)
        Acdata.AdBank = Trim(TxtBank.Text)
        Acdata.AdBranch = Trim(TxtBranch.Text)
        Acdata.Adstno = Trim(TxtStno.Text)
        ' The second number is held in TxtStno.Tag rather than in a visible box, and scatter
        ' restores it there.
        Acdata.Adcstno = Trim(TxtStno.Tag)
        Acdata.Adrc = Trim(TxtRc.Text)
        Acdata.Adcrllimit = Val(TxtCrlimit.Text)
        Acdata.Adcrp = Val(TxtCrp.Text)
        Acdata.AdPh = Trim(TxtPhone.Text)
        Acdata.ACCgstac = ""
        Acdata.AcIgstac = ""
        ' Both combos are stored as raw zero-based indexes, and scatter assigns them back
        ' unchanged.
        Acdata.Adftyp = Cmbftyp.SelectedIndex
        Acdata.AdDeatyp = Cmbdeatyp.SelectedIndex
        Acdata.AdState = Trim(CmbState.Text)
        Acdata.Acgrid = Val(TxtGroup.Tag)

        ' AcUntyp is cleared first, then set by the first Isparent test that succeeds in the
        ' written order: bank, cash, purchase, sales, debtors, creditors. If a group passes both
        ' the bank and cash tests, it gets BA. If none pass, it stays blank.
        Acdata.AcUntyp = ""
        If AcdataFn.Isparent(Acdata.AcGc, m_Sysc.BankGroup, DBService1) Then
            Acdata.AcUntyp = "BA"
        ElseIf AcdataFn.Isparent(Acdata.AcGc, m_Sysc.CashGroup, DBService1) Then
            Acdata.AcUntyp = "CA"
        ElseIf AcdataFn.Isparent(Acdata.AcGc, m_Sysc.PurchaseGroup, DBService1) Then
            Acdata.AcUntyp = "PU"
        ElseIf AcdataFn.Isparent(Acdata.AcGc, m_Sysc.SalesGroup, DBService1) Then
            Acdata.AcUntyp = "SA"
        ElseIf AcdataFn.Isparent(Acdata.AcGc, m_Sysc.SundryDebtorsGroup, DBService1) Then
            Acdata.AcUntyp = "SD"
        ElseIf AcdataFn.Isparent(Acdata.AcGc, m_Sysc.SundryCreditorsGroup, DBService1) Then
            Acdata.AcUntyp = "SC"
        End If

        ' This chain is separate from the one above and does not reset AcMainGc first. When none
        ' of the three tests pass, the value already in Acdata, from the earlier load or save, is
        ' kept.
        If AcdataFn.Isparent(Acdata.AcGc, m_Sysc.CapitalGroup, DBService1) Then
            Acdata.AcMainGc = "CAP"
        ElseIf AcdataFn.Isparent(Acdata.AcGc, m_Sysc.CuraAssetGroup, DBService1) Then
            Acdata.AcMainGc = "CUA"
        ElseIf AcdataFn.Isparent(Acdata.AcGc, m_Sysc.CurLiabGroup, DBService1) Then
            Acdata.AcMainGc = "CUL"
        End If

        ' After saving, the fields are cleared and focus returns to Txtcode for the next account.
        ' The code text itself is not cleared.
        AcdataFn.AddAcmas(Acdata, DBService1)
        Call ClearAll()
        Txtcode.Focus()

    End Sub

    ''' <summary>
    ''' Copies Acdata into the controls, running text fields through RnullS and numeric ones through
    ''' rnull and Val. It then looks the group up again so LblGroup shows the group name.
    ''' </summary>
    Sub scatter()
        TxtDis.Text = Acdata.AdDis
        Cmbdeatyp.SelectedIndex = Acdata.AdDeatyp
        Cmbftyp.SelectedIndex = Acdata.Adftyp
        CmbState.Text = Acdata.AdState
        TxtMail.Text = Trim(Acdata.Admail)
        TxtName.Text = Trim(RnullS(Acdata.Acnm))
        TxtPlace.Text = Trim(RnullS(Acdata.Acpl))
        TxtGroup.Text = Trim(RnullS(Acdata.AcGc))
        TxtSeqNo.Text = Val(rnull(Acdata.Acseq))
        TxtGroup.Tag = rnull(Acdata.Acgrid)
        TxtAddress1.Text = Trim(RnullS(Acdata.Adad1))
        TxtAddress2.Text = Trim(RnullS(Acdata.Adad2))
        TxtAddress3.Text = Trim(RnullS(Acdata.Adad3))
        TxtBank.Text = Trim(RnullS(Acdata.AdBank))
        TxtBranch.Text = Trim(RnullS(Acdata.AdBranch))
        TxtStno.Text = Trim(RnullS(Acdata.Adstno))
        TxtStno.Tag = Trim(RnullS(Acdata.Adcstno))
        TxtRc.Text = Trim(RnullS(Acdata.Adrc))
        TxtCrlimit.Text = Val(rnull(Acdata.Adcrllimit))
        TxtCrp.Text = Val(rnull(Acdata.Adcrp))
        TxtPhone.Text = Trim(RnullS(Acdata.AdPh))
        ' Reverses the +1 applied on save: a stored Actyp of 3 selects index 2.
        CmbType.SelectedIndex = (Val(rnull(Acdata.Actyp)) - 1)
        ' When the group is found, its Grid replaces the Acgrid value placed in the Tag a few
        ' lines above.
        GroupdataFn.GetGrmas(TxtGroup.Text, Groupdata, DBService1)
        If Groupdata.GrExists Then
            LblGroup.Text = Groupdata.Grnm
            TxtGroup.Tag = Groupdata.Grid
        End If

    End Sub

    ''' <summary>
    ''' Resets the entry fields after a save or delete. Txtcode, CmbState and TxtGroup.Tag are left
    ''' as they were.
    ''' </summary>
    Sub ClearAll()
        Cmbdeatyp.SelectedIndex = 0
        Cmbftyp.SelectedIndex = 0
        TxtName.Text = ""
        TxtPlace.Text = ""

        TxtMail.Text = ""
        LblGroup.Text = ""
        TxtDis.Text = ""
        TxtGroup.Text = ""
        TxtSeqNo.Text = ""
        TxtAddress1.Text = ""
        TxtAddress2.Text = ""
        TxtAddress3.Text = ""
        TxtBank.Text = ""
        TxtBranch.Text = ""
        TxtStno.Text = ""
        TxtStno.Tag = ""
        TxtRc.Text = ""
        TxtCrlimit.Text = ""
        TxtCrp.Text = ""
        TxtPhone.Text = ""
        CmbType.SelectedIndex = 0

    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        ' DefaultButton2 makes Cancel the default. The message is shown when DeleteAcmas returns
        ' True, and the form is cleared whichever button was chosen.
        If MsgBox(m_MsgDelete, MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
            If AcdataFn.DeleteAcmas(Trim(Txtcode.Text), DBService1) Then MsgBox(m_MsgCannotDelete)
        End If
        Call ClearAll()
        Txtcode.Focus()

    End Sub

    ''' <summary>
    ''' The service URL is set before any other service call. User type 0 gets every right; any
    ''' other user's rights are loaded for "Account Master" under "FILE".
    ''' </summary>
    Private Sub AccMas_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        DBService1.Url = m_URL
        CmbType.SelectedIndex = 0
        CmbState.SelectedIndex = 0
        Cmbdeatyp.SelectedIndex = 0
        Cmbftyp.SelectedIndex = 0
        ' The document button is hidden when no document folder is configured, since viewing and
        ' uploading both build paths from m_docufolder.
        If m_docufolder = "" Then btndocument.Visible = False
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Account Master", "FILE", Userdata)
        End If
        If Not Userdata.delete Then CmdDelete.Enabled = False
        ' Save is disabled only when both Add and Edit are missing; having either one is enough.
        If Not Userdata.Add And Not Userdata.Edit Then CmdSave.Enabled = False
    End Sub

    Private Sub BtnSrch_Click(sender As Object, e As System.EventArgs) Handles BtnSrch.Click

        m_SrchAcmas(Txtcode, "")
    End Sub

    ''' <summary>
    ''' Shows the document panel and disables the main panel until CmdDclose reverses this. It then
    ''' loads the document rows for the current code from the first table returned by fvGetDocuTrn.
    ''' </summary>
    Private Sub btndocument_Click(sender As Object, e As System.EventArgs) Handles btndocument.Click
        Panel1.Enabled = False
        Dim ds As New DataSet
        PnlDoc.Visible = True
        ' Clears the previously loaded table, which the next line then replaces.
        Spdt.Clear()
        ds = DBService1.fvGetDocuTrn(Trim(Txtcode.Text), m_Constring)
        Spdt = ds.Tables(0)
        ScatterDoc()
        Dgv.Focus()
    End Sub

    Private Sub CmdBrowse_Click(sender As Object, e As System.EventArgs) Handles CmdBrowse.Click

    End Sub
    ''' <summary>
    ''' Prepares the grid for the document rows. It adds two hidden string columns (the chosen local
    ''' path and the stored file name), binds the table, sets widths, formats and order, and appends
    ''' the View and Browse button columns.
    ''' </summary>
    Private Sub ScatterDoc()
        Dgv.EnableHeadersVisualStyles = False
        Dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' The columns are added to the newly fetched table on each open, so the same name never
        ' appears twice in one table.
        Spdt.Columns.Add(New DataColumn("DT_BROWSE", GetType(System.String)))
        Spdt.Columns.Add(New DataColumn("DT_BROWSEFILE", GetType(System.String)))
        ' Button columns left over from an earlier open are removed first, so reopening does not
        ' stack duplicates. The exception raised when they are absent is ignored.
        Try
            Dgv.Columns.Remove("DT_CMDVIEW")
        Catch ex As Exception

        End Try
        Try
            Dgv.Columns.Remove("DT_CMDBROWSE")
        Catch ex As Exception

        End Try
        Dgv.DataSource = Spdt
        With Dgv.Columns
            .Item("DT_SLNO").Width = 30
            .Item("DT_SLNO").HeaderText = "Sn"
            .Item("DT_SLNO").DisplayIndex = 0
            .Item("DT_SLNO").ReadOnly = True
            CType(Dgv.Columns.Item("DT_DES"), DataGridViewTextBoxColumn).MaxInputLength = 50
            .Item("DT_DES").Width = 200
            .Item("DT_DES").HeaderText = "Document Name"
            .Item("DT_DT").Width = 80
            .Item("DT_DT").HeaderText = "Date"
            .Item("DT_DT").DisplayIndex = 2
            ' Both date columns display as day/month/year, and their input is limited to ten
            ' characters, which fits that format.
            .Item("DT_DT").DefaultCellStyle.Format = "dd/MM/yyyy"
            CType(Dgv.Columns.Item("DT_DT"), DataGridViewTextBoxColumn).MaxInputLength = 10
            .Item("DT_EDT").Width = 80
            .Item("DT_EDT").HeaderText = "Expiry Date"
            .Item("DT_EDT").DisplayIndex = 3
            .Item("DT_EDT").DefaultCellStyle.Format = "dd/MM/yyyy"
            CType(Dgv.Columns.Item("DT_EDT"), DataGridViewTextBoxColumn).MaxInputLength = 10
            .Item("DT_FILENAME").Width = 80
            .Item("DT_FILENAME").HeaderText = "filename"
            .Item("DT_FILENAME").DisplayIndex = 4
            .Item("DT_FILENAME").Visible = False
            .Item("DT_BROWSE").DisplayIndex = 5
            .Item("DT_BROWSE").Visible = False
            .Item("DT_BROWSEFILE").DisplayIndex = 6
            .Item("DT_BROWSEFILE").Visible = False
            Dim oCol As DataGridViewButtonColumn = New DataGridViewButtonColumn()
            Dim oCBbrowse As DataGridViewButtonColumn = New DataGridViewButtonColumn()
            Dgv.Columns.Add(oCol)
            oCol.Name = "DT_CMDVIEW"
            oCol.HeaderText = "View"
            oCol.Width = 50
            oCol.ToolTipText = "Double Click to View Document"
            oCol.DefaultCellStyle.BackColor = Color.SteelBlue
            Dgv.Columns.Add(oCBbrowse)
            oCBbrowse.Name = "DT_CMDBROWSE"
            oCBbrowse.HeaderText = "Browse"
            oCBbrowse.Width = 50
            oCBbrowse.ToolTipText = "Double Click to Browse the Document"
            oCBbrowse.DefaultCellStyle.BackColor = Color.SteelBlue
        End With
        Dgv.Tag = ""
        Dim i As Integer
        ' Button cells have no bound value, so their captions are written for each row. Indices 7
        ' and 8 are the View and Browse columns, as the double-click handler expects.
        For i = 0 To Dgv.Rows.Count - 1

            Dgv(7, i).Value = "View"
            Dgv(8, i).Value = "Browse"
        Next
    End Sub
    ''' <summary>
    ''' Attached to the serial-number editor. When it gains focus, the current cell jumps to column
    ''' 3 of the next row, so the serial is never edited.
    ''' </summary>
    Private Sub SkipSlno(ByVal sender As Object, ByVal e As System.EventArgs)
        Dgv.CurrentCell = Dgv.Rows(Dgv.CurrentRow.Index + 1).Cells(3)
    End Sub

    Private Sub Dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellDoubleClick
        ' View: fetches the stored file from the service, writes it under the application's
        ' Documents folder, and opens it.
        If e.ColumnIndex = 7 Then
            Dim tval As String
            Dim FId As Long
            Dim TemP As String
            Dim Temfolder As String
            Dim fileData As Byte() = Nothing
            ' The server path joins m_docufolder with the stored name. The local name keeps only
            ' the file-name part, so the copy lands inside Documents. A blank, "." or ".." name is
            ' refused.
            Temfolder = m_docufolder & "\" & Trim(RnullS(Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_FILENAME").Value))
            tval = Path.GetFileName(Trim(RnullS(Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_FILENAME").Value)))
            If Trim(tval) = "" Or tval = "." Or tval = ".." Then
                MsgBox("Invalid File Specified", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Sorry...")
                Exit Sub
            End If
            ' FileStream does not create folders, so Documents must already exist under the
            ' startup path.
            TemP = Application.StartupPath() & "\Documents\"
            fileData = DBService1.GetDocument(Temfolder, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
            Dim inStream As New MemoryStream(fileData)
            'use IO.FileStream to save fetched file to specified file path
            Dim output = New FileStream(TemP & tval, FileMode.Create)

            inStream.WriteTo(output)
            inStream.Close()
            output.Close()
            output.Dispose()
            FId = GetDesktopWindow()
            If ShellExecute(TemP & tval) = False Then Exit Sub
        End If
        ' Browse: only records the chosen file on the row. Nothing is uploaded until CmdDSave is
        ' clicked.
        If e.ColumnIndex = 8 Then
            Try
                ' A document name must be entered before a file can be attached.
                If Len(Trim(RnullS(Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_DES").Value))) = 0 Then Exit Sub
                OpenFileDialog1.Reset()
                OpenFileDialog1.ShowDialog()
                ' Reset clears the previous choice, so a cancelled dialog leaves an empty name and
                ' the row is untouched.
                If OpenFileDialog1.SafeFileName <> "" Then
                    ' Stores the full local path for the later upload, plus the code-prefixed name
                    ' used on the server. For code A01 and file deed.pdf, this gives
                    ' "A01-deed.pdf".
                    Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_BROWSE").Value = OpenFileDialog1.FileName
                    Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_BROWSEFILE").Value = Trim(Txtcode.Text) & "-" & OpenFileDialog1.SafeFileName
                    Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_FILENAME").Value = Trim(Txtcode.Text) & "-" & OpenFileDialog1.SafeFileName
                End If
            Catch ex As Exception

            End Try

        End If
    End Sub
    ''' <summary>
    ''' Read-only cells such as the serial are skipped with Tab, unless the last key was Left.
    ''' Dgv_KeyDown signals that by setting LblGroup.Tag to "Y". The flag is cleared on every entry,
    ''' so it exempts only the next cell.
    ''' </summary>
    Private Sub Dgv_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellEnter
        Try
            If Dgv.CurrentCell.ReadOnly Then
                If LblGroup.Tag <> "Y" Then
                    SendKeys.Send("{Tab}")
                End If
            End If
            LblGroup.Tag = ""
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Dgv_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles Dgv.CellValidating
        ' Columns 3 and 4 may be left blank, but any text in them must parse as a date. Otherwise
        ' the edit is cancelled and the cell keeps focus.
        If e.ColumnIndex = 4 Or e.ColumnIndex = 3 Then
            If Len(Trim(e.FormattedValue)) = 0 Then Exit Sub
            If Not IsDate(e.FormattedValue) Then
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    Private Sub Dgv_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Dgv.EditingControlShowing
        ' The editing TextBox is reused between cells. Removing the handler before adding it
        ' ensures SkipSlno is attached only once.
        If Dgv.CurrentCell.ColumnIndex = 0 AndAlso TypeOf e.Control Is TextBox Then
            RemoveHandler DirectCast(e.Control, TextBox).GotFocus, AddressOf SkipSlno
            AddHandler DirectCast(e.Control, TextBox).GotFocus, AddressOf SkipSlno
        End If
    End Sub
    Private Sub Dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dgv.KeyDown
        ' Marks the move as a deliberate step left, so CellEnter does not Tab out of a read-only
        ' cell.
        If e.KeyCode = Keys.Left Then
            LblGroup.Tag = "Y"
        End If
        If e.KeyCode = Keys.Delete Then
            ' The row is only removed from the grid's table; the change is persisted when CmdDSave
            ' sends the table.
            If MsgBox("Delete Row", MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                Dgv.Rows.Remove(Dgv.CurrentRow)
            End If
        End If
        Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the row before the new one: its serial becomes e.RowIndex, and its button captions are
    ''' set. A row added at index 3 numbers row 2 as 3, which gives 1-based serials. Errors, such as
    ''' index -1 when the first row is added, are ignored.
    ''' </summary>
    Private Sub Dgv_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles Dgv.RowsAdded
        Try
            Dgv(0, e.RowIndex - 1).Value = e.RowIndex
            Dgv(7, e.RowIndex - 1).Value = "View"
            Dgv(8, e.RowIndex - 1).Value = "Browse"
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub Dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgv.DoubleClick
    End Sub
    ''' <summary>
    ''' Reads the whole file and sends its bytes to the service under Destfile. Any reply other than
    ''' "OK" is shown, as is any exception.
    ''' </summary>
    Private Sub UploadFile(ByVal filename As String, ByVal Destfile As String)
        Try
            Dim name As String = Path.GetFileName(filename)
            Dim [OF] As New FileInfo(filename)
            Dim size As Long = [OF].Length
            Dim MB As Double
            ' The size is measured in decimal megabytes: 3,999,999 bytes gives 3.999999 and
            ' passes, while 4,000,000 bytes gives 4.0 and is refused.
            MB = Convert.ToDouble(([OF].Length() / 1000000))
            If MB < 4 Then
                Dim fs As New FileStream(filename, FileMode.Open, FileAccess.Read)
                Dim br As New BinaryReader(fs)
                ' Converting the size to Integer cannot overflow, because only files under the
                ' limit reach this point.
                Dim fileData As Byte() = br.ReadBytes(CType(size, Integer))
                br.Close()
                Dim retVal As String = DBService1.UploadFile(fileData, Destfile, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                fs.Close()
                fs.Dispose()
                If Not retVal = "OK" Then MessageBox.Show("File Upload Status: " & retVal, "File Upload")
            Else
                MessageBox.Show("The file selected exceeds the size limit for uploads.", "File Size")
            End If
        Catch ex As Exception
            MessageBox.Show(Err.Description, "Upload Error")
        End Try
    End Sub
    ''' <summary>
    ''' First uploads every row that has a browsed local path (index 5) to m_docufolder plus its
    ''' stored name (index 6). It then serialises the whole bound table to XML and sends it with the
    ''' account code. A failed upload only shows a message, and the row details are still saved.
    ''' </summary>
    Private Sub CmdDSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDSave.Click
        Dim sWriter As New StringWriter()
        Dim SDT As New DataTable
        Dim i As Integer
        Dim tval As String
        For i = 0 To Dgv.Rows.Count - 1
            If Len(Trim(RnullS(Dgv(5, i).Value))) <> 0 Then
                tval = m_docufolder & "\" & Trim(RnullS(Dgv(6, i).Value))
                UploadFile(Trim(RnullS(Dgv(5, i).Value)), tval)
            End If
        Next
        ' Dgv.DataSource is the same Spdt table, so the XML carries the two helper columns as
        ' well.
        SDT = Dgv.DataSource
        SDT.WriteXml(sWriter)
        DBService1.fbAddDocuTrn(sWriter.ToString, Trim(Txtcode.Text), m_Constring)
        MessageBox.Show("Document Details Saved")
    End Sub

    Private Sub CmdDclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDclose.Click
        ' Reverses btndocument_Click: the panel is hidden and the main fields become editable
        ' again.
        PnlDoc.Visible = False
        Panel1.Enabled = True
        btndocument.Focus()
    End Sub

    Private Sub Dgv_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Dgv.CellMouseDoubleClick
    End Sub

    Private Sub Dgv_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellEndEdit
        ' Any SendKeys error is ignored so that finishing an edit never raises an error.
        On Error Resume Next
        ' These keystrokes run after the grid's own post-edit move. Columns 2 to 7 send Tab then
        ' Up, column 8 goes to the row's first cell, and column 1 sends Up then Right.
        If e.ColumnIndex >= 2 And e.ColumnIndex < 8 Then
            SendKeys.Send("{TAB}")
            SendKeys.Send("{UP}")
        Else
            If e.ColumnIndex = 8 Then
                SendKeys.Send("{home}")

            Else
                If e.ColumnIndex = 1 Then
                    SendKeys.Send("{Up}")
                    SendKeys.Send("{RIGHT}")

                End If
            End If
        End If

    End Sub

    Private Sub Txtcode_TextChanged(sender As Object, e As System.EventArgs) Handles Txtcode.TextChanged

    End Sub

    Private Sub Dgv_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellContentClick

    End Sub

    Private Sub TxtRc_TextChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the rep search and writes the chosen code into TxtRc.
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_TextChanged_1(sender As Object, e As System.EventArgs) Handles TxtRc.TextChanged

    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' The rep code is optional: a blank passes, but a non-blank code must exist or focus stays
        ' here.
        If Trim(TxtRc.Text) = "" Then Exit Sub
        Repdatafn.GetRepMas(Trim(TxtRc.Text), Repdata)
        If Not Repdata.CRM_EXIST Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

End Class
End Namespace
