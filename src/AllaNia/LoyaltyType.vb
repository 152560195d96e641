Namespace allaNia
''' <summary>
''' Loyalty > Loyalty Types: a loyalty type's name, tier, card type and freeze, and its discount
''' lines, each a product group or category code with its % (ClassFreeSchemeFn.GetLoyaltyType,
''' InsertLOYALTYPE). A blank number saves a new type under the next number.
''' </summary>
Public Class LoyaltyType
    Private Editing As Boolean
    Dim Freedata As New ClassFreeScheme
    Dim FreedataFn As New ClassFreeSchemeFn
    Dim Userdata As New ClassUserMas
    Dim UserdataFn As New ClassUserMasFn
    Dim DetDt As DataTable

    Private Sub LoyaltyType_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub LoyaltyType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub LoyaltyType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub LoyaltyType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Loyalty Types", "LOYAL", Userdata)
        End If
        If Not Userdata.Add And Not Userdata.Edit Then
            CmdSave.Enabled = False
        End If
        ClearAll()
    End Sub

    Public Sub ClearAll()
        Txtname.Text = ""
        CmbTier.SelectedIndex = 0
        CmbCtyp.SelectedIndex = 0
        ChkFreeze.Checked = False
        LoadGrid(New DataTable)
        Editing = False
    End Sub

    ''' <summary>Binds the discount lines: a group code, a category code and the discount %.</summary>
    Private Sub LoadGrid(ByVal Dt As DataTable)
        DetDt = New DataTable("Table")
        DetDt.Columns.Add(New DataColumn("LD_GPCOD", GetType(String)))
        DetDt.Columns.Add(New DataColumn("LD_CATCOD", GetType(String)))
        DetDt.Columns.Add(New DataColumn("LD_PER", GetType(String)))
        For Each dr As DataRow In Dt.Rows
            DetDt.Rows.Add(RnullS(dr("LD_GPCOD")), RnullS(dr("LD_CATCOD")), rnull(dr("LD_PER")))
        Next
        ' Under Mono the grid's own new row loses what is typed into it, so the table keeps a blank last row instead.
        DetDt.Rows.Add() : DetDt.DefaultView.AllowNew = False
        DgvDet.DataSource = DetDt
        DgvDet.Columns("LD_GPCOD").HeaderText = "Group"
        DgvDet.Columns("LD_CATCOD").HeaderText = "Category"
        DgvDet.Columns("LD_PER").HeaderText = "Disc %"
        ' The blank row must stay last: a header click would sort it (and the one added on typing) elsewhere.
        For Each c As DataGridViewColumn In DgvDet.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>Typing into the blank last row gives the grid the next blank row.</summary>
    Private Sub DgvDet_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DgvDet.CellBeginEdit
        If e.RowIndex = DetDt.Rows.Count - 1 Then DetDt.Rows.Add()
    End Sub

    ''' <summary>The lines that Filter keeps, as DataTable.WriteXml writes them.</summary>
    Private Function DetXml(ByVal Filter As String) As String
        Dim sw As New System.IO.StringWriter
        Dim Dv As New DataView(DetDt, Filter, "", DataViewRowState.CurrentRows)
        Dv.ToTable("Table").WriteXml(sw)
        Return sw.ToString
    End Function

    Sub scatter()
        Txtname.Text = Trim(RnullS(Freedata.LoyTypNm))
        CmbTier.SelectedIndex = Freedata.LoyTire
        CmbCtyp.SelectedIndex = Freedata.LoyCtyp
        ChkFreeze.Checked = (Freedata.Loyfreeze = 1)
    End Sub

    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ClearAll()
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If ActiveControl Is Cmdexit Then Exit Sub
        ' The type shown is loaded already (the number's GotFocus clears the form): Mono validates
        ' this box again when a line's edit ends, and loading it anew threw the edit away.
        If Editing Then Exit Sub
        ' A blank number is a new type.
        If Val(TxtCode.Text) = 0 Then
            Editing = False
            Exit Sub
        End If
        Dim Dt As New DataTable
        FreedataFn.GetLoyaltyType(Val(TxtCode.Text), Freedata, Dt)
        If Freedata.LoyTypExist Then
            Editing = True
            If Not Userdata.Edit Then CmdSave.Enabled = False
            scatter()
            LoadGrid(Dt)
        Else
            Editing = False
            If Not Userdata.Add Then e.Cancel = True
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Trim(Txtname.Text) = "" Then
            Txtname.Focus()
            Exit Sub
        End If
        Freedata.LoyTypId = Val(TxtCode.Text)
        Freedata.LoyTypNm = Trim(Txtname.Text)
        Freedata.LoyTire = CmbTier.SelectedIndex
        Freedata.LoyCtyp = CmbCtyp.SelectedIndex
        Freedata.Loyfreeze = IIf(ChkFreeze.Checked, 1, 0)
        DgvDet.EndEdit() : BindingContext(DetDt).EndCurrentEdit()
        Freedata.LTGpDet = DetXml("LD_GPCOD <> ''")
        Freedata.LTCatDet = DetXml("LD_CATCOD <> ''")
        Freedata.Xdet = DetXml("LD_GPCOD <> '' Or LD_CATCOD <> ''")
        FreedataFn.InsertLOYALTYPE(Freedata)
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub Cmdexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmdexit.Click
        Me.Close()
    End Sub
End Class
End Namespace
