Namespace allaNia
''' <summary>
''' Rate Contract: a customer's contract rates for products between two dates; the billing screens
''' take them through ClassProductFn.GetProMasCONPRICE.
''' </summary>
Public Class RTCont
    ''' <summary>
    ''' Lets the user pick a customer account and edit that customer's contract rate for each
    ''' product over a date range. Validating the account code loads the existing rates from
    ''' DbService1 into RateDt, which LoadGrid rebuilds and binds to DgvRate. The grid edit handlers
    ''' fill item details and keep a blank row at the end. BtnSave_Click then writes the whole
    ''' table, dates included, as XML back to the service. Saving needs a validated code first,
    ''' since LblName and TxtCode.Tag are set only by TxtCode_Validating.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim Acdatafn As New ClassAcmasFn
    Dim Prodata As New ClassProduct
    Dim Prodatafn As New ClassProductFn
    ''' <summary>
    ''' Stays Nothing until LoadGrid runs through ClearAll in the Load handler, so the grid handlers
    ''' depend on Load having run first.
    ''' </summary>
    Dim RateDt As DataTable

    Private Sub RTCont_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' On buttons and the grid, Enter keeps its own meaning. Everywhere else it moves on
            ' like Tab.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub RTCont_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DbService1.Url = m_URL
        ClearAll()
    End Sub

    Private Sub RTCont_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With validation off, the form can close even while TxtCode is blank or invalid and would
        ' otherwise cancel focus changes.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Sub ClearAll()
        LblName.Text = ""
        TxtCode.Tag = 0
        ' Both dates fall back to the current date, so a customer without saved rates starts with
        ' a range of one day.
        DtpDtf.Value = m_Date
        DtpDtt.Value = m_Date
        LoadGrid(New DataTable)
    End Sub

    ''' <summary>Binds the rate grid (code, item, sale rate, contract rate); the code and contract rate are typed.</summary>
    Private Sub LoadGrid(ByVal Dt As DataTable)
        RateDt = New DataTable
        RateDt.Columns.Add(New DataColumn("RT_PC", GetType(String)))
        RateDt.Columns.Add(New DataColumn("RT_PN", GetType(String)))
        RateDt.Columns.Add(New DataColumn("RT_SRT", GetType(String)))
        RateDt.Columns.Add(New DataColumn("RT_RATE", GetType(String)))
        ' Each loaded row is copied into the string columns, with null values turned into empty
        ' text or zero by RnullS and rnull.
        For Each dr As DataRow In Dt.Rows
            RateDt.Rows.Add(RnullS(dr("RT_PC")), RnullS(dr("RT_PN")), rnull(dr("RT_SRT")), rnull(dr("RT_RATE")))
        Next
        ' Under Mono the grid's own new row loses what is typed into it, so the table keeps a blank last row instead.
        RateDt.Rows.Add() : RateDt.DefaultView.AllowNew = False
        DgvRate.DataSource = RateDt
        DgvRate.EnableHeadersVisualStyles = False
        DgvRate.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRate.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvRate.Columns
            .Item("RT_PC").HeaderText = "Code"
            .Item("RT_PC").Width = 110
            .Item("RT_PN").HeaderText = "Item"
            .Item("RT_PN").Width = 270
            .Item("RT_PN").ReadOnly = True
            .Item("RT_SRT").HeaderText = "Se.Rate"
            .Item("RT_SRT").Width = 80
            .Item("RT_SRT").ReadOnly = True
            .Item("RT_RATE").HeaderText = "Con.Rate"
            .Item("RT_RATE").Width = 80
        End With
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchAcmas(TxtCode, "AC_UNTYP='SD'")
    End Sub

    ''' <summary>The code must be a customer (SD); its contract rates, if any, are loaded.</summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If ActiveControl Is BtnClose Then Exit Sub
        ' A blank code keeps focus in the box.
        If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
        Acdatafn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
        ' OrElse reads the account type only when the account exists. Any type other than SD is
        ' refused.
        If Not Acdata.AcExists OrElse Acdata.AcUntyp <> "SD" Then
            e.Cancel = True
            Exit Sub
        End If
        ' ClearAll blanks LblName and the Tag, so it has to run before they are filled.
        ClearAll()
        LblName.Text = Acdata.Acnm
        TxtCode.Tag = Acdata.Acid
        DbService1.Url = m_URL
        Dim Ds As DataSet = DbService1.fvGetCONPRICE(m_Constring, Trim(TxtCode.Text), "<service-user>", "<service-password>")
        ' The dates come from the first returned row only. If no rows come back, they stay at the
        ' current date.
        If Ds.Tables(0).Rows.Count > 0 Then
            DtpDtf.Value = Ds.Tables(0).Rows(0)("RT_DTF")
            DtpDtt.Value = Ds.Tables(0).Rows(0)("RT_DTT")
        End If
        LoadGrid(Ds.Tables(0))
    End Sub

    ''' <summary>Typing into the blank last row gives the grid the next blank row.</summary>
    Private Sub DgvRate_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DgvRate.CellBeginEdit
        ' With two filled rows plus the blank one, Count is 3. Editing row index 2 adds a fourth
        ' row, so a blank row stays at the end.
        If e.RowIndex = RateDt.Rows.Count - 1 Then RateDt.Rows.Add()
    End Sub

    ''' <summary>A typed item code (or barcode) becomes the product's code, name and sale rate.</summary>
    Private Sub DgvRate_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvRate.CellEndEdit
        If DgvRate.Columns(e.ColumnIndex).Name <> "RT_PC" Then Exit Sub
        Dim Code As String = Trim(RnullS(DgvRate.Rows(e.RowIndex).Cells("RT_PC").Value))
        If Code = "" Then Exit Sub
        ' A barcode is resolved to its item code first, and the product lookup uses that code. An
        ' unknown code stays in the cell as typed.
        Code = Trim(Prodatafn.GetBarcode(Code, 0, m_BranchCode, ""))
        Prodatafn.GetProMas(Code, Prodata)
        If Not Prodata.CPM_EXIST Then
            MsgBox("Invalid Item Code")
            Exit Sub
        End If
        DgvRate.Rows(e.RowIndex).Cells("RT_PC").Value = Code
        DgvRate.Rows(e.RowIndex).Cells("RT_PN").Value = Prodata.CPM_NM
        DgvRate.Rows(e.RowIndex).Cells("RT_SRT").Value = Prodata.CPM_SRT
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Len(Trim(LblName.Text)) = 0 Then TxtCode.Focus() : Exit Sub
        ' Commits the cell being edited into RateDt so the XML includes it.
        DgvRate.EndEdit() : BindingContext(RateDt).EndCurrentEdit()
        ' Every row carries the contract's dates.
        RateDt.Columns.Add(New DataColumn("RT_DTF", GetType(String)))
        RateDt.Columns.Add(New DataColumn("RT_DTT", GetType(String)))
        For Each dr As DataRow In RateDt.Rows
            dr("RT_DTF") = Format(DtpDtf.Value, "yyyy-MM-dd")
            dr("RT_DTT") = Format(DtpDtt.Value, "yyyy-MM-dd")
        Next
        Dim sw As New System.IO.StringWriter
        RateDt.TableName = "Table"
        RateDt.WriteXml(sw)
        DbService1.Url = m_URL
        ' The Tag holds the account id set during validation. Any reply other than "1" is shown to
        ' the user, and the form is cleared either way.
        Dim Msg As String = DbService1.fSAddCONPRICE(Trim(TxtCode.Text), Val(TxtCode.Tag), sw.ToString, m_Constring, "<service-user>", "<service-password>")
        If Msg <> "1" Then MsgBox(Msg)
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
