' Runs a two-step picker: the form first lists units (firms) from a web service, then the
' financial periods of the chosen unit, and writes each choice into module-level m_ variables. On
' load it disposes every other open form, fetches the unit list through DbService1 at m_URL and
' binds it to DgvVehicle. Double-click, Enter or cmdSave on a unit calls LoadYear, which stores
' that unit's fields and switches from FraFirm to FraYear with the period list. Double-click,
' Enter or CmdYok on a period calls SetValues, which builds the connection strings, opens AppLogin
' and closes this form.
Imports System.Data.SqlClient
Namespace allaNia
Public Class UnitSel
    ''' <summary>
    ''' Holds whichever table was bound last: first the unit list, then LoadYear replaces it with
    ''' the period list.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Closes only this form; cmdExit and Button2 also end the whole process.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub frmLogin_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Replaces a typed semicolon with a null character, so the keystroke enters nothing.
        If e.KeyChar = ";" Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The array is declared with upper bound Count, so it has one slot more than there are
        ' open forms.
        Dim arrFrms(System.Windows.Forms.Application.OpenForms.Count) As System.Windows.Forms.Form
        Dim counter As Integer = 0
        ' The forms are copied into an array first because disposing them while enumerating
        ' OpenForms would change the collection during the loop.
        For Each ofrm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
            arrFrms(counter) = ofrm
            counter = counter + 1
        Next
        For intcnt = 0 To System.Windows.Forms.Application.OpenForms.Count - 1
            ' A failure on any one form is ignored, so the remaining forms are still disposed.
            Try
                If arrFrms(intcnt) IsNot Me Then
                    arrFrms(intcnt).Dispose()
                End If
            Catch ex As Exception

            End Try
        Next

        Dim ds As New DataSet
        Me.DbService1.Url = m_URL
        Try

            ' Any failure in the fetch or the column setup below jumps to the catch, shows the
            ' message, and leaves the grid unconfigured.
            ds = DbService1.fvGetUnitDet(m_UConstring, m_MasCode, "SERVICE_USER", "SERVICE_PASSWORD")
            Dt = ds.Tables(0)
            DgvVehicle.DataSource = Dt
            DgvVehicle.EnableHeadersVisualStyles = False
            DgvVehicle.ColumnHeadersVisible = False
            DgvVehicle.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvVehicle.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With DgvVehicle.Columns
                .Item("FM_CODE").Width = 30
                .Item("FM_CODE").HeaderText = "Sn"
                .Item("FM_CODE").DisplayIndex = 0
                .Item("FM_CODE").ReadOnly = True
                .Item("FM_CODE").Visible = False
                .Item("FM_NM").Width = 200
                .Item("FM_NM").HeaderText = ""
                .Item("FM_NM").DisplayIndex = 1
                .Item("FM_NM").ReadOnly = True
                .Item("FM_ADD").Width = 200
                .Item("FM_ADD").HeaderText = "Address"
                .Item("FM_ADD").ReadOnly = True
                .Item("FM_ADD").DisplayIndex = 2
                .Item("FM_ADD").Visible = False
                .Item("FM_CURNAME").Width = 70
                .Item("FM_CURNAME").HeaderText = "dec"
                .Item("FM_CURNAME").DisplayIndex = 3
                .Item("FM_CURNAME").Visible = False
                .Item("FM_CURSYM").Width = 70
                .Item("FM_CURSYM").HeaderText = "dec"
                .Item("FM_CURSYM").DisplayIndex = 4
                .Item("FM_CURSYM").Visible = False
                .Item("FM_DECPOS").Width = 70
                .Item("FM_DECPOS").HeaderText = "dec"
                .Item("FM_DECPOS").DisplayIndex = 5
                .Item("FM_DECPOS").Visible = False
                ' These columns may be absent from the result set; accessing a missing one fails
                ' and the empty catch skips it.
                Try
                    .Item("FM_URL").Visible = False
                Catch ex As Exception
                End Try
                Try
                    .Item("FM_USER").Visible = False
                Catch ex As Exception
                End Try
                Try
                    .Item("INV").Visible = False
                Catch ex As Exception
                End Try
                Try
                    .Item("FM_DOCUFOLDER").Visible = False
                Catch ex As Exception
                End Try
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine & "Cannot proceed further")
        End Try
    End Sub
    Private Sub LoadYear(ByVal Uid As Integer)
        Dim ds As New DataSet
        Try
            ' The optional "inv" column is read in its own Try so that a missing column leaves
            ' m_Invmenu unchanged instead of aborting.
            m_Invmenu = rnull((DgvVehicle.Rows(DgvVehicle.CurrentRow.Index).Cells("inv").Value))
        Catch ex As Exception

        End Try
        ' Positional indexes use the grid's column order, which follows the result set's column
        ' order, not the DisplayIndex values set on load.
        m_IDecpos = rnull(DgvVehicle(5, DgvVehicle.CurrentRow.Index).Value)
        m_sFirm = Trim(RnullS(DgvVehicle(1, DgvVehicle.CurrentRow.Index).Value))
        m_sFirmAdd = Trim(RnullS(DgvVehicle(2, DgvVehicle.CurrentRow.Index).Value))
        m_Firmcode = rnull((DgvVehicle.Rows(DgvVehicle.CurrentRow.Index).Cells("fm_code").Value))
        ' Defaults to 0 so that a missing fM_INCL column leaves a known value.
        m_Incl = 0
        Try
            m_Incl = rnull((DgvVehicle.Rows(DgvVehicle.CurrentRow.Index).Cells("fM_INCL").Value))
        Catch ex As Exception

        End Try

        Try
            m_docufolder = RnullS((DgvVehicle.Rows(DgvVehicle.CurrentRow.Index).Cells("fM_DOCUFOLDER").Value))

        Catch ex As Exception

        End Try
        ' True only when the trimmed fM_USER value is exactly "YES"; missing or other values give
        ' False.
        m_maccheck = False
        Try
            m_maccheck = IIf(Trim(RnullS((DgvVehicle.Rows(DgvVehicle.CurrentRow.Index).Cells("fM_USER").Value))) = "YES", True, False)

        Catch ex As Exception

        End Try
        FraFirm.Visible = False
        FraYear.Visible = True
        Me.DbService1.Url = m_URL
        ' Uid comes from column 0 of the selected unit row, as passed in by the three callers
        ' below.
        ds = DbService1.fvGetYear(m_UConstring, Uid)
        Dt = ds.Tables(0)
        DgvYear.DataSource = Dt
        DgvYear.EnableHeadersVisualStyles = False
        DgvYear.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvYear.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvYear.Columns
            .Item("yr_code").Width = 300
            .Item("yr_code").HeaderText = "id no"
            .Item("yr_code").DisplayIndex = 0
            .Item("yr_code").Visible = False
            .Item("yr_slno").Width = 300
            .Item("yr_slno").HeaderText = "id no"
            .Item("yr_slno").DisplayIndex = 1
            .Item("yr_slno").Visible = False


            .Item("yr_year").Width = 100
            .Item("yr_year").HeaderText = "Period"
            .Item("yr_year").DisplayIndex = 2
            .Item("yr_year").ReadOnly = True
            .Item("yr_year").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Item("yr_server").Width = 70
            .Item("yr_server").HeaderText = "server"
            .Item("yr_server").DisplayIndex = 3
            .Item("yr_server").Visible = False

            .Item("yr_database").Width = 200
            .Item("yr_database").HeaderText = "daabase"
            .Item("yr_database").Visible = False
            .Item("yr_database").DisplayIndex = 4

            .Item("yr_pwd").Width = 70
            .Item("yr_pwd").HeaderText = "password"
            .Item("yr_pwd").DisplayIndex = 5
            .Item("yr_pwd").Visible = False
            .Item("yr_reportfolder").Width = 70
            .Item("yr_reportfolder").HeaderText = "user"
            .Item("yr_reportfolder").DisplayIndex = 6
            .Item("yr_reportfolder").Visible = False
            .Item("i_data").Visible = False
            Try
                .Item("yr_localserver").Visible = False
            Catch ex As Exception
            End Try
            Try
                .Item("yr_localidbase").Visible = False

            Catch ex As Exception

            End Try
            Try
                .Item("yr_localacbase").Visible = False
            Catch ex As Exception

            End Try
            Try
                .Item("yr_localpwd").Visible = False
            Catch ex As Exception

            End Try
        End With

        ' Assumes the period list returned at least one row; focus lands on the Period column of
        ' the first row.
        DgvYear.CurrentCell = DgvYear.Rows(0).Cells(2)
        DgvYear.Focus()

    End Sub

    Private Sub DgvVehicle_DoubleClick(sender As Object, e As EventArgs) Handles DgvVehicle.DoubleClick
        ' Double-click, Enter and cmdSave all take the same path into LoadYear with the current
        ' unit row.
        LoadYear(rnull((DgvVehicle(0, DgvVehicle.CurrentRow.Index).Value)))
    End Sub

    Private Sub DgvVehicle_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvVehicle.KeyDown
        If e.KeyCode = Keys.Enter Then
            LoadYear(rnull((DgvVehicle(0, DgvVehicle.CurrentRow.Index).Value)))
        End If
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
        End
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        LoadYear(rnull((DgvVehicle(0, DgvVehicle.CurrentRow.Index).Value)))
    End Sub
    ''' <summary>
    ''' Needs a current row in DgvYear, so it is reached only after LoadYear has filled the period
    ''' grid.
    ''' </summary>
    Private Sub SetValues()
        m_sServer = Trim(RnullS(DgvYear(3, DgvYear.CurrentRow.Index).Value))
        m_sPeriod = Trim(RnullS(DgvYear(2, DgvYear.CurrentRow.Index).Value))
        m_sDatabase = Trim(RnullS(DgvYear(4, DgvYear.CurrentRow.Index).Value))
        m_InvDbase = Trim(RnullS(DgvYear.Rows(DgvYear.CurrentRow.Index).Cells("i_data").Value))
        ' The user name comes from m_sUUser, not from the period row; only server, catalog and
        ' password come from the grid.
        m_sUser = m_sUUser
        m_sPwd = Trim(RnullS(DgvYear(5, DgvYear.CurrentRow.Index).Value))
        m_Yearcode = (rnull(DgvYear.Rows(DgvYear.CurrentRow.Index).Cells("yr_slno").Value))
        Try
            ' yr_localpwd is optional; if the column is missing, m_LocalPwd keeps its previous
            ' value.
            m_LocalPwd = RnullS(DgvYear.Rows(DgvYear.CurrentRow.Index).Cells("yr_localpwd").Value)
        Catch ex As Exception

        End Try

        ' For example, server S1, database D1, user u and password p give "Server=S1;Initial
        ' Catalog=D1;User Id=u;Pwd=p".
        m_Constring = "Server=" & m_sServer & ";Initial Catalog=" & m_sDatabase & ";User Id=" & m_sUser & ";Pwd=" & m_sPwd
        ' Same server and credentials as m_Constring, but the catalog is taken from the row's
        ' i_data column.
        m_InvConstring = "Server=" & m_sServer & ";Initial Catalog=" & m_InvDbase & ";User Id=" & m_sUser & ";Pwd=" & m_sPwd
        Dim obj As New AppLogin()
        ' AppLogin is shown before this form closes.
        obj.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' CmdYok, double-click and Enter on the period grid all commit the selection through
    ''' SetValues.
    ''' </summary>
    Private Sub CmdYok_Click(sender As Object, e As EventArgs) Handles CmdYok.Click
        SetValues()

    End Sub

    Private Sub DgvYear_DoubleClick(sender As Object, e As EventArgs) Handles DgvYear.DoubleClick
        SetValues()
    End Sub

    Private Sub DgvYear_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            SetValues()
        End If
    End Sub

    ''' <summary>
    ''' Same as cmdExit: closes the form and ends the process.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
        End
    End Sub

    Private Sub DgvYear_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvYear.CellContentClick

    End Sub

    Private Sub DgvVehicle_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvVehicle.CellContentClick

    End Sub
End Class
End Namespace
