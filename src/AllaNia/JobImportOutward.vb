' Shows the job-import rows that the web service still lists as pending in a grid, lets the user
' tick them through a Sel check column, and posts the whole table back as XML with a date and a
' branch. On load the form fills the screen, settles the branch from the branch globals, points
' DbService1 at m_URL and calls Get_Pending. Get_Pending swaps a fresh table into the field Dt and
' hands it to ClearFlex, which adds Sel and lays out the columns. Dt is the table the grid is
' bound to, and the header check box, the Sel cell click and BtnConvert all act on it. A reply of
' "1" from the update call reloads the pending list; any other reply is shown to the user and the
' grid is left as it was.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Namespace allaNia
Public Class JobImportOutward
    Dim Stodata As New ClassStock
    Dim StodataFn As New ClassStockFn
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn
    Dim ListString As String, Loose As Boolean
    Dim Lpdt As DataTable = New DataTable
    Dim Lpdt2 As DataTable = New DataTable
    Dim Stid As Double, sSrchFlg As String, Editing As Boolean
    Dim RctData As New ClassReord
    Dim Supdata As New ClassAcmas
    Dim SupdataFn As New ClassAcmasFn
    Dim M_SpRDt As New DataTable
    Dim M_SpRAcpostDt As New DataTable
    Dim RctdataFn As New ClassReordFn
    Dim SpDt As New DataTable, AcDt As New DataTable
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Proediting As Boolean
    Dim ProData As New ClassProduct
    Dim ProDataFn As New ClassProductFn
    Dim StockData As New ClassStock
    Dim StockDataFn As New ClassStockFn
    Dim Barcodedata As New ClassBarcode
    Dim BarcodedataFn As New ClassBarcodeFn
    Dim Lastcol As Integer
    Dim Sysc As New Classsetmas
    Dim syscFn As New ClasssetmasFn
    ''' <summary>
    ''' The pending rows table. Get_Pending replaces it, ClearFlex binds it as DgvItem's DataSource,
    ''' and BtnConvert serialises it, so all three must see the same instance.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Qtyvalidate As Boolean, Codevalidate As Boolean
    ''' <summary>
    ''' Reloads the pending list from the service and rebinds it. ClearFlex must run afterwards,
    ''' because the new table has no Sel column and no grid layout yet.
    ''' </summary>
    Private Sub Get_Pending()

        Dim ds As DataSet
        Dim Pdt As New DataTable
        Pdt = New DataTable
        ds = New DataSet
        DbService1.Url = m_URL
        ds = DbService1.GETJOBPENDINGIMPORTDETAIL(m_Constring)
        ' This empties the old table, which is still bound to the grid, before the field is
        ' pointed at the service's first table. The grid shows no rows until ClearFlex binds the
        ' new one.
        Dt.Clear()
        Dt = ds.Tables(0)
        ClearFlex()
    End Sub
    Private Sub ClearFlex()
        DgvItem.EnableHeadersVisualStyles = False
        DgvItem.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.SteelBlue
        DgvItem.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.White
        ' Sel is added before binding, so the grid gets a column for it. Because it has a default
        ' of True, the rows start ticked. On a table that already has Sel the add throws, and the
        ' empty Catch swallows that, so ClearFlex can be called again on the same table.
        Try
            Dim col As DataColumn = New DataColumn("Sel")
            col.DataType = System.Type.GetType("System.Boolean")
            col.DefaultValue = True
            Dt.Columns.Add(col)
        Catch ex As Exception
        End Try
        DgvItem.DataSource = Dt

        For Each Ctr As DataGridViewColumn In DgvItem.Columns
            Ctr.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Each column named here must exist in the service's table, or setting its properties
        ' fails. Hidden id and code columns stay in Dt and so still go out in the XML that
        ' BtnConvert sends.
        With DgvItem.Columns
            .Item("AD_VN").Width = 80
            .Item("AD_VN").HeaderText = "Vou.No"
            .Item("AD_VN").DisplayIndex = 0
            .Item("AD_VN").ReadOnly = True

            .Item("AD_DT").Width = 80
            .Item("AD_DT").HeaderText = "Date"
            .Item("AD_DT").DisplayIndex = 1
            .Item("AD_DT").ReadOnly = True

            .Item("AD_SLNO").Width = 50
            .Item("AD_SLNO").HeaderText = "Sno"
            .Item("AD_SLNO").DisplayIndex = 2
            .Item("AD_SLNO").ReadOnly = True

            .Item("AC_NM").Width = 200
            .Item("AC_NM").HeaderText = "Party"
            .Item("AC_NM").ReadOnly = True
            .Item("AC_NM").DisplayIndex = 3

            .Item("AD_PMCOD").Visible = False
            .Item("AD_PMID").Visible = False

            .Item("PM_HNM").Width = 200
            .Item("PM_HNM").HeaderText = "ITEM"
            .Item("PM_HNM").DisplayIndex = 4
            .Item("PM_HNM").ReadOnly = True

            .Item("AD_ACCOD").Visible = False
            .Item("AD_ACID").Visible = False

            .Item("AD_QTY").Width = 80
            .Item("AD_QTY").HeaderText = "QTY"
            .Item("AD_QTY").DisplayIndex = 6
            .Item("AD_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("AD_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' N3 shows quantities to three decimals, so 2.5 shows as 2.500.
            .Item("AD_QTY").DefaultCellStyle.Format = "N3"
            .Item("AD_QTY").ReadOnly = True

            .Item("AD_USR").Width = 100
            .Item("AD_USR").HeaderText = "USER"
            .Item("AD_USR").DisplayIndex = 9
            .Item("AD_USR").ReadOnly = True

            .Item("AD_ID").Visible = False
        End With
        ' The Tag is reset and the grid takes focus, so after each reload the user can work in the
        ' grid straight away.
        DgvItem.Tag = "" : DgvItem.Focus()
    End Sub
    Private Function Setdata() As Boolean
        Dim xmlStrx As String
        Dim sw As New StringWriter
        M_SpRDt = DgvItem.DataSource
        M_SpRDt.TableName = "Table"
        M_SpRDt.WriteXml(sw)
        xmlStrx = sw.ToString
        Return True
    End Function
    Private Sub ClearAll()
        SpDt.Clear() : DgvItem.DataSource = SpDt
    End Sub
    Private Sub DgvItem_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvItem.CellBeginEdit
    End Sub
    Private Sub DgvItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellDoubleClick
    End Sub
    Private Sub DgvItem_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellEnter
    End Sub
    Private Sub DgvItem_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellLeave
    End Sub
    Private Sub DgvItem_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvItem.CellValidating
        On Error Resume Next
    End Sub
    Private Sub DgvItem_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvItem.DataError
        Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GRct_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' A failed txtBranch validation would otherwise mark the close as cancelled. Turning off
        ' auto-validation and forcing Cancel to False lets the form close even while the branch
        ' box holds an unknown code.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim files() As String = System.IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each foundFile In files
            Dim Len1 As Integer, Len2 As Integer
            Dim myFile As String = foundFile
            If (File.Exists(myFile)) Then
                Len1 = Len(myFile)
                Len2 = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(myFile, Len2 + 1, Len1 - Len2))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Escape asks before closing, with No as the default button. Enter elsewhere is turned into
    ''' Tab so it moves between fields, but it is left alone on buttons and on the grid so it does
    ''' not skip their own handling.
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Each ';' key press reaching this handler has its character replaced before the focused
        ' control takes it.
        If e.KeyChar = ";" Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bsname As String
        ' The layout is sized from the primary screen's working area, and the panel, grid and
        ' bottom bar are placed by fixed offsets from the form's height and width.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        AltBot.Width = Me.Width - 25
        Panelmain.Width = Me.Width - 25
        Panelmain.Height = Me.Height - (AltBot.Height + 140)
        DgvItem.Width = Me.Width - 35
        AltBot.Top = Me.Height - (AltBot.Height + 100)
        DgvItem.Height = Me.Height - (AltBot.Height + 145)
        DtpBdt.Value = m_Date
        ' Without branch accounting the default branch is used silently and its controls are
        ' hidden. With branch accounting, a user tied to a branch cannot edit the box.
        If Not m_Sysc.BranchAccounting Then
            txtBranch.Text = m_DefaultBranch
            txtBranch.Visible = False : LblBranch.Visible = False
            LblBranchCap.Visible = False
        Else
            If Not Len(Trim(m_UserBranch)) = 0 Then txtBranch.Enabled = False
        End If
        If Not Len(Trim(m_BranchCode)) = 0 Then
            txtBranch.Text = m_BranchCode
            bsname = txtBranch.Text : BrdataFn.GetBrmas(bsname, Brdata, DbService1) : txtBranch.Text = bsname
            ' In a single-line If, every statement after Then, colons included, runs only when the
            ' branch exists. The label, TabStop and ReadOnly changes therefore all apply together
            ' or not at all.
            If Brdata.BrExists Then LblBranch.Text = Brdata.Brnm : txtBranch.TabStop = False : txtBranch.ReadOnly = True
        End If
        DbService1.Url = m_URL
        ' ClearAll first binds the empty SpDt, and Get_Pending then replaces the binding with the
        ' pending table.
        ClearAll() : Get_Pending()
    End Sub
    Private Sub DgvItem_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.RowEnter
        ' Each time a row is entered, its number is written into the first column of the grid's
        ' column collection, which is not necessarily the first column displayed. Entering the
        ' third row writes 3. Because the grid is bound, that value lands in Dt and travels with
        ' BtnConvert's XML.
        DgvItem.Item(0, e.RowIndex).Value = e.RowIndex + 1
    End Sub
    Private Sub DgvItem_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvItem.RowValidating
        Calc_Total()
    End Sub
    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchAcmas(txtBranch, "")
    End Sub
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Dim Bsname As String = txtBranch.Text
        BrdataFn.GetBrmas(Bsname, Brdata, DbService1) : txtBranch.Text = Bsname
        ' Cancelling keeps focus in the box until the code matches an existing branch. A valid
        ' code also refreshes the branch name label.
        If Not Brdata.BrExists Then
            e.Cancel = True
        Else
            LblBranch.Text = Brdata.Brnm
        End If
    End Sub
    Private Sub DgvItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvItem.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing Enter stops the grid from moving to the next row. The form's own Enter
            ' handling also skips grids, so Enter does nothing here.
            e.SuppressKeyPress = True
        Else
        End If
    End Sub
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    Private Sub Calc_Total()
        Dim xTg As Integer, TAMT As Double, TQty As Double, TNet As Double = 0, TDis As Double = 0, TOth As Double = 0
        For xTg = 0 To DgvItem.Rows.Count - 1
        Next
        TAMT = TNet - TDis + TOth
        DgvItem.Tag = ""
    End Sub
    Private Sub DgvItem_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DgvItem.EditingControlShowing
        If DgvItem.CurrentCell.ColumnIndex = 1 Or DgvItem.CurrentCell.ColumnIndex = 2 Then
            If TypeOf e.Control Is TextBox Then
                sSrchFlg = "I"
                ' The grid reuses its editing TextBox, so each handler is removed before it is
                ' added. Without the remove, every edit in columns 1 or 2 would attach one more
                ' copy, and each key press would run that many times.
                RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                AddHandler CType(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                RemoveHandler CType(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
                AddHandler CType(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
            End If
        End If
    End Sub
    Private Sub SkipSlno(ByVal sender As Object, ByVal e As System.EventArgs)
        DgvItem.CurrentCell = DgvItem.Rows(DgvItem.CurrentRow.Index + 1).Cells(7)
    End Sub
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click

        Dim dt As New DataTable
        Dim r As New Rpt_Viewer
        Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dtCmp As New DataTable

        Application.DoEvents()
        rptDoc.Dispose() : r.Dispose()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
    Private Sub BtnConvert_Click(sender As Object, e As EventArgs) Handles BtnConvert.Click
        ' Nothing is sent unless the user answers Yes, and No is the default button.
        If MsgBox("Confirm", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Exit Sub
        Dim sw As New StringWriter
        Dim sret As String
        Dt = DgvItem.DataSource
        ' Every row is written, not only the ticked ones, and each row carries its Sel value so
        ' the two can be told apart.
        Dt.WriteXml(sw)
        DbService1.Url = m_URL
        ListString = sw.ToString
        ' The date goes as yyyy-MM-dd, so 5 March 2024 becomes 2024-03-05. The branch code is
        ' trimmed of surrounding spaces.
        sret = DbService1.fsUpdateJOBIMPORTOUTWARD(m_Constring, m_LogedinUser, Format(DtpBdt.Value, "yyyy-MM-dd"), ListString, Trim(txtBranch.Text), "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        If sret = "1" Then
            Dt.Clear()
            ' Get_Pending already ends in ClearFlex, so this second call only reapplies the
            ' layout. Its attempt to add Sel to a table that already has it is the case that
            ' ClearFlex's empty Catch absorbs.
            Get_Pending() : ClearFlex()
        Else
            ' On any reply other than "1" the grid keeps the user's ticks, so the send can be
            ' retried without reselecting.
            MsgBox(sret)
        End If
    End Sub

    ''' <summary>
    ''' The header check box sets every row's Sel to its own state, which overrides any ticks made
    ''' one row at a time.
    ''' </summary>
    Private Sub ChkSel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSel.CheckedChanged
        For Each Row As DataGridViewRow In DgvItem.Rows
            If ChkSel.Checked = True Then
                Row.Cells("Sel").Value = True
            Else
                Row.Cells("Sel").Value = False
            End If
        Next
    End Sub

    Private Sub DgvItem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvItem.CellContentClick

    End Sub

    Private Sub DgvItem_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvItem.MouseClick
        ' The hit test only accepts a click on a data cell of the current row, so clicks on
        ' headers, empty grid space or other columns are ignored.
        If DgvItem.CurrentRow Is Nothing Then Exit Sub
        Dim hit As DataGridView.HitTestInfo = DgvItem.HitTest(e.X, e.Y)
        If hit.Type <> DataGridViewHitTestType.Cell OrElse hit.RowIndex <> DgvItem.CurrentRow.Index OrElse DgvItem.Columns(hit.ColumnIndex).Name <> "Sel" Then Exit Sub
        ' The grid is ReadOnly, so its check box cells never toggle on their own, and this handler
        ' is the only way to flip one row. It fires on any click in the grid but flips the current
        ' row only when the click was on its Sel cell.
        If DgvItem.Rows(DgvItem.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvItem.Rows(DgvItem.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvItem.Rows(DgvItem.CurrentRow.Index).Cells("Sel").Value = True
        End If
    End Sub
End Class
End Namespace
