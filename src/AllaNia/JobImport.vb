' Lists pending job records from a web service in a grid, lets the user tick rows, and sends the
' whole grid back as XML to convert them. On load the form sizes its controls, settles the branch,
' binds an empty table, then calls Get_Pending. Get_Pending replaces Dt with the service's first
' table, and ClearFlex adds the Sel column, binds Dt and formats the grid. BtnConvert serializes
' that same Dt, with the chosen date and branch, and reloads the list when the service answers
' "1". Dt is the state shared by loading, ticking and converting.
Imports System.IO
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTabbedMdi
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Threading.Thread
Imports System.Xml
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Drawing2D
Namespace allaNia
Public Class JobImport

    Dim Stodata As New ClassStock
    Dim StodataFn As New ClassStockFn
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn
    Dim ListString As String
    Dim Loose As Boolean
    Dim Lpdt As New DataTable
    Dim Lpdt2 As New DataTable
    Dim Stid As Double
    ''' <summary>
    ''' Set to "I" whenever a text editor is shown for grid column 1 or 2.
    ''' </summary>
    Dim sSrchFlg As String
    Dim Editing As Boolean
    Dim RctData As New ClassReord
    Dim Supdata As New ClassAcmas
    Dim SupdataFn As New ClassAcmasFn
    ''' <summary>
    ''' Holds the bound table after Setdata, renamed "Table" before it is written as XML.
    ''' </summary>
    Dim M_SpRDt As New DataTable
    Dim M_SpRAcpostDt As New DataTable
    Dim RctdataFn As New ClassReordFn
    Dim SpDt As New DataTable
    Dim AcDt As New DataTable
    Dim Brdata As New ClassBrmas
    Dim Proediting As Boolean
    Dim BrdataFn As New ClassBrmasFn
    '*********************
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
    ''' The table bound to DgvItem. Get_Pending replaces it, ClearFlex adds Sel to it, and
    ''' BtnConvert serializes it.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    ''' <summary>
    ''' Fetches the pending list through DbService1 and rebinds the grid. The service URL is set
    ''' first so each call goes to m_URL.
    ''' </summary>
    Private Sub Get_Pending()
        Dim Tmpdt As New DataTable
        Tmpdt = New DataTable
        Dim DsG = New DataSet
        DbService1.Url = m_URL
        DsG = DbService1.GETJOBPENDINGCONVERT(m_Constring)
        ' Clears the rows of the current table before Dt is pointed at the service's new table.
        Dt.Clear()
        Dt = DsG.Tables(0)
        ' The new table has no Sel column yet, so ClearFlex adds it and binds the grid.
        ClearFlex()
    End Sub
    ''' <summary>
    ''' Adds "Sel" to Dt before binding it, so the grid gets a column for it. Existing rows
    ''' take the default True, so every row starts ticked while ChkSel starts unchecked.
    ''' </summary>
    Private Sub ClearFlex()
        DgvItem.EnableHeadersVisualStyles = False
        DgvItem.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        Try
            Dim dtcolumn01 As DataColumn
            dtcolumn01 = New DataColumn("Sel")
            dtcolumn01.DataType = System.Type.GetType("System.Boolean")
            dtcolumn01.DefaultValue = True
            ' When Sel already exists, Add throws and the empty Catch swallows it. This happens
            ' when BtnConvert calls ClearFlex again on the table Get_Pending just prepared, so the
            ' column is added only once.
            Dt.Columns.Add(dtcolumn01)
        Catch ex As Exception
        End Try
        DgvItem.DataSource = Dt
        ' Sorting is switched off on every column, so a header click cannot reorder the rows.
        For Each c1 As DataGridViewColumn In DgvItem.Columns
            c1.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The column names are those the pending-job service returns. If any is missing, Item
        ' throws.
        With DgvItem.Columns
            .Item("AP_VN").Width = 80
            .Item("AP_VN").HeaderText = "Vou.No"
            .Item("AP_VN").DisplayIndex = 0
            .Item("AP_VN").ReadOnly = True
            .Item("AP_DT").Width = 80
            .Item("AP_DT").HeaderText = "Date"
            .Item("AP_DT").DisplayIndex = 1
            .Item("AP_DT").ReadOnly = True
            .Item("AP_SLNO").Width = 50
            .Item("AP_SLNO").HeaderText = "Sno"
            .Item("AP_SLNO").DisplayIndex = 2
            .Item("AP_SLNO").ReadOnly = True
            .Item("AC_NM").Width = 200
            .Item("AC_NM").HeaderText = "Party"
            .Item("AC_NM").ReadOnly = True
            .Item("AC_NM").DisplayIndex = 3
            .Item("AP_PMCOD").Visible = False
            .Item("AP_PMID").Visible = False
            .Item("PM_HNM").Width = 200
            .Item("PM_HNM").HeaderText = "ITEM"
            .Item("PM_HNM").DisplayIndex = 4
            .Item("PM_HNM").ReadOnly = True
            .Item("AP_ACCOD").Visible = False
            .Item("AP_ACID").Visible = False
            .Item("AP_PURITY").Width = 80
            .Item("AP_PURITY").HeaderText = "PURITY"
            .Item("AP_PURITY").DisplayIndex = 5
            .Item("AP_PURITY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("AP_PURITY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("AP_PURITY").DefaultCellStyle.Format = "N3"
            .Item("AP_PURITY").ReadOnly = True
            .Item("AP_INQTY").Width = 80
            .Item("AP_INQTY").HeaderText = "STOCK-IN"
            .Item("AP_INQTY").DisplayIndex = 6
            .Item("AP_INQTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("AP_INQTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("AP_INQTY").DefaultCellStyle.Format = "N3"
            .Item("AP_INQTY").ReadOnly = True
            .Item("AP_AQTY").Width = 80
            .Item("AP_AQTY").HeaderText = "QTY-IN-92"
            .Item("AP_AQTY").DisplayIndex = 7
            .Item("AP_AQTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("AP_AQTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("AP_AQTY").DefaultCellStyle.Format = "N3"
            .Item("AP_AQTY").ReadOnly = True
            .Item("AP_QTY100").Width = 80
            .Item("AP_QTY100").HeaderText = "QTY-IN-100"
            .Item("AP_QTY100").DisplayIndex = 8
            .Item("AP_QTY100").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("AP_QTY100").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("AP_QTY100").DefaultCellStyle.Format = "N3"
            .Item("AP_QTY100").ReadOnly = True
            .Item("AP_USR").Width = 100
            .Item("AP_USR").HeaderText = "USER"
            .Item("AP_USR").DisplayIndex = 9
            .Item("AP_USR").ReadOnly = True
            .Item("AP_ID").Visible = False
        End With
        ' An empty Tag matches the value Calc_Total leaves.
        DgvItem.Tag = ""
        DgvItem.Focus()
    End Sub
    ''' <summary>
    ''' Marks the grid with Tag "Y", but Calc_Total resets Tag to "" before Setdata runs. The
    ''' approval call goes out only when Setdata returns True.
    ''' </summary>
    Private Sub SaveData()
        Dim Str1 As String
        DgvItem.Tag = "Y"
        Calc_Total()
        If Setdata() = True Then
            RctdataFn.aPPROVEORDER(RctData)
        End If
    End Sub
    ''' <summary>
    ''' Writes the bound table to a string as XML. Renaming it "Table" makes each row an element
    ''' called Table under the DocumentElement root that a standalone DataTable writes.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim STrans As New IO.StringWriter
        Dim SXml As String
        M_SpRDt = DgvItem.DataSource
        M_SpRDt.TableName = "Table"
        M_SpRDt.WriteXml(STrans)
        SXml = STrans.ToString
        Return True
    End Function
    ''' <summary>
    ''' Empties SpDt and binds it, so the grid shows nothing until Get_Pending binds Dt.
    ''' </summary>
    Private Sub ClearAll()
        SpDt.Clear()
        DgvItem.DataSource = SpDt
    End Sub
    Private Sub DgvItem_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvItem.CellBeginEdit
    End Sub
    Private Sub DgvItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellDoubleClick
    End Sub
    Private Sub DgvItem_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvItem.CellEnter
    End Sub
    Private Sub DgvItem_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvItem.CellLeave
    End Sub
    Private Sub DgvItem_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles DgvItem.CellValidating
        ' Any error raised in this handler is ignored, so cell validation never blocks leaving a
        ' cell.
        On Error Resume Next
    End Sub
    Private Sub DgvItem_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DgvItem.DataError
        Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GRct_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The form is maximized again on every activation, not only the first.
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Turning off AutoValidate keeps txtBranch_Validating from cancelling the close when the
        ' branch code is invalid.
        Me.AutoValidate = False
        e.Cancel = False
    End Sub
    ''' <summary>
    ''' Fills Ctl with the names of files in the Reports folder that match the pattern Fl. The
    ''' folder prefix is cut off: with StartupPath "C:\App", K is 15, so "C:\App\Reports\a.rpt" (Le
    ''' 20) becomes "a.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim sfiles() As String
        Dim sfile, Str As String
        Dim K, Le As Integer
        sfiles = IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each sfile In sfiles
            If IO.File.Exists(sfile) Then
                Le = Len(sfile)
                K = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(sfile, K + 1, Le - K))
            End If
        Next
    End Sub
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default, so pressing Enter at this prompt keeps the form
            ' open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
            Else
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves to the next control like Tab, except on buttons, which must still click,
            ' and on the grid, which handles Enter itself.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Semicolons are dropped from every key press that reaches the form.
        If e.KeyChar = ";" Then e.KeyChar = Nothing
    End Sub
    Private Sub SpRct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Screen
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        'Controls
        AltBot.Width = Me.Width - 25
        Panelmain.Width = Me.Width - 25
        ' All sizes come from the screen's working area, with fixed margins kept for the AltBot
        ' panel.
        Panelmain.Height = Me.Height - (AltBot.Height + 140)
        DgvItem.Width = Me.Width - 35
        AltBot.Top = Me.Height - (AltBot.Height + 100)
        DgvItem.Height = Me.Height - (AltBot.Height + 145)
        DtpBdt.Value = m_Date
        ' Without branch accounting the default branch is used and every branch control is hidden.
        If m_Sysc.BranchAccounting = False Then
            txtBranch.Text = m_DefaultBranch
            txtBranch.Visible = False
            LblBranch.Visible = False
            LblBranchCap.Visible = False
        Else
            ' Len of a trimmed string is used as a Boolean, so any non-blank user branch locks the
            ' field.
            If Len(Trim(m_UserBranch)) Then
                txtBranch.Enabled = False
            End If
        End If
        ' A preset branch code overrides the text. The field is made read-only only when the
        ' lookup finds the branch.
        If Len(Trim(m_BranchCode)) Then
            txtBranch.Text = m_BranchCode
            BrdataFn.GetBrmas(txtBranch.Text, Brdata, DbService1)
            If Brdata.BrExists = True Then
                LblBranch.Text = Brdata.Brnm
                txtBranch.TabStop = False
                txtBranch.ReadOnly = True
            End If
        End If
        DbService1.Url = m_URL
        ' ClearAll runs before Get_Pending, so the grid is empty while the service call is in
        ' progress.
        ClearAll()
        Get_Pending()
    End Sub
    Private Sub DgvItem_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvItem.RowEnter
        ' Writes the 1-based row number into the grid's column index 0, the table's first column,
        ' whatever DisplayIndex shows. Entering the third row writes 3.
        DgvItem.Item(0, e.RowIndex).Value = e.RowIndex + 1
    End Sub
    Private Sub DgvItem_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DgvItem.RowValidating
        ' Totals are recalculated each time a row is validated.
        Calc_Total()
    End Sub
    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(txtBranch, "")
        End If
    End Sub
    ''' <summary>
    ''' Focus cannot leave the box until the code matches an existing branch. A valid code puts its
    ''' name in LblBranch.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        BrdataFn.GetBrmas(txtBranch.Text, Brdata, DbService1)
        If Brdata.BrExists = False Then
            e.Cancel = True
        Else
            LblBranch.Text = Brdata.Brnm
        End If
    End Sub
    Private Sub DgvItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvItem.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is swallowed so the grid does not jump to the next row. The form's Enter
            ' handler also skips grids.
            e.SuppressKeyPress = True
        Else
        End If
    End Sub
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    ''' <summary>
    ''' Called from row validation, saving and the XML import. With all three totals at their
    ''' starting zero, Namt is 0 - 0 + 0 = 0. Tag is reset to "", which clears the "Y" SaveData
    ''' sets.
    ''' </summary>
    Private Sub Calc_Total()
        Dim I As Integer
        Dim Namt As Double
        Dim Totamt1 As Double
        Dim Totamt As Double
        Dim Totwt1 As Double = 0
        Totamt1 = 0
        Totamt = 0
        For I = 0 To DgvItem.Rows.Count - 1
        Next
        Namt = Totamt - Totamt1 + Totwt1
        DgvItem.Tag = ""
    End Sub
    Private Sub DgvItem_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvItem.EditingControlShowing
        ' Hooks the key handlers only while column 1 or 2 is being edited.
        If DgvItem.CurrentCell.ColumnIndex = 1 Or DgvItem.CurrentCell.ColumnIndex = 2 Then
            If TypeOf e.Control Is TextBox Then
                sSrchFlg = "I"
                ' The grid reuses one editing TextBox, so each handler is removed before it is
                ' added. This keeps it attached once and not once per edit.
                RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                AddHandler CType(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                RemoveHandler CType(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
                AddHandler CType(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
            End If
        End If
    End Sub
    Private Sub SkipSlno(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Jumps to column 7 of the next row. A row must follow the current one, or Rows(Index + 1)
        ' throws.
        DgvItem.CurrentCell = DgvItem.Rows(DgvItem.CurrentRow.Index + 1).Cells(7)
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A blank branch stops the save and returns focus to the branch box.
        If Len(Trim(txtBranch.Text)) = 0 Then
            MessageBox.Show("Branch code not entered")
            txtBranch.Focus()
            Exit Sub
        End If
        SaveData()
        ClearAll()
        Get_Pending()
    End Sub
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        Dim Dt As New DataTable
        Dim R As New Rpt_Viewer
        Dim rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dt = New DataTable
        ' Lets pending window messages run before the viewer and report objects are released.
        Application.DoEvents()
        rptdoc.Dispose() : R.Dispose()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
    Private Sub BtnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConvert.Click
        Dim Fstr As String
        ' Only an explicit Yes goes on. No is the default button.
        If MsgBox("Confirm", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        Dim STrans As New IO.StringWriter
        Dim SXml As String
        ' Every row is sent with its Sel value, so the service sees which rows are ticked and
        ' which are not.
        Dt = DgvItem.DataSource
        Dt.WriteXml(STrans)
        DbService1.Url = m_URL
        SXml = STrans.ToString()
        ' The date goes as yyyy-MM-dd and the branch is trimmed. A reply of "1" means success; any
        ' other reply is shown to the user as it is.
        Fstr = DbService1.fsUpdateJOBIMPORT(m_Constring, m_LogedinUser, Format(DtpBdt.Value, "yyyy-MM-dd"), SXml, Trim(txtBranch.Text), "<service-user>", "<service-password>")
        If Fstr = "1" Then
            Dt.Clear()
            Get_Pending()
            ' Get_Pending has already rebound the grid, so this second ClearFlex finds Sel present
            ' and only reapplies the formatting.
            ClearFlex()
        Else
            MsgBox(Fstr)
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim xmlDoc As XmlDocument = New XmlDocument()
        Dim nodes As XmlNodeList
        Dim Node As XmlNode
        ' With no resolver, the loader fetches no external resources referenced by the file.
        xmlDoc.XmlResolver = Nothing
        Try
            SpDt.Clear()
            ' Reads reord.xml from the startup folder, the same DocumentElement/Table shape that
            ' Setdata writes.
            xmlDoc.Load(Application.StartupPath & "\reord.xml")
            ClearFlex()
            nodes = xmlDoc.DocumentElement.SelectNodes("/DocumentElement/Table")
            For Each Node In nodes
                ' The eight values are added in a fixed order, so SpDt needs columns in that
                ' order. A missing element makes SelectSingleNode return Nothing. The exception
                ' ends the loop, rows already added stay, and the Catch hides the error.
                SpDt.Rows.Add(Trim(RnullS(Node.SelectSingleNode("CO_SNO").InnerText)), _
                    Trim(RnullS(Node.SelectSingleNode("CO_PMCOD").InnerText)), _
                    Trim(RnullS(Node.SelectSingleNode("PM_NM").InnerText)), _
                    Trim(RnullS(Node.SelectSingleNode("CO_UN").InnerText)), _
                    Trim(RnullS(Node.SelectSingleNode("CO_QTY").InnerText)), _
                    Trim(RnullS(Node.SelectSingleNode("SU_COD").InnerText)), _
                    Trim(RnullS(Node.SelectSingleNode("SU_NM").InnerText)), _
                    Trim(RnullS(Node.SelectSingleNode("Company").InnerText)))
            Next
            Calc_Total()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkSel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSel.CheckedChanged
        Dim row As DataGridViewRow
        ' Sets Sel on every grid row to match the box. Rows start ticked from the column default,
        ' while the box starts clear, so the first check leaves them ticked and the next uncheck
        ' clears all.
        For Each row In DgvItem.Rows
            If ChkSel.Checked = True Then
                row.Cells("Sel").Value = True
            Else
                row.Cells("Sel").Value = False
            End If
        Next
    End Sub

    Private Sub DgvItem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvItem.CellContentClick

    End Sub

    ''' <summary>
    ''' The grid is read-only, so ticks are toggled here. A click on the current row's Sel cell
    ''' flips it.
    ''' </summary>
    Private Sub DgvItem_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvItem.MouseClick
        If DgvItem.CurrentRow Is Nothing Then Exit Sub
        Dim hit As DataGridView.HitTestInfo = DgvItem.HitTest(e.X, e.Y)
        ' Only a click on a cell in the current row's Sel column goes on. Clicks on headers, empty
        ' space or other columns change nothing.
        If hit.Type <> DataGridViewHitTestType.Cell OrElse hit.RowIndex <> DgvItem.CurrentRow.Index OrElse DgvItem.Columns(hit.ColumnIndex).Name <> "Sel" Then Exit Sub
        If DgvItem.Rows(DgvItem.CurrentRow.Index).Cells("Sel").Value = True Then
            DgvItem.Rows(DgvItem.CurrentRow.Index).Cells("Sel").Value = False
        Else
            DgvItem.Rows(DgvItem.CurrentRow.Index).Cells("Sel").Value = True
        End If
    End Sub
End Class
End Namespace
