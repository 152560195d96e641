' Manages the rent return form's document grid, its pending-rentals list, rental duration and bill
' copies. Each document row in Dgv holds a local path in column 4 and a stored file name in column
' 5. Saving uploads each local file under m_docufolder through DbService1, then sends the whole
' grid table as XML with the order number. Viewing downloads a stored file into a Documents folder
' beside the executable and opens it. LblLoc.Tag is shared between Dgv_KeyDown and Dgv_CellEnter
' to decide whether read-only cells are skipped.
Imports System.IO
Imports Ionic.Zip
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports allaNia
Imports System.Data.SqlClient

Namespace allaNia
Partial Public Class RentReturn
    Inherits System.Windows.Forms.Form

#Region "Test"
    ''' <summary>
    ''' Reads the whole file into memory and sends it to DbService1.UploadFile only when its size is
    ''' under 4 in units of 1,000,000 bytes. For example, 3,500,000 bytes gives 3.5 and is sent,
    ''' while 4,000,000 gives 4 and is refused. Any reply other than "OK" is shown to the user, and
    ''' exceptions are reported through Err.Description instead of being rethrown.
    ''' </summary>
    Private Sub UploadFile(ByVal filename As String, ByVal Destfile As String)
        Try
            Dim fname As String = Path.GetFileName(filename)
            Dim fileinf As FileInfo = New FileInfo(filename)
            Dim numbytes As Long = fileinf.Length
            Dim filesize As Double = Convert.ToDouble(fileinf.Length / 1000000)
            If filesize < 4 Then
                Dim fs As FileStream = New FileStream(filename, FileMode.Open, FileAccess.Read)
                Dim r As BinaryReader = New BinaryReader(fs)
                ' The Long length converts to the Integer count that ReadBytes takes, and the size
                ' check keeps it well inside that range.
                Dim imgbtye() As Byte = r.ReadBytes(numbytes)
                r.Close()
                Dim result As String = DbService1.UploadFile(imgbtye, Destfile, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                fs.Close()
                fs.Dispose()
                If result <> "OK" Then
                    MessageBox.Show("File Upload Status: " & result, "File Upload")
                End If
            Else
                MessageBox.Show("The file selected exceeds the size limit for uploads.", "File Size")
            End If
        Catch ex As Exception
            MessageBox.Show(Err.Description, "Upload Error")
        End Try

    End Sub
    ''' <summary>
    ''' Uploads every row whose column 4 is non-blank, storing it as m_docufolder\column 5. It then
    ''' serializes the grid's bound table to XML and saves it against the trimmed order number and
    ''' Val of txtorderno.Tag. Upload failures only show a message, so the XML save still runs
    ''' afterwards.
    ''' </summary>
    Private Sub CmdDSave_Click(sender As Object, e As EventArgs)
        Dim sWriter As New StringWriter
        Dim dt As New DataTable
        Dim destfilename As String
        For i As Integer = 0 To Dgv.Rows.Count - 1
            ' Len gives the character count, and any nonzero count acts as True, so blank or null
            ' paths are skipped.
            If Len(Trim(RnullS(Dgv.Item(4, i).Value))) Then
                destfilename = m_docufolder & "\" & Trim(RnullS(Dgv.Item(5, i).Value))
                UploadFile(Trim(RnullS(Dgv.Item(4, i).Value)), destfilename)
            End If
        Next
        ' The cast requires Dgv to be bound directly to a DataTable.
        DocDt = Dgv.DataSource
        DocDt.WriteXml(sWriter)
        DbService1.fbAddRentDocuTrn(sWriter.ToString, Trim(txtorderno.Text), Val(txtorderno.Tag), m_Constring)
        MessageBox.Show("Document Details Saved")
        Exit Sub
    End Sub

    Private Sub txtorderno_TextChanged(sender As Object, e As EventArgs) Handles txtorderno.TextChanged
    End Sub

    ''' <summary>
    ''' Column 6 holds the "View" captions. The stored path is built from m_docufolder and
    ''' DT_FILENAME, and the fetched bytes overwrite any earlier local copy before ShellExecute
    ''' opens it. FileMode.Create does not create folders, so Documents must already exist under the
    ''' startup path.
    ''' </summary>
    Private Sub Dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv.CellDoubleClick
        If e.ColumnIndex = 6 Then
            Dim filename As String
            Dim desktopHandle As Int64
            Dim sFileName As String = m_docufolder & "\" & Trim(RnullS(Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_FILENAME").Value))
            filename = Trim(RnullS(Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_FILENAME").Value))
            ' The blank check runs before the download, so an empty name never reaches
            ' GetDocument.
            If Trim(filename) = "" Then
                MsgBox("Invalid File Specified", MsgBoxStyle.Critical, "Sorry...")
                Exit Sub
            End If
            Dim destDirectory As String = Application.StartupPath & "\Documents\"

            Dim imgbytes() As Byte = DbService1.GetDocument(sFileName, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
            Dim ms As New MemoryStream(imgbytes)
            Dim fs As New FileStream(destDirectory & filename, FileMode.Create)
            ms.WriteTo(fs)
            ms.Close()
            fs.Close()
            fs.Dispose()

            desktopHandle = GetDesktopWindow()

            If Not ShellExecute(destDirectory & filename) Then
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' A read-only cell is skipped by sending Tab unless the last key was Left, which Dgv_KeyDown
    ''' marks with "Y", so the user can move back across such cells. The flag is cleared on every
    ''' cell entry, so it lasts for a single move.
    ''' </summary>
    Private Sub Dgv_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv.CellEnter
        Try
            If Dgv.CurrentCell.ReadOnly Then
                If LblLoc.Tag <> "Y" Then
                    SendKeys.Send("{Tab}")
                End If
            End If

            LblLoc.Tag = ""
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Dgv_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles Dgv.CellValidating
        ' Column 3 must be blank or parse as a date; cancelling keeps the user in the cell.
        If e.ColumnIndex = 3 Then
            If Len(Trim(e.FormattedValue)) Then
                If Not IsDate(e.FormattedValue) Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub CellKeyPress(ByVal sender As Object, _
  ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    ''' <summary>
    ''' The handler is removed before it is added, so repeated edits of the first column attach
    ''' SkipSlno only once.
    ''' </summary>
    Private Sub Dgv_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles Dgv.EditingControlShowing
        If Dgv.CurrentCell.ColumnIndex = 0 AndAlso TypeOf e.Control Is TextBox Then
            RemoveHandler DirectCast(e.Control, TextBox).GotFocus, New EventHandler(AddressOf SkipSlno)
            AddHandler DirectCast(e.Control, TextBox).GotFocus, New EventHandler(AddressOf SkipSlno)
        End If
    End Sub

    ''' <summary>
    ''' Sends focus from the serial-number column straight to column 3, the date cell checked in
    ''' Dgv_CellValidating.
    ''' </summary>
    Private Sub SkipSlno(sender As Object, e As EventArgs)
        Dgv.CurrentCell = Dgv.Rows(Dgv.CurrentRow.Index).Cells(3)
    End Sub

    Private Sub Dgv_KeyDown(sender As Object, e As KeyEventArgs) Handles Dgv.KeyDown

        If e.KeyCode = Keys.Left Then
            LblLoc.Tag = "Y"
        End If
        If e.KeyCode = Keys.Delete Then
            ' Cancel is the default button. The uncommitted new row cannot be removed, so it is
            ' left in place.
            If MsgBox("Delete Row", MsgBoxStyle.Information + vbOKCancel + MsgBoxStyle.DefaultButton2) = vbOK Then
                If Not Dgv.CurrentRow.IsNewRow Then Dgv.Rows.Remove(Dgv.CurrentRow)
            End If
        End If

        Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fills the row before e.RowIndex with the serial number and the button captions. For example,
    ''' when the new row appears at index 3, row 2 gets serial 3. An index of -1 on the first add
    ''' throws, and the error is swallowed.
    ''' </summary>
    Private Sub Dgv_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles Dgv.RowsAdded
        Try
            Dgv.Item(0, e.RowIndex - 1).Value = e.RowIndex
            Dgv.Item(6, e.RowIndex - 1).Value = "View"
            Dgv.Item(7, e.RowIndex - 1).Value = "Browse"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing the document panel re-enables the pending panel and returns focus to its grid.
    ''' </summary>
    Private Sub CmdDclose_Click(sender As Object, e As EventArgs) Handles CmdDclose.Click
        PnlDoc.Visible = False
        PnlPending.Enabled = True
        DgvPending.Focus()
    End Sub

    Private Sub CmbRtyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbRtyp.SelectedIndexChanged
        ' Index 0 means hours, index 1 days and anything else months; the duration is then
        ' recomputed in that unit.
        If CmbRtyp.SelectedIndex = 0 Then LblDuration.Text = "Hour(s)" Else If CmbRtyp.SelectedIndex = 1 Then LblDuration.Text = "Day(s)" Else LblDuration.Text = "Month(s)"
        Calc_Duraion()
    End Sub

    Private Sub Dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv.CellContentClick

    End Sub

    Private Sub DtpBdt_ValueChanged(sender As Object, e As EventArgs) Handles DtpBdt.ValueChanged
    End Sub

    Private Sub TxtAccod_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtAccod.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                ' F3 opens the account search limited to types CA and BA.
                m_SrchAcmas(TxtAccod, "AC_UNTYP='CA' OR AC_UNTYP='BA'")
        End Select
    End Sub
    ''' <summary>
    ''' A blank account with a zero advance passes without a lookup. Otherwise the account must
    ''' exist and be of type CA or BA, or focus stays in the box. On success the name fills LblAccod
    ''' and the id goes into TxtAccod.Tag.
    ''' </summary>
    Private Sub TxtAccod_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtAccod.Validating
        If Len(Trim(TxtAccod.Text)) = 0 And Val(TxtAdvance.Text) = 0 Then
        Else
            AcdataFn.GetAcmas(Trim(TxtAccod.Text), Acdata, DbService1)
            If Acdata.AcExists Then
                If Acdata.AcUntyp <> "CA" And Acdata.AcUntyp <> "BA" Then
                    e.Cancel = True
                    Exit Sub
                End If
                LblAccod.Text = Acdata.Acnm
                TxtAccod.Tag = Acdata.Acid
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub BtnCancel_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles BtnCancel.Validating


    End Sub
    ''' <summary>
    ''' Loads pending rentals for the trimmed branch, rebinds DgvPending, hides internal columns and
    ''' appends a "Proof" button column. PanelMain stays disabled until the list is closed or a row
    ''' is chosen.
    ''' </summary>
    Private Sub CmdCust_Click(sender As Object, e As EventArgs) Handles BtnPending.Click
        Dim ItmDatatable As New DataTable
        Dim ItmDs As New DataSet

        ItmDs = RentdataFn.GetPENDINGRentAL(Trim(txtBranch.Text), DbService1)
        ItmDatatable = ItmDs.Tables(0)

        DgvPending.DataSource = Nothing
        Try
            ' The previous button column is dropped so repeated loads don't stack columns. The
            ' error raised on the first load, when the column doesn't exist yet, is ignored.
            DgvPending.Columns.Remove("DT_CMDVIEW")
        Catch ex As Exception

        End Try
        DgvPending.DataSource = ItmDatatable

        DgvPending.EnableHeadersVisualStyles = False
        DgvPending.ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
        DgvPending.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgvPending.Columns
            .Item("RH_NO").Width = 100
            .Item("RH_NO").HeaderText = "No."

            .Item("RH_DT").Width = 110
            .Item("RH_DT").HeaderText = "Date"

            .Item("RH_MOB").Width = 80
            .Item("RH_MOB").HeaderText = "Mobile"

            .Item("RH_NAME").Width = 250
            .Item("RH_NAME").HeaderText = "Name"

            .Item("RH_AD1").Width = 250
            .Item("RH_AD1").HeaderText = "Adress - 1"

            .Item("RH_AD2").Width = 250
            .Item("RH_AD2").HeaderText = "Adress - 2"

            .Item("RH_AD3").Width = 250
            .Item("RH_AD3").HeaderText = "Adress - 3"

            .Item("Rh_id").Visible = False
            .Item("Rh_brcod").Visible = False
            .Item("Rh_brid").Visible = False
            .Item("Rh_vn").Visible = False
            .Item("RH_AD3").Visible = False

            Dim BtnCmdView As New DataGridViewButtonColumn
            Me.DgvPending.Columns.Add(BtnCmdView)
            BtnCmdView.Name = "DT_CMDVIEW"
            BtnCmdView.HeaderText = "Proof"
            BtnCmdView.Width = 50
            BtnCmdView.ToolTipText = "Double Click to View Document"
            BtnCmdView.DefaultCellStyle.BackColor = Color.SteelBlue
        End With
        DgvPending.Refresh()


        For ii As Integer = 0 To DgvPending.Rows.Count - 1
            ' Index 11 is taken to be the appended button column, which sits after every bound
            ' column of the result set.
            DgvPending.Item(11, ii).Value = "Proof"
        Next
        PanelMain.Enabled = False
        PnlPending.Visible = True
        DgvPending.Tag = ""

        DgvPending.Focus()

    End Sub

    Private Sub BtnPclose_Click(sender As Object, e As EventArgs) Handles BtnPclose.Click
        PanelMain.Enabled = True
        PnlPending.Visible = False
        BtnPending.Focus()
    End Sub

    Private Sub DgvPending_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPending.CellDoubleClick
        If e.ColumnIndex = 0 Then
            GETDocument()
        End If
    End Sub
    ''' <summary>
    ''' Enter chooses the highlighted rental: its RH_NO goes into txtorderno, the main panel is
    ''' restored, and a Tab is sent from the order box.
    ''' </summary>
    Private Sub DgvPending_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvPending.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtorderno.Text = RnullS(DgvPending.CurrentRow.Cells("RH_NO").Value)
            PanelMain.Enabled = True
            PnlPending.Visible = False
            txtorderno.Focus()
            SendKeys.Send("{TAB}")
        End If

    End Sub
    ''' <summary>
    ''' DateDiff counts interval boundaries crossed between the start date and now, so 23:00 to
    ''' 01:00 the next day counts as 1 day. The total is recalculated from the new duration.
    ''' </summary>
    Private Sub Calc_Duraion()
        If CmbRtyp.SelectedIndex = 0 Then
            TxtDuration.Text = DateDiff(DateInterval.Hour, DtpBdt.Value, Date.Now)
        ElseIf CmbRtyp.SelectedIndex = 1 Then
            TxtDuration.Text = DateDiff(DateInterval.Day, DtpBdt.Value, Date.Now)
        Else
            TxtDuration.Text = DateDiff(DateInterval.Month, DtpBdt.Value, Date.Now)
        End If
        Calc_Total()
    End Sub

    ''' <summary>
    ''' A hand-edited duration recomputes the total once the box loses focus.
    ''' </summary>
    Private Sub TxtDuration_LostFocus(sender As Object, e As EventArgs) Handles TxtDuration.LostFocus
        Calc_Total()
    End Sub

    ''' <summary>
    ''' Hides the copy prompt and shows bill TxtCno for the current branch in mode "C".
    ''' </summary>
    Private Sub BtnCopyOk_Click(sender As Object, e As EventArgs) Handles BtnCopyOk.Click
        GrpCopy.Visible = False
        View_Bill(Trim(TxtCno.Text), Trim(txtBranch.Text), "C")
        txtorderno.Focus()
    End Sub

    Private Sub BtnCopyExit_Click(sender As Object, e As EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        txtorderno.Focus()
    End Sub

    Private Sub BtnCopy_Click(sender As Object, e As EventArgs) Handles BtnCopy.Click
        GrpCopy.Visible = True
        TxtCno.Focus()
    End Sub

#End Region

    Private Sub PanelMain_Paint(sender As Object, e As PaintEventArgs) Handles PanelMain.Paint

    End Sub
End Class
End Namespace
