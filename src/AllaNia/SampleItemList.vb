' A maximized window form for choosing entries from a checklist and showing the result in a
' DevExpress grid control. The user can switch that grid between three views, print it, and export
' it. The option buttons call DisplayList, which fills ListCom from Listdt. BtnOk then runs
' Clearflex to collect the checked entries into the field Dt, serializes them to an XML string,
' and calls Load_Details, which rebinds the grid and calls GridV to format its columns by
' position. GridV, the print button and ExportTo all branch on CmbView.SelectedIndex in the same
' way: 0 is GridView1, 1 is CardView1, and anything else is LayoutView1.
Imports System
Imports System.Data
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing
Namespace allaNia
Public Class SampleItemList
   
    ''' <summary>
    ''' True only between mouse down and mouse up on the menu bar; MouseMove repositions the form
    ''' only while it is set.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' Horizontal distance from the form's left edge to the cursor, captured on mouse down and
    ''' subtracted on every move so the form does not jump under the cursor.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Code set by DisplayList from the checked option button: C, G or T, or R when none of those
    ''' three is checked.
    ''' </summary>
    Dim Opt As String
    Dim Csrdatafn As New ClassProductFn
    ''' <summary>
    ''' Source rows for ListCom; DisplayList shows column 1 as the item text and column 0 as the
    ''' first subitem.
    ''' </summary>
    Dim Listdt As New DataTable
    ''' <summary>
    ''' Rebuilt by Clearflex on each OK; Cusmas_Load and Load_Details declare their own local Dt,
    ''' which hides this field inside those methods.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' XML text of Dt, written by BtnOk_Click.
    ''' </summary>
    Dim Liststring As String

    Private Sub PnlHeadr_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlMenuBar.MouseDown

        drag = True ' allow moveing
        ' Cursor.Position is in screen coordinates, the same space as Left and Top. Example:
        ' cursor X 500 with Left 420 gives mousex 80; when the cursor reaches 600, MouseMove sets
        ' Left to 520.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub
    Private Sub PnlHeader_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlMenuBar.MouseMove

        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub

    Private Sub PnlHeader_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlMenuBar.MouseUp

        drag = False 'disable moving here

    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles BtnMaxi.Click
        'Form Maximize/Normal
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal Else Me.WindowState = FormWindowState.Maximized

        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles BntMini.Click
        'FormMiniMize
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles BtnMClose.Click
        'Form Close
        Me.Dispose()
    End Sub

    Private Sub Ctrl_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' No Handles clause, so this runs only for controls attached with AddHandler; sender is
        ' used late-bound, so any control with a BackColor property works.
        sender.BackColor = Color.PowderBlue
    End Sub

    Private Sub Cusmas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so a window restored with BtnMaxi becomes maximized again the
        ' next time the form is activated.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Cusmas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The form sees keys pressed in child controls only when KeyPreview is on.
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default, so pressing Enter on this prompt keeps the form
            ' open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
            Else
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Buttons and grids keep their own Enter behaviour; in every other control Enter is
            ' turned into Tab so focus moves to the next control.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub Cusmas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Setting KeyChar to NullChar drops the character, so a semicolon cannot be typed into any
        ' control on this form.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Cusmas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Dt As New DataTable
        ' WorkingArea excludes the taskbar. Example: a 1920x1040 working area gives Panel1 a size
        ' of 1900x890, and the grid fills the panel.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        ' Selects the GridView layout; changing the index raises SelectedIndexChanged, which runs
        ' GridV.
        CmbView.SelectedIndex = 0
        CmbFirm.Items.Clear()
        For Each row As DataRow In Dt.Rows
            ' Mid pads the name to exactly 50 characters (longer names are cut) so the codes line
            ' up in one column. Example: "ABC" becomes ABC followed by 47 spaces, then one space
            ' and the code.
            CmbFirm.Items.Add(Mid(RnullS(row("FM_NM")) & Space(50), 1, 50) & " " & RnullS(row("FM_COD")))
        Next
        If CmbFirm.Items.Count > 0 Then CmbFirm.SelectedIndex = 0
    End Sub

    Private Sub DisplayList()
        Dim Item As ListViewItem
        If OptCom.Checked = True Then
            Opt = "C"
        ElseIf OptGrp.Checked = True Then
            Opt = "G"
        ElseIf OptCat.Checked = True Then
            Opt = "T"
        Else
            Opt = "R"
        End If
        
        ListCom.View = View.Details
        ListCom.GridLines = True
        ListCom.Items.Clear()
        For Each Row As DataRow In Listdt.Rows
            ' Column 1 becomes the item text and column 0 becomes SubItems(1); Clearflex reads
            ' them back as NAME and CODE.
            Item = ListCom.Items.Add(RnullS(Row(1)))
            Item.SubItems.Add(RnullS(Row(0)))
        Next
        ' Shows the selection frame; BtnOk_Click hides it again.
        FraSel.Visible = True
    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so clicking an option that is already checked
    ''' still refreshes the list.
    ''' </summary>
    Private Sub OptCat_CheckedChanged(sender As Object, e As EventArgs) Handles OptCat.Click
        DisplayList()
    End Sub

    Private Sub OptCom_CheckedChanged(sender As Object, e As EventArgs) Handles OptCom.Click
        DisplayList()
    End Sub

    Private Sub OptGrp_CheckedChanged(sender As Object, e As EventArgs) Handles OptGrp.Click
        DisplayList()
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
      
        Dim sw As New System.IO.StringWriter
        ' Clearflex must run first so Dt holds the current checked entries before it is
        ' serialized.
        Call Clearflex()
        ' DataTable.WriteXml needs a table name; the name also becomes the element name of each
        ' row.
        Dt.TableName = "Table"
        Dt.WriteXml(sw)
        Liststring = sw.ToString
        ' A standalone table writes its root element as DocumentElement; renaming it to NewDataSet
        ' gives the root a DataSet writes by default.
        Liststring = Replace(Liststring, "DocumentElement", "NewDataSet")

        FraSel.Visible = False
        ' The button stays disabled until Load_Details and GridV have finished.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    
    ''' <summary>
    ''' Columns are addressed by position 0 to 8 plus the named PM_ACTIVE. Any exception, such as a
    ''' missing column, is caught and ignored, leaving the rest of the formatting for that view
    ''' undone.
    ''' </summary>
    Private Sub GridV()
        Dim Sel As Integer = 0
        Try

            If CmbView.SelectedIndex = 0 Then
                GridControl1.MainView = GridView1
                ' N2 shows two decimals with group separators, for example 1234.5 as 1,234.50.
                GridView1.Columns.Item(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns.Item(5).DisplayFormat.FormatString = "N2"
                GridView1.Columns.Item(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns.Item(6).DisplayFormat.FormatString = "N2"
                GridView1.Columns.Item(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns.Item(7).DisplayFormat.FormatString = "N2"
                GridView1.Columns.Item("PM_ACTIVE").Caption = "Active"
                GridView1.Columns.Item("PM_ACTIVE").Width = "50"
                GridView1.Columns(0).Width = 50
                GridView1.Columns(2).Width = 50
                GridView1.Columns(3).Width = 250
                GridView1.Columns(4).Width = 50
                GridView1.Columns(5).Width = 75
                GridView1.Columns(6).Width = 75
                GridView1.Columns(7).Width = 75
                GridView1.Columns(8).Width = 50
                ' Column 0 is hidden in the grid view only; the card and layout views keep it
                ' visible.
                GridView1.Columns(0).Visible = False
                ' Counts the checked list entries; the grid is grouped by column 1 only when more
                ' than one is checked. Example: three checked entries give grouped rows, one gives
                ' a flat list.
                For i As Integer = 0 To ListCom.Items.Count - 1
                    If ListCom.Items(i).Checked = True Then
                        Sel = Sel + 1
                    End If
                Next
                If Sel > 1 Then
                    GridView1.Columns(1).GroupIndex = 1
                End If
            ElseIf CmbView.SelectedIndex = 1 Then
                GridControl1.MainView = CardView1
                CardView1.Columns.Item(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                CardView1.Columns.Item(5).DisplayFormat.FormatString = "N2"
                CardView1.Columns.Item(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                CardView1.Columns.Item(6).DisplayFormat.FormatString = "N2"
                CardView1.Columns.Item(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                CardView1.Columns.Item(7).DisplayFormat.FormatString = "N2"
                CardView1.Columns(0).Width = 50
                CardView1.Columns(2).Width = 50
                CardView1.Columns(3).Width = 250
                CardView1.Columns(4).Width = 50
                CardView1.Columns(5).Width = 75
                CardView1.Columns(6).Width = 75
                CardView1.Columns(7).Width = 75
                CardView1.Columns(8).Width = 50
                CardView1.Columns.Item("PM_ACTIVE").Caption = "Active"
            Else
                GridControl1.MainView = LayoutView1
                LayoutView1.Columns.Item(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                LayoutView1.Columns.Item(5).DisplayFormat.FormatString = "N2"
                LayoutView1.Columns.Item(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                LayoutView1.Columns.Item(6).DisplayFormat.FormatString = "N2"
                LayoutView1.Columns.Item(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                LayoutView1.Columns.Item(7).DisplayFormat.FormatString = "N2"
                LayoutView1.Columns(0).Width = 50
                LayoutView1.Columns(2).Width = 50
                LayoutView1.Columns(3).Width = 250
                LayoutView1.Columns(4).Width = 50
                LayoutView1.Columns(5).Width = 75
                LayoutView1.Columns(6).Width = 75
                LayoutView1.Columns(7).Width = 75
                LayoutView1.Columns(8).Width = 50
                LayoutView1.Columns.Item("PM_ACTIVE").Caption = "Active"
            End If
        Catch ex As Exception
        End Try
    End Sub
   
    Private Sub Load_Details()
        Dim Dt As New DataTable
        ' Clears all three views' columns before binding, so each view builds new columns from the
        ' new source before GridV formats them by index.
        Dt.Clear()
        GridView1.Columns.Clear()
        CardView1.Columns.Clear()
        LayoutView1.Columns.Clear()
        ' Setting the source to Nothing first makes the control drop the old binding before taking
        ' the new one.
        GridControl1.DataSource = Nothing
        GridControl1.DataSource = Dt
        GridV()
    End Sub
    Private Sub Clearflex()
        ' Replaces the field with a new table on every call, so no rows remain from an earlier OK.
        Dt = New System.Data.DataTable
        Dt.Clear()
        Dt.Columns.Add(New DataColumn("Sel", GetType(String)))
        Dt.Columns.Add(New DataColumn("CODE", GetType(String)))
        Dt.Columns.Add(New DataColumn("NAME", GetType(String)))
        For i As Integer = 0 To ListCom.Items.Count - 1
            If ListCom.Items(i).Checked = True Then
                ' Writes one row per checked entry with Sel always "true", CODE from SubItems(1)
                ' and NAME from the item text. With nothing checked, the table has columns but no
                ' rows.
                Dt.Rows.Add("true", RnullS(ListCom.Items(i).SubItems(1).Text), RnullS(ListCom.Items(i).SubItems(0).Text))
            End If
        Next
    End Sub

    Private Sub ChkSel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSel.CheckedChanged
        For i As Int32 = 0 To ListCom.Items.Count - 1
            ' The caption is set inside the loop, so with an empty list the items and the caption
            ' are left unchanged.
            If ChkSel.Checked Then
                ListCom.Items.Item(i).Checked = True
                ChkSel.Text = "Deselect All"
            Else
                ListCom.Items.Item(i).Checked = False
                ChkSel.Text = "Select All"
            End If
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Previews whichever view GridV made active, using the same index mapping.
        If CmbView.SelectedIndex = 0 Then
            GridView1.ShowRibbonPrintPreview()
        ElseIf CmbView.SelectedIndex = 1 Then
            CardView1.ShowRibbonPrintPreview()
        Else
            LayoutView1.ShowRibbonPrintPreview()
        End If
    End Sub

    Private Sub Ctrl_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmbView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbView.SelectedIndexChanged
        GridV()
    End Sub

    ''' <summary>
    ''' CmbExport indexes 0 to 8 choose xlsx, xls, PDF, Docx, HTML, CSV, RTF, MHT and TXT; any other
    ''' index does nothing. Every branch follows the same steps: set the extension, show the dialog,
    ''' then export the active view.
    ''' </summary>
    Private Sub ExportTo()
        Dim FileName As String = ""
        ' Every export starts from the preset name ItemList.
        SaveFileDialog1.FileName = "ItemList"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            ' Cancelling the dialog leaves before any file is written.
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            ' A result still equal to the bare preset name ends the export without writing.
            If SaveFileDialog1.FileName = "ItemList" Then Exit Sub
            If CmbView.SelectedIndex = 0 Then
                GridView1.ExportToXlsx(FileName)
            ElseIf CmbView.SelectedIndex = 1 Then
                CardView1.ExportToXlsx(FileName)
            Else
                LayoutView1.ExportToXlsx(FileName)
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If SaveFileDialog1.FileName = "ItemList" Then Exit Sub
            If CmbView.SelectedIndex = 0 Then
                GridView1.ExportToXls(FileName)
            ElseIf CmbView.SelectedIndex = 1 Then
                CardView1.ExportToXls(FileName)
            Else
                LayoutView1.ExportToXls(FileName)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If SaveFileDialog1.FileName = "ItemList" Then Exit Sub
            If CmbView.SelectedIndex = 0 Then
                GridView1.ExportToPdf(FileName)
            ElseIf CmbView.SelectedIndex = 1 Then
                CardView1.ExportToPdf(FileName)
            Else
                LayoutView1.ExportToPdf(FileName)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If SaveFileDialog1.FileName = "ItemList" Then Exit Sub
            If CmbView.SelectedIndex = 0 Then
                GridView1.ExportToDocx(FileName)
            ElseIf CmbView.SelectedIndex = 1 Then
                CardView1.ExportToDocx(FileName)
            Else
                LayoutView1.ExportToDocx(FileName)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If SaveFileDialog1.FileName = "ItemList" Then Exit Sub
            If CmbView.SelectedIndex = 0 Then
                GridView1.ExportToHtml(FileName)
            ElseIf CmbView.SelectedIndex = 1 Then
                CardView1.ExportToHtml(FileName)
            Else
                LayoutView1.ExportToHtml(FileName)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If SaveFileDialog1.FileName = "ItemList" Then Exit Sub
            If CmbView.SelectedIndex = 0 Then
                GridView1.ExportToCsv(FileName)
            ElseIf CmbView.SelectedIndex = 1 Then
                CardView1.ExportToCsv(FileName)
            Else
                LayoutView1.ExportToCsv(FileName)
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If SaveFileDialog1.FileName = "ItemList" Then Exit Sub
            If CmbView.SelectedIndex = 0 Then
                GridView1.ExportToRtf(FileName)
            ElseIf CmbView.SelectedIndex = 1 Then
                CardView1.ExportToRtf(FileName)
            Else
                LayoutView1.ExportToRtf(FileName)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If SaveFileDialog1.FileName = "ItemList" Then Exit Sub
            If CmbView.SelectedIndex = 0 Then
                GridView1.ExportToMht(FileName)
            ElseIf CmbView.SelectedIndex = 1 Then
                CardView1.ExportToMht(FileName)
            Else
                LayoutView1.ExportToMht(FileName)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = SaveFileDialog1.FileName
            If SaveFileDialog1.FileName = "ItemList" Then Exit Sub
            If CmbView.SelectedIndex = 0 Then
                GridView1.ExportToText(FileName)
            ElseIf CmbView.SelectedIndex = 1 Then
                CardView1.ExportToText(FileName)
            Else
                LayoutView1.ExportToText(FileName)
            End If
        Else
        End If
    End Sub
    Private Sub ListCom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListCom.SelectedIndexChanged

    End Sub
    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ' Export runs as soon as the selection changes; choosing the format that is already
        ' selected raises no event, so it does not export again.
        Call ExportTo()
    End Sub

    Private Sub OptRack_Click(sender As Object, e As EventArgs) Handles OptRack.Click
        ' OptRack is the one option DisplayList does not test directly; it gets R as the fallback.
        Call DisplayList()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
End Namespace
