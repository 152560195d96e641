' Runs the item grid (KtFlex1) of the RFP entry form and turns its rows into the XML strings
' stored on Billdata. The grid's key handler and KtValidate handle entry: F2 pastes or replays
' cell text, F3 and failed validation open the search, Delete removes rows, F5 shows past rates
' and F8 shows stock. Validation copies product data into many hidden columns that ClearFlex lays
' out and SetGrid later reads back by column number. SaveData recalculates totals and calls
' Setdata, which reads the totals back from labels. The shared table Dt is filled by
' Get_RateDetails and is also written by Setdata as the payment detail.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Namespace allaNia
Partial Public Class RFP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each key runs one branch. Most branches work on the current Row and Col, and several end by
    ''' calling KtFlex1_KtValidate or Calc_Total so that the row and totals stay in step.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim RN As Double
        Dim II As String
        Dim I As Integer
        ' The row is saved before any change because the Delete branch may move Row to a spare row
        ' before calling RemoveItem.
        RN = KtFlex1.Row
        If e.keyCode = System.Windows.Forms.Keys.Alt And e.keyCode = System.Windows.Forms.Keys.F1 Then

            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, Nothing)
                Exit Sub
            End If

        End If
        ' F2 loads the cell into the edit buffer. An empty cell takes the clipboard text and
        ' validates it. A filled cell is typed back one character at a time through SendKeys.
        If e.keyCode = System.Windows.Forms.Keys.F2 Then
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            II = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            If Trim(II) = "" Then
                ' CR and LF are removed in two passes so that text copied from a multi-line source
                ' becomes a single line.
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText, Chr(13), ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, Chr(10), ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
            Else
                ' SendKeys treats % as the Alt modifier, so it is spelled out first. For example,
                ' "5%" is sent as the characters of "5 PERCENT".
                II = Replace(II, "%", " PERCENT")

                For I = 1 To Len(II)
                    Try
                        SendKeys.Send(SendKeysChar(Mid(II, I, 1)))
                    Catch ex As Exception
                        SendKeys.Send("-")
                    End Try
                Next
            End If
            KtFlex1.Focus()
        ElseIf e.keyCode = System.Windows.Forms.Keys.Delete Then
            If MsgBox("Delete Row", MsgBoxStyle.OkCancel + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                ' With Rows = 2 there is only the header and one data row. A spare row is added
                ' and selected so that removing the row still leaves a blank row: Rows 2 becomes
                ' 3, Row becomes 2, RemoveItem(1) brings Rows back to 2.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                    KtFlex1.Row = KtFlex1.Rows - 1
                End If
                KtFlex1.RemoveItem((RN))
                ' After removal, a grid with a single data row sends the cursor to row 1, column
                ' 1. Otherwise the cursor moves down when a row exists below it. Row 0 is the
                ' header, so it is never left selected.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Col = 2
                    KtFlex1.Col = 1
                    KtFlex1.Row = 1
                ElseIf KtFlex1.Rows > KtFlex1.Row + 1 Then
                    KtFlex1.Row = KtFlex1.Row + 1
                End If
                If KtFlex1.Row = 0 Then KtFlex1.Row = 1
                Calc_Total()
            End If
        ElseIf e.keyCode = System.Windows.Forms.Keys.F5 Then
            ' Column 23 holds the PMID set by validation, so rate history opens only for a
            ' validated row.
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)) <> 0 Then
                Get_RateDetails()
            End If
        ElseIf e.keyCode = System.Windows.Forms.Keys.F3 Then
            ' LblError carries the search text into m_srchpromasBILL and the chosen code back out.
            ' A non-empty result goes through validation, and an empty one clears the label.
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)
                Else
                    LblError.Text = ""
                End If
            End If
        ElseIf e.keyCode = System.Windows.Forms.Keys.F8 Then
            ' On the PACK column the unsaved edit text is stored first, so Qty reflects what was
            ' just typed. Showstock gets 1 for Qty >= 0 and 0 for negative.
            If Len(Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> 0 Then
                If KtFlex1.Col = 4 Then KtFlex1.TextMatrix(KtFlex1.Row, 4) = Val(KtFlex1.CtlText)
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                DgStock.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Column 1 resolves the typed code. Other columns only refresh totals or packing. Setting
    ''' Valid = False on an unknown code keeps the user in the cell.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim TmpDt As New DataTable
        If KtFlex1.Col = 1 Then
            ' A lone "." in the code cell moves focus to the save button instead of looking
            ' anything up.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                Btnsave.Focus()
                Exit Sub
            End If

            ' GetBarcode maps the entered text to a code for this Stid and branch. TxtPc then
            ' holds the resolved code that GetProMas uses.
            TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")

            ProDataFn.GetProMas(TxtPc.Text, ProData)
            KtFlex1.CtlText = TxtPc.Text
            If ProData.CPM_EXIST = False Then
                LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                KtFlex1.Refresh()
                ' After a search picks a code, an Enter keystroke is queued so that validation
                ' runs again on the chosen code.
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{enter}")
                End If
                LblError.Text = ""
                KtFlex1.Valid = False
            Else
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
                KtFlex1.Refresh()
                '*********************Pro Details**********
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                KtFlex1.TextMatrix(KtFlex1.Row, 23) = ProData.CPM_ID
                ' Column 18 keeps the last code validated on this row. Defaults are loaded only
                ' when the code changes, so re-validating the same code keeps edited pack, rate
                ' and tax values.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 18))) Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull((ProData.CPM_UN))
                    KtFlex1.TextMatrix(KtFlex1.Row, 16) = rnull((ProData.CPM_NRT))
                    KtFlex1.TextMatrix(KtFlex1.Row, 21) = rnull((ProData.CPM_SRT))
                    ' Rate and MRP use TransformN with width 12 and m_IDecpos decimals. Tax and
                    ' cess percentages use 2 decimals.
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(rnull(ProData.CPM_PRT), 12, m_IDecpos, True, ""))
                    KtFlex1.TextMatrix(KtFlex1.Row, 7) = TransformN(rnull(ProData.CPM_MRP), 12, m_IDecpos, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 19) = TransformN(rnull(ProData.Cess), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 20) = TransformN(rnull(ProData.Cess2), 10, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = 0

                    KtFlex1.TextMatrix(KtFlex1.Row, 24) = rnull((ProData.CPM_UN))
                    KtFlex1.Refresh()
                End If
                KtFlex1.TextMatrix(KtFlex1.Row, 18) = Trim(RnullS(TxtPc.Text))

                KtFlex1.TextMatrix(KtFlex1.Row, 11) = Stid
                KtFlex1.TextMatrix(KtFlex1.Row, 12) = ProData.CPm_Inv
                ' Stock is checked against Qty plus Free (columns 3 and 5). F8 uses column 4
                ' instead.
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) + rnull(KtFlex1.TextMatrix(KtFlex1.Row, 5))
                Showstock(IIf(Qty >= 0, 1, 0), 0)
            End If


        Else
            If KtFlex1.Col > 4 Then
                Calc_Total()
            End If
            If KtFlex1.Col = 3 Then
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Packdisplay()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the customer's rate history for the current row's PMID. GetCusrate fills the shared
    ''' Dt, which Setdata later writes as payment detail.
    ''' </summary>
    Private Sub Get_RateDetails()
        GrpCusrate.Visible = True
        Lblcusrate.Visible = True
        GrpCusrate.BringToFront()
        Lblcusrate.Text = KtFlex1.TextMatrix(KtFlex1.Row, 2)
        Dim RateDt As New DataTable
        RateDt = New DataTable
        RateDt.Clear()
        RateDt.Columns.Add(New System.Data.DataColumn("Branch", GetType(String)))
        RateDt.Columns.Add(New System.Data.DataColumn("BillNo", GetType(String)))
        RateDt.Columns.Add(New System.Data.DataColumn("Date", GetType(String)))
        RateDt.Columns.Add(New System.Data.DataColumn("Rate", GetType(String)))
        RateDt.Columns.Add(New System.Data.DataColumn("Packing", GetType(String)))
        RateDt.Columns.Add(New System.Data.DataColumn("Discount%", GetType(String)))
        BilldataFn.GetCusrate(Dt, rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)), Cusdata.Acid)
        For Each DR As DataRow In Dt.Rows
            ' Each record becomes display strings. Packing joins UOM with the trimmed unit count,
            ' so "BOX" and "12" give "BOX(12)".
            RateDt.Rows.Add(RnullS(DR("SD_BRCOD")), RnullS(DR("SD_NO")), Format(Rnulld(DR("SD_DT")), "dd/MM/yyyy"), TransformN(rnull(DR("SD_SRT")), 12, m_IDecpos, True, ""), RnullS(DR("SD_UOM")) & "(" & Trim(RnullS(DR("SD_BUN"))) & ")", TransformN(rnull(DR("SD_DISPER")), 6, 2, True, ""))
        Next
        DgvRate.DataSource = RateDt
        DgvRate.EnableHeadersVisualStyles = False
        DgvRate.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRate.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvRate.Focus()
    End Sub
    ''' <summary>
    ''' Rows and FixedRows are set to 0 before Clear so the header row is wiped as well. The grid is
    ''' then rebuilt as a header plus one blank row with 27 columns.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 9
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &H808080
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 27
        ' A width of 0 hides a column that still holds data. Only columns 0–4, 6 and 17 are
        ' visible.
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 6000
        KtFlex1.ColWidth(3) = 1200
        KtFlex1.ColWidth(4) = 1200
        KtFlex1.ColWidth(5) = 0
        KtFlex1.ColWidth(6) = 1200
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        KtFlex1.ColWidth(9) = 0
        KtFlex1.ColWidth(10) = 0
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 10000
        KtFlex1.ColWidth(18) = 0
        KtFlex1.ColWidth(19) = 0
        KtFlex1.ColWidth(20) = 0
        KtFlex1.ColWidth(21) = 0
        KtFlex1.ColWidth(22) = 0
        KtFlex1.ColWidth(23) = 0
        KtFlex1.ColWidth(24) = 0
        KtFlex1.ColWidth(25) = 0
        KtFlex1.ColWidth(26) = 0
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "Code"
        KtFlex1.TextMatrix(0, 2) = "Product                 "
        KtFlex1.TextMatrix(0, 3) = "Qty"
        KtFlex1.TextMatrix(0, 4) = "PACK"
        KtFlex1.TextMatrix(0, 5) = "Free"
        KtFlex1.TextMatrix(0, 6) = "Rate"
        KtFlex1.TextMatrix(0, 7) = "M.R.P"
        KtFlex1.TextMatrix(0, 8) = "Disc%"
        KtFlex1.TextMatrix(0, 9) = "Tax%"
        KtFlex1.TextMatrix(0, 10) = "Amount"
        KtFlex1.TextMatrix(0, 11) = "STID"
        KtFlex1.TextMatrix(0, 12) = "INV"
        KtFlex1.TextMatrix(0, 13) = "Dis.Amount"
        KtFlex1.TextMatrix(0, 14) = "Tax Amount"
        KtFlex1.TextMatrix(0, 15) = "Dept"
        KtFlex1.TextMatrix(0, 16) = "NRT"
        KtFlex1.TextMatrix(0, 17) = "Remarks"
        KtFlex1.TextMatrix(0, 18) = "Ocod"
        KtFlex1.TextMatrix(0, 19) = "Cess"
        KtFlex1.TextMatrix(0, 20) = "Cess2"
        KtFlex1.TextMatrix(0, 21) = "Art"
        KtFlex1.TextMatrix(0, 22) = "Cessamt"
        KtFlex1.TextMatrix(0, 23) = "PMID"
        KtFlex1.TextMatrix(0, 24) = "PMUN"
        KtFlex1.TextMatrix(0, 25) = "STOCK"
        KtFlex1.TextMatrix(0, 26) = "SPACK"
        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02,04,06,07,09,10"
        KtFlex1.Refresh()
        ' The arguments after the format give a width and a decimal count. Qty and Free use
        ' m_Iqtypos, and Rate uses m_IDecpos.
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 6, 2)
        KtFlex1.ColFormat(17, Flexsg.sgFormat.General, 100, 0)
        ' Totals are recalculated on the emptied grid. Tag is reset to "" after SaveData set it to
        ' "Y".
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub
    Private Sub ClearItems()
        TxtPc.Text = ""
        LblStock.Text = ""
    End Sub
    ''' <summary>
    ''' Tag is set to "Y" before Calc_Total runs, so the grid is marked as being saved during that
    ''' calculation.
    ''' </summary>
    Private Sub SaveData()
        KtFlex1.Tag = "Y"
        Calc_Total()
        Dim Resp As String
        If Setdata() = False Then
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds SpDt on every call, with one row for each grid row that has a non-blank code.
    ''' </summary>
    Private Sub SetGrid()
        Dim I As Integer
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_SNO", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_PC", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("PM_NM", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_QTY", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_BUN", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_FRQ", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_SRT", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_MRP", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_DIS", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_TAX", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_TOT", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_STID", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_INV", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_DISAMT", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_TAXAMT", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_DEPT", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_NRT", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_DES", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_OCOD", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_CESS", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_CESS2", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_ART", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_CESSAMT", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_PMID", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("TRD_UOM", GetType(String)))
        ' TRD_SNO is the grid row index, so blank rows leave gaps. Filled rows 1 and 3 give SNO 1
        ' and 3.
        For I = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                ' Grid columns 1–23 map in order to the TRD columns, and TRD_UOM comes from column
                ' 26. Columns 24 and 25 are not saved.
                SpDt.Rows.Add(I, RnullS(KtFlex1.TextMatrix(I, 1)), RnullS(KtFlex1.TextMatrix(I, 2)), rnull(KtFlex1.TextMatrix(I, 3)), rnull(KtFlex1.TextMatrix(I, 4)), rnull(KtFlex1.TextMatrix(I, 5)), rnull(KtFlex1.TextMatrix(I, 6)), rnull(KtFlex1.TextMatrix(I, 7)), rnull(KtFlex1.TextMatrix(I, 8)), rnull(KtFlex1.TextMatrix(I, 9)), rnull(KtFlex1.TextMatrix(I, 10)), rnull(KtFlex1.TextMatrix(I, 11)), rnull(KtFlex1.TextMatrix(I, 12)), rnull(KtFlex1.TextMatrix(I, 13)), rnull(KtFlex1.TextMatrix(I, 14)), RnullS(KtFlex1.TextMatrix(I, 15)), rnull(KtFlex1.TextMatrix(I, 16)), RnullS(KtFlex1.TextMatrix(I, 17)), RnullS(KtFlex1.TextMatrix(I, 18)), rnull(KtFlex1.TextMatrix(I, 19)), rnull(KtFlex1.TextMatrix(I, 20)), rnull(KtFlex1.TextMatrix(I, 21)), rnull(KtFlex1.TextMatrix(I, 22)), rnull(KtFlex1.TextMatrix(I, 23)), RnullS(KtFlex1.TextMatrix(I, 26)))
            End If
        Next

    End Sub
    ''' <summary>
    ''' Builds Billdata from the grid and form. The totals come from labels through Val, so
    ''' Calc_Total must run first, as SaveData does.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim Orddet As New System.IO.StringWriter
        Dim DTOrd As New DataTable
        Dim PayDet As New System.IO.StringWriter
        Dim OffDet As New System.IO.StringWriter
        Dim DTOffDet As New DataTable
        Dim amtDet As New System.IO.StringWriter

        SetGrid()

        ' Both tables get the name "Table", so WriteXml writes each row as a Table element.
        SpDt.TableName = "Table"
        SpDt.WriteXml(Orddet)
        Dt.TableName = "Table"
        Dt.WriteXml(PayDet)

        Billdata.Remark = Trim(TxtRemark.Text)
        Billdata.Nar = Trim(Txtnar.Text)
        Billdata.Offerdis = Val(lblOffer.Text)
        Billdata.Billtype = 0
        Billdata.Rc = Trim(TxtRc.Text)
        Billdata.Cuname = Cunm
        Billdata.Brcod = txtBranch.Text
        Billdata.Tdisamt = Val(lblDis.Text)
        Billdata.Taxamt = Val(LblTax.Text)
        Billdata.Netamt = Val(LblNet.Text)
        Billdata.Cess = TCess
        Billdata.Cess2 = Tcess2
        Billdata.Ftyp = Cusdata.Adftyp
        Billdata.Tot = Val(Lbltot.Text)
        ' Payment and redemption fields are set to zero or empty here rather than taken from the
        ' form.
        Billdata.Balancetopay = 0
        Billdata.CashPaid = 0
        Billdata.Sramt = 0
        Billdata.Redeemed = 0
        Billdata.RedeemNo = ""
        Billdata.Srno = ""
        Billdata.Cramt = 0
        Billdata.CashPartPay = 0
        Billdata.Mob = ""
        Billdata.Orddet = Orddet.ToString
        Billdata.Addless = Val(TxtAdd.Text)
        ' The order date is written as yyyy-MM-dd from DtpVldt.
        Billdata.Orderdate = Format(DtpVldt.Value, "yyyy-MM-dd")
        Billdata.Paydet = PayDet.ToString
        DTOffDet = DgvOffer.DataSource
        Billdata.Offerdet = "<NewDataSet><Table></Table></NewDataSet>"
        ' When BtnEdit.Tag is "Y" the bill is treated as an edit: Ebillno is reused and DiagDet
        ' wraps Crcode in XML. Otherwise the bill number is empty and DiagDet copies the payment
        ' XML.
        If BtnEdit.Tag = "Y" Then
            Billdata.Billno = Ebillno
            Billdata.DiagDet = "<DocumentElement><Table><CODE>" & Trim(Billdata.Crcode) & "</CODE></Table></DocumentElement>"
        Else
            Billdata.Billno = ""
            Billdata.DiagDet = PayDet.ToString
        End If


        Return True
    End Function
    ''' <summary>
    ''' Resets the form's header fields. Clearing BtnEdit.Tag returns Setdata to new-bill mode.
    ''' </summary>
    Private Sub ClearAll()
        TxtRemark.Text = ""
        BtnPrint.Enabled = True
        Txtnar.Text = ""
        BtnEdit.Tag = ""
        ChangedRate = 0
        Hfil = ""
        LblPack1.Text = ""
        ICardno = ""
        TxtAdd.Text = ""
        ' The validity date defaults to one month after today.
        DtpVldt.Value = DateAdd(DateInterval.Month, 1, Date.Today)
        LblTax.Text = ""
        lblDis.Text = ""
        LblNet.Text = ""
        Lbltot.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        AddLess_Scatter()
    End Sub
    ''' <summary>
    ''' The window is set back to Normal on every activation, which undoes a minimised or maximised
    ''' state.
    ''' </summary>
    Private Sub Billing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub
End Class
End Namespace
