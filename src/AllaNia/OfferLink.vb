Namespace allaNia
''' <summary>
''' Offer Settings: links an offer of the Offer Master to the products, brands, groups or sub groups
''' it applies to (its link type, ClassFreeScheme.OmPtyp), through ClassFreeSchemeFn.
''' </summary>
Public Class OfferLink
    Dim Fdata As New ClassFreeScheme
    Dim FdataFn As New ClassFreeSchemeFn
    Dim Prodata As New ClassProduct
    Dim Prodatafn As New ClassProductFn
    Dim Comdata As New ClassCompany
    Dim ComdataFn As New ClassCompanyFn
    Dim Gendata As New ClassGeneric
    Dim GendataFn As New ClassGenericFn
    Dim Procatdata As New ClassProcat
    Dim ProcatdataFn As New ClassProcatFn
    Dim LinkDt As DataTable

    Private Sub OfferLink_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub OfferLink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        getOfferMasData(DataCollectionOffer)
        txtname.AutoCompleteMode = AutoCompleteMode.Suggest
        txtname.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtname.AutoCompleteCustomSource = DataCollectionOffer
        ClearAll()
    End Sub

    Private Sub OfferLink_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Sub ClearAll()
        txtname.Text = ""
        txtname.Tag = ""
        LblLink.Text = ""
        Fdata.EXIST = False
        LoadGrid(New DataTable)
    End Sub

    ''' <summary>Binds the CODE and NAME grid to the given rows; only CODE is typed.</summary>
    Private Sub LoadGrid(ByVal Dt As DataTable)
        LinkDt = New DataTable
        LinkDt.Columns.Add(New DataColumn("CODE", GetType(String)))
        LinkDt.Columns.Add(New DataColumn("NAME", GetType(String)))
        For Each dr As DataRow In Dt.Rows
            LinkDt.Rows.Add(RnullS(dr("CODE")), RnullS(dr("NAME")))
        Next
        ' Under Mono the grid's own new row loses what is typed into it, so the table keeps a blank last row instead.
        LinkDt.Rows.Add() : LinkDt.DefaultView.AllowNew = False
        DgvLink.DataSource = LinkDt
        DgvLink.EnableHeadersVisualStyles = False
        DgvLink.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvLink.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvLink.Columns
            .Item("CODE").Width = 150
            .Item("NAME").Width = 380
            .Item("NAME").ReadOnly = True
        End With
    End Sub

    Private Sub txtname_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtname.Validating
        If ActiveControl Is BtnClose Then Exit Sub
        ' Names picked from the suggestion list come as "name|id", as in the Offer Master.
        If InStr(txtname.Text, "|") > 0 Then
            Dim arr = Split(txtname.Text, "|")
            txtname.Tag = arr(1)
            txtname.Text = arr(0)
        End If
        FdataFn.GetFREESCHEME(Val(txtname.Tag), Fdata)
        If Not Fdata.EXIST Then
            e.Cancel = True
            Exit Sub
        End If
        ' The link type is the index of the Offer Master's "Link" list.
        LblLink.Text = Choose(Fdata.OmPtyp + 1, "Product", "Brand", "Group", "Sub Group", "Division", "Same Product", "Multiple Products")
        Dim Dt As New DataTable
        FdataFn.GetFREELINKED(Fdata.Omid, Fdata.OmPtyp, Dt)
        LoadGrid(Dt)
    End Sub

    ''' <summary>Typing into the blank last row gives the grid the next blank row.</summary>
    Private Sub DgvLink_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DgvLink.CellBeginEdit
        If e.RowIndex = LinkDt.Rows.Count - 1 Then LinkDt.Rows.Add()
    End Sub

    ''' <summary>A typed code gets the name of the product, brand, group or sub group it stands for.</summary>
    Private Sub DgvLink_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvLink.CellEndEdit
        If DgvLink.Columns(e.ColumnIndex).Name <> "CODE" Then Exit Sub
        Dim Code As String = Trim(RnullS(DgvLink.Rows(e.RowIndex).Cells("CODE").Value))
        Dim Nm As String = ""
        If Code <> "" Then
            Select Case Fdata.OmPtyp
                Case 1
                    ComdataFn.GetComMas(Code, Comdata)
                    If Comdata.CCM_EXIST Then Nm = Comdata.CCM_NM
                Case 2
                    GendataFn.GetGenMas(Code, Gendata)
                    If Gendata.cge_exist Then Nm = Gendata.cge_nm
                Case 3
                    ProcatdataFn.GetProCatMas(Code, Procatdata)
                    If Procatdata.cCAT_exist Then Nm = Procatdata.cCAT_nm
                Case 4
                Case Else
                    Code = Prodatafn.GetBarcode(Code, 0, m_DefaultBranch, "")
                    Prodatafn.GetProMas(Code, Prodata)
                    If Prodata.CPM_EXIST Then Nm = Prodata.CPM_NM
            End Select
        End If
        DgvLink.Rows(e.RowIndex).Cells("CODE").Value = Code
        DgvLink.Rows(e.RowIndex).Cells("NAME").Value = Nm
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Not Fdata.EXIST Then txtname.Focus() : Exit Sub
        DgvLink.EndEdit() : BindingContext(LinkDt).EndCurrentEdit()
        Dim sw As New System.IO.StringWriter
        LinkDt.TableName = "Table"
        LinkDt.WriteXml(sw)
        FdataFn.InsertOfferLink(Fdata.Omid, sw.ToString)
        ClearAll()
        txtname.Focus()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
