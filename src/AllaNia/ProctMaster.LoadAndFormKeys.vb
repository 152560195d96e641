' Runs the product form's startup and keyboard behaviour. On load it points the web service at the
' configured URL, reads the settings, proposes a new product code, labels the name button for the
' configured language, shows the IGST panel when the tax mode is 2, sets the tab order and applies
' the user's rights. Key handling asks before closing on Escape, turns Enter into Tab except on
' buttons and grids, and drops semicolons. The First flag set at load makes the first stock-button
' click only return focus to the code box. ScatterSub fills the barcode grid from the current
' code's sub-records.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization
Imports allaNia.DBService

Namespace allaNia
Partial Public Class ProctMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each activation restores the normal window state, so a minimized or maximized form comes
    ''' back at normal size.
    ''' </summary>
    Private Sub ProductMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ProductMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' No is the default button, so a stray Enter after Escape keeps the form open.
            If MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
                Me.Close()
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Buttons and grids keep Enter for their own action, while every other control passes
            ' focus on as if Tab were pressed.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub

    Private Sub ProductMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button5.TabStop = False
        Button6.TabStop = False
        Me.BtnMx.TabStop = False
        ' The URL must be set before GET_SETTINGS, which is handed this same service object.
        DbService1.Url = Module1.m_URL
        SyscFn.GET_SETTINGS(Sysc, DbService1)
        Me.TxtCode.TabIndex = 0
        Me.TxtCode.Text = Trim(prodatafn.GETNEWCODE())
        Me.TxtCode.Focus()
        ' First stays True until the first stock-button click, which only moves focus back to the
        ' code box.
        First = True
        If Sysc.SyLL = 1 Then  'arabic
            BtnArabicName.Text = "الاسم العربي"
        ElseIf Sysc.SyLL = 0 Then 'english
            BtnArabicName.Text = "Name"
        ElseIf Sysc.SyLL = 2 Then 'malayalam
            BtnArabicName.Text = "പേര്"
        ElseIf Sysc.SyLL = 3 Then 'hindi
            BtnArabicName.Text = "नाम"
        ElseIf Sysc.SyLL = 5 Then 'kannada
            BtnArabicName.Text = "ಹೆಸರು"
        ElseIf Sysc.SyLL = 4 Then 'tamil
            BtnArabicName.Text = "பெயர்"
        ElseIf Sysc.SyLL = 6 Then 'telugu
            BtnArabicName.Text = "పేరు"
        ElseIf Sysc.SyLL = 7 Then 'french
            BtnArabicName.Text = "French"
        End If
        If Sysc.Tax = 2 Then
            PnlIgst.Visible = True
        End If
        btnstock.TabStop = True
        BtnSave.TabStop = True
        btnstock.TabIndex = 100
        BtnSave.TabIndex = 101

        BtnExit.TabIndex = 105
        BtnDelete.TabIndex = 104
        PnlSub.BringToFront()
        ' User type 0 gets all four rights; any other user has them loaded for this form.
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            Userdatafn.LoadPrivileges(Module1.m_LogedinUser, "Product Master", "INVMST", Userdata)
        End If
        If Userdata.delete = False Then
            BtnDelete.Enabled = False
        End If
        ' Saving stays enabled if either adding or editing is allowed.
        If Userdata.Add = False And Userdata.Edit = False Then
            BtnSave.Enabled = False
            BtnSsave.Enabled = False
        End If
        If Userdata.Add = False Then
            BtnNewcode.Enabled = False
        End If
    End Sub

    Private Sub ScatterSub()
        Dim Dt As New DataTable
        ' A new table on each call keeps barcodes of a previously shown product from piling up.
        Bdt = New DataTable
        Bdt.Clear()
        Bdt.Columns.Add(New DataColumn("Barcode", GetType(System.String)))
        prodatafn.Getprosub(Me.TxtCode.Text, Dt)
        For Each dr As DataRow In Dt.Rows
            ' Each sub-record of the current code adds one barcode row.
            Bdt.Rows.Add(RnullS(dr("PS_Barcode")))
        Next
        Me.DgvPack.DataSource = Bdt
        Me.DgvPack.EnableHeadersVisualStyles = False
        Me.DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Me.DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        For Each col As DataGridViewColumn In Me.DgvPack.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        With Me.DgvPack.Columns
            .Item("Barcode").Width = 200
            ' Typed barcodes are cut off at 25 characters.
            DirectCast(Me.DgvPack.Columns("Barcode"), DataGridViewTextBoxColumn).MaxInputLength = 25
        End With
    End Sub

    Private Sub txtcodegotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        Me.BtnSave.Enabled = (Userdata.Add Or Userdata.Edit)
        ' Unless Newcode is set, focusing the code box clears the fields first, and a pending
        ' global code is then taken once and reset.
        If Newcode = False Then
            Call clearall()
        End If
        If Len(Trim(Module1.m_Globalcode)) <> 0 Then
            TxtCode.Text = Module1.m_Globalcode
            Module1.m_Globalcode = ""
        End If
    End Sub

    Private Sub ProductMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With auto-validation off, a failing control validation can't hold the form open.
        AutoValidate = System.Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub ProductMaster_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Replacing the character with NullChar swallows the semicolon.
        If e.KeyChar = ";" Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub
    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Private Sub btnstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnstock.Click

        If First = True Then
            First = False
            TxtCode.Focus()
            Exit Sub
        End If
        ' FraSave is disabled while the stock panel is in front.
        FraSave.Enabled = False
        AlpnlStock.BringToFront()
        AlpnlStock.Visible = True
        LoadDgvStock()
    End Sub
End Class
End Namespace
