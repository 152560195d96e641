Imports allaNia.DBService

Namespace allaNia
Public Class Search_FrmNew
    ''' <summary>
    ''' Every grid query goes through Srv.fvSrch, and the grid binds to the first table of the
    ''' DataSet it returns; Load sets Srv.Url from m_URL, and PopulateData sets it again before each
    ''' query.
    ''' </summary>
    Dim Srv As New DBService.DBService
    Dim m_RtnControl
    ''' <summary>
    ''' The property is untyped, so it holds an Object; the chosen value is written to its text
    ''' member through late binding, and it must be assigned before any selection or Escape key
    ''' reaches the form.
    ''' </summary>
    Public Property RtnControl()
        Get

            Return m_RtnControl
        End Get
        Set(ByVal value)

            m_RtnControl = value
        End Set
    End Property

    Dim m_RtnCol As Short
    ''' <summary>
    ''' RtnColumn is a position in m_ColDetails, and the entry at that position names the grid
    ''' column whose value is returned.
    ''' </summary>
    Private Property RtnColumn() As Short
        Get

            Return m_RtnCol
        End Get
        Set(ByVal value As Short)

            m_RtnCol = value
        End Set
    End Property

    Dim m_FilterFld As String
    Dim m_SortFld As String
    Dim m_Qry As String
    Dim m_Heading As String
    Dim m_Datatable As New DataTable
    Dim m_SetHeading As Boolean
    ''' <summary>
    ''' Entries are passed straight to GetRowCellValue as column keys; RtnColumn and m_Clr are
    ''' positions into this array.
    ''' </summary>
    Dim m_ColDetails As Array
    ''' <summary>
    ''' AbsoluteIndex of the column focused before a requery; 0 means the focus is not restored
    ''' afterwards.
    ''' </summary>
    Dim m_ColSelected As Integer
    Dim m_Clr As Integer

    ''' <summary>
    ''' Stores the query, filter, sort, grouping and colouring settings in fields that PopulateData
    ''' and the grid events read later, loads the grid, then captions the columns once.
    ''' </summary>
    Public Function SearchData(ByVal Qry As String, ByVal FilterFld As String, ByVal SortFld As String, ByVal FilterBy As String, ByVal RtnCol As Short, ByVal HeadStr As String, ByVal ColumnDtls As Array, Optional ByVal Scons As String = "D", Optional ByVal Grp As String = "N", Optional ByVal Clr As Integer = 0) As Boolean

        'parameters
        'Qry - Query
        'HeadStr   - Header string separated by |, Ex: "Cust ID|Customer name"
        'ColumnDtls - Column positions and column detial array
        'RtnCol - Return Column Position
        'Will Return the value in the Return Column Position of the Collumn Detail Array

        Try

            m_Grp = Grp
            m_Heading = HeadStr
            m_Qry = Qry
            m_FilterFld = FilterFld
            m_SortFld = SortFld
            m_Clr = Clr

            RtnColumn = RtnCol
            ' The default "D" selects m_Constring; any other Scons value is passed to fvSrch as
            ' given.
            If Scons = "D" Then
                s_Constring = m_Constring
            Else
                s_Constring = Scons
            End If
            m_ColDetails = ColumnDtls
            m_ColSelected = 0

            ' Assigning the text raises TextChanged, which calls PopulateData(m_Grp), so the query
            ' fields above must already be set; an empty FilterBy may leave the text unchanged, so
            ' the grid is loaded explicitly.
            TxtSearch.Text = FilterBy
            If FilterBy.Length = 0 Then
                PopulateData(Grp)
            End If

            If m_SetHeading = False Then
                Dim arrHead As String()
                Dim i As Integer
                Dim iCount As Integer

                ' For "Cust ID|Customer name", column 0 gets a width of 7*10=70 and column 1 gets
                ' 13*10=130; the grid needs at least as many columns as there are captions.
                arrHead = Split(m_Heading, "|")
                iCount = arrHead.GetUpperBound(0)
                With DgvSearch.Columns
                    For i = 0 To iCount
                        .Item(i).Caption = arrHead(i)
                        .Item(i).Width = arrHead(i).Length * 10
                    Next
                End With
                m_SetHeading = True
            End If

        Catch

        End Try
    End Function
    ''' <summary>
    ''' Does the same setup as SearchData but always loads through PopulateDataGeneric; m_Clr is not
    ''' set here, so row colouring keeps its earlier value.
    ''' </summary>
    Public Function SearchDataGeneric(ByVal Qry As String, ByVal FilterFld As String, ByVal SortFld As String, ByVal FilterBy As String, ByVal RtnCol As Short, ByVal HeadStr As String, ByVal ColumnDtls As Array, Optional ByVal Scons As String = "D", Optional ByVal Grp As String = "N") As Boolean

        Try

            m_Grp = Grp
            m_Heading = HeadStr
            m_Qry = Qry
            m_FilterFld = FilterFld
            m_SortFld = SortFld

            RtnColumn = RtnCol
            If Scons = "D" Then
                s_Constring = m_Constring
            Else
                s_Constring = Scons
            End If
            m_ColDetails = ColumnDtls
            m_ColSelected = 0

            TxtSearch.Text = FilterBy
            ' The TextChanged load raised on the line above runs first; this call runs after it,
            ' so the generic result is what stays bound.
            PopulateDataGeneric(Grp)

            If m_SetHeading = False Then
                Dim arrHead As String()
                Dim i As Integer
                Dim iCount As Integer

                arrHead = Split(m_Heading, "|")
                iCount = arrHead.GetUpperBound(0)
                With DgvSearch.Columns
                    For i = 0 To iCount
                        .Item(i).Caption = arrHead(i)
                        .Item(i).Width = arrHead(i).Length * 10
                    Next
                End With
                m_SetHeading = True
            End If

        Catch

        End Try

    End Function
    ''' <summary>
    ''' Builds a prefix LIKE query on the focused column and binds its result to the grid.
    ''' </summary>
    Private Sub PopulateData(Optional ByVal Grp As String = "N")
        Dim DsData As DataSet
        Dim Qry As String

        Try
            ' The filter follows whichever column has focus; if reading it throws, the previous
            ' m_FilterFld stays.
            m_FilterFld = DgvSearch.FocusedColumn.FieldName
        Catch ex As Exception
        End Try

        Try
            Qry = m_Qry

            ' Example: "select a,b from t" with filter field b and text O'B becomes "select a,b
            ' from t where b like  'O''B%' order by a"; a "where" already in the query after
            ' position 1 switches the join to "and".
            If InStr(LCase(Qry), "where") > 1 Then
                Qry = Qry & " and " & m_FilterFld & " like  '" & Replace(TxtSearch.Text, "'", "''") & "%'"
            Else
                Qry = Qry & " where " & m_FilterFld & " like  '" & Replace(TxtSearch.Text, "'", "''") & "%'"
            End If

            ' "N" means no grouping; any other value is appended as the group by list.
            If Grp <> "N" Then
                Qry = Qry & " group by " & Grp
            End If

            Qry = Qry & " order by " & m_SortFld


            Srv.Url = m_URL
            DsData = Srv.fvSrch(s_Constring, Qry)

            ' Clearing the source first makes the grid rebind even when a table is assigned again.
            GridControl1.DataSource = Nothing
            GridControl1.DataSource = DsData.Tables(0)
            GridControl1.MainView = DgvSearch
            m_Datatable = DsData.Tables(0)


            ' Puts focus back on the column captured in TextChanged, so the filter stays on that
            ' column after the reload.
            If m_ColSelected <> 0 Then
                DgvSearch.FocusedColumn = DgvSearch.Columns(m_ColSelected)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same query building as PopulateData, but the filter field is never taken from the grid and
    ''' errors are ignored silently.
    ''' </summary>
    Private Sub PopulateDataGeneric(Optional ByVal Grp As String = "N")
        Dim DsData As DataSet
        Dim Qry As String

        Try
            Qry = m_Qry

            If InStr(LCase(Qry), "where") > 1 Then
                Qry = Qry & " and " & m_FilterFld & " like  '" & Replace(TxtSearch.Text, "'", "''") & "%'"
            Else
                Qry = Qry & " where " & m_FilterFld & " like  '" & Replace(TxtSearch.Text, "'", "''") & "%'"
            End If

            If Grp <> "N" Then
                Qry = Qry & " group by " & Grp
            End If

            ' pm_lmar descending is added as a second sort key after m_SortFld.
            Qry = Qry & " order by " & m_SortFld + ",pm_lmar desc"

            DsData = Srv.fvSrch(s_Constring, Qry)

            GridControl1.DataSource = DsData.Tables(0)
            GridControl1.MainView = DgvSearch
            m_Datatable = DsData.Tables(0)


            If m_ColSelected <> 0 Then
                rowToSelect.Cells(m_ColSelected).Selected = True
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Paints every column header steel blue with white text; AllowColoring lets those colours
    ''' show.
    ''' </summary>
    Private Sub DgvSearch_CustomDrawColumnHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles DgvSearch.CustomDrawColumnHeader
        Try
            e.Appearance.BackColor = Color.SteelBlue
            e.Appearance.ForeColor = Color.White
            e.Info.AllowColoring = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the focused row's value from the column m_ColDetails(RtnColumn), then closes.
    ''' </summary>
    Private Sub DgvSearch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvSearch.DoubleClick
        Try
            Kiti = True

            RtnControl.text = Trim(RnullS(Me.DgvSearch.GetRowCellValue(Crow, m_ColDetails(RtnColumn))))

            Me.Close()
        Catch

        End Try
        TxtSearch.Text = ""
        TxtSearch.Refresh()
    End Sub

    ''' <summary>
    ''' Restores a minimized form each time it is activated.
    ''' </summary>
    Private Sub Search_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' Whatever path closes the form, the search box is emptied here.
    ''' </summary>
    Private Sub Search_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        TxtSearch.Text = ""
        TxtSearch.Refresh()


    End Sub

    ''' <summary>
    ''' Escape clears the target control's text, so the caller receives an empty value.
    ''' </summary>
    Private Sub Search_Frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            RtnControl.text = ""
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The grid is sized 30 pixels narrower than the form, and Kiti and the heading flag are reset
    ''' for this showing.
    ''' </summary>
    Private Sub Search_Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.GridControl1.Width = Me.Width - 30
        Srv.Url = m_URL
        Kiti = False
        m_SetHeading = False
    End Sub

    ''' <summary>
    ''' Enter picks the focused row only when the grid has rows; RtnColumn itself is passed here as
    ''' the column.
    ''' </summary>
    Private Sub TxtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearch.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If DgvSearch.RowCount > 0 Then
                    RtnControl.text = Trim(RnullS(Me.DgvSearch.GetRowCellValue(Crow, RtnColumn)))
                    Me.Close()
                End If

            End If
        Catch

        End Try

    End Sub



    ''' <summary>
    ''' The focused column is recorded before the reload, so PopulateData can focus it again and
    ''' filter on it.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        Try
            m_ColSelected = DgvSearch.FocusedColumn.AbsoluteIndex
        Catch ex As Exception
        End Try

        Try

            PopulateData(m_Grp)
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Typing in the grid edits the search box, and each change reloads the grid through
    ''' TextChanged.
    ''' </summary>
    Private Sub DgvSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DgvSearch.KeyPress
        Try
            If e.KeyChar = ControlChars.Back Then
                If Len(TxtSearch.Text) > 0 Then
                    TxtSearch.Text = Mid(TxtSearch.Text, 1, Len(TxtSearch.Text) - 1)
                Else
                    ' Setting an empty box to "" may raise no TextChanged, so the reload is called
                    ' directly.
                    TxtSearch.Text = ""
                    PopulateData(m_Grp)
                End If
            ElseIf e.KeyChar = Chr(27) Then
                RtnControl.text = ""
                Me.Close()
            Else
                ' A space becomes the SQL wildcard, so typing "ab c" searches LIKE 'ab%c%'.
                TxtSearch.Text = TxtSearch.Text + IIf(e.KeyChar = " ", "%", e.KeyChar)

            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub DgvSearch_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
    ''' <summary>
    ''' Crow holds the focused row handle, kept current by FocusedRowChanged and read by every
    ''' selection handler.
    ''' </summary>
    Dim Crow As Integer
    Dim Kiti As Boolean
    Dim m_Grp As String
    Dim s_Constring As String
    Dim rowToSelect As DataGridViewRow
    Private Sub DgvSearch_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles DgvSearch.FocusedRowChanged
        Crow = e.FocusedRowHandle

    End Sub
    ''' <summary>
    ''' Enter in the grid returns the same value as a double-click; if reading it throws, the form
    ''' still closes.
    ''' </summary>
    Private Sub DgvSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvSearch.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then

                Kiti = True

                RtnControl.text = Trim(RnullS(Me.DgvSearch.GetRowCellValue(Crow, m_ColDetails(RtnColumn))))

                Me.Close()
            End If
        Catch ex As Exception

            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' When m_Clr is nonzero, a row whose value in column m_ColDetails(m_Clr) is 0 or less, for
    ''' example -5, is drawn red, and a row with a value such as 12.5 is drawn black.
    ''' </summary>
    Private Sub DgvSearch_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles DgvSearch.RowStyle
        Dim amt As Double


        Try

            If m_Clr <> 0 Then
                amt = Rnull(Me.DgvSearch.GetRowCellValue(e.RowHandle, m_ColDetails(m_Clr)))
                If amt <= 0 Then
                    e.Appearance.ForeColor = Color.Red

                Else

                    e.Appearance.ForeColor = Color.Black

                End If
                e.HighPriority = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the same red/black rule for each cell, so every cell in a row gets the colour chosen
    ''' by that row's m_Clr column value.
    ''' </summary>
    Private Sub DgvSearch_RowCellStyle(sender As System.Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles DgvSearch.RowCellStyle
        Dim amt As Double

        Try

            If m_Clr <> 0 Then
                amt = Rnull(Me.DgvSearch.GetRowCellValue(e.RowHandle, m_ColDetails(m_Clr)))
                If amt <= 0 Then
                    e.Appearance.ForeColor = Color.Red
                Else
                    e.Appearance.ForeColor = Color.Black
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
