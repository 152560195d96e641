Namespace allaNia
''' <summary>
''' Inventory's PDT Conversion: the stock counted in a branch, as the hand-held terminal's file gives
''' it (code and quantity a line, loaded through the DataLoader), is kept as a stock entry; the
''' codes that match no product are listed apart. Difference shows the count against the book
''' stock; Update posts the entry, setting the branch's stock of each product to its count.
''' </summary>
Public Class StockEntry
    ''' <summary>
    ''' The entry being edited: GetTRct fills it when a voucher is chosen, Setdata copies the screen
    ''' into it, and Insertdata and Updatestock receive it. Its UpdFlg of "Y" marks a posted entry,
    ''' and ClearAll sets UpdFlg back to "".
    ''' </summary>
    Private RctData As New ClassStockEntry
    Private RctdataFn As New ClassStockEntryFn
    Private ProData As New ClassProduct
    Private ProDataFn As New ClassProductFn
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private Srv As New DBService.DBService
    ''' <summary>
    ''' Holds the trimmed branch text that was last refused by txtBranch_Validating. It is Nothing
    ''' once a branch has passed the check.
    ''' </summary>
    Private Refused As String
    ''' <summary>
    ''' Holds the product lines (serial, code, name, quantity), and UnDt holds the unmatched codes.
    ''' ClearAll replaces both tables, so ShowGrids must bind the grids again after any replacement.
    ''' </summary>
    Private ItemDt As New DataTable
    Private UnDt As New DataTable

    ''' <summary>
    ''' The branch comes from m_DefaultBranch, but a non-blank m_BranchCode overrides it and locks
    ''' the box. The branch is set before ClearAll because ClearAll asks GetVouno for the voucher
    ''' number of the branch in the box.
    ''' </summary>
    Private Sub StockEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Srv.Url = m_URL
        txtBranch.Text = m_DefaultBranch
        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            txtBranch.ReadOnly = True
        End If
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        LblBranch.Text = Brdata.Brnm
        ClearAll()
    End Sub

    ''' <summary>
    ''' All the columns are String, so SD_QTY holds text, and BtnLoad_Click sums quantities through
    ''' rnull. Clearing UpdFlg and enabling both buttons makes the blank screen editable again after
    ''' a posted entry was viewed.
    ''' </summary>
    Private Sub ClearAll()
        DtpDt.Value = m_Date
        ItemDt = New DataTable
        ItemDt.Columns.Add(New DataColumn("SD_SNO", GetType(String)))
        ItemDt.Columns.Add(New DataColumn("SD_PC", GetType(String)))
        ItemDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        ItemDt.Columns.Add(New DataColumn("SD_QTY", GetType(String)))
        UnDt = New DataTable
        UnDt.Columns.Add(New DataColumn("SU_CODE", GetType(String)))
        UnDt.Columns.Add(New DataColumn("SU_QTY", GetType(String)))
        ShowGrids()
        txtVouNo.Text = RctdataFn.GetVouno(Trim(txtBranch.Text))
        RctData.UpdFlg = ""
        BtnSave.Enabled = True
        BtnUpdate.Enabled = True
    End Sub

    ''' <summary>
    ''' The column names here must match ItemDt and UnDt as well as any tables GetTRct puts in their
    ''' place.
    ''' </summary>
    Private Sub ShowGrids()
        DgvItem.DataSource = ItemDt
        DgvUn.DataSource = UnDt
        With DgvItem.Columns
            .Item("SD_SNO").HeaderText = "Sl."
            .Item("SD_SNO").Width = 40
            .Item("SD_PC").HeaderText = "Code"
            .Item("PM_NM").HeaderText = "Product"
            .Item("PM_NM").Width = 300
            .Item("SD_QTY").HeaderText = "Qty"
        End With
        DgvUn.Columns.Item("SU_CODE").HeaderText = "Not Found"
        DgvUn.Columns.Item("SU_QTY").HeaderText = "Qty"
    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        ' F3 opens the branch search, which writes its choice into txtBranch.
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBranch, "")
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        ' When focus moves to Close, validation is skipped, so the screen can be closed with a bad
        ' branch in the box.
        If ActiveControl Is BtnClose Then Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a branch already refused (an empty one too) is refused again without another message.
        If Refused IsNot Nothing AndAlso Trim(txtBranch.Text) = Refused Then e.Cancel = True : Exit Sub
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        If Brdata.BrExists = False Then
            Refused = Trim(txtBranch.Text)
            MsgBox("Invalid Branch")
            e.Cancel = True
            Exit Sub
        End If
        Refused = Nothing
        LblBranch.Text = Brdata.Brnm
    End Sub

    Private Sub txtVouNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVouNo.Validating
        If ActiveControl Is BtnClose Then Exit Sub
        ' Val of blank or non-numeric text is 0, so the focus stays in the box until a number is
        ' typed.
        If Val(txtVouNo.Text) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' GetTRct reads the voucher of this branch into RctData and the two tables. ShowGrids then
        ' binds the grids to ItemDt and UnDt again.
        RctdataFn.GetTRct(Val(txtVouNo.Text), Trim(txtBranch.Text), RctData, ItemDt, UnDt)
        ' When the voucher is not found, the date picker keeps its value.
        If RctData.TrhExists Then DtpDt.Value = RctData.Trhbilldt
        ShowGrids()
        ' A posted entry is shown only.
        BtnSave.Enabled = (RctData.UpdFlg <> "Y")
        BtnUpdate.Enabled = (RctData.UpdFlg <> "Y")
    End Sub

    ''' <summary>Loads the terminal's lines (Code, Qty) through the DataLoader, adding the counts of a code read more than once.</summary>
    Private Sub BtnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoad.Click
        ' The two names serve both as the DataLoader's field names and as its headings. The loaded
        ' rows arrive in m_DataLoadDt, with the code in column 0 and the quantity in column 1.
        Dim strall() As String = {"Code", "Qty"}
        Dim dlf As New DataLoader
        Dim Found() As DataRow
        dlf.Dl_Cols = 2
        dlf.Dl_flds = strall
        dlf.Dl_Hdg = strall
        ' m_DataLoadDt is cleared first so that rows from an earlier load are not read again.
        m_DataLoadDt.Clear()
        dlf.ShowDialog()
        For Each dr1 As DataRow In m_DataLoadDt.Rows
            ' Blank code lines in the file are skipped.
            If Len(Trim(RnullS(dr1(0)))) = 0 Then Continue For
            ' The code that was read goes through GetBarcode first, and GetProMas then looks up
            ' the result. When no product matches, the code that was read goes to UnDt.
            ProDataFn.GetProMas(ProDataFn.GetBarcode(Trim(RnullS(dr1(0))), 0, "", ""), ProData)
            If ProData.CPM_EXIST Then
                ' Quotes are doubled for the Select filter, so a code O'K becomes the filter SD_PC
                ' = 'O''K'.
                Found = ItemDt.Select("SD_PC = '" & Replace(ProData.CPM_COD, "'", "''") & "'")
                If Found.Length > 0 Then
                    ' A product read more than once keeps a single line: counts of 3 and 2 give
                    ' SD_QTY 5. Lines already loaded from a saved voucher are added to in the same
                    ' way.
                    Found(0)("SD_QTY") = rnull(Found(0)("SD_QTY")) + rnull(dr1(1))
                Else
                    ' The serial number is the row count plus one, so new lines number 1, 2, 3 in
                    ' the order they are first read.
                    ItemDt.Rows.Add(ItemDt.Rows.Count + 1, ProData.CPM_COD, ProData.CPM_NM, rnull(dr1(1)))
                End If
            Else
                ' Unmatched codes are not merged, so a code read twice gives two rows.
                UnDt.Rows.Add(Trim(RnullS(dr1(0))), rnull(dr1(1)))
            End If
        Next
        ShowGrids()
    End Sub

    ''' <summary>
    ''' Returns False, with a message, when there are no product lines. An entry that has only
    ''' unmatched codes therefore cannot be saved, compared or posted.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim Sw As New System.IO.StringWriter
        Dim Swu As New System.IO.StringWriter
        If ItemDt.Rows.Count = 0 Then
            MsgBox("No items loaded")
            Return False
        End If
        ' DataTable.WriteXml needs a TableName, and both tables are written under the name
        ' "Table". The XML text of each table goes into Tdet and Adjdet.
        ItemDt.TableName = "Table"
        ItemDt.WriteXml(Sw)
        UnDt.TableName = "Table"
        UnDt.WriteXml(Swu)
        With RctData
            ' A blank voucher box gives 0 here.
            .Trhvn = Val(txtVouNo.Text)
            .Trhbc = Trim(txtBranch.Text)
            .Trhbilldt = DtpDt.Value
            .Tdet = Sw.ToString
            .Adjdet = Swu.ToString
        End With
        Return True
    End Function

    ''' <summary>
    ''' Saves the entry. The screen is cleared only when Trhvn is non-zero after Insertdata;
    ''' otherwise the lines stay so the user can save again.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Not Setdata() Then Exit Sub
        RctdataFn.Insertdata(RctData)
        If RctData.Trhvn <> 0 Then ClearAll()
    End Sub

    ''' <summary>
    ''' The entry is saved first, and the difference list is then read for the saved voucher.
    ''' </summary>
    Private Sub BtnDiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiff.Click
        Dim Dt As New DataTable
        If Not Setdata() Then Exit Sub
        RctdataFn.Insertdata(RctData)
        If RctData.Trhvn = 0 Then Exit Sub
        RctdataFn.GetdiflistPre(RctData.Trhvn, Trim(txtBranch.Text), Dt)
        ' The item grid now shows the difference list instead of ItemDt. ShowGrids, which runs
        ' when a voucher is chosen, binds ItemDt again.
        DgvItem.DataSource = Dt
    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        ' The question defaults to No, so pressing Enter does not post the stock.
        If MsgBox("Update Stock", vbYesNo Or vbQuestion Or vbDefaultButton2) = vbNo Then Exit Sub
        If Not Setdata() Then Exit Sub
        ' The current lines are saved before posting, so Updatestock works on what is on screen.
        ' Nothing is posted when Trhvn is 0 after the save.
        RctdataFn.Insertdata(RctData)
        If RctData.Trhvn = 0 Then Exit Sub
        ' Shows whatever text Updatestock answers, and then clears the screen whatever that answer
        ' was.
        MsgBox(RctdataFn.Updatestock(RctData))
        ClearAll()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub StockEntry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The branch box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Escape closes the screen at once, without asking first.
    ''' </summary>
    Private Sub StockEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
