Namespace allaNia
''' <summary>
''' The older search window, on a plain DataGridView. It runs the caller's query once and narrows the
''' rows on the screen as the user types, so the typed text never goes into the query. A pick can
''' fill a second control too: RtnControl2 gets the column named by the tenth argument of
''' SearchData.
''' </summary>
Public Class Search_Frm
    Dim Srv As New DBService.DBService
    Dim m_RtnControl As Control
    Public Property RtnControl() As Control
        Get
            Return m_RtnControl
        End Get
        Set(ByVal value As Control)
            m_RtnControl = value
        End Set
    End Property

    Dim m_RtnControl2 As Control
    Public Property RtnControl2() As Control
        Get
            Return m_RtnControl2
        End Get
        Set(ByVal value As Control)
            m_RtnControl2 = value
        End Set
    End Property

    Dim m_RtnCol As Short
    Dim m_RtnCol2 As Integer
    Dim m_FilterFld As String
    Dim m_SortFld As String
    Dim m_Qry As String
    Dim m_Heading As String
    Dim m_Datatable As New DataTable
    Dim m_ColDetails As Array
    Dim m_Grp As String
    Dim s_Constring As String
    Dim m_SetHeading As Boolean

    ''' <summary>
    ''' Qry is the base query, HeadStr the column headings separated by "|", ColumnDtls the column
    ''' names in the order of the query. RtnCol is the position in ColumnDtls of the value returned
    ''' to RtnControl, RtnCol2 the position returned to RtnControl2 (-1 for none). Grp, when not
    ''' "N", is added as the query's group by.
    ''' </summary>
    Public Function SearchData(ByVal Qry As String, ByVal FilterFld As String, ByVal SortFld As String, ByVal FilterBy As String, ByVal RtnCol As Short, ByVal HeadStr As String, ByVal ColumnDtls As Array, Optional ByVal Scons As String = "D", Optional ByVal Grp As String = "N", Optional ByVal RtnCol2 As Integer = -1) As Boolean
        Try
            m_Grp = Grp
            m_Heading = HeadStr
            m_Qry = Qry
            m_FilterFld = FilterFld
            m_SortFld = SortFld
            m_RtnCol = RtnCol
            m_RtnCol2 = RtnCol2
            m_ColDetails = ColumnDtls
            If Scons = "D" Then
                s_Constring = m_Constring
            Else
                s_Constring = Scons
            End If

            LoadData()
            TxtSearch.Text = FilterBy
            FilterData()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Return False
        End Try
    End Function

    Private Sub LoadData()
        Dim DsData As DataSet
        Dim Qry As String

        Qry = m_Qry
        If m_Grp <> "N" Then
            Qry = Qry & " group by " & m_Grp
        End If
        Qry = Qry & " order by " & m_SortFld

        Srv.Url = m_URL
        DsData = Srv.fvSrch(s_Constring, Qry)
        m_Datatable = DsData.Tables(0)
        m_SetHeading = False
        DgvSearch.DataSource = m_Datatable.DefaultView
    End Sub

    ''' <summary>
    ''' The grid makes its columns only once the window is created, so the headings are set from
    ''' Load, the first time only.
    ''' </summary>
    Private Sub SetHeading()
        Dim arrHead As String()
        Dim i As Integer
        If m_SetHeading Or DgvSearch.Columns.Count = 0 Then Exit Sub
        arrHead = Split(m_Heading, "|")
        For i = 0 To Math.Min(arrHead.GetUpperBound(0), DgvSearch.Columns.Count - 1)
            DgvSearch.Columns(i).HeaderText = Trim(arrHead(i))
            DgvSearch.Columns(i).Width = arrHead(i).Length * 8
        Next
        m_SetHeading = True
    End Sub

    ''' <summary>
    ''' Shows the rows whose filter column starts with the typed text. The filter column is the one
    ''' the user moved to in the grid, or the caller's FilterFld.
    ''' </summary>
    Private Sub FilterData()
        Dim Txt As String
        Try
            If DgvSearch.CurrentCell IsNot Nothing Then
                m_FilterFld = DgvSearch.Columns(DgvSearch.CurrentCell.ColumnIndex).DataPropertyName
            End If
            Txt = Replace(TxtSearch.Text, "'", "''")
            Txt = Replace(Replace(Replace(Txt, "[", "[[]"), "*", "[*]"), "%", "[%]")
            If Len(Txt) = 0 Then
                m_Datatable.DefaultView.RowFilter = ""
            Else
                m_Datatable.DefaultView.RowFilter = "Convert([" & m_FilterFld & "], 'System.String') like '" & Txt & "*'"
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Hands the current row's values to the return controls and closes the window.
    ''' </summary>
    Private Sub ReturnRow()
        If DgvSearch.CurrentRow Is Nothing Then Exit Sub
        RtnControl.Text = Trim(RnullS(DgvSearch.CurrentRow.Cells(m_ColDetails(m_RtnCol)).Value))
        If m_RtnCol2 >= 0 And RtnControl2 IsNot Nothing Then
            RtnControl2.Text = Trim(RnullS(DgvSearch.CurrentRow.Cells(m_ColDetails(m_RtnCol2)).Value))
        End If
        Me.Close()
    End Sub

    Private Sub DgvSearch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvSearch.DoubleClick
        Try
            ReturnRow()
        Catch

        End Try
        TxtSearch.Text = ""
    End Sub

    Private Sub DgvSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvSearch.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                ReturnRow()
            End If
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub DgvSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DgvSearch.KeyPress
        Try
            If e.KeyChar = ControlChars.Back Then
                If Len(TxtSearch.Text) > 0 Then
                    TxtSearch.Text = Mid(TxtSearch.Text, 1, Len(TxtSearch.Text) - 1)
                End If
            ElseIf e.KeyChar = Chr(27) Then
                RtnControl.Text = ""
                Me.Close()
            ElseIf e.KeyChar >= " "c Then
                TxtSearch.Text = TxtSearch.Text + e.KeyChar
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        FilterData()
    End Sub

    Private Sub Search_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
        DgvSearch.Focus()
    End Sub

    Private Sub Search_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        TxtSearch.Text = ""
    End Sub

    Private Sub Search_Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DgvSearch.Width = Me.Width - 30
        Srv.Url = m_URL
        SetHeading()
    End Sub
End Class
End Namespace
