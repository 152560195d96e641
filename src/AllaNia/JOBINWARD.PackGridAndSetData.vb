' Lays out an item grid for job inward entries, fills it from a loaded record, and packs it back
' into XML for saving. Scatter copies the header fields from RctData into the form when Editing is
' set, rebuilds the grid through ClearFlex, then adds one grid row for each row of Dt and
' recalculates totals. SaveData recalculates and calls Setdata, which turns each grid row that has
' a code into a row of SpDt and stores it as XML in RctData.Tdet before the insert. Packdisplay
' looks up the product code in the current grid row and either writes unit values into the grid or
' shows a packing table in DgvPack. ClearAll resets the header and fetches the next voucher number
' for the branch.
Namespace allaNia
Partial Public Class JOBINWARD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Item grid; column 1 holds the product code that Packdisplay and Setdata key on.
    ''' </summary>
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

    ''' <summary>
    ''' Uses the code in column 1 of the current grid row to show either direct unit values or a
    ''' table of pack sizes with prices scaled to each size.
    ''' </summary>
    Private Sub Packdisplay()

        ' On Error Resume Next
        Dim pkdata As New DataTable
        pkdata = New DataTable
        ' Fills ProData with the product master record for the trimmed code; CPM_EXIST tells
        ' whether one was found.
        Call ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST Then
            ' With no alternate pack quantities, the unit, packing and purchase rate go straight
            ' into the current row and totals are recalculated.
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 37) = ProData.CPM_UN
                KtFlex1.TextMatrix(KtFlex1.Row, 5) = ProData.CPM_UNP
                KtFlex1.TextMatrix(KtFlex1.Row, 10) = ProData.CPM_PRT
                Call Calc_Total()
            Else
                DgvPack.Visible = True

                pkdata.Clear()
                pkdata.Columns.Add(New DataColumn("p_qty", GetType(String)))
                pkdata.Columns.Add(New DataColumn("p_pac", GetType(String)))
                pkdata.Columns.Add(New DataColumn("P_prt", GetType(String)))
                pkdata.Columns.Add(New DataColumn("p_mrp", GetType(String)))
                ' First table row is the base unit: its quantity, packing label, purchase rate and
                ' MRP, with rates shown to m_IDecpos decimals.
                pkdata.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0, True, ""), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_PRT), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True, ""))
                'mrp
                If rnull(ProData.CPM_Q1) <> 0 Then
                    ' Pack rates scale the unit rates by Q1/UN, for example PRT 12, UN 1 and Q1 10
                    ' give 120; a zero UN is replaced by 1 to avoid dividing by zero.
                    pkdata.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0, True, ""), RnullS(ProData.CPM_P1), TransformN(((rnull(ProData.CPM_PRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN))), 9, m_IDecpos, True, ""), TransformN(((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN))), 9, m_IDecpos, True, ""))
                End If
                If rnull(ProData.CPM_Q2) <> 0 Then
                    pkdata.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0, True, ""), RnullS(ProData.CPM_P2), TransformN(((rnull(ProData.CPM_PRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN))), 9, m_IDecpos, True, ""), TransformN(((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN))), 9, m_IDecpos, True, ""))
                End If
                ' Binding creates the grid columns from pkdata's column names, which the lookups
                ' below address by name.
                DgvPack.DataSource = pkdata
                DgvPack.EnableHeadersVisualStyles = False
                DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

                With DgvPack.Columns
                    .Item("p_qty").Width = 50
                    .Item("p_qty").HeaderText = "Qty"
                    .Item("p_qty").DisplayIndex = 0 : .Item("p_qty").ReadOnly = True
                    .Item("p_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("p_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_qty").DefaultCellStyle.Format = "N0"
                    .Item("p_pac").Width = 50
                    .Item("p_pac").HeaderText = "Packing" : .Item("p_pac").DisplayIndex = 1 : .Item("p_pac").ReadOnly = True
                    .Item("p_prt").Width = 85
                    .Item("p_prt").HeaderText = "Buy.Rate" : .Item("p_prt").ReadOnly = True : .Item("p_prt").DisplayIndex = 2
                    .Item("p_prt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("p_prt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    ' Str puts a leading space before a positive number and LTrim removes it, so
                    ' m_IDecpos of 2 gives the format "N2".
                    .Item("p_prt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    .Item("p_mrp").Width = 85
                    .Item("p_mrp").HeaderText = "M.R.P" : .Item("p_mrp").ReadOnly = True : .Item("p_mrp").DisplayIndex = 3
                    .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_mrp").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                End With
            End If
        End If
    End Sub


    ''' <summary>
    ''' Resets the grid to one header row and one blank entry row across nine columns; any error
    ''' here is ignored.
    ''' </summary>
    Private Sub ClearFlex()
        Try
            KtFlex1.CellFontSize = 9

            KtFlex1.BackColorFixed = &HAC7A3E
            ' Rows go to zero and are cleared before being rebuilt, with the header row fixed
            ' again afterwards.
            KtFlex1.FixedRows = 0
            KtFlex1.Rows = 0
            KtFlex1.Clear()
            KtFlex1.Rows = 2
            KtFlex1.FixedRows = 1
            KtFlex1.Cols = 9
            KtFlex1.ColWidth(0) = 500
            KtFlex1.ColWidth(1) = 1500
            KtFlex1.ColWidth(2) = 5300
            KtFlex1.ColWidth(3) = 1500
            KtFlex1.ColWidth(4) = 1200
            KtFlex1.ColWidth(5) = 1500
            ' Zero widths hide the PMID and OLD CODE columns while keeping their values.
            KtFlex1.ColWidth(6) = 0
            KtFlex1.ColWidth(7) = 0
            KtFlex1.ColWidth(8) = 1500
            KtFlex1.TextMatrix(0, 0) = "Sn"
            KtFlex1.TextMatrix(0, 1) = "Code"
            KtFlex1.TextMatrix(0, 2) = "Product"
            KtFlex1.TextMatrix(0, 3) = "Qty"
            KtFlex1.TextMatrix(0, 4) = "Rate"
            KtFlex1.TextMatrix(0, 5) = "Amount"
            KtFlex1.TextMatrix(0, 6) = "PMID"
            KtFlex1.TextMatrix(0, 7) = "OLD CODE"
            KtFlex1.TextMatrix(0, 8) = "Purity"


            KtFlex1.ColAlignment(1) = 0
            KtFlex1.ColAlignment(6) = 0
            KtFlex1.ValidChar = Valid_string
            ' Lists columns 0, 2 and 5, which are the Sn, Product and Amount columns.
            KtFlex1.SkipCol = "00,02,05"
            KtFlex1.Refresh()
            KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
            ' Quantity shows m_Iqtypos decimals and rate shows m_IDecpos decimals.
            KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            KtFlex1.ColFormat(4, Flexsg.sgFormat.Numeric, 7, m_IDecpos)
            KtFlex1.Row = 1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Header fields are loaded only when Editing is set; the grid is always rebuilt from Dt.
    ''' </summary>
    Private Sub Scatter()

        Try
            Dim rProduct As DataRow
            With RctData
                If Editing Then
                    DtpBdt.Value = .Trhbilldt
                    txtSupCode.Text = .Trhsucod
                    ' The supplier lookup gives the account id that is kept in the code box's Tag.
                    Call AcdataFn.GetAcmas(txtSupCode.Text, Acdata, DbService1)
                    txtSupCode.Tag = Acdata.Acid
                    txtBranch.Text = .Trhbc
                    txtBillNo.Text = .Trhbillno
                    LblBranch.Text = RctData.TrhBrnm
                    lblSuplier.Text = RctData.TrhSupnm
                    ' The branch lookup supplies the account code and id kept in the two Tag
                    ' properties.
                    Call BrdataFn.GetBrmas(txtBranch.Text, Brdata, DbService1)
                    LblBranch.Tag = Brdata.BrAcCode
                    txtBranch.Tag = Brdata.Brid
                End If
            End With
            Call ClearFlex()
            ' Each record fills the last grid row and then adds one more, so a blank row always
            ' follows the data.
            For Each rProduct In Dt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(rProduct.Item("JD_SNO"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(rProduct.Item("JD_PMCOD"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(rProduct.Item("PM_NM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = TransformN(rnull(rProduct.Item("JD_QTY")), 10, m_Iqtypos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Trim(TransformN(rnull(rProduct.Item("JD_RATE")), 12, m_IDecpos, True, ""))
                ' Amount is quantity times rate, for example 2.5 times 40 gives 100, formatted
                ' with the quantity decimal count.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(TransformN(rnull(rProduct.Item("JD_QTY")) * rnull(rProduct.Item("JD_RATE")), 12, m_Iqtypos, True, ""))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = rnull(rProduct.Item("JD_PMID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = rnull(rProduct.Item("JD_PURITY"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Call Calc_Total()
            ' Cleared after loading, while SaveData sets it to "Y" before its own total.
            KtFlex1.Tag = ""
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub
    Private Sub ClearItems()
        ' On Error Resume Next
    End Sub
    ''' <summary>
    ''' The insert runs only when Setdata returns True; errors from either step are reported as a
    ''' message.
    ''' </summary>
    Private Sub SaveData()
        Try
            KtFlex1.Tag = "Y"
            Call Calc_Total()
            If Setdata() Then
                Call RctdataFn.InsertJobinward(RctData)
            End If

        Catch ex As Exception
            MsgBox("Savedata " & Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the detail XML and header values in RctData; it returns True only when every step
    ''' finishes, since an exception leaves the default False.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim sw2, stringWriter2 As IO.StringWriter
        Try
            stringWriter2 = New System.IO.StringWriter()
            sw2 = New System.IO.StringWriter()
            ' Rebuilt on each call, so earlier saves leave no rows behind; every column holds
            ' text.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("JD_SNO", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JD_PMCOD", GetType(String)))
            SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JD_QTY", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JD_RATE", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JD_TOT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JD_PMID", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JD_PURITY", GetType(String)))

            ' Starts at 1 to skip the header and drops rows with a blank code, such as the
            ' trailing empty row.
            For ii As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(ii, 1)))) <> 0 Then
                    ' The serial comes from the grid row index, so if rows 1 and 3 have codes they
                    ' are saved as 1 and 3.
                    SpDt.Rows.Add(ii, RnullS(KtFlex1.TextMatrix(ii, 1)), RnullS(KtFlex1.TextMatrix(ii, 2)), rnull(KtFlex1.TextMatrix(ii, 3)), rnull(KtFlex1.TextMatrix(ii, 4)), rnull(KtFlex1.TextMatrix(ii, 5)), rnull(KtFlex1.TextMatrix(ii, 6)), rnull(KtFlex1.TextMatrix(ii, 8)))
                End If
            Next
            ' The table name becomes the element name of each row in the written XML.
            SpDt.TableName = "Table"
            SpDt.WriteXml(stringWriter2)
            With RctData
                .Trhbilldt = DtpBdt.Value
                .Trhsucod = txtSupCode.Text
                .Trhbc = txtBranch.Text
                .Trhbillno = txtBillNo.Text
                .Trhvn = txtVouNo.Text
                .Tdet = stringWriter2.ToString
                .TrhFri = 0
                ' Val gives 0 for an empty label, so a blank total is saved as zero.
                .TrhTot = Val(LblTot.Text)
            End With
            Setdata = True
        Catch ex As Exception
            MsgBox("Setdata " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Resets the header fields but keeps the branch, whose code is used to get the next voucher
    ''' number.
    ''' </summary>
    Private Sub ClearAll()
        ' On Error Resume Next
        LblTin.Text = ""
        Nogroup = False
        NewProd = False
        DtpBdt.Value = Now
        txtSupCode.Text = ""
        txtBillNo.Text = ""
        lblSuplier.Text = ""
        LblTot.Text = ""
        LblQty.Text = ""
        txtVouNo.Text = RctdataFn.GetJobInwardVouno(Trim(txtBranch.Text))
    End Sub
    Private Sub MarCheck()
        ' On Error Resume Next
        Dim mar1, mar2 As Double
        ' Purchase rate as a percentage of MRP, for example 80 over 100 gives 80; an MRP of zero
        ' or less is replaced by 1.
        mar1 = (rnull(ProData.CPM_PRT) / IIf(rnull(ProData.CPM_SRT) > 0, rnull(ProData.CPM_SRT), 1)) * 100
        ' With mar2 left at its default of zero, the test reduces to mar1 being positive.
        If mar1 <> mar2 And mar1 > 0 Then
            MessageBox.Show("Check Margin Changed ")
        End If
    End Sub
    ''' <summary>
    ''' Each time the voucher box gains focus the header is cleared and a new number fetched.
    ''' </summary>
    Private Sub txtVouNo_GotFocus(sender As Object, e As EventArgs) Handles txtVouNo.GotFocus
        ' On Error Resume Next
        Call ClearAll()
        Call ClearItems()
        ' Val returns 0 for empty or non-numeric text, in which case the number starts at 1.
        If Val(txtVouNo.Text) = 0 Then
            txtVouNo.Text = 1

        End If
    End Sub
End Class
End Namespace
