' Loads the stored label layout for a code into an editable grid and saves the edited layout back
' as XML. Leaving txtcode runs GetBarcodeFORM to fill Dt. Print_Barcode then copies Dt into M_Dt
' under fixed column names and binds it to DgBarcode. Double-clicks copy the combo box texts into
' grid cells, and BtnPrint_Click serializes the bound table and passes it to AddBarcodform with
' the code. LoadedCode stops the same layout from being read twice, and the printer command
' routines write through oWrite, which must already be open when they run.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.resources
Imports System.drawing
Imports System.IO
Namespace allaNia
Public Class BarcodeForm
    Dim Barcodedata As New ClassBarcode
    Dim BarcodedataFn As New ClassBarcodeFn
    Dim Prodata As New ClassProduct
    Dim ProdataFn As New ClassProductFn
    ''' <summary>
    ''' Filled by GetBarcodeFORM in txtcode_Validating and read by Print_Barcode, which expects
    ''' columns b_status, b_col and b_f1 through b_f8.
    ''' </summary>
    Dim Dt As DataTable
    ''' <summary>
    ''' Receives printer commands from the header and label routines, each of which assumes it is
    ''' open.
    ''' </summary>
    Dim oWrite As System.IO.StreamWriter
    ''' <summary>
    ''' The table bound to DgBarcode; Print_Barcode replaces it on every load and BtnPrint_Click
    ''' reads it back from the grid, so grid edits end up in it.
    ''' </summary>
    Dim M_Dt As New DataTable
    ' The code whose layout the grid holds.
    Dim LoadedCode As String

    Private Sub Barcode_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With validation off, txtcode_Validating does not load a layout while the form closes,
        ' and clearing Cancel lets the close go ahead.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub Barcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape asks before closing; No is the default button, so pressing Enter at the
            ' prompt keeps the form open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close() Else Exit Sub
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab for input boxes, while buttons keep Enter for their click and the
            ' grid keeps it for its own navigation.
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The semicolon keystroke is replaced before it reaches the focused control.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub Barcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both combo boxes start on their first item, so the grid double-click has a value to
        ' copy.
        CmbStatus.SelectedIndex = 0
        Cmbfields.SelectedIndex = 0
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        Call m_srchpromas(txtcode, "")
        ' Focus goes back to txtcode so that leaving it afterwards runs the layout load in
        ' txtcode_Validating.
        txtcode.Focus()
    End Sub

    Private Sub txtcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcode.KeyDown
        If e.KeyCode = Keys.F3 Then Call m_srchpromas(txtcode, "") : txtcode.Focus() : Exit Sub
    End Sub

    Private Sub txtcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtcode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtcode.Validating
        ' Moving to the close button or either option button skips the load, so the user can leave
        ' the box without a layout being read.
        If Me.ActiveControl?.Name = "BtnBarclose" Or Me.ActiveControl?.Name = "OptGrn" Or Me.ActiveControl?.Name = "OptMas" Then Exit Sub
        ' Under Mono the end of each edit in the grid passes the focus through this box on its way
        ' back to the grid: the layout of the code already loaded is not read again over the edits.
        If LoadedCode IsNot Nothing AndAlso LoadedCode = txtcode.Text Then Exit Sub
        ' An empty or unknown code is still passed on, and Print_Barcode shows whatever rows come
        ' back in Dt.
        Call BarcodedataFn.GetBarcodeFORM(txtcode.Text, Dt)
        Call Print_Barcode()
        ' Set only after the grid is built, so a load that throws leaves the next validation free
        ' to try again.
        LoadedCode = txtcode.Text
    End Sub

    Private Sub Print_Barcode()
        FraBarcode.Visible = True
        DgBarcode.Refresh()
        ' A new table each time drops unsaved edits from the previous code; the column order
        ' Status, Col, Field1 to Field8 is the order BarcodeSmall reads by index.
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Status", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Col", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Field1", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Field2", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Field3", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Field4", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Field5", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Field6", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Field7", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Field8", GetType(String)))
        Dim dr As DataRow
        For Each dr In Dt.Rows
            ' Each stored row maps b_status to Status, b_col to Col and b_f1 to b_f8 to Field1 to
            ' Field8, passing each value through RnullS or rnull.
            M_Dt.Rows.Add(RnullS(dr("b_status")), rnull(dr("b_col")), RnullS(dr("b_f1")), RnullS(dr("b_f2")), RnullS(dr("b_f3")), RnullS(dr("b_f4")), RnullS(dr("b_f5")), RnullS(dr("b_f6")), RnullS(dr("b_f7")), RnullS(dr("b_f8")))
        Next
        DgBarcode.DataSource = M_Dt
        With DgBarcode
            ' Custom header colours only show when header visual styles are turned off.
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With .Columns
                ' Status cannot be typed into, so it changes only through CmbStatus in the
                ' double-click handlers.
                .Item("Status").ReadOnly = True
            End With
        End With


    End Sub

    Private Sub FraBarcode_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FraBarcode.Enter

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim XmlText As New StringWriter()
        ' Reading the table back from the grid picks up cell edits; if no layout has been loaded,
        ' the grid has no data source and there is no table to serialize.
        M_Dt = DgBarcode.DataSource
        ' DataTable.WriteXml needs a table name, and the name also becomes the element name of
        ' each row in the XML.
        M_Dt.TableName = "Table"
        M_Dt.WriteXml(XmlText)
        ' The code is trimmed for saving but not for loading, so a code with surrounding spaces is
        ' saved under its trimmed form.
        Call BarcodedataFn.AddBarcodform(Trim(txtcode.Text), XmlText.ToString)

        Dim s, i As Integer
        s = 0 : i = 0

    End Sub

    Private Sub BarcodeBigHead()
        ' Sets up a 100 by 25 mm label with a 3 mm gap and clears the image buffer with CLS before
        ' any fields are drawn. Density is 9 here against 7 in BarcodeSmall.
        oWrite.WriteLine("SIZE 100 mm, 25 mm")
        oWrite.WriteLine("GAP 3 mm, 0 mm")
        oWrite.WriteLine("SPEED 4")
        oWrite.WriteLine("DENSITY 9")
        oWrite.WriteLine("DIRECTION 0,0")
        oWrite.WriteLine("REFERENCE 0,0")
        oWrite.WriteLine("OFFSET 0 mm")
        oWrite.WriteLine("SHIFT 0")
        oWrite.WriteLine("SET PEEL OFF")
        oWrite.WriteLine("SET CUTTER OFF")
        oWrite.WriteLine("SET TEAR ON")
        oWrite.WriteLine("CLS")
        oWrite.WriteLine("CODEPAGE 850")
    End Sub
    Private Sub BarcodeBigHeadzebra()
        ' Setup in a different printer command set from BarcodeBigHead; it writes no label content
        ' of its own.
        oWrite.WriteLine("I8,A")
        oWrite.WriteLine("q811")
        oWrite.WriteLine("O")
        oWrite.WriteLine("JF")
        oWrite.WriteLine("WN")
        oWrite.WriteLine("ZT")
        oWrite.WriteLine("Q200,25")
        oWrite.WriteLine("N")
    End Sub
    Private Sub Print_BigBarcode(ByVal Nos As Integer, ByVal I As Integer)


    End Sub
    Private Sub GenerateBarcode(ByVal Nos As Integer, ByVal Tr As Integer, ByVal i As Integer)

    End Sub

    ''' <summary>
    ''' Writes one label strip for grid row i with up to five copies side by side, each rotated 90
    ''' degrees and placed about 125 to 135 dots left of the one before. Nos from 2 to 5 sets how
    ''' many copies are drawn, and a Tr of 1 or more forces all five. For example, Nos 3 with Tr 0
    ''' draws the store text at x 780, 645 and 520 only.
    ''' </summary>
    Private Sub BarcodeSmall(ByVal Nos As Integer, ByVal Tr As Integer, ByVal i As Integer)
        oWrite.WriteLine("SIZE 100 mm, 25 mm")
        oWrite.WriteLine("GAP 3 mm, 0 mm")
        oWrite.WriteLine("SPEED 4")
        oWrite.WriteLine("DENSITY 7")
        oWrite.WriteLine("DIRECTION 0,0")
        oWrite.WriteLine("REFERENCE 0,0")
        oWrite.WriteLine("OFFSET 0 mm")
        oWrite.WriteLine("SHIFT 0")
        oWrite.WriteLine("SET PEEL OFF")
        oWrite.WriteLine("SET CUTTER OFF")
        oWrite.WriteLine("SET TEAR ON")
        oWrite.WriteLine("CLS")
        oWrite.WriteLine("CODEPAGE 850")
        ' The first copy is written with no condition, so any Nos, including 0 or more than 5,
        ' draws at least one copy.
        oWrite.WriteLine("TEXT 780,14,""0"",90,11,6,""SAMPLE STORE""")
        If Nos = 2 Or Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 645,14,""0"",90,11,6,""SAMPLE STORE""")
        If Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 520,14,""0"",90,11,6,""SAMPLE STORE""")
        If Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 385,14,""0"",90,11,6,""SAMPLE STORE""")
        If Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 257,14,""0"",90,11,6,""SAMPLE STORE""")

        oWrite.WriteLine("TEXT 665,00,""0"",90,15,8,""-------------------""")
        ' Barcode data is column 1 (the Col column) of row i, trimmed; every copy on the strip
        ' repeats the same value.
        oWrite.WriteLine("BARCODE 760,15,""128"",25,1,90,2,4,""" & Trim(RnullS(DgBarcode.Item(1, i).Value)) & """")
        If Nos = 2 Or Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("BARCODE 625,15,""128"",25,1,90,2,4,""" & Trim(RnullS(DgBarcode.Item(1, i).Value)) & """")
        If Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("BARCODE 500,15,""128"",25,1,90,2,4,""" & Trim(RnullS(DgBarcode.Item(1, i).Value)) & """")
        If Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("BARCODE 365,15,""128"",25,1,90,2,4,""" & Trim(RnullS(DgBarcode.Item(1, i).Value)) & """")
        If Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("BARCODE 240,15,""128"",25,1,90,2,4,""" & Trim(RnullS(DgBarcode.Item(1, i).Value)) & """")

        oWrite.WriteLine("TEXT 405,00,""0"",90,15,8,""-------------------""")

        ' Column 2 (Field1) is cut to its first 19 characters to fit the width of a copy.
        oWrite.WriteLine("TEXT 710,15,""ROMAN.TTF"",90,3,6,""" & Mid(Trim(RnullS(DgBarcode.Item(2, i).Value)), 1, 19) & """")
        If Nos = 2 Or Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 575,15,""ROMAN.TTF"",90,3,6,""" & Mid(Trim(RnullS(DgBarcode.Item(2, i).Value)), 1, 19) & """")
        If Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 450,15,""ROMAN.TTF"",90,3,6,""" & Mid(Trim(RnullS(DgBarcode.Item(2, i).Value)), 1, 19) & """")
        If Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 315,15,""ROMAN.TTF"",90,3,6,""" & Mid(Trim(RnullS(DgBarcode.Item(2, i).Value)), 1, 19) & """")
        If Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 190,15,""ROMAN.TTF"",90,3,6,""" & Mid(Trim(RnullS(DgBarcode.Item(2, i).Value)), 1, 19) & """")

        oWrite.WriteLine("TEXT 145,00,""0"",90,15,8,""-------------------""")

        ' The price text comes from column 4 (Field3), passed through TransformN with width 10 and
        ' m_IDecpos, then trimmed.
        oWrite.WriteLine("TEXT 695,15,""0"",90,10,7,""S.Price:" & Trim(TransformN(rnull(DgBarcode.Item(4, i).Value), 10, m_IDecpos, True, "")) & """")
        If Nos = 2 Or Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 560,15,""0"",90,10,7,""S.Price:" & Trim(TransformN(rnull(DgBarcode.Item(4, i).Value), 10, m_IDecpos, True, "")) & """")
        If Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 435,15,""0"",90,10,7,""S.Price:" & Trim(TransformN(rnull(DgBarcode.Item(4, i).Value), 10, m_IDecpos, True, "")) & """")
        If Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 300,15,""0"",90,10,7,""S.Price:" & Trim(TransformN(rnull(DgBarcode.Item(4, i).Value), 10, m_IDecpos, True, "")) & """")
        If Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 175,15,""0"",90,10,7,""S.Price:" & Trim(TransformN(rnull(DgBarcode.Item(4, i).Value), 10, m_IDecpos, True, "")) & """")
        oWrite.WriteLine("TEXT 678,15,""0"",90,7,6,""(inc of all taxes)""")
        If Nos = 2 Or Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 543,15,""0"",90,7,6,""(inc of all taxes)""")
        If Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 418,15,""0"",90,7,6,""(inc of all taxes)""")
        If Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 283,15,""0"",90,7,6,""(inc of all taxes)""")
        If Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 158,15,""0"",90,7,6,""(inc of all taxes)""")


        oWrite.WriteLine("TEXT 675,132,""0"",90,7,6,""7B""")
        If Nos = 2 Or Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 540,132,""0"",90,7,6,""7B""")
        If Nos = 3 Or Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 415,132,""0"",90,7,6,""7B""")
        If Nos = 4 Or Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 280,132,""0"",90,7,6,""7B""")
        If Nos = 5 Or Tr >= 1 Then oWrite.WriteLine("TEXT 155,132,""0"",90,7,6,""7B""")


        ' Below five copies, a single PRINT ends the strip; otherwise the strip is printed Tr
        ' times. So Nos 5 with Tr 3 writes three PRINT lines, while Nos 5 or 6 with Tr 0 writes
        ' none.
        If Nos < 5 Then
            oWrite.WriteLine("PRINT 1,1")
        Else
            For s As Integer = 1 To Tr
                oWrite.WriteLine("PRINT 1,1")
            Next
        End If

    End Sub
    Private Sub BtnBarclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBarclose.Click
        Me.Close()
    End Sub

    Private Sub DgBarcode_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgBarcode.CellDoubleClick
        ' Under Mono the second click on the current cell opens its edit, whose end would write the
        ' old text back over the value set here: the edit ends first.
        DgBarcode.EndEdit()
        ' Column 0 takes the CmbStatus text and columns 2 and above take the Cmbfields text, while
        ' column 1 (Col) is never changed here. The target is the grid's current row rather than
        ' e.RowIndex.
        If e.ColumnIndex = 0 Then
            DgBarcode.Rows(DgBarcode.CurrentRow.Index).Cells("Status").Value = CmbStatus.Text
        ElseIf e.ColumnIndex > 1 Then
            DgBarcode.Rows(DgBarcode.CurrentRow.Index).Cells(e.ColumnIndex).Value = Cmbfields.Text
        End If
    End Sub

    Private Sub DgBarcode_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgBarcode.MouseClick
    End Sub

    Private Sub txtcode_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcode.TextChanged

    End Sub

    Private Sub CmbStatus_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbStatus.MouseDoubleClick
        ' Needs a current row; before any layout is loaded, CurrentRow is Nothing.
        DgBarcode.Rows(DgBarcode.CurrentRow.Index).Cells("Status").Value = CmbStatus.Text
    End Sub

    Private Sub CmbStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbStatus.SelectedIndexChanged
       
    End Sub
End Class
End Namespace
