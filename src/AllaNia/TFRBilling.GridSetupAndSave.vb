' Sets up the billing form's two bound grids, checks item codes and quantities as they are typed,
' packs the bill into Billdata and maps shortcut keys to the form's buttons. ClearHDFlex and
' ClearFlex each build a new all-string DataTable (Paydt, SpDt), bind it to DgvHd or DgvItem, and
' then style the columns the binding generated. DgvItem_CellValidating looks each typed code up
' through ProDataFn into the shared ProData, fills the row, and blocks quantities above stock when
' stock checking is on. SaveData flags the grid through its Tag, recomputes totals, then calls
' Setdata, which turns the item and pay tables into XML and copies the on-screen totals into
' Billdata.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Namespace allaNia
Partial Public Class TFRBilling
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Rebuilds the pay-detail grid from scratch. Any rows already in the old Paydt are dropped
    ''' because DgvHd is bound to the new table.
    ''' </summary>
    Private Sub ClearHDFlex()
        Paydt = New DataTable
        Paydt.Clear()
        Paydt.Columns.Add(New DataColumn("PAY_COD", Type.GetType("System.String")))
        Paydt.Columns.Add(New DataColumn("PAY_NM", Type.GetType("System.String")))
        Paydt.Columns.Add(New DataColumn("PAY_RATE", Type.GetType("System.String")))
        Paydt.Columns.Add(New DataColumn("PAY_QTY", Type.GetType("System.String")))
        Paydt.Columns.Add(New DataColumn("PAY_AMT", Type.GetType("System.String")))
        Paydt.Columns.Add(New DataColumn("PAY_CARDNO", Type.GetType("System.String")))
        ' Binding must come before the With block: the DataGridView generates one column per
        ' DataColumn, named after it, and the .Item lookups below only find columns that exist by
        ' then.
        DgvHd.DataSource = Paydt
        DgvHd.EnableHeadersVisualStyles = False
        DgvHd.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvHd.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvHd.Columns 'Initialise grid control
            .Item("PAY_COD").Width = 70
            .Item("PAY_COD").HeaderText = "Code"
            .Item("PAY_COD").DisplayIndex = 0
            .Item("PAY_cod").ReadOnly = True
            .Item("PAY_NM").Width = 150
            .Item("PAY_NM").HeaderText = "Description"
            .Item("PAY_NM").DisplayIndex = 1
            .Item("PAY_NM").ReadOnly = True
            .Item("PAY_RATE").Width = 75
            .Item("PAY_RATE").HeaderText = "Rate"
            .Item("PAY_RATE").DisplayIndex = 2
            .Item("PAY_RATE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' LTrim strips the leading space that Str puts before a positive number, so m_IDecpos
            ' = 2 gives "N2" rather than "N 2".
            .Item("PAY_RATE").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            .Item("PAY_QTY").Width = 45
            .Item("PAY_QTY").HeaderText = "Nos"
            .Item("PAY_QTY").DisplayIndex = 3
            .Item("PAY_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("PAY_QTY").DefaultCellStyle.Format = "N0"
            .Item("PAY_QTY").ReadOnly = True
            .Item("PAY_AMT").Width = 90
            .Item("PAY_AMT").HeaderText = "Amount"
            .Item("PAY_AMT").DisplayIndex = 4
            .Item("PAY_AMT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("PAY_AMT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            .Item("PAY_AMT").ReadOnly = True
            ' PAY_CARDNO stays in the table, so it is still written out with the row data, but it
            ' is never shown.
            .Item("PAY_CARDNO").Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the item grid with a new, empty SpDt, styles its columns and recalculates totals.
    ''' Later code reads cells by position, and that position follows the order the DataColumns are
    ''' added here (1 TRD_PC, 3 TRD_QTY, 4 TRD_FRQ, 10 TRD_UN, 11 TRD_STID), not DisplayIndex.
    ''' </summary>
    Private Sub ClearFlex()
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("TRD_SNO", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_PC", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("PM_NM", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_QTY", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_FRQ", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_SRT", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_MRP", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_DIS", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_TAX", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_TOT", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_UN", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_STID", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_INV", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_DISAMT", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_TAXAMT", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_DEPT", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_NRT", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_DES", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_OCOD", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_CESS", Type.GetType("System.String")))
        SpDt.Columns.Add(New DataColumn("TRD_CESS2", Type.GetType("System.String")))
        DgvItem.DataSource = SpDt
        DgvItem.EnableHeadersVisualStyles = False
        DgvItem.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        Dim column As DataGridViewColumn

        ' With sorting turned off, rows keep the order they were entered in. That order is what
        ' GetDetails and the validation handler index by.
        For Each column In DgvItem.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        With DgvItem.Columns 'Initialise grid control
            .Item("TRD_SNO").Width = 43
            .Item("TRD_SNO").HeaderText = "Sn"
            .Item("TRD_SNO").DisplayIndex = 0
            .Item("TRD_SNO").ReadOnly = True
            .Item("TRD_PC").Width = 125
            .Item("TRD_PC").HeaderText = "Code"
            .Item("TRD_PC").DisplayIndex = 1
            .Item("PM_NM").Width = 300
            .Item("PM_NM").HeaderText = "Product"
            .Item("PM_NM").ReadOnly = True
            .Item("PM_NM").DisplayIndex = 2
            .Item("TRD_QTY").Width = 70
            .Item("TRD_QTY").HeaderText = "Qty"
            .Item("TRD_QTY").DisplayIndex = 3
            .Item("TRD_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' With m_Iqtypos = 3 this builds "N03", which .NET reads as N format with precision 3.
            ' With 0 it builds "N00", the same as "N0".
            .Item("TRD_QTY").DefaultCellStyle.Format = "N0" & LTrim(Str(m_Iqtypos))
            .Item("TRD_FRQ").Width = 60
            .Item("TRD_FRQ").HeaderText = "Free"
            .Item("TRD_FRQ").DisplayIndex = 4
            .Item("TRD_FRQ").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_FRQ").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("TRD_FRQ").DefaultCellStyle.Format = "N0" & LTrim(Str(m_Iqtypos))
            ' The Free column, like Dis% below, is hidden unless the matching Sysc switch is on.
            ' Its data still exists and can still be validated.
            If Sysc.FreeinBilling = False Then
                .Item("TRD_FRQ").Visible = False
            End If
            .Item("TRD_SRT").Width = 79
            .Item("TRD_SRT").HeaderText = "Rate"
            .Item("TRD_SRT").DisplayIndex = 5
            .Item("TRD_SRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_SRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("TRD_SRT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

            ' Set to 17, the same value this block gives TRD_DES as its DisplayIndex.
            Lastcol = 17
            .Item("TRD_MRP").Width = 79
            .Item("TRD_MRP").HeaderText = "M.R.P"
            .Item("TRD_MRP").DisplayIndex = 6
            .Item("TRD_MRP").Visible = False
            .Item("TRD_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("TRD_MRP").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            .Item("TRD_DIS").Width = 60
            .Item("TRD_DIS").HeaderText = "Dis%"
            .Item("TRD_DIS").DisplayIndex = 7
            .Item("TRD_DIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_DIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_DIS").DefaultCellStyle.Format = "###.##"
            If Sysc.Discountinbilling = False Then
                .Item("TRD_DIS").Visible = False
            End If
            .Item("TRD_TAX").Width = 60
            .Item("TRD_TAX").HeaderText = "Tax"
            .Item("TRD_TAX").Visible = True
            .Item("TRD_TAX").DisplayIndex = 8
            .Item("TRD_TAX").ReadOnly = True
            .Item("TRD_TAX").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_TAX").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_TOT").Width = 100
            .Item("TRD_TOT").HeaderText = "Amount"
            .Item("TRD_TOT").DisplayIndex = 9
            .Item("TRD_TOT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_TOT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("TRD_TOT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            .Item("TRD_TOT").ReadOnly = True
            .Item("TRD_UN").Width = 55
            .Item("TRD_UN").HeaderText = "UN"
            .Item("TRD_UN").DisplayIndex = 10
            .Item("TRD_UN").DefaultCellStyle.Format = "N0"
            .Item("TRD_UN").Visible = False
            .Item("TRD_STID").Width = 85
            .Item("TRD_STID").HeaderText = "STID"
            .Item("TRD_STID").DisplayIndex = 11
            .Item("TRD_STID").Visible = False
            .Item("TRD_STID").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("TRD_INV").DisplayIndex = 12
            .Item("TRD_INV").Visible = False
            .Item("TRD_DISAMT").DisplayIndex = 13
            .Item("TRD_DISAMT").Visible = False
            .Item("TRD_TAXAMT").DisplayIndex = 14
            .Item("TRD_TAXAMT").Visible = False
            .Item("TRD_DEPT").DisplayIndex = 15
            .Item("TRD_DEPT").Visible = False
            .Item("TRD_NRT").Visible = False
            .Item("TRD_DES").Width = 300
            .Item("TRD_DES").HeaderText = "Description"
            .Item("TRD_DES").DisplayIndex = 17
            .Item("TRD_OCOD").Visible = False
            .Item("TRD_CESS").Visible = False
            .Item("TRD_CESS2").Visible = False

        End With
        ' Runs once the new empty table is bound, so the totals show a cleared bill. The Tag is
        ' then set to "", whereas SaveData sets it to "Y" before its own Calc_Total call.
        Calc_Total()
        DgvItem.Tag = ""
    End Sub
    ''' <summary>
    ''' Clears only the single-item entry fields. The grid and the bill totals are left as they are.
    ''' </summary>
    Private Sub ClearItems()
        TxtPc.Text = ""
        lblpc.Text = ""
        LblStock.Text = ""
        TxtQty.Text = ""
        TxtDes.Text = ""
    End Sub
    ''' <summary>
    ''' Marks DgvItem.Tag as "Y" before recalculating, so Calc_Total runs with the save flag set.
    ''' Billdata is then filled from the refreshed labels.
    ''' </summary>
    Private Sub SaveData()
        DgvItem.Tag = "Y"
        Calc_Total()
        If Setdata() = True Then
        End If
    End Sub
    ''' <summary>
    ''' Builds Billdata from the current grids and labels. Each amount comes from Val on label text,
    ''' so an empty or non-numeric label becomes 0. The function returns True on every path that
    ''' finishes.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim oxml As New IO.StringWriter, Ox As IO.StringWriter, odt As DataTable
        odt = New DataTable : Ox = New IO.StringWriter
        SpDt = DgvItem.DataSource
        ' DataTable.WriteXml throws when the table has no name, so both tables are renamed "Table"
        ' before they are written.
        SpDt.TableName = "Table"
        SpDt.WriteXml(oxml)
        Billdata.Offerdis = Val(lblOffer.Text)
        Billdata.Billtype = CmbType.SelectedIndex
        Billdata.Rc = Trim(TxtRc.Text)
        Billdata.Cuname = Cunm
        Billdata.Brcod = txtBranch.Text
        Billdata.Tdisamt = Val(LblDis.Text)
        Billdata.Taxamt = Val(LblTax.Text)
        Billdata.Netamt = Val(LblNet.Text)
        Billdata.Cess = TCess
        Billdata.Cess2 = Tcess2
        Billdata.Ftyp = Cusdata.Adftyp
        Billdata.Tot = Val(LblTot.Text)
        Billdata.Balancetopay = Val(LblBalancetopay.Text)
        Billdata.CashPaid = Val(TxtCashPaid.Text)
        Billdata.Sramt = Val(LblRtn.Text)
        Billdata.Redeemed = Val(Lblredeemed.Text)
        ' Skips the first four characters of the trimmed entry and keeps up to the next ten, so
        ' "SR0012345" stores "12345".
        Billdata.RedeemNo = Trim(Mid(Trim(TxtRedeem.Text), 5, 10))
        Billdata.Srno = Trim(Mid(Trim(TxtCrno.Text), 5, 10))
        ' The credit amount adds the redeemed value to PayTot, so points redeemed on this bill
        ' count alongside card payments.
        Billdata.Cramt = PayTot + Val(Lblredeemed.Text)
        Billdata.Crcode = Trim(TxtCrCode.Text)
        Billdata.CashPartPay = Val(TxtCashPartpay.Text)
        Billdata.Mob = Trim(TxtMob.Text)
        Billdata.Orddet = oxml.ToString()
        Billdata.Ship1 = Trim(TxtShip1.Text)
        Billdata.Ship2 = Trim(TxtShip2.Text)
        Billdata.Ship3 = Trim(TxtShip3.Text)
        Billdata.Ship4 = Trim(TxtShip4.Text)
        Billdata.RateType = CmbRtyp.SelectedIndex
        'Paydet table
        odt = DgvPay.DataSource
        ' Whatever DgvPay is bound to is treated as a DataTable and written to XML the same way as
        ' the items, giving Billdata.Paydet.
        odt.TableName = "Table"
        odt.WriteXml(Ox)
        Billdata.Paydet = Ox.ToString
        Return True
    End Function
    ''' <summary>
    ''' Resets the payment, return, redeem, shipping and total fields for a new bill, and sets both
    ''' combo boxes back to their first entry.
    ''' </summary>
    Private Sub ClearAll()
        CmbRtyp.SelectedIndex = 0
        ChangedRate = 0
        Hfil = ""
        ICardno = ""
        TxtRate.Text = ""
        TxtShip1.Text = ""
        TxtShip2.Text = ""
        TxtShip3.Text = ""
        TxtShip4.Text = ""
        TxtRate.TabStop = False
        FraSr.Visible = False
        FraRedeem.Visible = False
        LblRtn.Text = ""
        Lblredeemed.Text = ""
        TxtCrno.Text = ""
        TxtRedeem.Text = ""
        LblDnet.Text = ""
        LblTax.Text = ""
        LblColtot.Text = ""
        LblDis.Text = ""
        LblNet.Text = ""
        LblTot.Text = ""
        LblPoint.Text = ""
        TxtMob.Text = ""
        LblBalancetopay.Text = ""
        TxtCashPaid.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtCashPartpay.Text = ""
        TxtCoCashPer.Text = ""
        TxtCrCode.Text = ""
        TxtCashPartpay.Text = ""
        TxtCoCashPer.Text = ""
        TxtRate.Text = ""
        LblCrcode.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        CmbType.SelectedIndex = 0

        ' Rebinds DgvItem to the current SpDt. No rows are removed here; ClearFlex is the method
        ' that swaps in an empty table.
        DgvItem.DataSource = SpDt
    End Sub

    Private Sub DgvItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellDoubleClick
    End Sub
    ''' <summary>
    ''' Loads row Slno back into the entry fields for editing. Column 1 gives the code, 10 the unit
    ''' and 13 the value kept in PackId. TxtPc.Tag "Y" and Proediting mark that an existing row is
    ''' being edited.
    ''' </summary>
    Private Sub GetDetails(ByVal Slno As Integer)
        TxtPc.Text = Trim(RnullS(DgvItem.Item(1, Slno).Value))
        PmUn = rnull(DgvItem.Item(10, Slno).Value)
        PackId = rnull(DgvItem.Item(13, Slno).Value)
        TxtPc.Tag = "Y"
        ProDataFn.GetProMas(TxtPc.Text, ProData)
        Proediting = True
        ' ScatterItemdetails runs only when the product master lookup finds the code. Otherwise
        ' only the raw cell values stay loaded.
        If ProData.CPM_EXIST = True Then ScatterItemdetails()
    End Sub
    ''' <summary>
    ''' Clears any error icon and message whenever the user leaves a cell. An exception here is
    ''' ignored.
    ''' </summary>
    Private Sub DgvItem_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvItem.CellLeave
        Try
            ErrMsg.SetError(LblError, "")
            LblError.Text = ""
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Checks item-grid edits before they are committed. Column 1 is the product code; columns 3
    ''' and 4 are quantity and free quantity. Setting e.Cancel keeps the user in the cell. Any
    ''' exception is swallowed, and the edit is then accepted.
    ''' </summary>
    Private Sub DgvItem_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvItem.CellValidating
        Try
            If e.ColumnIndex = 1 Then
                ' An empty code passes validation without a lookup, so blank rows can be left.
                If Len(Trim(e.FormattedValue)) = 0 Then Exit Sub
                ' The typed text is first resolved through GetBarcode for the current stock id and
                ' branch. The result is then looked up in the product master.
                TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(e.FormattedValue)), Stid, Trim(txtBranch.Text), "")
                ProDataFn.GetProMas(TxtPc.Text, ProData)
                ' For an unknown code, the text is put into LblError and passed to
                ' m_srchpromasBILL. Whatever the label holds afterwards is written into the cell.
                If ProData.CPM_EXIST = False Then
                    If Len(Trim(e.FormattedValue)) <> 0 Then
                        LblError.Text = e.FormattedValue
                        m_srchpromasBILL(LblError)


                        ' Writes to the current row, not e.RowIndex. RefreshEdit then shows the
                        ' new value in the open editor.
                        DgvItem.Item(1, DgvItem.CurrentRow.Index).Value = LblError.Text
                        DgvItem.RefreshEdit()

                        ' Sends Enter only when the search left a code in the label. The edit is
                        ' still cancelled, so the new value is validated on that Enter.
                        If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                        LblError.Text = ""
                        e.Cancel = True
                    End If
                Else
                    DgvItem.Item(1, e.RowIndex).Value = TxtPc.Text
                    DgvItem.RefreshEdit()
                    DgvItem.Item(2, e.RowIndex).Value = ProData.CPM_NM
                    ' TRD_OCOD keeps the raw text last accepted for this row. Rate, tax and MRP
                    ' are reset only when that text changes, so confirming the same code again
                    ' keeps a rate the user has edited.
                    If Trim(RnullS(DgvItem.Rows(e.RowIndex).Cells("TRD_OCOD").Value)) <> Trim(RnullS(e.FormattedValue)) Then
                        If CmbRtyp.SelectedIndex = 0 Then
                            DgvItem.Rows(e.RowIndex).Cells("TRD_SRT").Value = TransformN(rnull(ProData.CPM_NRT), 9, m_IDecpos, True, "")
                        ElseIf CmbRtyp.SelectedIndex = 1 Then
                            DgvItem.Rows(e.RowIndex).Cells("TRD_SRT").Value = TransformN(rnull(ProData.CPM_NRT), 9, m_IDecpos, True, "")
                        Else
                            DgvItem.Rows(e.RowIndex).Cells("TRD_SRT").Value = TransformN(rnull(ProData.CPM_NRT), 9, m_IDecpos, True, "")
                        End If
                        DgvItem.Rows(e.RowIndex).Cells("TRD_TAX").Value = 0
                        DgvItem.Rows(e.RowIndex).Cells("TRD_MRP").Value = TransformN(rnull(ProData.CPM_MRP), 9, m_IDecpos, True, "")
                    End If
                    ' Remembers the raw entry after every successful lookup, and tags the row with
                    ' the current Stid. Both cess values are zeroed for the new product.
                    DgvItem.Rows(e.RowIndex).Cells("TRD_OCOD").Value = Trim(RnullS(e.FormattedValue))

                    DgvItem.Rows(e.RowIndex).Cells("TRD_STID").Value = Stid

                    DgvItem.Rows(e.RowIndex).Cells("TRD_CESS").Value = 0
                    DgvItem.Rows(e.RowIndex).Cells("TRD_CESS2").Value = 0
                    ' Shows stock for the product just found and makes the stock panel visible.
                    Showstock(1, 0)
                    FraStock.Visible = True
                End If
                Exit Sub
            ElseIf e.ColumnIndex = 3 Or e.ColumnIndex = 4 Then
                If m_Stockcheck = "Y" Then
                    TxtPc.Text = RnullS(DgvItem.Item(1, e.RowIndex).Value)
                    ProDataFn.GetProMas(TxtPc.Text, ProData)
                    If ProData.CPM_EXIST = True Then
                        lblpc.Text = ProData.CPM_NM
                        Stid = rnull(DgvItem.Item(11, e.RowIndex).Value)
                        Qty = rnull(e.FormattedValue)
                        ' Only products whose CPm_Inv is 0 are checked. Showstock runs first, and
                        ' its TUstock result is compared with the typed quantity: 5 against a
                        ' stock of 3 shows "No stock" and keeps the cell open.
                        If ProData.CPm_Inv = 0 Then
                            Showstock(1, Stid)
                            If Qty > TUstock Then
                                MsgBox("No stock")
                                e.Cancel = True
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Every time the form gets focus it is put back to its normal size, so it cannot stay
    ''' minimized or maximized.
    ''' </summary>
    Private Sub Billing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Normal
    End Sub
    Private Sub Billing_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.CursorChanged
    End Sub
    ''' <summary>
    ''' Asks before closing. Answering No cancels the close, re-enables the three entry areas and
    ''' hides the cash panel.
    ''' </summary>
    Private Sub SpRct_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' Mid pads or cuts each text to exactly 20 characters. "       COUNTER" is 14
            ' characters, so six spaces are added, giving two fixed 20-character halves for the
            ' pole display.
            PoleDisplay(Mid("       COUNTER" & StrDup(20, " "), 1, 20) & Mid("       CLOSED" & StrDup(20, " "), 1, 20), 0)
            ' Automatic validation is turned off, so an open grid cell that fails CellValidating
            ' cannot block the close.
            Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Else
            AltTop.Enabled = True
            AltGrid.Enabled = True
            Altbot.Enabled = True
            AltCash.Visible = False
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Form-wide shortcut keys: Esc closes, Enter acts as Tab, and the function keys run the
    ''' matching button handlers.
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter is left alone on buttons and grids, so a button can be pressed and a grid can
            ' handle its own Enter.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            System.Windows.Forms.SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F1 Then
            ' F1 prints only when the net amount is not zero, so an empty bill cannot be printed.
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F2 Then
            If AltCash.Visible = True Then
                BtnCashOk_Click(Me, e)
            Else
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 clears only the item grid and the totals that depend on it. Customer and payment
            ' fields stay as they are.
            If MsgBox("Do You Want to Clear", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ClearFlex()
            End If
            Exit Sub
        ElseIf e.KeyCode = Keys.F4 Then
            Btnsave_Click(Me, e)
        ElseIf e.KeyCode = Keys.F9 Then
            CmdCust_Click(Me, e)
        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.F10 Then
            If AltCash.Visible = True Then
                BtnRedeem_Click(Me, e)
                TxtRedeem.Focus()
            Else
            End If
        ElseIf e.KeyCode = Keys.F10 Then
            If AltCash.Visible = True Then
                CmdSr_Click(Me, e)
                TxtCrno.Focus()
            Else
            End If
        ElseIf e.KeyCode = Keys.F11 Then
            CmdSrpay_Click(Me, e)
        ElseIf e.KeyCode = Keys.F6 Then
            BtnUpdate_Click(Me, e)
        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.F12 Then
            Application.DoEvents()
            BtnHd_Click(Me, e)
            TxtHdBillno.Focus()
            Exit Sub
        ElseIf e.KeyCode = Keys.F7 Then
            If AltTop.Visible = True And TxtPc.Enabled = True Then TxtPc.Focus()
        ElseIf e.KeyData = (Keys.Alt Or Keys.C) Then
            Btnsave_Click(Me, e)
        End If
    End Sub
    Private Sub QtyPlus()
    End Sub
    Private Sub QtyMinus()
    End Sub


    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub
End Class
End Namespace
