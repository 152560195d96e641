' Maintains sub-category records on one screen: a code, a name and a list of barcodes. Validating
' the code box reads the record into prodata and Bdt, fills the name, and rebuilds the barcode
' grid from Bdt with a blank last row for typing. Saving goes through SetData, which writes the
' grid's table as XML into prodata, then calls ADDSUBCAT with the Editing flag that validation
' set. LoadedCode and Editing are shared between validation, focus and save, so a record must be
' validated before it is saved.
Namespace allaNia
Public Class ProductSubCat
    ''' <summary>
    ''' Header-drag state: drag is set while the mouse button is down on PnlHeader, and mousex and
    ''' mousey hold the cursor's offset from the form's top-left corner.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Set by txtcode_Validating: True when the code was found, False for a new one, and passed to
    ''' ADDSUBCAT as 1 or 0.
    ''' </summary>
    Dim Editing As Boolean
    Dim prodata As New ClassProcat
    Dim prodatafn As New ClassProcatFn

    ''' <summary>
    ''' Rows read for the validated code; ScatterSub reads their BS_Barcode column.
    ''' </summary>
    Dim Bdt As New DataTable
    ' The code whose record the screen holds.
    Dim LoadedCode As String
    ''' <summary>
    ''' Add, Edit, delete and View rights, filled once on Load.
    ''' </summary>
    Dim Userdata As New ClassUserMas
    Dim Userdatafn As New ClassUserMasFn
    Private Sub ProductCategory_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ProductCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim retval As Boolean
        ' Escape asks before closing, with No as the default button.
        If e.KeyCode = Keys.Escape Then
            retval = (MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes)
            If retval Then
                Me.Close()
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Buttons and the grid keep their own Enter handling; elsewhere Enter acts as Tab.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ProductCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' User type 0 gets every right without a lookup; other users get the rights stored for
        ' this screen.
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            Userdatafn.LoadPrivileges(m_LogedinUser, "Sub Category Master", "INVMST", Userdata)
        End If
        ' Save is disabled only when both Add and Edit are missing; validation later switches it
        ' per record.
        If Userdata.Add = False And Userdata.Edit = False Then
            Btnsave.Enabled = False
        End If

        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub txtcode_gotfocus(sender As Object, e As EventArgs) Handles TxtCode.GotFocus
        ' Clearing LoadedCode makes the next validation read the record again, even when the same
        ' code is typed back.
        LoadedCode = Nothing
        ClearAll()
    End Sub
    Sub ClearAll()
        txtname.Text = ""
        DgvPack.DataSource = Nothing
        DgvPack.Refresh()

    End Sub
    ''' <summary>
    ''' Returns False when the grid has no table, and the caller saves only on True. A blank name
    ''' shows a message and returns False, but prodata is still filled.
    ''' </summary>
    Function SetData() As Boolean
        Dim sw As System.IO.StringWriter
        Dim dt1 As New DataTable

        SetData = True

        If Len(Trim(txtname.Text)) = 0 Then
            SetData = False
            MessageBox.Show("Name Cannot be blank")
        End If
        sw = New System.IO.StringWriter
        dt1 = DgvPack.DataSource
        If dt1 Is Nothing Then Return False
        ' DataTable.WriteXml needs a table name. Every row is written, including the blank last
        ' row.
        dt1.TableName = "Table"

        dt1.WriteXml(sw)
        prodata.CSCBS = sw.ToString

        prodata.CSC_COD = Trim(TxtCode.Text)
        prodata.CSC_NM = Trim(txtname.Text)

    End Function

    Sub scatter()
        txtname.Text = RnullS(prodata.CSC_NM)
    End Sub

    ''' <summary>
    ''' Example: a Bdt with two barcodes gives a three-row table whose third row is blank. Turning
    ''' off AllowNew stops the grid from adding its own new row below it.
    ''' </summary>
    Private Sub ScatterSub()
        Dim tmpdt As New DataTable
        tmpdt = New DataTable
        tmpdt.Clear()
        tmpdt.Columns.Add(New System.Data.DataColumn("Barcode", GetType(String)))

        For Each rw As DataRow In Bdt.Rows
            tmpdt.Rows.Add(RnullS(rw.Item("BS_Barcode")))
        Next
        ' Under Mono the grid's own new row loses what is typed into it, so the table keeps a blank last row instead.
        tmpdt.Rows.Add() : tmpdt.DefaultView.AllowNew = False
        DgvPack.DataSource = tmpdt


        DgvPack.EnableHeadersVisualStyles = False

        DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        For Each C As DataGridViewColumn In DgvPack.Columns
            C.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        With DgvPack.Columns
            .Item("Barcode").Width = 200
            ' Typed barcodes are cut off at 25 characters.
            CType(DgvPack.Columns.Item("Barcode"), DataGridViewTextBoxColumn).MaxInputLength = 25
        End With
    End Sub
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        If SetData() = True Then
            ' After the call, a new code that already exists shows a message and leaves the screen
            ' as it is. Otherwise the screen is cleared for the next code.
            prodatafn.ADDSUBCAT(prodata, prodata.CSCBS, IIf(Editing = True, 1, 0))
            If Editing = False Then
                If prodata.cCAT_exist = True Then
                    MsgBox("Cannot add")
                    Exit Sub
                End If
            End If
        Else
            Exit Sub
        End If
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub txtcode_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles TxtCode.Validating

        ' Moving to the exit, close, maximize or minimize button skips validation, so the form can
        ' be left with an empty or part-typed code.
        If ActiveControl Is btnexit Or ActiveControl Is Button5 Or ActiveControl Is Button7 Or ActiveControl Is Button8 Then
            Exit Sub
        End If
        ' An empty code keeps the focus in the box.
        If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
        ' Under Mono the end of each edit in the barcode grid validates this box again: the record
        ' of the code already loaded is not read again over the edits.
        If LoadedCode IsNot Nothing AndAlso LoadedCode = TxtCode.Text Then Exit Sub

        ' Fills Bdt and prodata; CSCEXISTS then chooses between a new record and an edit.
        prodatafn.GetProsubCatMas(Trim(TxtCode.Text), Bdt, prodata)
        If prodata.CSCEXISTS = False Then
            ' A new code without the Add right keeps the focus in the box.
            If Userdata.Add = False Then
                e.Cancel = True
                Exit Sub
            End If
            btnsave.Enabled = True
            ClearAll()
            Editing = False
        Else
            If Userdata.Edit = False Then
                ' Without the Edit right, an existing record is shown but cannot be saved.
                btnsave.Enabled = False
            End If
            scatter()
            Editing = True
        End If
        ScatterSub()
        LoadedCode = TxtCode.Text


    End Sub

    Private Sub ProductCategory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Turning off AutoValidate here lets the form close even when the code box would fail
        ' validation.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub ProductCategory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A semicolon reaching this handler becomes a null character, so it is not entered.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("Code " & TxtCode.Text & " Product Category Name " & txtname.Text & " will be deleted", vbInformation + vbOKCancel + vbDefaultButton2) = vbOK Then
            prodata.cCAT_cod = Trim(TxtCode.Text)

            ' A True result means the code has transactions; the record stays and the screen is
            ' kept. Otherwise the code box and fields are cleared.
            If prodatafn.DeleteData(Trim(TxtCode.Text)) Then MsgBox("Transaction Exists ! Cannot Delete") Else TxtCode.Text = "" : ClearAll()
        End If
        TxtCode.Focus()
    End Sub

    Private Sub txtcode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown

        If e.KeyCode = Keys.F3 Then
            ' F3 opens the sub-category search, which fills TxtCode.
            m_srchproSUBcat(TxtCode)
        End If
    End Sub

    Private Sub btnexit_GotFocus(sender As Object, e As EventArgs) Handles btnexit.GotFocus
        Me.btnexit.BackColor = Color.MidnightBlue
    End Sub
    Private Sub btnexit_LostFocus(sender As Object, e As EventArgs) Handles btnexit.LostFocus
        Me.btnexit.BackColor = Color.SteelBlue
    End Sub
    Private Sub Btnsave_GotFocus(sender As Object, e As EventArgs) Handles btnsave.GotFocus
        Me.btnsave.BackColor = Color.MidnightBlue
    End Sub
    Private Sub Btnsave_LostFocus(sender As Object, e As EventArgs) Handles btnsave.LostFocus
        Me.btnsave.BackColor = Color.SteelBlue
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs)
        m_srchprocat(TxtCode)
        TxtCode.Focus()
    End Sub
    Private Sub Btnsave_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' Example: with the cursor at X 500 and the form's Left at 300, mousex is 200. Moving the
        ' cursor to 650 then puts Left at 450.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub BtnMx_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub TxtCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click

    End Sub

    Private Sub DgvPack_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPack.CellContentClick

    End Sub

    ''' <summary>Typing into the blank last row gives the grid the next blank row.</summary>
    Private Sub DgvPack_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DgvPack.CellBeginEdit
        ' Example: with three rows (index 0 to 2), starting an edit in row 2 adds a fourth blank
        ' row, so a blank row always stays at the end.
        If e.RowIndex = DgvPack.Rows.Count - 1 Then CType(DgvPack.DataSource, DataTable).Rows.Add()
    End Sub

    Private Sub DgvPack_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvPack.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Marking the key handled stops the grid's own row delete, so a row goes only after
            ' the prompt is confirmed.
            e.Handled = True
            If MsgBox("Delete Row", vbInformation + vbOKCancel + vbDefaultButton2) = vbOK Then
                If DgvPack.CurrentRow IsNot Nothing AndAlso Not DgvPack.CurrentRow.IsNewRow Then DgvPack.Rows.Remove(DgvPack.CurrentRow)
            End If

        End If
    End Sub
End Class
End Namespace
