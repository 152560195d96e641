' Maintains one user record: the name box loads an existing user or starts a new one, the form
' collects password, branch, type, cost and edit flags and a grid of account codes, and saving
' writes the user plus one rights row per checked menu node. Leaving txtName calls GetUser and
' GetLedLock, which fill the shared Userdata object and the ComSp table, and LoadDgvComSup then
' binds and formats the grid. CmdSave_Click calls SetData to copy the controls into Userdata and
' writes the user through UserdataFn. It then walks TrvMenu's seven top-level nodes by position,
' so the tree's layout fixes each rights row's Menutyp. The grid handlers check codes typed in
' column 0 against the account master and fill the other columns. ClearAll resets the form after a
' save or delete and whenever the name box gets focus.
Imports System.io
Namespace allaNia
Partial Public Class UserMas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every input except txtName to a blank state. ComSp is emptied in place and bound to
    ''' the grid again, so ComSp stays the grid's data source.
    ''' </summary>
    Public Sub ClearAll()
        TrvMenu.CollapseAll()
        txtBranch.Text = ""
        lblBranch.Text = ""
        TxtLoc.Text = ""
        LblLoc.Text = ""
        Chkcost.Checked = False
        chkEdit.Checked = False
        ChkEditVoucher.Checked = False

        txtPswd.Text = ""
        txtRetypePswd.Text = ""
        ' Index 2 is the default user type; this line throws if CmbTyp holds fewer than three
        ' items.
        CmbTyp.SelectedIndex = 2
        ComSp.Clear()
        dgvsupplier.DataSource = ComSp
    End Sub

    ''' <summary>
    ''' Copies the form into the shared Userdata object and returns False when the trimmed passwords
    ''' differ or the name is blank. Userdata is filled in both cases, and only the password
    ''' mismatch shows a message.
    ''' </summary>
    Public Function SetData() As Boolean
        Dim sr As StringWriter = New StringWriter
        Dim D As DataTable = New DataTable
        ' The grid's DataSource is read back as a DataTable. Its rows are serialized to XML here
        ' and stored in Userdata.Xdet at the end, so all grid rows, including the hidden LL_ACID
        ' column, travel with the user record.
        D = dgvsupplier.DataSource
        D.WriteXml(sr)

        Dim Err As String = ""

        SetData = True
        ' Both values are trimmed before comparison, so " abc" and "abc" count as a match.
        If Trim(txtPswd.Text) <> Trim(txtRetypePswd.Text) Then
            SetData = False
            MessageBox.Show("Password Mismatch")

        End If

        If Trim(txtName.Text) = "" Then
            SetData = False

        End If

        If Editing Then
            Userdata.Usreditdata = 1
        Else
            Userdata.Usreditdata = 0
        End If

        ' Val reads leading numeric characters and CInt rounds the result: "12abc" gives 12, an
        ' empty box gives 0, and "7.5" gives 8.
        Userdata.Backdays = CInt(Val(TxtBackdays.Text))
        Userdata.UsrName = Trim(txtName.Text)
        ' The password is stored only in the form CryptEn returns for it, with an empty second
        ' argument.
        Userdata.UsrPwd = CryptEn(Trim(txtPswd.Text), "")
        Userdata.UsrBranch = Trim(txtBranch.Text)
        ' The user type is stored as the combo's position, not its text, so reordering CmbTyp's
        ' items changes what existing values mean.
        Userdata.usrTyp = CmbTyp.SelectedIndex
        If Chkcost.Checked = True Then
            Userdata.ShowCost = 1
        Else
            Userdata.ShowCost = 0
        End If

        ' Checkbox states become 1 or 0, matching the ShowCost encoding above.
        Userdata.EditVoucher = IIf(ChkEditVoucher.Checked = True, 1, 0)
        Userdata.Editrate = IIf(chkEdit.Checked = True, 1, 0)

        Userdata.Xdet = sr.ToString
    End Function



    ''' <summary>
    ''' Handles entry into column 0. If that cell is read-only, a Tab keystroke moves the user past
    ''' it.
    ''' </summary>
    Private Sub DGVSUPPLIER_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvsupplier.CellEnter
        If e.ColumnIndex = 0 Then
            Try

                ' LblError.Tag = "Y" suppresses the automatic Tab for one entry, because the Tag
                ' is cleared right after the check.
                If dgvsupplier.CurrentCell.ReadOnly = True Then
                    If LblError.Tag <> "Y" Then
                        SendKeys.Send("{Tab}")
                    End If

                End If
                ' Errors are swallowed, for example when CurrentCell is Nothing, so entering a
                ' cell never raises.
                LblError.Tag = ""

            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clears any message left by DataError or the F3 search once the user leaves column 0.
    ''' </summary>
    Private Sub DGVSUPPLIER_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvsupplier.CellLeave
        If e.ColumnIndex = 0 Then
            LblError.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Validates an account code typed into column 0 before the cell can be left. An unknown code
    ''' cancels validation and keeps the user in the cell. A known code writes the account name and
    ''' id into the row's cells at column indexes 1 and 2.
    ''' </summary>
    Private Sub DGVSUPPLIER_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvsupplier.CellValidating
        LblError.Text = ""
        If e.ColumnIndex = 0 Then
            ' A single "." is taken as a signal to finish: focus jumps to the Save button and no
            ' lookup runs.
            If Trim(CStr(e.FormattedValue)) = "." Then
                cmdSave.Focus()
                Exit Sub
            End If

            ' An empty cell is accepted without lookup, so blank codes can remain in the grid.
            If Len(Trim(CStr(e.FormattedValue))) = 0 Then
                Exit Sub
            End If

            ' GetAcmas fills the shared Acdata object, and AcExists on it decides the outcome.
            Acdatafn.GetAcmas(RnullS(e.FormattedValue), Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
            Else
                dgvsupplier.Item(1, e.RowIndex).Value = RnullS(Acdata.Acnm)
                dgvsupplier.Item(2, e.RowIndex).Value = RnullS(Acdata.Acid)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts a formatting or parsing error in column 0 into a message on LblError. Setting
    ''' Cancel keeps the grid from raising its default error dialog.
    ''' </summary>
    Private Sub DGVSUPPLIER_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvsupplier.DataError
        If e.ColumnIndex = 0 Then
            LblError.Text = ""
            LblError.Text = "Invalid Data Entered"
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Hooks the key handlers onto the TextBox the grid shows while editing column 0.
    ''' </summary>
    Private Sub DGVSUPPLIER_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvsupplier.EditingControlShowing
        If dgvsupplier.CurrentCell.ColumnIndex = 0 AndAlso TypeOf e.Control Is TextBox Then

            ' The grid reuses one editing TextBox across edits, so each handler is removed before
            ' it is added. Without the removal, every new edit would attach another copy and a
            ' single F3 would run the search several times.
            RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
            RemoveHandler CType(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
            AddHandler CType(e.Control, TextBox).KeyDown, AddressOf CellKeyDown

        End If
    End Sub

    ''' <summary>
    ''' F3 while editing a code opens the account search. LblError is borrowed as the value carrier:
    ''' it is loaded with the typed text and passed to m_SrchAcmas. Whatever text it holds afterward
    ''' is written to column 0 of the current row and to the editing box, and then the label is
    ''' cleared.
    ''' </summary>
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            LblError.Text = sender.text
            m_SrchAcmas(LblError, "")
            dgvsupplier.Item(0, dgvsupplier.CurrentRow.Index).Value = LblError.Text
            sender.text = LblError.Text
            LblError.Text = ""

        End If

    End Sub


    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub



    ''' <summary>
    ''' Every time the name box gains focus the rest of the form is cleared, including after the
    ''' programmatic Focus calls at the end of save and delete.
    ''' </summary>
    Private Sub TxtName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus
        Call ClearAll()
    End Sub

    ''' <summary>
    ''' F3 in the name box opens the user search dialog.
    ''' </summary>
    Private Sub TxtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call Srch()
        End If
    End Sub

    ''' <summary>
    ''' Delete removes the current grid row after confirmation.
    ''' </summary>
    Private Sub DGVSUPPLIER_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvsupplier.KeyDown
        If e.KeyCode = Keys.Left Then

        End If

        If e.KeyCode = Keys.Delete Then
            ' DefaultButton2 makes Cancel the default, so pressing Enter on the prompt keeps the
            ' row.
            If MsgBox("Delete Row", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Information) = MsgBoxResult.Ok Then
                ' The new-row placeholder cannot be removed from a DataGridView, so it is skipped.
                If dgvsupplier.CurrentRow IsNot Nothing AndAlso Not dgvsupplier.CurrentRow.IsNewRow Then
                    dgvsupplier.Rows.Remove(dgvsupplier.CurrentRow)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves in a fixed order. It checks the passwords, fills Userdata through SetData, writes the
    ''' user and the grid's account list, and then writes one Insertrights call per checked tree
    ''' node. The form is cleared only when the whole sequence completes; any early exit leaves the
    ''' entries in place.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim i As Integer, j As Integer, k As Integer, l As Integer, m As Integer, n As Integer, o As Integer, p As Integer, q As Integer, r As Integer, s As Integer, t As Integer, u As Integer, v As Integer, w As Integer, x As Integer, y As Integer, z As Integer, aa As Integer
        Dim ab As Integer, ac As Integer, ad As Integer, ae As Integer, af As Integer

        ' On a mismatch, focus returns to the password box before SetData runs, so SetData's own
        ' message is never reached from this path.
        If Trim(txtPswd.Text) <> Trim(txtRetypePswd.Text) Then
            MessageBox.Show("Password Mismatch")
            txtPswd.Focus()
            Exit Sub
        End If

        ' A False result here can only come from a blank name, because mismatches were handled
        ' above. This exit shows no message.
        If Not SetData() Then
            Exit Sub
        End If

        If Editing Then
            Userdata.Usreditdata = 1
        Else
            Userdata.Usreditdata = 0
        End If
        ' The user and the grid XML in Userdata.Xdet are sent before the rights loops. The
        ' new-user check below reads UsrExists as it stands after these two calls.
        UserdataFn.Insertdata(Userdata)
        UserdataFn.ADD_LEDLOCK(Userdata)

        If Editing = False Then
            If Userdata.UsrExists Then
                MsgBox("Cannot add")
                Exit Sub
            End If
        End If

        ' Top-level node positions fix the category: 0 FILE, 1 TRN, 2 REPORTS, 3 TOOLS, 4 PDC, 5
        ' INVENT, 6 LOYAL. The tree needs at least seven top-level nodes or indexing throws. Each
        ' checked second-level node writes one row named by its text. An unchecked node writes
        ' nothing, even if some of its children are checked.
        i = 0
        For a = 0 To TrvMenu.Nodes.Item(i).Nodes.Count - 1 ' mastr()
            If TrvMenu.Nodes.Item(i).Nodes.Item(a).Checked = True Then
                Userdata.Menuitem = TrvMenu.Nodes.Item(i).Nodes.Item(a).Text
                Userdata.Menutyp = "FILE"
                Userdata.Add = False
                Userdata.Edit = False
                Userdata.delete = False
                Userdata.View = False
                ' Child position decides the flag: 0 Add, 1 Edit, 2 delete, 3 View, and children
                ' past position 3 are ignored. For example, an item with its first and fourth
                ' children checked is written with Add and View True and Edit and delete False.
                For j = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Count - 1
                    If j = 0 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.Add = True
                        End If
                    End If

                    If j = 1 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.Edit = True
                        End If
                    End If

                    If j = 2 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.delete = True
                        End If
                    End If

                    If j = 3 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.View = True
                        End If
                    End If

                Next

                ' One rights row per checked item, carrying the four flags just gathered.
                UserdataFn.Insertrights(Userdata)

            End If

        Next

        ' Same item-plus-flag-children pattern as the FILE branch, with Menutyp TRN.
        i = 1
        For a = 0 To TrvMenu.Nodes.Item(i).Nodes.Count - 1 'transtr()
            If TrvMenu.Nodes.Item(i).Nodes.Item(a).Checked = True Then
                Userdata.Menuitem = TrvMenu.Nodes.Item(i).Nodes.Item(a).Text
                Userdata.Menutyp = "TRN"
                Userdata.Add = False
                Userdata.Edit = False
                Userdata.delete = False
                Userdata.View = False
                For j = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Count - 1
                    If j = 0 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.Add = True
                        End If
                    End If

                    If j = 1 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.Edit = True
                        End If

                    End If
                    If j = 2 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.delete = True
                        End If

                    End If
                    If j = 3 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.View = True
                        End If

                    End If

                Next

                UserdataFn.Insertrights(Userdata)
            End If

        Next

        ' Reports are stored differently. Each checked group gets a row with all flags False, and
        ' each checked child report gets its own row named by its text.
        i = 2
        For a = 0 To TrvMenu.Nodes.Item(i).Nodes.Count - 1 'reports
            If TrvMenu.Nodes.Item(i).Nodes.Item(a).Checked = True Then
                Userdata.Menuitem = TrvMenu.Nodes.Item(i).Nodes.Item(a).Text
                Userdata.Menutyp = "REPORTS"
                Userdata.Add = False
                Userdata.Edit = False
                Userdata.delete = False
                Userdata.View = False
                UserdataFn.Insertrights(Userdata)

                ' Flags are reset for every child, so report rows never carry Add, Edit, delete or
                ' View.
                For j = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Count - 1
                    Userdata.Add = False
                    Userdata.Edit = False
                    Userdata.delete = False
                    Userdata.View = False
                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                        Userdata.Menuitem = TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Text
                        ' Groups at positions 6, 7, 9 and 23 give their child rows a distinct
                        ' Menutyp; other groups keep REPORTS. For example, group 7 with two
                        ' checked children produces three rows: one REPORTS row and two ACREC
                        ' rows.
                        If a = 6 Then
                            Userdata.Menutyp = "ACPAY"
                        End If

                        If a = 7 Then
                            Userdata.Menutyp = "ACREC"
                        End If

                        If a = 9 Then
                            Userdata.Menutyp = "MGMRPT"
                        End If

                        If a = 23 Then
                            Userdata.Menutyp = "DASH"
                        End If

                        UserdataFn.Insertrights(Userdata)
                    End If

                Next

            End If
        Next

        ' Same item-plus-flag-children pattern as the FILE branch, with Menutyp TOOLS.
        i = 3
        For a = 0 To TrvMenu.Nodes.Item(i).Nodes.Count - 1 'tols
            If TrvMenu.Nodes.Item(i).Nodes.Item(a).Checked = True Then
                Userdata.Menuitem = TrvMenu.Nodes.Item(i).Nodes.Item(a).Text
                Userdata.Menutyp = "TOOLS"
                Userdata.Add = False
                Userdata.Edit = False
                Userdata.delete = False
                Userdata.View = False
                For j = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Count - 1
                    If j = 0 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.Add = True
                        End If
                    End If

                    If j = 1 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.Edit = True
                        End If
                    End If
                    If j = 2 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.delete = True
                        End If
                    End If
                    If j = 3 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.View = True
                        End If
                    End If

                Next

                UserdataFn.Insertrights(Userdata)
            End If

        Next

        ' Same item-plus-flag-children pattern as the FILE branch, with Menutyp PDC.
        i = 4
        For a = 0 To TrvMenu.Nodes.Item(i).Nodes.Count - 1 'pdc()
            If TrvMenu.Nodes.Item(i).Nodes.Item(a).Checked = True Then
                Userdata.Menuitem = TrvMenu.Nodes.Item(i).Nodes.Item(a).Text
                Userdata.Menutyp = "PDC"
                Userdata.Add = False
                Userdata.Edit = False
                Userdata.delete = False
                Userdata.View = False
                For j = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Count - 1
                    If j = 0 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.Add = True
                        End If
                    End If

                    If j = 1 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.Edit = True
                        End If
                    End If
                    If j = 2 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.delete = True
                        End If
                    End If
                    If j = 3 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.View = True
                        End If
                    End If

                Next

                UserdataFn.Insertrights(Userdata)
            End If

        Next


        ' Inventory has three levels. The group row is written with all flags False. Each checked
        ' child gets a row whose Menutyp depends on the group's position 0 to 7; groups beyond 7
        ' keep INVENT.
        i = 5 'invent
        For a = 0 To TrvMenu.Nodes.Item(i).Nodes.Count - 1
            If TrvMenu.Nodes.Item(i).Nodes.Item(a).Checked = True Then
                Userdata.Menuitem = TrvMenu.Nodes.Item(i).Nodes.Item(a).Text
                Userdata.Menutyp = "INVENT"
                Userdata.Add = False
                Userdata.Edit = False
                Userdata.delete = False
                Userdata.View = False
                UserdataFn.Insertrights(Userdata)

                ' Flags are cleared for each child, so a child never inherits the previous child's
                ' grandchild flags.
                For j = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Count - 1
                    Userdata.Add = False
                    Userdata.Edit = False
                    Userdata.delete = False
                    Userdata.View = False
                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                        Userdata.Menuitem = TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Text
                        ' Only groups 0, 1 and 5 read flags from grandchildren, with the same
                        ' position mapping of 0 Add, 1 Edit, 2 delete and 3 View.
                        If a = 0 Then
                            Userdata.Menutyp = "INVMST"

                            For k = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Count - 1
                                If k = 0 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.Add = True
                                    End If
                                End If

                                If k = 1 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.Edit = True
                                    End If
                                End If
                                If k = 2 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.delete = True
                                    End If
                                End If
                                If k = 3 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.View = True
                                    End If
                                End If
                            Next

                        End If

                        If a = 1 Then
                            Userdata.Menutyp = "INVTRN"
                            For k = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Count - 1
                                If k = 0 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.Add = True
                                    End If
                                End If

                                If k = 1 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.Edit = True
                                    End If
                                End If
                                If k = 2 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.delete = True
                                    End If
                                End If
                                If k = 3 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.View = True
                                    End If
                                End If
                            Next
                        End If

                        ' Group 2 children are report categories. Their checked grandchildren get
                        ' separate rows after the child's own row, written below.
                        If a = 2 Then
                            Userdata.Menutyp = "INVRPT"

                        End If

                        If a = 3 Then
                            Userdata.Menutyp = "INVDEL"
                        End If

                        If a = 4 Then
                            Userdata.Menutyp = "INVTOOLS"
                        End If
                        If a = 5 Then
                            Userdata.Menutyp = "INVJOB"
                            For k = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Count - 1
                                If k = 0 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.Add = True
                                    End If
                                End If

                                If k = 1 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.Edit = True
                                    End If
                                End If
                                If k = 2 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.delete = True
                                    End If
                                End If
                                If k = 3 Then
                                    If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                        Userdata.View = True
                                    End If
                                End If
                            Next
                        End If

                        If a = 6 Then
                            Userdata.Menutyp = "INVPROMO"
                        End If

                        If a = 7 Then
                            Userdata.Menutyp = "INVGST"
                        End If

                        ' Writes the child row using the Menutyp and flags set above.
                        UserdataFn.Insertrights(Userdata)


                        ' Each checked grandchild under a report category gets its own flagless
                        ' row. Menutyp comes from the category's position j from 0 to 5; a
                        ' category at position 6 or later keeps INVRPT. For example, category 1
                        ' with one checked grandchild yields an INVRPT row followed by an
                        ' INVRPTSALRPT row.
                        If a = 2 Then
                            For k = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Count - 1
                                If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Checked = True Then
                                    Userdata.Add = False
                                    Userdata.Edit = False
                                    Userdata.delete = False
                                    Userdata.View = False
                                    Userdata.Menuitem = TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Nodes.Item(k).Text
                                    If j = 0 Then
                                        Userdata.Menutyp = "INVRPTMSTLST"
                                    End If
                                    If j = 1 Then
                                        Userdata.Menutyp = "INVRPTSALRPT"
                                    End If
                                    If j = 2 Then
                                        Userdata.Menutyp = "INVRPTPURRPT"
                                    End If
                                    If j = 3 Then
                                        Userdata.Menutyp = "INVRPTSTOCKRPT"
                                    End If
                                    If j = 4 Then
                                        Userdata.Menutyp = "INVRPTGPRPT"
                                    End If
                                    If j = 5 Then
                                        Userdata.Menutyp = "INVRPTANARPT"
                                    End If

                                    UserdataFn.Insertrights(Userdata)
                                End If
                            Next
                        End If
                    End If
                Next

            End If
        Next


        ' Same item-plus-flag-children pattern as the FILE branch, with Menutyp LOYAL.
        i = 6 'Loyalt
        For a = 0 To TrvMenu.Nodes.Item(i).Nodes.Count - 1
            If TrvMenu.Nodes.Item(i).Nodes.Item(a).Checked = True Then
                Userdata.Menuitem = TrvMenu.Nodes.Item(i).Nodes.Item(a).Text
                Userdata.Menutyp = "LOYAL"
                Userdata.Add = False
                Userdata.Edit = False
                Userdata.delete = False
                Userdata.View = False
                For j = 0 To TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Count - 1
                    If j = 0 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.Add = True
                        End If
                    End If

                    If j = 1 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.Edit = True
                        End If
                    End If
                    If j = 2 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.delete = True
                        End If
                    End If
                    If j = 3 Then
                        If TrvMenu.Nodes.Item(i).Nodes.Item(a).Nodes.Item(j).Checked = True Then
                            Userdata.View = True
                        End If
                    End If

                Next

                UserdataFn.Insertrights(Userdata)
            End If

        Next
        ' The form is cleared, and focusing the name box triggers ClearAll again through its
        ' GotFocus handler.
        Call ClearAll()
        txtName.Focus()

    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If MsgBox("User " & txtName.Text & " will be deleted", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Information) = MsgBoxResult.Ok Then
            ' Userdata.UsrName is updated, but DeleteData receives the trimmed name directly.
            Userdata.UsrName = Trim(txtName.Text)
            ' DeleteData is True when the user was deleted. The form is cleared whether or not the
            ' deletion was confirmed.
            If UserdataFn.DeleteData(Trim(txtName.Text)) = False Then
                MsgBox("Cannot Delete")
            End If
        End If
        Call ClearAll()
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Opens the modal user search, listing username and code from tbluser.
    ''' </summary>
    Private Sub Srch()

            Dim Cols(2) As String
            ' The SQL Server NOLOCK hint reads without taking shared locks, so the list can
            ' include uncommitted rows.
            Dim Txtcmp As String = "SELECT usr_sUsername,usr_sCode FROM tbluser with (nolock)  "
            Dim NewCaption As String

            NewCaption = "Name                                 |Code"
            Cols(0) = "usr_sUsername"
            Cols(1) = "usr_sCode"


            Dim Frm As Search_FrmNew
            Frm = New Search_FrmNew
            ' txtName is handed to the search form as its return control before the dialog is
            ' shown.
            Frm.RtnControl = txtName
            Frm.SearchData(Txtcmp, "usr_sUsername", "usr_sUsername", txtName.Text, 0, NewCaption, Cols, "D", "N", 0)
            Frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Binds ComSp to the grid and formats it. ComSp must contain the columns LL_ACCOD, AC_NM and
    ''' LL_ACID, or these lookups fail.
    ''' </summary>
    Public Sub LoadDgvComSup()
        dgvsupplier.DataSource = ComSp
        dgvsupplier.EnableHeadersVisualStyles = False
        dgvsupplier.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkBlue
        dgvsupplier.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        dgvsupplier.DefaultCellStyle.ForeColor = Color.Black
        ' DisplayIndex only changes the on-screen order. Handlers elsewhere use column indexes,
        ' which follow the order of the collection.
        With dgvsupplier.Columns
            .Item("LL_ACCOD").Width = 50
            .Item("LL_ACCOD").HeaderText = "Code"
            .Item("LL_ACCOD").DisplayIndex = 0
            ' Account codes are limited to 15 characters at entry time.
            CType(dgvsupplier.Columns("LL_ACCOD"), DataGridViewTextBoxColumn).MaxInputLength = 15

            .Item("AC_NM").Width = 170
            .Item("AC_NM").HeaderText = "A/C Head"
            .Item("AC_NM").ReadOnly = True
            .Item("AC_NM").DisplayIndex = 1

            ' LL_ACID stays in the table but is hidden, so it is still included in the XML that
            ' SetData writes.
            .Item("LL_ACID").Visible = False

        End With


    End Sub

    ''' <summary>
    ''' Runs when focus leaves the name box and decides between a new user and an existing one. A
    ''' blank name cancels validation, so focus cannot leave the box.
    ''' </summary>
    Private Sub txtName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating
        If Len(Trim(txtName.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If


        ' GetUser fills Userdata, and its UsrExists value sets the Editing mode used by SetData
        ' and CmdSave_Click.
        UserdataFn.GetUser(Trim(txtName.Text), Userdata)

        ' First is True only after an existing user has been loaded, and is set before scatter
        ' runs.
        First = False
        If Userdata.UsrExists = False Then
            Editing = False
        Else
            Editing = True
            First = True
            scatter()

        End If
        ' The account list is loaded into ComSp for both new and existing users, and then the grid
        ' is rebound and formatted.
        UserdataFn.GetLedLock(Trim(txtName.Text), Userdata, ComSp)
        LoadDgvComSup()
    End Sub



    ''' <summary>
    ''' F3 on the branch box opens the branch search through m_SrchBranch, passing txtBranch itself.
    ''' </summary>
    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(txtBranch, "")
        End If
    End Sub

End Class
End Namespace
