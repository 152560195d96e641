Imports System
Namespace allaNia
''' <summary>
''' Location Issue: goods of the branch issued to a location (a van) with its sales rep, written
''' like its sibling LocReturn, which takes them back. Save keeps the issue; Update saves it and
''' moves its stock to the location.
''' </summary>
Public Class Locissue
    ''' <summary>
    ''' The header panel drags this borderless form. For example, with the cursor at Y 120 and Top
    ''' at 100, mousey is 20, and moving the cursor to 180 sets Top to 160.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim BRdata As New ClassBrmas
    Dim BRdataFn As New ClassBrmasFn
    Dim RepData As New ClassSalesMan
    Dim Repdatafn As New ClassSalesManFn
    Dim ProData As New ClassProduct
    Dim ProDataFn As New ClassProductFn
    ''' <summary>
    ''' LocissData is shared by several steps. TxtVno_Validating loads into it, Setdata fills it,
    ''' and AddLocissue saves it; SaveData then reads back its Vno.
    ''' </summary>
    Dim LocissData As New ClassLocIssue
    Dim LocissDataFn As New ClassLocissueFn
    Dim Cusdata As New ClassLocation
    Dim CusdataFn As New ClassLocationFn
    ''' <summary>
    ''' M_Dt is the grid's bound table. Dt holds the detail rows loaded for an issue, and ClearFlex
    ''' copies them into M_Dt.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim Dt As New DataTable
    ''' <summary>
    ''' Editing is true only after TxtVno loads an existing issue. AddLocissue receives it as 1 or
    ''' 0.
    ''' </summary>
    Dim Editing As Boolean

    ''' <summary>
    ''' Rebuilds the grid from Dt. After ClearAll, Dt is empty and the grid holds only the blank
    ''' row. After a load, it holds the issue's items followed by the blank row.
    ''' </summary>
    Private Sub ClearFlex()
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Product", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Qty", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Pmid", GetType(String)))
        For Each dtrw As DataRow In Dt.Rows
            ' Quantities are formatted by TransformN to m_Iqtypos places. Pmid carries the product
            ' id in a column that is hidden below.
            M_Dt.Rows.Add(RnullS(dtrw!LD_PMCOD), RnullS(dtrw!PM_NM), TransformN(rnull(dtrw!LD_QTY), 12, m_Iqtypos, True, ""), rnull(dtrw!LD_PMID))
        Next
        ' Under Mono the grid's own new row loses what is typed into it, so the table keeps a blank last row instead.
        M_Dt.Rows.Add() : M_Dt.DefaultView.AllowNew = False
        DgvItems.DataSource = M_Dt
        DgvItems.Columns("Product").Width = 400
        DgvItems.Columns("Product").ReadOnly = True
        DgvItems.Columns("Pmid").Visible = False
    End Sub

    ''' <summary>
    ''' Only rows with a non-blank Code are kept, and each is numbered by its grid position plus
    ''' one. For example, rows P1, blank, P2 give LD_SNO 1 and 3. The result is true only when at
    ''' least one item was kept.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim Sw As New IO.StringWriter
        Dim SpDt As New DataTable
        SpDt.Columns.Add(New DataColumn("LD_SNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("LD_PMCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("LD_PMID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("LD_QTY", GetType(String)))
        For i As Integer = 0 To M_Dt.Rows.Count - 1
            If Len(Trim(RnullS(M_Dt.Rows(i)!Code))) <> 0 Then SpDt.Rows.Add(i + 1, Trim(RnullS(M_Dt.Rows(i)!Code)), rnull(M_Dt.Rows(i)!Pmid), rnull(M_Dt.Rows(i)!Qty))
        Next
        ' DataTable.WriteXml needs a table name. "Table" also becomes the element name for each
        ' row in Orddet.
        SpDt.TableName = "Table"
        SpDt.WriteXml(Sw)
        ' Val returns 0 for a blank or non-numeric voucher box.
        LocissData.Vno = Val(TxtVno.Text)
        LocissData.Bdt = DtpOrdt.Value
        LocissData.Rc = Trim(TxtRc.Text)
        LocissData.Locno = Trim(TxtCrCode.Text)
        ' Tag holds the location id set by TxtCrCode_Validating or by a loaded issue. ClearAll
        ' empties it, which makes Locid 0.
        LocissData.Locid = Val(TxtCrCode.Tag)
        LocissData.Brcod = Trim(txtBranch.Text)
        LocissData.Orddet = Sw.ToString
        Return SpDt.Rows.Count > 0
    End Function

    ''' <summary>
    ''' Empties Dt so ClearFlex leaves a single blank row. The next voucher number comes from the
    ''' branch currently in txtBranch, so the branch must be set before this runs.
    ''' </summary>
    Private Sub ClearAll()
        Editing = False
        BtnSave.Enabled = True
        BtnUpdate.Enabled = True
        DtpOrdt.Value = m_Date
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtCrCode.Tag = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        Dt = New DataTable
        ClearFlex()
        TxtVno.Text = LocissDataFn.GetLocissueVouno(Trim(txtBranch.Text))
    End Sub

    Private Sub Locissue_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' The URL is set before any service call. The branch is settled before ClearAll because
    ''' ClearAll fetches the voucher number for that branch.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DbService1.Url = m_URL
        txtBranch.Text = m_DefaultBranch
        If m_Sysc.BranchAccounting = True Then
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                txtBranch.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBranch.Enabled = False
        End If
        BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        LblBranch.Text = BRdata.Brnm
        ClearAll()
    End Sub

    ''' <summary>
    ''' Buttons and the grid are excluded, so Enter inside DgvItems keeps the grid's own behaviour.
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBranch, "")
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        If Len(Trim(txtBranch.Text)) = 0 Then e.Cancel = True : Exit Sub
        BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
        If BRdata.BrExists = False Then e.Cancel = True : Exit Sub
        LblBranch.Text = BRdata.Brnm
    End Sub

    ''' <summary>A saved issue's number loads it; one already updated can no longer be saved or updated.</summary>
    Private Sub TxtVno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtVno.Validating
        ' Close skips the check. A zero or non-numeric number keeps focus.
        If ActiveControl Is btnexit Then Exit Sub
        If Val(TxtVno.Text) = 0 Then e.Cancel = True : Exit Sub
        LocissDataFn.GetLocissue(Val(TxtVno.Text), Trim(txtBranch.Text), LocissData, Dt)
        ' Editing follows Exists, so typing an unknown number after a load turns edit mode off
        ' while the loaded fields stay on screen.
        Editing = LocissData.Exists
        If Not Editing Then Exit Sub
        DtpOrdt.Value = LocissData.Bdt
        TxtCrCode.Text = LocissData.Locno
        TxtCrCode.Tag = LocissData.Locid
        LblCrcode.Text = LocissData.LocDes
        TxtRc.Text = LocissData.Rc
        LblRc.Text = LocissData.Rmnm
        ClearFlex()
        ' A non-zero Uflg disables both buttons; only ClearAll enables them again.
        BtnSave.Enabled = (LocissData.Uflg = 0)
        BtnUpdate.Enabled = (LocissData.Uflg = 0)
    End Sub

    Private Sub TxtCrCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCrCode.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchLocation(TxtCrCode)
    End Sub

    Private Sub TxtCrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrCode.Validating
        If ActiveControl Is btnexit Then Exit Sub
        ' A blank location passes here; SaveData rejects it later. An unknown code keeps focus,
        ' and a known one stores its id in Tag for Setdata.
        If Len(Trim(TxtCrCode.Text)) = 0 Then Exit Sub
        CusdataFn.GetLOCATION(TxtCrCode.Text, Cusdata)
        If Cusdata.Locexist = True Then
            LblCrcode.Text = Cusdata.Locnm
            TxtCrCode.Tag = Cusdata.LocId
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)
    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If ActiveControl Is btnexit Then Exit Sub
        ' A blank rep passes here and is caught by SaveData; an unknown rep keeps focus.
        If Len(Trim(TxtRc.Text)) = 0 Then Exit Sub
        Repdatafn.GetRepMas(Me.TxtRc.Text, RepData)
        If Not RepData.CRM_EXIST Then
            e.Cancel = True
        Else
            LblRc.Text = RepData.CRM_NM
        End If
    End Sub

    ''' <summary>Typing into the blank last row gives the grid the next blank row.</summary>
    Private Sub DgvItems_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DgvItems.CellBeginEdit
        ' AllowNew is off, so the grid has exactly as many rows as M_Dt, and e.RowIndex can be
        ' compared with the table's last index.
        If e.RowIndex = M_Dt.Rows.Count - 1 Then M_Dt.Rows.Add()
    End Sub

    ''' <summary>A product code typed in the grid brings its name and id; F3 in the code column searches the products.</summary>
    Private Sub DgvItems_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvItems.CellEndEdit
        ' Other columns are ignored. An unknown code blanks the name and sets Pmid to 0, but
        ' Setdata still sends that row because its Code is non-blank.
        If DgvItems.Columns(e.ColumnIndex).Name <> "Code" Then Exit Sub
        Dim Row As DataGridViewRow = DgvItems.Rows(e.RowIndex)
        ProDataFn.GetProMas(Trim(RnullS(Row.Cells("Code").Value)), ProData)
        If ProData.CPM_EXIST Then
            Row.Cells("Product").Value = ProData.CPM_NM
            Row.Cells("Pmid").Value = ProData.CPM_ID
        Else
            Row.Cells("Product").Value = ""
            Row.Cells("Pmid").Value = 0
        End If
    End Sub

    Private Sub DgvItems_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DgvItems.KeyDown
        ' The search writes into a throwaway TextBox, and whatever text it leaves replaces the
        ' cell. CellEndEdit is called directly because setting Value in code does not raise it.
        If e.KeyCode = Keys.F3 AndAlso DgvItems.CurrentCell IsNot Nothing AndAlso DgvItems.Columns(DgvItems.CurrentCell.ColumnIndex).Name = "Code" Then
            Dim Pc As New TextBox
            m_srchpromas(Pc, "")
            DgvItems.CurrentCell.Value = Pc.Text
            DgvItems_CellEndEdit(DgvItems, New DataGridViewCellEventArgs(DgvItems.CurrentCell.ColumnIndex, DgvItems.CurrentCell.RowIndex))
        End If
    End Sub

    ''' <summary>The checks of the save and update: a location, a sales rep and at least one item.</summary>
    Private Function SaveData() As Boolean
        If Len(Trim(TxtCrCode.Text)) = 0 Then MessageBox.Show("Location not entered") : TxtCrCode.Focus() : Return False
        If Len(Trim(TxtRc.Text)) = 0 Then MessageBox.Show("Salesman not entered") : TxtRc.Focus() : Return False
        ' These commit a pending cell edit and the current row to M_Dt, so Setdata sees the last
        ' item typed.
        DgvItems.EndEdit() : BindingContext(M_Dt).EndCurrentEdit()
        If Not Setdata() Then MessageBox.Show("No items entered") : DgvItems.Focus() : Return False
        ' SaveData treats a Vno of 0 after the call as a failed save.
        LocissDataFn.AddLocissue(LocissData, IIf(Editing, 1, 0))
        If LocissData.Vno = 0 Then MessageBox.Show("Not saved") : Return False
        Return True
    End Function

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Not SaveData() Then Exit Sub
        MessageBox.Show("Saved as " & LocissData.Vno)
        ClearAll()
        TxtCrCode.Focus()
    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        If MsgBox("Confirm Y/N", vbQuestion + vbYesNo + vbDefaultButton2) = MsgBoxResult.No Then Exit Sub
        If Not SaveData() Then Exit Sub
        ' Runs only after SaveData succeeds. Whatever string UpdateLocissue returns is shown, and
        ' the form is cleared regardless of that reply.
        MessageBox.Show(LocissDataFn.UpdateLocissue(LocissData))
        ClearAll()
        TxtCrCode.Focus()
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' This form handles no FormClosing, so header close and btnexit close it without a prompt.
    ''' </summary>
    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Close()
    End Sub

    Private Sub PnlHeader_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlHeader_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlHeader_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
End Class
End Namespace
