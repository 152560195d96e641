Namespace allaNia
''' <summary>
''' Combo Pack Entry: the items a combo product (product type Combo) is made of, with the combo's
''' rates and the dates it is sold between (ClassCompopack, ClassCombopackFn).
''' </summary>
Public Class CombopackNew
    Dim Combodata As New ClassCompopack
    Dim CombodataFn As New ClassCombopackFn
    Dim Prodata As New ClassProduct
    Dim Prodatafn As New ClassProductFn
    Dim ItemDt As DataTable
    Dim Refused As String

    Private Sub CombopackNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub CombopackNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ClearAll()
    End Sub

    Private Sub CombopackNew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Sub ClearAll()
        LblName.Text = ""
        DtpDtf.Value = m_Date
        DtpDtt.Value = m_Date
        TxtNrt.Text = ""
        TxtSrt.Text = ""
        TxtMrp.Text = ""
        LoadGrid(New DataTable)
    End Sub

    ''' <summary>Binds the item grid (Sn, code, name, quantity); only the code and quantity are typed.</summary>
    Private Sub LoadGrid(ByVal Dt As DataTable)
        ItemDt = New DataTable
        ItemDt.Columns.Add(New DataColumn("CO_SLNO", GetType(String)))
        ItemDt.Columns.Add(New DataColumn("CO_PMCOD", GetType(String)))
        ItemDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        ItemDt.Columns.Add(New DataColumn("CO_QTY", GetType(String)))
        For Each dr As DataRow In Dt.Rows
            ItemDt.Rows.Add(RnullS(dr("CO_SLNO")), RnullS(dr("CO_PMCOD")), RnullS(dr("PM_NM")), rnull(dr("CO_QTY")))
        Next
        ' Under Mono the grid's own new row loses what is typed into it, so the table keeps a blank last row instead.
        ItemDt.Rows.Add() : ItemDt.DefaultView.AllowNew = False
        DgvItem.DataSource = ItemDt
        DgvItem.EnableHeadersVisualStyles = False
        DgvItem.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvItem.Columns
            .Item("CO_SLNO").HeaderText = "Sn"
            .Item("CO_SLNO").Width = 30
            .Item("CO_SLNO").ReadOnly = True
            .Item("CO_PMCOD").HeaderText = "Code"
            .Item("CO_PMCOD").Width = 110
            .Item("PM_NM").HeaderText = "Item"
            .Item("PM_NM").Width = 300
            .Item("PM_NM").ReadOnly = True
            .Item("CO_QTY").HeaderText = "Qty"
            .Item("CO_QTY").Width = 80
        End With
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchpromas(TxtCode, "")
    End Sub

    ''' <summary>The code must be a combo product; its saved pack, if any, is loaded.</summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If ActiveControl Is BtnClose Then Exit Sub
        If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a code already refused is refused again without another message.
        If Trim(TxtCode.Text) = Refused Then e.Cancel = True : Exit Sub
        TxtCode.Text = Trim(Prodatafn.GetBarcode(Trim(TxtCode.Text), 0, m_BranchCode, ""))
        Prodatafn.GetProMas(Trim(TxtCode.Text), Prodata)
        If Not Prodata.CPM_EXIST Or Prodata.CPm_Inv <> 2 Then
            Refused = Trim(TxtCode.Text)
            MsgBox("Not a Combo Item")
            e.Cancel = True
            Exit Sub
        End If
        Refused = ""
        ClearAll()
        LblName.Text = Prodata.CPM_NM
        Dim Dt As New DataTable
        CombodataFn.Getcombopack(Trim(TxtCode.Text), Combodata, Dt)
        If Combodata.TrhExists Then
            DtpDtf.Value = Combodata.TrhDtf
            DtpDtt.Value = Combodata.TrhDtt
            TxtNrt.Text = TransformN(Combodata.TrhNrt, 10, m_IDecpos, True, "")
            TxtSrt.Text = TransformN(Combodata.TrhSrt, 10, m_IDecpos, True, "")
            TxtMrp.Text = TransformN(Combodata.TrhMrp, 10, m_IDecpos, True, "")
            LoadGrid(Dt)
        Else
            TxtSrt.Text = TransformN(Prodata.CPM_SRT, 10, m_IDecpos, True, "")
            TxtMrp.Text = TransformN(Prodata.CPM_MRP, 10, m_IDecpos, True, "")
        End If
    End Sub

    ''' <summary>Typing into the blank last row gives the grid the next blank row.</summary>
    Private Sub DgvItem_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DgvItem.CellBeginEdit
        If e.RowIndex = ItemDt.Rows.Count - 1 Then ItemDt.Rows.Add()
    End Sub

    ''' <summary>A typed item code (or barcode) becomes the product's code and name.</summary>
    Private Sub DgvItem_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvItem.CellEndEdit
        If DgvItem.Columns(e.ColumnIndex).Name <> "CO_PMCOD" Then Exit Sub
        Dim Code As String = Trim(RnullS(DgvItem.Rows(e.RowIndex).Cells("CO_PMCOD").Value))
        If Code = "" Then Exit Sub
        Code = Trim(Prodatafn.GetBarcode(Code, 0, m_BranchCode, ""))
        Prodatafn.GetProMas(Code, Prodata)
        If Not Prodata.CPM_EXIST Then
            MsgBox("Invalid Item Code")
            Exit Sub
        End If
        DgvItem.Rows(e.RowIndex).Cells("CO_PMCOD").Value = Code
        DgvItem.Rows(e.RowIndex).Cells("PM_NM").Value = Prodata.CPM_NM
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Len(Trim(LblName.Text)) = 0 Then TxtCode.Focus() : Exit Sub
        DgvItem.EndEdit() : BindingContext(ItemDt).EndCurrentEdit()
        ' Rows are numbered in the order shown; rows without a code are left out.
        Dim Sn As Integer = 0
        For Each dr As DataRow In ItemDt.Rows
            If Trim(RnullS(dr("CO_PMCOD"))) <> "" Then Sn = Sn + 1 : dr("CO_SLNO") = Sn
        Next
        If Sn = 0 Then MsgBox("No Items") : Exit Sub
        Dim sw As New System.IO.StringWriter
        ItemDt.TableName = "Table"
        ItemDt.WriteXml(sw)
        Combodata.TrhPmcod = Trim(TxtCode.Text)
        Combodata.TrhPmnm = Trim(LblName.Text)
        Combodata.TrhDtf = DtpDtf.Value.Date
        Combodata.TrhDtt = DtpDtt.Value.Date
        Combodata.TrhNrt = Val(TxtNrt.Text)
        Combodata.TrhSrt = Val(TxtSrt.Text)
        Combodata.TrhMrp = Val(TxtMrp.Text)
        Combodata.Tdet = sw.ToString
        CombodataFn.Insertdata(Combodata)
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
