Namespace allaNia
''' <summary>
''' Loads rows copied from a sheet into a bill, a purchase or a job issue: the caller sets the
''' number of columns (Dl_Cols), their field names (Dl_flds) and headings (Dl_Hdg); the rows pasted
''' (or typed) into the grid go into Module1's m_DataLoadDt, one column per field, on Load.
''' </summary>
Public Class DataLoader
    Public Dl_Cols As Integer
    Public Dl_flds As String()
    Public Dl_Hdg As String()
    Dim Dt As New DataTable

    Private Sub DataLoader_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetGrid()
    End Sub

    Private Sub SetGrid()
        Dim i As Integer
        If Dt.Columns.Count = Dl_Cols Then Exit Sub
        Dt = New DataTable
        For i = 0 To Dl_Cols - 1
            Dt.Columns.Add(New DataColumn(Dl_flds(i), GetType(String)))
        Next
        DgvData.DataSource = Dt
        For i = 0 To Dl_Cols - 1
            DgvData.Columns(i).HeaderText = Dl_Hdg(i)
        Next
    End Sub

    ''' <summary>
    ''' Takes the columns and adds the clipboard's text, one row a line and one column a tab, as a
    ''' sheet copies it.
    ''' </summary>
    Public Sub PasteClip(ByVal Cols As Integer, ByVal Flds As String(), ByVal Hdg As String())
        Dim Lines As String()
        Dim Cells As String()
        Dim i As Integer
        Dl_Cols = Cols : Dl_flds = Flds : Dl_Hdg = Hdg
        SetGrid()
        If Not Clipboard.ContainsText Then Exit Sub
        Lines = Split(Replace(Clipboard.GetText, vbCr, ""), vbLf)
        For Each Ln As String In Lines
            If Len(Trim(Replace(Ln, vbTab, ""))) = 0 Then Continue For
            Cells = Split(Ln, vbTab)
            Dim Dr As DataRow = Dt.NewRow
            For i = 0 To Math.Min(Cells.Length, Dl_Cols) - 1
                Dr(i) = Trim(Cells(i))
            Next
            Dt.Rows.Add(Dr)
        Next
        LblCount.Text = Str(Dt.Rows.Count) & " Rows"
    End Sub

    Private Sub BtnPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPaste.Click
        PasteClip(Dl_Cols, Dl_flds, Dl_Hdg)
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim i As Integer
        DgvData.EndEdit()
        If m_DataLoadDt.Columns.Count <> Dl_Cols Then
            m_DataLoadDt = New DataTable
            For i = 0 To Dl_Cols - 1
                m_DataLoadDt.Columns.Add(New DataColumn(Dl_flds(i), GetType(String)))
            Next
        End If
        m_DataLoadDt.Clear()
        For Each Dr As DataRow In Dt.Rows
            If Dr.RowState = DataRowState.Deleted Then Continue For
            ' A row without a code is left out.
            If Len(Trim(RnullS(Dr(0)))) = 0 Then Continue For
            m_DataLoadDt.Rows.Add(Dr.ItemArray)
        Next
        Me.Close()
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
End Class
End Namespace
