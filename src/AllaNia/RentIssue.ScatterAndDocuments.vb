' Fills the rent issue screen from a stored order and manages the documents attached to that
' order. Validating the order number loads the header through RentdataFn; when the order exists,
' Scatter copies the header into the controls and refills the KtFlex1 item grid from the detail
' rows. The document button loads DocDt, and ScatterDoc binds it to Dgv with added View and Browse
' button columns. Browse records a local file per row, and Save uploads each chosen file through
' DbService1, writing the grid table as XML only if no upload failed. m_DocUploadFailed is shared
' by UploadFile and CmdDSave, and LblLoc.Tag carries a Left-arrow flag from Dgv_KeyDown to
' Dgv_CellEnter.
Imports System.ComponentModel
Imports System.Drawing
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.XtraEditors.Designer
Imports DevExpress.XtraPrinting.BarCode
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports allaNia.DBService
Imports System.IO
Imports System.Convert
Imports System.Security.Cryptography


Namespace allaNia
Partial Public Class RentIssue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to False at the start of each document save, and set to True by any failing path in
    ''' UploadFile, so one failed file blocks the metadata save.
    ''' </summary>
    Private m_DocUploadFailed As Boolean

    ''' <summary>
    ''' Copies the header into the controls only when Editing, but always reloads the detail grid,
    ''' so the branch in txtBranch must already be correct before the detail query runs.
    ''' </summary>
    Private Sub Scatter()
        Try
            If Editing Then
                With Rentdata

                    TxtAccod.Text = .CRH_ACCOD
                    TxtAdvance.Text = .CRH_ADV
                    txtBranch.Text = .CRH_BRCOD
                    DtpBdt.Value = .CRH_DT
                    TxtName.Text = .CRH_NAME
                    TxtMob.Text = .CRH_MOB
                    TxtShip1.Text = .CRH_AD1
                    TxtShip2.Text = .CRH_AD2
                    TxtShip3.Text = .CRH_AD3
                    txtorderno.Tag = .CRH_ID
                    TxtDuration.Text = .CRH_DURATION
                    TxtLoc.Text = .CRH_LOCCOD
                    TxtLoc.Tag = .CRH_LOCID
                    LblLoc.Text = .CRH_LOCNM
                    ' CRH_TYP is used directly as the list index: 0 shows hours, 1 shows days and
                    ' anything else shows months, the same mapping as
                    ' CmbRtyp_SelectedIndexChanged.
                    CmbRtyp.SelectedIndex = .CRH_TYP
                    If CmbRtyp.SelectedIndex = 0 Then
                        LblDuration.Text = "Hour(s)"
                    ElseIf CmbRtyp.SelectedIndex = 1 Then
                        LblDuration.Text = "Day(s)"
                    Else
                        LblDuration.Text = "Month(s)"
                    End If
                    ' Looks up the branch master so the branch name, branch account code and
                    ' branch id can be shown and kept in the Tag properties.
                    BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                    LblBranch.Text = BRdata.Brnm
                    LblBranch.Tag = BRdata.BrAcCode
                    txtBranch.Tag = BRdata.Brid
                    ' Called with a fresh CancelEventArgs only to fill the account name and
                    ' TxtAccod.Tag, so a rejected account does not stop the load.
                    TxtAccod_Validating(Me, New CancelEventArgs)
                End With
            End If
            ClearFlex()
            'Detail Data
            Dim dod As New DataSet
            With Rentdata
                dod = RentdataFn.GetRentDet(.CRH_ID, Trim(txtBranch.Text), DbService1)
            End With
            ' The table is cleared and then replaced by the first table of the returned DataSet,
            ' so Dt always holds only this order's detail rows.
            Dt.Clear()
            Dt = dod.Tables(0)
            ' Each record fills the current last flex row and then appends a new empty row, so the
            ' grid ends with one blank row for entry and column 0 gets that row's index as its
            ' serial number.
            For Each dRow As DataRow In Dt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(dRow.Item("RD_PMCOD"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(dRow.Item("PM_NM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(dRow.Item("RD_QTY"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(dRow.Item("PM_UOM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(TransformN(rnull(dRow.Item("RD_RATE")), 10, m_IDecpos, True, ""))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = rnull(dRow.Item("RD_STID"))
                ' Columns 9 and 10 start at zero for each loaded row, and column 12 keeps a second
                ' copy of the item code next to its id in column 13.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = 0
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = 0
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(dRow.Item("RD_PMCOD"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = rnull(dRow.Item("RD_PMID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(dRow.Item("PM_UN"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            ' Totals are recalculated only after every detail row is in the grid.
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' An empty order number cancels validation and keeps focus here. A known number switches to
    ''' edit mode and loads it, while an unknown one is treated as a new order and its stored id is
    ''' cleared.
    ''' </summary>
    Private Sub txtorderno_Validating(sender As Object, e As CancelEventArgs) Handles txtorderno.Validating
        If Len(Trim(txtorderno.Text)) <> 0 Then
            RentdataFn.GetRenthead(Trim(txtorderno.Text), txtBranch.Text, Rentdata, DbService1)
            If Rentdata.CRH_EXIST Then
                Editing = True
                Scatter()
            Else
                Editing = False
                txtorderno.Tag = ""
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub KtFlex1_KeyUpEvent(sender As Object, e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub

#Region "Document Management"
    ''' <summary>
    ''' Adds two helper columns to DocDt for the chosen local path and upload name. It then binds
    ''' DocDt to Dgv, hides the internal columns and appends the View and Browse button columns
    ''' after the bound ones, so grid code elsewhere reaches them by index 6 and 7 and the helper
    ''' columns by 4 and 5.
    ''' </summary>
    Private Sub ScatterDoc()
        Dgv.EnableHeadersVisualStyles = False
        Dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' These columns are added without a check, which relies on DocDt being a fresh table from
        ' btndocument_Click each time.
        DocDt.Columns.Add(New DataColumn("DT_BROWSE", GetType(String)))
        DocDt.Columns.Add(New DataColumn("DT_BROWSEFILE", GetType(String)))
        ' Removing a column that is not present raises an exception, which is ignored, so the
        ' first call and later calls both end with no old button columns.
        Try
            Dgv.Columns.Remove("DT_CMDVIEW")
        Catch ex As Exception

        End Try
        Try
            Dgv.Columns.Remove("DT_CMDBROWSE")
        Catch ex As Exception

        End Try
        Dgv.DataSource = DocDt
        With Dgv.Columns


            .Item("DT_SLNO").Width = 30
            .Item("DT_SLNO").HeaderText = "Sn"
            .Item("DT_SLNO").DisplayIndex = 0
            .Item("DT_SLNO").ReadOnly = True
            CType(Dgv.Columns("DT_DES"), DataGridViewTextBoxColumn).MaxInputLength = 50
            .Item("DT_DES").Width = 200
            .Item("DT_DES").HeaderText = "Document Name"

            .Item("DT_DT").Width = 80
            .Item("DT_DT").HeaderText = "Date"
            .Item("DT_DT").DisplayIndex = 2
            .Item("DT_DT").DefaultCellStyle.Format = "dd/MM/yyyy"
            CType(Dgv.Columns("DT_DT"), DataGridViewTextBoxColumn).MaxInputLength = 10
            .Item("DT_DT").Visible = False
            .Item("DT_FILENAME").Width = 80
            .Item("DT_FILENAME").HeaderText = "filename"
            .Item("DT_FILENAME").DisplayIndex = 3
            .Item("DT_FILENAME").Visible = False

            .Item("DT_BROWSE").DisplayIndex = 4
            .Item("DT_BROWSE").Visible = False

            .Item("DT_BROWSEFILE").DisplayIndex = 5
            .Item("DT_BROWSEFILE").Visible = False

            Dim col As New DataGridViewButtonColumn
            Dim col1 As New DataGridViewButtonColumn

            Dgv.Columns.Add(col)
            With col
                .Name = "DT_CMDVIEW"
                .HeaderText = "View"
                .Width = 50
                .ToolTipText = "Double Click to View Document"
                .DefaultCellStyle.BackColor = Color.SteelBlue
            End With

            Dgv.Columns.Add(col1)
            With col1
                .Name = "DT_CMDBROWSE"
                .HeaderText = "Browse"
                .Width = 50
                .ToolTipText = "Double Click to Browse the Document"
                .DefaultCellStyle.BackColor = Color.SteelBlue
            End With
        End With
        Dgv.Tag = ""
        ' The placeholder new row is skipped, so only real document rows get button captions here;
        ' rows added later are labelled by Dgv_RowsAdded.
        For i = 0 To Dgv.Rows.Count - 1
            If Dgv.Rows(i).IsNewRow Then Exit For
            Dgv.Item(6, i).Value = "View"
            Dgv.Item(7, i).Value = "Browse"
        Next
    End Sub
    ''' <summary>
    ''' Disables the main panel while the document panel is open; CmdDclose_Click enables it again.
    ''' </summary>
    Private Sub btndocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndocument.Click
        PanelMain.Enabled = False
        Dim dshDocu As New DataSet
        PnlDoc.Visible = True
        DocDt.Clear()
        dshDocu = DbService1.fvGetRentDocuTrn(Trim(txtorderno.Text), m_Constring)
        DocDt = dshDocu.Tables(0)
        ScatterDoc()
        Dgv.Focus()
    End Sub

    ''' <summary>
    ''' Reads the whole local file into memory and sends it to DbService1 under the name Destfile.
    ''' Size is measured in millions of bytes, so 3,999,999 bytes (3.999999) is sent while 4,000,000
    ''' bytes (4.0) is rejected. Every failing path sets m_DocUploadFailed.
    ''' </summary>
    Private Sub UploadFile(ByVal filename As String, ByVal Destfile As String)

        Try
            Dim result As String
            'Obtener la ruta del archivo
            Dim strFileName As String = System.IO.Path.GetFileName(filename)
            Dim file As System.IO.FileInfo
            Dim fileLength As Long
            Dim fileSize As Double
            'Asignación de la longitude del archivo (Byte.Length)
            file = New System.IO.FileInfo(filename)
            fileLength = file.Length
            fileSize = file.Length / 1000000
            If fileSize < 4 Then
                Dim fstream As System.IO.FileStream = New System.IO.FileStream(filename, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Dim reader As System.IO.BinaryReader = New System.IO.BinaryReader(fstream)
                Dim image As Byte() = reader.ReadBytes(fileLength)
                reader.Close()
                result = DbService1.UploadFile(image, Destfile, "SERVICE_USER", "SERVICE_PASSWORD")
                fstream.Close()
                fstream.Dispose()
                ' Only the exact reply "OK" counts as success. Any other reply is shown and marks
                ' the upload as failed.
                If result <> "OK" Then
                    m_DocUploadFailed = True
                    MessageBox.Show("File Upload Status: " & result, "File Upload")
                End If
            Else
                m_DocUploadFailed = True
                MessageBox.Show("The file selected exceeds the size limit for uploads.", "File Size")
            End If
        Catch ex As Exception
            m_DocUploadFailed = True
            MessageBox.Show(Err.Description, "Upload Error")
        End Try

    End Sub
    ''' <summary>
    ''' Uploads each row that has a browsed path in column 4, naming it from column 5 under
    ''' m_docufolder. Any upload failure stops the method before the document list is saved, but
    ''' files sent earlier in the loop stay uploaded. Otherwise the bound table is written as XML
    ''' and saved with the order number and the order id from the Tag; Val turns an empty Tag into
    ''' 0.
    ''' </summary>
    Private Sub CmdDSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDSave.Click
        Dim xmlDoc As New StringWriter
        Dim newdt As New DataTable
        m_DocUploadFailed = False
        For i As Integer = 0 To Dgv.Rows.Count - 1
            If Len(Trim(RnullS(Dgv(4, i).Value))) <> 0 Then
                Dim docufolder As String = m_docufolder & "\" & Trim(RnullS(Dgv(5, i).Value))
                UploadFile(Trim(RnullS(Dgv(4, i).Value)), docufolder)
            End If
        Next
        If m_DocUploadFailed Then
            Exit Sub
        End If
        DocDt = Dgv.DataSource
        DocDt.WriteXml(xmlDoc)
        DbService1.fbAddRentDocuTrn(xmlDoc.ToString, Trim(txtorderno.Text), Val(txtorderno.Tag), m_Constring)
        MessageBox.Show("Document Details Saved")
    End Sub
#End Region

    Private Sub txtorderno_TextChanged(sender As Object, e As EventArgs) Handles txtorderno.TextChanged

    End Sub

    ''' <summary>
    ''' Column 6 downloads the stored file into the local Documents folder and opens it, and column
    ''' 7 lets the user pick a file for the row.
    ''' </summary>
    Private Sub Dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv.CellDoubleClick
        If e.ColumnIndex = 6 Then
            ' The server path joins m_docufolder with the stored name, for example
            ' m_docufolder\R12-lease.pdf.
            Dim strRetDocFileName = m_docufolder & "\" & Trim(RnullS(Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_FILENAME").Value))
            Dim docName As String = Trim(RnullS(Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_FILENAME").Value))
            If Trim(docName) = "" Then
                MsgBox("Invalid File Specified", MsgBoxStyle.Critical, "Sorry...")
                Exit Sub
            End If
            Dim folderpath = System.Windows.Forms.Application.StartupPath & "\Documents\"
            ' GetFullPath resolves any relative parts, so a stored name such as ..\x.pdf resolves
            ' outside the Documents folder and is rejected by the prefix check that follows.
            Dim localPath As String = System.IO.Path.GetFullPath(folderpath & docName)
            If Not localPath.StartsWith(System.IO.Path.GetFullPath(folderpath), StringComparison.OrdinalIgnoreCase) Then
                MsgBox("Invalid File Specified", MsgBoxStyle.Critical, "Sorry...")
                Exit Sub
            End If
            Dim objdocument As Byte() = DbService1.GetDocument(strRetDocFileName, "SERVICE_USER", "SERVICE_PASSWORD")
            Dim objMemStream As New MemoryStream(objdocument)
            ' FileMode.Create overwrites any earlier local copy with the same name.
            Dim objfstream As New FileStream(localPath, FileMode.Create)
            objMemStream.WriteTo(objfstream)
            objMemStream.Close()
            objfstream.Close()
            objfstream.Dispose()
            Dim hwnd As Long
            hwnd = GetDesktopWindow()
            If Not (ShellExecute(localPath)) Then
                Exit Sub
            End If
        End If
        If e.ColumnIndex = 7 Then
            Try
                ' A row must have a document name before a file can be attached.
                If Len(Trim(RnullS(Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_DES").Value))) = 0 Then
                    Exit Sub
                End If
                OpenFileDialog1.Reset()
                OpenFileDialog1.ShowDialog()
                ' SafeFileName is empty when the dialog is cancelled, so nothing changes.
                ' Otherwise the order number is used as a prefix: order R12 with lease.pdf gives
                ' R12-lease.pdf in both the upload name and the stored file name.
                If OpenFileDialog1.SafeFileName <> "" Then
                    Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_BROWSE").Value = OpenFileDialog1.FileName
                    Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_BROWSEFILE").Value = Trim(txtorderno.Text) & "-" & OpenFileDialog1.SafeFileName
                    Dgv.Rows(Dgv.CurrentRow.Index).Cells("DT_FILENAME").Value = Trim(txtorderno.Text) & "-" & OpenFileDialog1.SafeFileName
                End If
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Read-only cells are skipped by sending Tab, unless the last key was Left (LblLoc.Tag set to
    ''' Y), which lets the user move backwards through them; the flag is cleared after each cell
    ''' entry.
    ''' </summary>
    Private Sub Dgv_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv.CellEnter
        Try
            If Dgv.CurrentCell.ReadOnly = True Then
                If LblLoc.Tag <> "Y" Then
                    SendKeys.Send("{Tab}")
                End If
            End If
            LblLoc.Tag = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A non-empty value in column 3 or 4 must parse as a date or the edit is refused; an empty
    ''' value passes.
    ''' </summary>
    Private Sub Dgv_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles Dgv.CellValidating
        If e.ColumnIndex = 4 Or e.ColumnIndex = 3 Then
            If Len(Trim(e.FormattedValue)) <> 0 Then
                If Not IsDate(e.FormattedValue) Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub CellKeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    ''' <summary>
    ''' The editing TextBox is reused between cells, so the handler is removed before it is added to
    ''' keep exactly one SkipSlno attached.
    ''' </summary>
    Private Sub Dgv_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles Dgv.EditingControlShowing
        If Dgv.CurrentCell.ColumnIndex = 0 AndAlso TypeOf e.Control Is TextBox Then
            Dim tb As TextBox = DirectCast(e.Control, TextBox)
            RemoveHandler tb.GotFocus, AddressOf SkipSlno
            AddHandler tb.GotFocus, AddressOf SkipSlno
        End If
    End Sub
    ''' <summary>
    ''' Moves focus from the serial column to column 3 of the next row.
    ''' </summary>
    Private Sub SkipSlno(sender As Object, e As EventArgs)
        Dgv.CurrentCell = Dgv.Rows(Dgv.CurrentRow.Index + 1).Cells(3)
    End Sub

    Private Sub Dgv_KeyDown(sender As Object, e As KeyEventArgs) Handles Dgv.KeyDown
        If e.KeyCode = Keys.Left Then
            LblLoc.Tag = "Y"
        End If
        ' Needs confirmation, with Cancel as the default button. The uncommitted new row is never
        ' removed, because the grid does not allow that.
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Delete Row", MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                If Not Dgv.CurrentRow.IsNewRow Then Dgv.Rows.Remove(Dgv.CurrentRow)
            End If
        End If
        Try

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When the placeholder row moves to index n, the row just committed at n-1 gets serial n and
    ''' its button captions; for example, a new row at index 3 numbers row 2 as 3. At index 0 the
    ''' row -1 access throws and is ignored.
    ''' </summary>
    Private Sub Dgv_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles Dgv.RowsAdded
        Try
            Dgv.Item(0, e.RowIndex - 1).Value = e.RowIndex
            Dgv.Item(6, e.RowIndex - 1).Value = "View"
            Dgv.Item(7, e.RowIndex - 1).Value = "Browse"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdDclose_Click(sender As Object, e As EventArgs) Handles CmdDclose.Click
        PnlDoc.Visible = False
        PanelMain.Enabled = True
        KtFlex1.Focus()
    End Sub

    ''' <summary>
    ''' Index 0 shows hours, 1 shows days, and any other value, including -1 for no selection, shows
    ''' months.
    ''' </summary>
    Private Sub CmbRtyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbRtyp.SelectedIndexChanged
        If CmbRtyp.SelectedIndex = 0 Then
            LblDuration.Text = "Hour(s)"
        ElseIf CmbRtyp.SelectedIndex = 1 Then
            LblDuration.Text = "Day(s)"
        Else
            LblDuration.Text = "Month(s)"
        End If
    End Sub

    Private Sub Dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv.CellContentClick

    End Sub

    Private Sub DtpBdt_ValueChanged(sender As Object, e As EventArgs) Handles DtpBdt.ValueChanged

    End Sub

    Private Sub TxtAccod_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtAccod.KeyDown
        ' F3 opens the account search limited to types CA and BA, the same types that the
        ' Validating handler below accepts.
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtAccod, "AC_UNTYP='CA' OR AC_UNTYP='BA'")
        End If
    End Sub

    ''' <summary>
    ''' Skipped only when both the account code and the advance are empty or zero, so entering an
    ''' advance makes a valid account required. The account must exist and be of type CA or BA,
    ''' otherwise focus stays here.
    ''' </summary>
    Private Sub TxtAccod_Validating(sender As Object, e As CancelEventArgs) Handles TxtAccod.Validating
        If Len(Trim(TxtAccod.Text)) = 0 And Val(TxtAdvance.Text) = 0 Then
            Exit Sub
        End If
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
    End Sub

    Private Sub BtnCancel_Validating(sender As Object, e As CancelEventArgs) Handles BtnCancel.Validating

    End Sub

    Private Sub BtnCopyExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        txtorderno.Focus()
    End Sub

    ''' <summary>
    ''' Shows the copy group so a number can be typed in TxtCno.
    ''' </summary>
    Private Sub BtnCopy_Click(sender As System.Object, e As System.EventArgs) Handles BtnCopy.Click
        GrpCopy.Visible = True
        TxtCno.Focus()
    End Sub

    ''' <summary>
    ''' Passes the entered number, the current branch and the mode letter C to View_Bill, then
    ''' returns focus to the order number.
    ''' </summary>
    Private Sub BtnCopyOk_Click(sender As System.Object, e As System.EventArgs) Handles BtnCopyOk.Click
        GrpCopy.Visible = False
        View_Bill(Trim(TxtCno.Text), Trim(txtBranch.Text), "C")
        txtorderno.Focus()
    End Sub
End Class
End Namespace
