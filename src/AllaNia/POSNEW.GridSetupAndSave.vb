' Sets up the point-of-sale screen's grids, gathers a finished bill for saving, and handles keys
' pressed anywhere on the form. ClearFlex binds a new item table (the shared field SpDt) to
' DgvItem, and ClearFavflex fills DgvFav from a favourites lookup. SaveData recalculates totals
' and calls Setdata, which checks each item row and then writes the item, payment and offer grids
' as XML into the shared Billdata. POS_KeyDown sends F1, F2 and F4 to the payment buttons and
' handles Escape and F6 by closing. TxtRc_Validating looks up the code in TxtRc but skips that
' check while BtnClose is the active control, which the Escape path sets up.
Imports System.IO

Namespace allaNia
Partial Public Class POSNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a fixed control sequence to a text file named after Sysc.CompName in the startup
    ''' folder, then hands that file to the shell print command, aimed at the port in Sysc.DrawPort.
    ''' Any exception is caught and dropped, so a failed write or shell call never reaches the
    ''' caller.
    ''' </summary>
    Private Sub OpenCashDrawer()
        Try
            Dim StrPrintFile As String
            ' Returns at once when NoPort is set or when DrawPort is blank after trimming, so no
            ' file is written in either case.
            If NoPort = True Then Exit Sub
            StrPrintFile = Sysc.DrawPort
            If Len(Trim(StrPrintFile)) = 0 Then Exit Sub
            ' Val turns a blank or non-numeric CashDraw into 0, so that case takes the first
            ' branch. Values other than 0 and 1 do nothing.
            If Val(Sysc.CashDraw) = 0 Then
                FileOpen(1, Application.StartupPath & "\" & Sysc.CompName & ".txt", OpenMode.Output)
                PrintLine(1, Chr(27) + "p" & Chr(0) & Chr(25) & Chr(250))
                FileClose(1)
                ' The file path is wrapped in doubled quotes so that a startup folder with spaces
                ' reaches print as one argument. AppWinStyle.Hide keeps the console window out of
                ' view.
                Shell("print /d:" + StrPrintFile + " """ + Application.StartupPath + "\" + Sysc.CompName + ".txt""", AppWinStyle.Hide)
            ElseIf Val(Sysc.CashDraw) = 1 Then
                FileOpen(1, Application.StartupPath + "\" & Sysc.CompName & ".txt", OpenMode.Output)
                PrintLine(1, Chr(27) + "p" & Chr(0) & Chr(25) & Chr(250))
                FileClose(1)
                Shell("print /d:" + StrPrintFile + " """ + Application.StartupPath + "\" + Sysc.CompName + ".txt""", AppWinStyle.Hide)
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the favourites grid for the group SLNO, then brings PanelFav to the front and gives
    ''' the grid focus. All six columns are strings, so the quantity starts as 0 and ADD and LESS
    ''' hold the literal texts "+" and "-".
    ''' </summary>
    Private Sub ClearFavflex(ByVal SLNO As Integer)
        Dim Dt As New DataTable
        Tempdt = New DataTable
        Tempdt.Clear()
        Dt = New DataTable
        Dt.Clear()
        Dt.Columns.Add(New DataColumn("FT_SNO", GetType(String)))
        Dt.Columns.Add(New DataColumn("FT_PMCOD", GetType(String)))
        Dt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        Dt.Columns.Add(New DataColumn("FT_QTY", GetType(String)))
        Dt.Columns.Add(New DataColumn("FT_ADD", GetType(String)))
        Dt.Columns.Add(New DataColumn("FT_LESS", GetType(String)))
        ' GetFavItems fills Tempdt, and the loop reads FT_ISNO, FT_PMCOD and PM_NM from it. Each
        ' source row becomes exactly one grid row, in the same order.
        FavDataFn.GetFavItems(SLNO, Tempdt)
        Dim dr As DataRow
        For Each dr In Tempdt.Rows
            With Dt.Rows
                .Add(rnull(dr("FT_ISNO")), RnullS(dr("FT_PMCOD")), RnullS(dr("PM_NM")), 0, "+", "-")
            End With
        Next

        ' Binding replaces any earlier favourites table, so repeated calls never stack rows. The
        ' column settings below need this binding first, because the grid columns come from the
        ' bound table.
        DgvFav.DataSource = Dt

        DgvFav.ReadOnly = True
        DgvFav.EnableHeadersVisualStyles = False
        DgvFav.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvFav.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        Dim Dc As DataGridViewColumn
        ' Sorting is turned off on every column, so the row order stays the order returned by the
        ' lookup.
        For Each Dc In DgvFav.Columns
            Dc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        With DgvFav.Columns
            .Item("FT_SNO").Visible = False
            .Item("FT_PMCOD").Visible = False
            .Item("PM_NM").HeaderText = "Item"
            .Item("PM_NM").Width = 250
            .Item("FT_QTY").HeaderText = "QTY"
            .Item("FT_QTY").Width = 50
            .Item("FT_ADD").HeaderText = "ADD"
            .Item("FT_LESS").HeaderText = "LESS"
            .Item("FT_ADD").Width = 50
            .Item("FT_LESS").Width = 50
            .Item("FT_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Item("FT_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Item("FT_ADD").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Item("FT_ADD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Item("FT_LESS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Item("FT_LESS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        Dim i As Integer
        ' Each row is set to 40 pixels high after binding. Rows added later through the table
        ' would get the default height.
        For i = 0 To DgvFav.Rows.Count - 1
            Dim rowx As DataGridViewRow = DgvFav.Rows(i)
            rowx.Height = 40
            DgvFav.Refresh()
        Next
        PanelFav.BringToFront()
        PanelFav.Visible = True
        DgvFav.Focus()
    End Sub

    ''' <summary>
    ''' Replaces SpDt with an empty 21-column table and binds it to DgvItem, so any items on the
    ''' current bill are discarded. Only TRD_QTY, TRD_SRT and TRD_MRP are typed as Double, and every
    ''' other column holds text.
    ''' </summary>
    Private Sub ClearFlex()
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("TRD_SNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_PC", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_QTY", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("TRD_SRT", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("TRD_MRP", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("TRD_DIS", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TAX", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TOT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_UN", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_STID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_INV", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DISAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TAXAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DEPT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_NRT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESS", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESS2", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESSAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESSAMT2", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_RC", GetType(String)))
        DgvItem.DataSource = SpDt

        DgvItem.EnableHeadersVisualStyles = False
        DgvItem.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        Dim Dc As DataGridViewColumn
        For Each Dc In DgvItem.Columns
            Dc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Dim i As Integer
        For i = 0 To DgvItem.Rows.Count - 1
            Dim rowx As DataGridViewRow = DgvItem.Rows(i)
        Next
        ' Columns are looked up by name here, so renaming a column in the table above means
        ' changing it here too. DisplayIndex sets the on-screen order apart from the order in
        ' which the columns were added.
        With DgvItem.Columns
            .Item("TRD_SNO").Width = 33
            .Item("TRD_SNO").HeaderText = "Sn"
            .Item("TRD_SNO").DisplayIndex = 0
            .Item("TRD_SNO").ReadOnly = True
            .Item("TRD_PC").Width = 130
            .Item("TRD_PC").HeaderText = "Code"
            .Item("TRD_PC").DisplayIndex = 1
            .Item("TRD_PC").ReadOnly = True
            .Item("TRD_PC").Visible = False
            ' This width is overwritten further down by 250, and that later value is the one that
            ' takes effect.
            .Item("PM_NM").Width = 300
            .Item("PM_NM").HeaderText = "Description"
            .Item("PM_NM").ReadOnly = True
            .Item("PM_NM").DisplayIndex = 2
            .Item("TRD_QTY").Width = 60
            .Item("TRD_QTY").HeaderText = "Qty"
            .Item("TRD_QTY").DisplayIndex = 3

            .Item("TRD_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Str puts a leading space before a positive number, which LTrim removes. For example,
            ' m_Iqtypos = 2 gives the format "N02", which shows the quantity with two decimals, as
            ' "N2" would.
            .Item("TRD_QTY").DefaultCellStyle.Format = "N0" & (LTrim(Str(m_Iqtypos)))
            .Item("TRD_QTY").ReadOnly = True
            .Item("TRD_SRT").Width = 60
            .Item("TRD_SRT").HeaderText = "Rate"
            .Item("TRD_SRT").DisplayIndex = 4
            .Item("TRD_SRT").ReadOnly = True
            .Item("TRD_SRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_SRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' With m_IDecpos = 3, the format becomes "N3", so a rate of 12.5 shows as 12.500. The
            ' MRP and Amount columns use the same decimal count.
            .Item("TRD_SRT").DefaultCellStyle.Format = "N" & (LTrim(Str(m_IDecpos)))
            .Item("PM_NM").Width = 250
            ' Only users with edit rights can change the rate in the grid. The same flag unlocks
            ' MRP and narrows the Amount column from 100 to 79.
            If m_Editrights Then
                .Item("TRD_SRT").ReadOnly = False
            End If

            .Item("TRD_MRP").Width = 79
            .Item("TRD_MRP").HeaderText = "M.R.P"
            .Item("TRD_MRP").DisplayIndex = 5
            .Item("TRD_MRP").ReadOnly = True
            .Item("TRD_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("TRD_MRP").DefaultCellStyle.Format = "N" & (LTrim(Str(m_IDecpos)))
            .Item("TRD_MRP").Visible = False
            If m_Editrights Then
                .Item("TRD_MRP").ReadOnly = False
            End If

            .Item("TRD_DIS").Width = 60
            .Item("TRD_DIS").HeaderText = "Disc%"
            .Item("TRD_DIS").DisplayIndex = 6
            .Item("TRD_DIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_DIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("TRD_DIS").DefaultCellStyle.Format = "###.##"
            .Item("TRD_DIS").ReadOnly = True
            .Item("TRD_DIS").Visible = True
            ' The discount column stays visible unless Sysc.Discountinbilling is False.
            If Sysc.Discountinbilling = False Then .Item("TRD_DIS").Visible = False
            .Item("TRD_TAX").Width = 80
            .Item("TRD_TAX").HeaderText = "Tax"
            .Item("TRD_TAX").Visible = True
            .Item("TRD_TAX").DisplayIndex = 7
            .Item("TRD_TAX").ReadOnly = True
            .Item("TRD_TAX").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_TAX").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

            ' This hides the Tax column again after it was made visible above, so it ends up
            ' hidden.
            .Item("TRD_TAX").Visible = False
            .Item("TRD_RC").Visible = False

            .Item("TRD_TOT").Width = 100
            If m_Editrights Then
                .Item("TRD_TOT").Width = 79
            End If
            .Item("TRD_TOT").HeaderText = "Amount"
            .Item("TRD_TOT").DisplayIndex = 8
            .Item("TRD_TOT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_TOT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("TRD_TOT").DefaultCellStyle.Format = "N" & (LTrim(Str(m_IDecpos)))
            .Item("TRD_TOT").ReadOnly = True
            .Item("TRD_UN").Width = 55
            .Item("TRD_UN").HeaderText = "UN"
            .Item("TRD_UN").DisplayIndex = 9
            .Item("TRD_UN").DefaultCellStyle.Format = "N0"
            .Item("TRD_UN").Visible = False
            .Item("TRD_STID").Width = 85
            .Item("TRD_STID").HeaderText = "STID"
            .Item("TRD_STID").DisplayIndex = 10
            .Item("TRD_STID").Visible = False
            .Item("TRD_STID").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_STID").DefaultCellStyle.Format = "N" & (LTrim(Str(m_IDecpos)))
            .Item("TRD_INV").DisplayIndex = 11
            .Item("TRD_INV").Visible = False

            .Item("TRD_DISAMT").DisplayIndex = 12
            .Item("TRD_DISAMT").Visible = False
            .Item("TRD_TAXAMT").DisplayIndex = 13
            .Item("TRD_TAXAMT").Visible = False
            .Item("TRD_DEPT").DisplayIndex = 14
            .Item("TRD_DEPT").Visible = False
            .Item("TRD_NRT").Visible = False
            .Item("TRD_CESS").Visible = False
            .Item("TRD_CESS2").Visible = False
            .Item("TRD_CESSAMT").Visible = False
            .Item("TRD_CESSAMT2").Visible = False
        End With
        ' Totals are recalculated straight away so that the total labels match the empty grid.
        ' Clearing the Tag lets the RefreshItems check work normally again.
        Calc_Total()
        DgvItem.Tag = ""
    End Sub
    Private Sub ClearItems()
        LblPc.Text = ""
        LblStock.Text = ""
        TxtQty.Text = ""
    End Sub
    ''' <summary>
    ''' Setting the Tag before Calc_Total matters, because the recalculation runs while
    ''' RefreshItems' validation sees "Y". Setdata's result is not checked here.
    ''' </summary>
    Private Sub SaveData()
        DgvItem.Tag = "Y" ' this is set for RefreshItems Validation, so that It will not return from the sub
        Calc_Total()


        If Setdata() = True Then
        End If
    End Sub
    ''' <summary>
    ''' Returns False, after showing a message, when counter closing is on and no counter is open,
    ''' when an item code is unknown, or when an item rate is zero. Otherwise it fills Billdata and
    ''' returns True. TRD_RC is written into every row before these checks, so a failed call still
    ''' leaves the rows changed.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim Sd As New StringWriter
        Dim Dt As DataTable, Dt2 As StringWriter, Dt3 As DataTable

        Dt = New DataTable
        Dt2 = New StringWriter

        Dt3 = New DataTable
        Dim sid As StringWriter
        sid = New StringWriter
        If Sysc.Couclose = 1 Then
            If m_couid = Nothing Then
                MsgBox("Counter not opened")
                Return False
            End If
        End If
        Dim i As Integer
        DgvItem.Refresh()
        For i = 0 To DgvItem.Rows.Count - 1
            DgvItem.Rows(i).Cells("TRD_RC").Value = Trim(TxtRc.Text)


            ' Rows with a blank code, such as the grid's new-row line, skip both checks.
            If Len(RnullS(DgvItem.Rows(i).Cells("TRD_PC").Value)) <> 0 Then
                ProDataFn.GetProMas(Trim(RnullS(DgvItem.Rows(i).Cells("TRD_PC").Value)), ProData)
                If ProData.CPM_EXIST = False Then Call MsgBox("Product Code Not found for product " & Trim(RnullS(DgvItem.Rows(i).Cells("pm_nm").Value))) : Return False
                ' Item(2, i) is the third bound column, PM_NM, so the message names the product.
                If rnull(DgvItem.Rows(i).Cells("TRD_SRT").Value) = 0 Then Call MsgBox("Rate zero for product " & RnullS(DgvItem.Item(2, i).Value)) : Return False
            End If
        Next
        SpDt = DgvItem.DataSource
        ' DataTable.WriteXml needs the table to have a name. All three tables get the same name,
        ' "Table", so each XML string uses the same row element.
        SpDt.TableName = "Table"
        SpDt.WriteXml(Sd)
        Billdata.Billtype = Billtyp
        Billdata.Cuname = Cunm
        Billdata.Brcod = m_DefaultBranch
        Billdata.Tdisamt = Val(Lbldis.Text)
        Billdata.Taxamt = Val(LblTax.Text)
        Billdata.Netamt = Val(Lblnet.Text)
        Billdata.Tot = Val(LblTot.Text)
        ' Both the balance and the cash paid are the sums of the two matching label or box pairs,
        ' and Val treats a blank box as 0.
        Billdata.Balancetopay = Val(LblBalancetopay.Text) + Val(LblBalancetopay2.Text)
        Billdata.CashPaid = Val(TxtCashPaid.Text) + Val(TxtCashPaid2.Text)
        Billdata.Sramt = Val(LblRtn.Text)
        Billdata.Redeemed = Val(Lblredeemed.Text)
        Billdata.Disvouamt = Val(LblDisvouamt.Text)
        ' Mid from position 5 for 10 characters drops the first four characters of the trimmed
        ' text. For example, "ABCD12345" gives "12345".
        Billdata.DisVouNo = Trim(Mid(Trim(TxtDisvouno.Text), 5, 10))
        Billdata.RedeemNo = Trim(Mid(Trim(TxtRedeem.Text), 5, 10))
        Billdata.Srno = Trim(Mid(Trim(TxtCrno.Text), 5, 10))
        ' The card or credit amount adds redeemed points and the discount voucher to PayTot. For
        ' example, a PayTot of 200 with 50 redeemed and a 30 voucher gives 280.
        Billdata.Cramt = PayTot + Val(Lblredeemed.Text) + Val(LblDisvouamt.Text)
        Billdata.Crcode = Trim(TxtCrCode.Text)
        Billdata.CashPartPay = 0
        Billdata.Offerdis = Val(LblOfferAmt.Text)
        Billdata.Mob = Trim(TxtMobile.Text)
        Billdata.Orddet = Sd.ToString
        Billdata.Rc = Trim(TxtRc.Text)
        ' The payment and offer grids must already be bound to DataTables, because these casts
        ' assume that.
        Dt = DgvPay.DataSource
        Dt.TableName = "Table"
        Dt.WriteXml(Dt2)
        Billdata.Paydet = Dt2.ToString
        Dt3 = DgvOffer.DataSource
        Dt3.TableName = "Table"
        Dt3.WriteXml(sid)
        Billdata.Offerdet = sid.ToString
        Return True
    End Function

    ''' <summary>
    ''' Maximises the window each time it becomes active, not just the first time.
    ''' </summary>
    Private Sub POS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub POS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Mono validates every box of the form when it closes: the refusal of an empty one (the item
        ' box, a hidden panel's) would keep the screen open, so the close goes on.
        e.Cancel = False

    End Sub

    Private Sub POS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' The default button is No, so pressing Enter on the prompt keeps the screen open.
            If MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
                ' As with Close: the boxes' checks, which Mono runs on closing, let Close through.
                BtnClose.Select()
                Me.Close()
            Else
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Buttons and grids keep their own Enter handling. In every other control, Enter moves
            ' to the next control like Tab.
            If TypeOf Me.ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F1 Then
            ' F1, F2 and F4 do nothing while the net amount is zero. When Sysc.RepinBill is 1 and
            ' TxtRc is blank, they move focus to TxtRc instead of opening a payment.
            If Not Val(Lblnet.Text) = 0 Then
                If Sysc.RepinBill = 1 And Trim(TxtRc.Text) = "" Then
                    TxtRc.Focus()
                    Exit Sub
                End If
                BtnPayCash_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F2 Then
            If Not Val(Lblnet.Text) = 0 Then
                If Sysc.RepinBill = 1 And Trim(TxtRc.Text) = "" Then
                    TxtRc.Focus()
                    Exit Sub
                End If
                BtnPayCard_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            If Not Val(Lblnet.Text) = 0 Then
                If Sysc.RepinBill = 1 And Trim(TxtRc.Text) = "" Then
                    TxtRc.Focus()
                    Exit Sub
                End If
                BtnPayOther_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            ' The form is closed first and the counter-closing screen is shown after it.
            Me.Close()
            CounterClose.Show()
        End If
    End Sub


    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the search for the TxtRc box.
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' Returns without checking when BtnClose is active, which is how Escape and the Close
        ' button get past a bad or empty code.
        If ActiveControl Is BtnClose Then Exit Sub
        Repdatafn.GetRepMas(TxtRc.Text, RepData)
        If RepData.CRM_EXIST = False Then
            ' Cancelling keeps focus in TxtRc. The search then runs, and if it leaves text in the
            ' box, the queued Tab runs this check again with the new code.
            e.Cancel = True
            m_srchRepMas(TxtRc)
            If Len(Trim(TxtRc.Text)) <> 0 Then
                SendKeys.Send("{tab}")

            End If
        Else
            ' When the code is found, its name is shown in LblRc.
            LblRc.Text = RepData.CRM_NM
        End If
    End Sub

End Class
End Namespace
