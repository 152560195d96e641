' Builds and resets the sale screen's grids, gathers a finished bill into Billdata, sends a fixed
' control sequence to a configured port, and maps form-level keys to actions. ClearFlex replaces
' SpDt with an empty item table and then calls Calc_Total. SaveData sets DgvItem.Tag to "Y", calls
' Calc_Total, then calls Setdata. Setdata validates each item row and serialises the item, payment
' and offer grids to XML strings. The favourites panel is filled separately by ClearFavflex from
' FavDataFn.
Namespace allaNia
Partial Public Class POSOLD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a fixed short byte sequence to a text file named after Sysc.CompName in the startup
    ''' folder, then runs the shell print command to copy it to the port in Sysc.DrawPort. It does
    ''' nothing when NoPort is set or the port setting is blank.
    ''' </summary>
    Private Sub OpenCashDrawer()
        Dim Draport As String
        Dim StrPrinter As String
        Dim Stream As String

        Try
            If NoPort Then Exit Sub
            Draport = Sysc.DrawPort
            If Len(Trim(Draport)) = 0 Then Exit Sub
            ' A CashDraw value of 0 and a value of 1 take identical steps. Any other value,
            ' including text that Val reads as another number, sends nothing.
            If Val(Sysc.CashDraw) = 0 Then
                ' File number 1 is opened and closed within each branch, so the file is rewritten
                ' on every call.
                FileOpen(1, Application.StartupPath & "\" & Sysc.CompName & ".txt", OpenMode.Output)
                Stream = "" & Chr(27) & "p" & Chr(0) & Chr(25) & Chr(250) & ""
                PrintLine(1, Stream)
                FileClose(1)
                StrPrinter = "print /d:" & Draport & " """ & Application.StartupPath & "\" & Sysc.CompName & ".txt"""
                ' Shell is called with Wait set to False, so the method returns without waiting
                ' for the print command to finish.
                Shell(StrPrinter, AppWinStyle.Hide, False)
            ElseIf Val(Sysc.CashDraw) = 1 Then
                FileOpen(1, Application.StartupPath & "\" & Sysc.CompName & ".txt", OpenMode.Output)
                Stream = "" & Chr(27) & "p" & Chr(0) & Chr(25) & Chr(250) & ""
                PrintLine(1, Stream)
                FileClose(1)
                StrPrinter = "print /d:" & Draport & " """ & Application.StartupPath & "\" & Sysc.CompName & ".txt"""
                Shell(StrPrinter, AppWinStyle.Hide, False)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the favourite items for list SLNO into a new display table and binds it to DgvFav. It
    ''' then styles that grid and shows PanelFav on top with focus on the grid.
    ''' </summary>
    Private Sub ClearFavflex(ByVal SLNO As Integer)
        Dim Dtitem As New DataTable

        ' Tempdt is shared form state. It is replaced here so that GetFavItems fills a fresh
        ' table, not rows left from an earlier list.
        Tempdt = New DataTable
        Tempdt.Clear()

        Dtitem = New DataTable
        Dtitem.Clear()
        Dtitem.Columns.Add(New DataColumn("FT_SNO", GetType(String)))
        Dtitem.Columns.Add(New DataColumn("FT_PMCOD", GetType(String)))
        Dtitem.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        Dtitem.Columns.Add(New DataColumn("FT_QTY", GetType(String)))
        Dtitem.Columns.Add(New DataColumn("FT_ADD", GetType(String)))
        Dtitem.Columns.Add(New DataColumn("FT_LESS", GetType(String)))

        FavDataFn.GetFavItems(SLNO, Tempdt)
        For Each ROW As DataRow In Tempdt.Rows
            ' The source column FT_ISNO feeds the hidden FT_SNO column. Each row starts with
            ' quantity 0 and the literal texts "+" and "-", which fill the ADD and LESS columns.
            Dtitem.Rows.Add(rnull(ROW.Item("FT_ISNO")), RnullS(ROW.Item("FT_PMCOD")), RnullS(ROW.Item("PM_NM")), 0, "+", "-")
        Next
        DgvFav.DataSource = Dtitem
        ' The whole grid is read-only, so quantities can only change through code, not by typing
        ' into cells.
        DgvFav.ReadOnly = True

        DgvFav.EnableHeadersVisualStyles = False
        DgvFav.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvFav.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        For Each tmpCol As DataGridViewColumn In DgvFav.Columns
            tmpCol.SortMode = DataGridViewColumnSortMode.NotSortable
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

        ' Row height is set row by row after binding because rows exist only once the DataSource
        ' is assigned.
        For I As Integer = 0 To DgvFav.Rows.Count - 1
            Dim row As DataGridViewRow = DgvFav.Rows(I)
            row.Height = 40
            DgvFav.Refresh()
        Next

        PanelFav.BringToFront()
        PanelFav.Visible = True
        DgvFav.Focus()
    End Sub
    ''' <summary>
    ''' Rebuilds the sale item table SpDt with no rows and binds it to DgvItem. Any item lines
    ''' already on screen are dropped. Columns are then laid out according to m_Editrights and the
    ''' decimal settings, and totals are recalculated.
    ''' </summary>
    Private Sub ClearFlex()

        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("TRD_SNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_PC", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        ' Only quantity, rate and MRP are typed as Double. The other amount columns are strings,
        ' so the numeric formats set on them below apply only to the Double columns.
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
        DgvItem.DataSource = SpDt

        DgvItem.EnableHeadersVisualStyles = False
        DgvItem.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        For Each tmpCol As DataGridViewColumn In DgvItem.Columns
            tmpCol.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        For I As Integer = 0 To DgvItem.Rows.Count - 1
            Dim row As DataGridViewRow = DgvItem.Rows(I)
            row.Height = 100
        Next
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


            .Item("PM_NM").Width = 300
            .Item("PM_NM").HeaderText = "Description"
            .Item("PM_NM").ReadOnly = True
            .Item("PM_NM").DisplayIndex = 2

            .Item("TRD_QTY").Width = 60
            .Item("TRD_QTY").HeaderText = "Qty"
            .Item("TRD_QTY").DisplayIndex = 3
            .Item("TRD_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Str puts a leading space before a non-negative number, which LTrim removes. For
            ' example, m_Iqtypos = 2 gives "N02", which .NET reads as N with two decimal places.
            .Item("TRD_QTY").DefaultCellStyle.Format = "N0" & LTrim(Str(m_Iqtypos))
            .Item("TRD_QTY").ReadOnly = True

            .Item("TRD_SRT").Width = 60
            .Item("TRD_SRT").HeaderText = "Rate"
            .Item("TRD_SRT").DisplayIndex = 4
            .Item("TRD_SRT").ReadOnly = True

            .Item("TRD_SRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_SRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' With m_IDecpos = 3 the format becomes "N3", so a rate of 12.5 displays as 12.500.
            .Item("TRD_SRT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            ' The colon joins two statements under one single-line If. Edit rights therefore make
            ' the rate editable and also narrow the description column from 300 to 250 to make
            ' room.
            If m_Editrights Then .Item("TRD_SRT").ReadOnly = False : .Item("PM_NM").Width = 250
            ' Without edit rights the rate column is hidden and, on the next line, forced
            ' read-only. The rate is still stored in SpDt and checked by Setdata.
            If m_Editrights = False Then
                .Item("TRD_SRT").Visible = False

            End If
            If Not m_Editrights Then .Item("TRD_SRT").ReadOnly = True

            .Item("TRD_MRP").Width = 79
            .Item("TRD_MRP").HeaderText = "M.R.P"
            .Item("TRD_MRP").DisplayIndex = 5
            .Item("TRD_MRP").ReadOnly = True
            .Item("TRD_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("TRD_MRP").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            ' MRP is hidden in every case. The next line still makes it editable when m_Editrights
            ' is set.
            .Item("TRD_MRP").Visible = False
            If m_Editrights Then .Item("TRD_MRP").ReadOnly = False
            .Item("TRD_DIS").Width = 60
            .Item("TRD_DIS").HeaderText = "Disc%"
            .Item("TRD_DIS").DisplayIndex = 6
            .Item("TRD_DIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_DIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_DIS").DefaultCellStyle.Format = "###.##"
            .Item("TRD_DIS").ReadOnly = True
            ' The discount column ends up hidden whether or not Sysc.Discountinbilling is set.
            .Item("TRD_DIS").Visible = False
            If Not Sysc.Discountinbilling Then
                .Item("TRD_DIS").Visible = False
            End If

            .Item("TRD_TAX").Width = 80
            .Item("TRD_TAX").HeaderText = "Tax"
            .Item("TRD_TAX").Visible = True
            .Item("TRD_TAX").DisplayIndex = 7

            .Item("TRD_TAX").ReadOnly = True
            .Item("TRD_TAX").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_TAX").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' This overrides the Visible = True set a few lines above, so the tax column is always
            ' hidden.
            .Item("TRD_TAX").Visible = False


            .Item("TRD_TOT").Width = 100
            If m_Editrights = True Then .Item("TRD_TOT").Width = 79
            .Item("TRD_TOT").HeaderText = "Amount"
            .Item("TRD_TOT").DisplayIndex = 8
            .Item("TRD_TOT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_TOT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("TRD_TOT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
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
            .Item("TRD_STID").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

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

        ' Totals are recalculated on the empty table, with DgvItem.Tag still holding its previous
        ' value until the next line clears it.
        Call Calc_Total()
        ' SaveData sets Tag to "Y" before its own Calc_Total call. Tag is therefore "" after a
        ' reset and "Y" once a save has started.
        DgvItem.Tag = ""

    End Sub
    Private Sub ClearItems()
        LblPc.Text = ""
        LblStock.Text = ""
        TxtQty.Text = ""
    End Sub
    ''' <summary>
    ''' Marks the grid with Tag "Y", recalculates totals and then fills Billdata through Setdata.
    ''' When Setdata returns False, nothing further happens and Billdata may be partly unset.
    ''' </summary>
    Private Sub SaveData()

        DgvItem.Tag = "Y"
        Call Calc_Total()
        If Setdata() = False Then
            Exit Sub
        Else
        End If

    End Sub
    ''' <summary>
    ''' Returns False after showing a message when the counter check, a product lookup or a zero
    ''' rate fails. Otherwise it copies the on-screen totals into Billdata, adds the item, payment
    ''' and offer grids as XML, and returns True.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim OrdDetStr As New IO.StringWriter

        Dim PaydetStr As New IO.StringWriter
        Dim Paydata As New DataTable
        Dim OfferdetStr As New IO.StringWriter
        Dim Offer As New DataTable
        Dim I, J As Integer
        Dim TmpPc As String

        ' A counter id must be set only when Sysc.Couclose is 1. With any other setting, bills are
        ' built even when m_couid is 0.
        If Sysc.Couclose = 1 Then
            If m_couid = 0 Then
                MsgBox("Counter not opened")
                Return False
            End If
        End If
        ' Refresh is called before the rows are read, so the grid is redrawn before the check.
        DgvItem.Refresh()
        For I = 0 To DgvItem.Rows.Count - 1
            ' Rows with a blank product code are skipped. This covers empty or placeholder rows,
            ' which are neither looked up nor rate-checked.
            If Len(RnullS(DgvItem.Rows(I).Cells("TRD_PC").Value)) = 0 Then
            Else
                ' GetProMas fills the shared ProData for this code. Validation stops at the first
                ' failing row, so later rows are not reported.
                ProDataFn.GetProMas(Trim(RnullS(DgvItem.Rows(I).Cells("TRD_PC").Value)), ProData)

                If ProData.CPM_EXIST = False Then
                    MsgBox("Product Code Not found for product " & Trim(RnullS(DgvItem.Rows(I).Cells("pm_nm").Value)), MsgBoxStyle.OkOnly)
                    Return False
                End If

                If rnull(DgvItem.Rows(I).Cells("TRD_SRT").Value) = 0 Then
                    Setdata = False
                    ' DgvItem(2, I) reads column index 2, which is PM_NM because of the order
                    ' columns were added in ClearFlex.
                    MsgBox("Rate zero for product " & RnullS(DgvItem(2, I).Value), MsgBoxStyle.OkOnly)
                    Exit Function

                End If
            End If
        Next

        ' SpDt is taken back from the grid's DataSource, so the XML holds every row bound to the
        ' grid, including those skipped by the checks above.
        SpDt = DgvItem.DataSource
        ' DataTable.WriteXml fails when the table has no name, so each grid's table is named
        ' "Table" before it is serialised.
        SpDt.TableName = "Table"
        SpDt.WriteXml(OrdDetStr)


        Billdata.Billtype = Billtyp
        Billdata.Cuname = Cunm
        Billdata.Brcod = m_DefaultBranch
        ' Val reads the leading numeric part of each label and gives 0 for a blank one. For
        ' example, "125.50" gives 125.5.
        Billdata.Tdisamt = Val(Lbldis.Text)
        Billdata.Taxamt = Val(LblTax.Text)
        Billdata.Netamt = Val(Lblnet.Text)
        Billdata.Tot = Val(LblTot.Text)
        ' Balance and cash paid are each the sum of two separate on-screen fields.
        Billdata.Balancetopay = Val(LblBalancetopay.Text) + Val(LblBalancetopay2.Text)
        Billdata.CashPaid = Val(TxtCashPaid.Text) + Val(TxtCashPaid2.Text)
        Billdata.Sramt = Val(LblRtn.Text)
        Billdata.Redeemed = Val(Lblredeemed.Text)
        Billdata.Disvouamt = Val(LblDisvouamt.Text)
        ' The first four characters of the trimmed entry are dropped and up to ten are kept. For
        ' example, "ABCD12345" gives "12345", and an entry of four characters or fewer gives "".
        Billdata.DisVouNo = Trim(Mid(Trim(TxtDisvouno.Text), 5, 10))
        Billdata.RedeemNo = Trim(Mid(Trim(TxtRedeem.Text), 5, 10))
        Billdata.Srno = Trim(Mid(Trim(TxtCrno.Text), 5, 10))
        ' The credit amount adds the payment total, the redeemed amount and the discount voucher
        ' amount. For example, 100 + 20 + 30 gives 150.
        Billdata.Cramt = PayTot + Val(Lblredeemed.Text) + Val(LblDisvouamt.Text)

        Billdata.Crcode = Trim(TxtCrCode.Text)
        ' Billdata.CashPartPay is always set to 0 here.
        Billdata.CashPartPay = 0
        Billdata.Offerdis = Val(LblOfferAmt.Text)
        Billdata.Mob = Trim(TxtMobile.Text)
        Billdata.Orddet = OrdDetStr.ToString()

        ' The payment and offer grids must be bound to a DataTable. The casts on this line and on
        ' the offer line assume that.
        Paydata = DgvPay.DataSource
        Paydata.TableName = "Table"
        Paydata.WriteXml(PaydetStr)

        Billdata.Paydet = PaydetStr.ToString()

        Offer = DgvOffer.DataSource
        Offer.TableName = "Table"
        Offer.WriteXml(OfferdetStr)


        Billdata.Offerdet = OfferdetStr.ToString()
        Return True
    End Function
    Private Sub POS_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' The form is maximised again on every activation, not only the first, so it cannot stay
        ' restored.
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub POS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private Sub POS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape asks for confirmation with the second button, No, as the default, so pressing
        ' Enter in the prompt keeps the form open.
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + vbDefaultButton2 + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            Else
                Exit Sub

            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control except on buttons and grids, so those keep
            ' their own Enter handling.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")

        ElseIf e.KeyCode = Keys.F1 Then
            ' The payment shortcuts F1, F2 and F4 act only when the net amount label is non-zero,
            ' so an empty bill cannot be paid.
            If Val(Lblnet.Text) <> 0 Then
                BtnPayCash_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F2 Then
            If Val(Lblnet.Text) <> 0 Then
                BtnPayCard_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            If Val(Lblnet.Text) <> 0 Then
                BtnPayOther_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            ' F6 closes this form without the Escape confirmation and then shows the counter
            ' closing form.
            Me.Close()
            CounterClose.Show()

        Else
        End If

    End Sub
End Class
End Namespace
