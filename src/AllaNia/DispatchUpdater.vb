' Lists a branch's bills for a date range and records who dispatched each one. On load, the branch
' is either fixed from the session or defaulted, and the dispatcher box gets its suggestion list.
' Generate asks DbService1 for the bills and rebuilds M_dt, which the grid is bound to. To record
' a dispatch, pick a grid row and a dispatcher, then press Update: it sends the row's hidden Id
' with the dispatcher code and id, and patches that row in place if the service reports success.
' The header panel's mouse handlers share the drag fields so the user can move the window.
Imports System.ComponentModel

Namespace allaNia
Public Class DispatchUpdater
    'Variables
    Private drag As Boolean
    ''' <summary>
    ''' Cursor offset from the form's top-left corner, kept so the form keeps the same grab point
    ''' while it is dragged.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' Rebuilt on every Generate and used as the grid's data source.
    ''' </summary>
    Dim M_dt As New DataTable
    Dim BRdata As New ClassBrmas
    Dim BRdataFn As New ClassBrmasFn
    Dim Delmasdata As New ClassDelmas
    Dim Delmasdatafn As New ClassDelmasFn
    Private Sub DispatchUpdater_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must be set before any GetBrmas or service call, since they all go through DbService1.
        DbService1.Url = m_URL
        If m_Sysc.BranchAccounting Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            ' A session branch code locks the box and loads the branch name and stock-check flag
            ' straight away.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBranch.Enabled = False
        Else
            ' Without branch accounting, the default branch is loaded quietly and the branch label
            ' is not filled.
            txtBranch.Text = m_DefaultBranch
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        End If

        ' Validation later treats the text after the first "|" as the dispatcher code, so
        ' suggestions need that form.
        getDISPData(DispDataCollection)
        TxtDespby.AutoCompleteMode = AutoCompleteMode.Suggest
        TxtDespby.AutoCompleteSource = AutoCompleteSource.CustomSource
        TxtDespby.AutoCompleteCustomSource = DispDataCollection
    End Sub

    Private Sub PnlHeader_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlHeader.Paint

    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' Example: cursor at X 500 with the form's Left at 300 gives mousex 200, so moving the
        ' cursor to 650 puts Left at 450.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub BtnMx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMx.Click
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
    Private Sub txtBranch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search, which fills txtBranch; any error here is ignored.
                m_SrchBranch(txtBranch, "")
            End If
        Catch
        End Try
    End Sub
    Private Sub txtBranch_Validating(sender As Object, e As CancelEventArgs) Handles txtBranch.Validating
        'Validations
        Try
            ' A blank or unknown branch cancels, so focus stays in the box; a valid one refreshes
            ' the label and m_Stockcheck.
            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
            Else
                BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
                If Not BRdata.BrExists Then
                    e.Cancel = True
                Else
                    LblBranch.Text = BRdata.Brnm
                    m_Stockcheck = BRdata.StockCheck
                End If
            End If
        Catch
        End Try
        'Validations End
    End Sub
    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnGenerate.Click
        Dim dBTable As New DataTable()
        Dgvdis.DataSource = Nothing
        Dim datasetdp As New DataSet
        Dim Status As Integer
        ' Status passed to the service: 0 when All is checked, 1 for Pending, and 2 for the
        ' remaining option.
        If RdALL.Checked Then
            Status = 0
        ElseIf RdPeding.Checked Then
            Status = 1
        Else
            Status = 2
        End If
        Dgvdis.ReadOnly = True
        M_dt.Clear()
        ' A fresh table is needed because the columns are added again below.
        M_dt = New DataTable
        M_dt.Columns.Add(New DataColumn("Date", GetType(String)))
        M_dt.Columns.Add(New DataColumn("BillNo", GetType(String)))
        M_dt.Columns.Add(New DataColumn("Party", GetType(String)))
        M_dt.Columns.Add(New DataColumn("Amount", GetType(String)))
        M_dt.Columns.Add(New DataColumn("Id", GetType(String)))
        M_dt.Columns.Add(New DataColumn("DispatchedBy", GetType(String)))
        M_dt.Columns.Add(New DataColumn("Dmcod", GetType(String)))
        M_dt.Columns.Add(New DataColumn("DISPDT", GetType(String)))

        ' Dates go as yyyy-MM-dd text, and the branch text is sent untrimmed.
        datasetdp = DbService1.fvGetDispDet(m_Constring, Format(DtpDtf.Value, "yyyy-MM-dd"), Format(DtpTo.Value, "yyyy-MM-dd"), txtBranch.Text, Status, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        dBTable = datasetdp.Tables(0)
        For Each row As DataRow In dBTable.Rows
            ' Every column is text. Amount is padded through TransformN using m_IDecpos decimals.
            ' The dispatched time is filled only when SH_DMCOD is non-blank, so undispatched bills
            ' show an empty time.
            M_dt.Rows.Add(Format(row("sh_Dt"), "dd-MM-yyy"), RnullS(row("sh_no")), RnullS(row("sh_name")), TransformN(row("sh_tot"), 12, m_IDecpos, True, ""), rnull(row("sh_id")), RnullS(row("dm_nm")), RnullS(row("sh_dmcod")), IIf(RnullS(row("SH_DMCOD")) = "", "", Format(Rnulld(row("SH_DISPDT")), "dd-MM-yyyy hh:mm")))
        Next
        Dgvdis.DataSource = M_dt
        Dgvdis.EnableHeadersVisualStyles = False
        Dgvdis.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgvdis.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        Dgvdis.ColumnHeadersDefaultCellStyle.Font = New Font(Dgvdis.Font, FontStyle.Bold)
        Dgvdis.ReadOnly = True
        Dgvdis.Columns("Party").Width = 200
        Dgvdis.Columns("DispatchedBy").Width = 200
        Dgvdis.Columns("Amount").Width = 100
        Dgvdis.Columns("DISPDT").Width = 120
        Dgvdis.Columns("DISPDT").HeaderText = "Dispatched Time"
        Dgvdis.Columns("Amount").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Dgvdis.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Id and Dmcod stay in the table for BtnUPdate_Click but are hidden from view.
        Dgvdis.Columns("Id").Visible = False
        Dgvdis.Columns("Dmcod").Visible = False
    End Sub

    Private Sub BtnUPdate_Click(sender As Object, e As EventArgs) Handles BtnUPdate.Click
        ' Uses the current row's hidden Id, the code typed in TxtDmCod and the numeric id in its
        ' Tag; Val turns an empty Tag into 0.
        Dim Flag As String = DbService1.UpdateDispdet(m_Constring, rnull(Dgvdis.Rows(Dgvdis.CurrentRow.Index).Cells("Id").Value), TxtDmCod.Text, Val(TxtDmCod.Tag), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        ' Only "1" counts as success; the row is edited locally rather than fetched again.
        If Flag = "1" Then
            Dgvdis.Rows(Dgvdis.CurrentRow.Index).Cells("DispatchedBy").Value = TxtDespby.Text
            Dgvdis.Rows(Dgvdis.CurrentRow.Index).Cells("DISPDT").Value = Format(Date.Now, "dd/MM/yyyy hh:mm")
            Dgvdis.Focus()
        End If
    End Sub

    Private Sub TxtDespby_Validating(sender As Object, e As CancelEventArgs) Handles TxtDespby.Validating
        Try
            ' Validation is skipped when focus moves to the grid or Exit, so the user can leave
            ' without a valid dispatcher.
            If ActiveControl Is Dgvdis Or ActiveControl Is BtnExit Then Exit Sub
            Dim codespl
            ' Example: "ABC|D01" gives code "D01". Text with no "|" throws an error, which is
            ' caught, so e.Cancel is not set.
            codespl = Split(TxtDespby.Text, "|")
            TxtDmCod.Text = codespl(1)
            Delmasdatafn.GetDelMas(TxtDmCod.Text, Delmasdata)
            If Not Delmasdata.DMEXIST Then
                e.Cancel = True
                Exit Sub
            End If
            ' Replaces the typed text with the stored name and keeps the id in Tag for the update
            ' call.
            TxtDespby.Text = Delmasdata.DMNM
            TxtDmCod.Tag = Delmasdata.DMID
        Catch Ex As Exception

        End Try
    End Sub

    Private Sub Dgvdis_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgvdis.CellDoubleClick
        ' Double-clicking a bill sends the user to the dispatcher box to choose who dispatched it.
        TxtDespby.Focus()
    End Sub

    Private Sub Dgvdis_KeyDown(sender As Object, e As KeyEventArgs) Handles Dgvdis.KeyDown

    End Sub
End Class
End Namespace
