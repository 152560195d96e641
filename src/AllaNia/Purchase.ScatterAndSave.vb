' Loads a purchase voucher into the form, clears the form, and turns the form back into a record
' for saving. Scatter copies the header held in RctData into the input controls when Editing is
' set, and it fills the item grid KtFlex1 from the rows of Dt, one grid row per data row. Setdata
' does the reverse: it writes the grid rows and the add/less rows as XML and copies the header
' controls into RctData, and SaveData passes that record to RctdataFn.Insertdata. The setflg field
' records whether the last build and save went through, and KtFlex1.Tag is set to "Y" while saving
' and reset to "" after loading. Focusing the voucher number box runs ClearAll and ClearItems
' before the next voucher.
Imports System.IO
Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The header is copied only when Editing is set, but the item grid is always rebuilt from Dt.
    ''' Any exception stops the fill where it is and is shown in a message box.
    ''' </summary>
    Private Sub Scatter()
        Try
            If Editing Then
                With RctData
                    ' A "Y" in CmbType.Tag keeps the type already chosen on screen instead of the
                    ' stored one. ClearAll resets the tag to "".
                    If CmbType.Tag <> "Y" Then
                        CmbType.SelectedIndex = .Trhtyp
                    End If
                    ' The bill date goes into DtpDt only when Sysc.Backdatepurchase is 1, and
                    ' otherwise DtpDt keeps its current value. DtpBdt below always receives the
                    ' bill date.
                    If Sysc.Backdatepurchase = 1 Then
                        DtpDt.Value = .Trhbilldt
                    End If
                    ImportId = .ImportId
                    ImportType = .ImportType
                    DtpBdt.Text = .Trhbilldt
                    TxtCurcod.Text = RctData.TrhCurcod
                    TxtCurrate.Text = RctData.TrhCurrate
                    Txtdisper.Text = TransformN(RctData.Odisper, 6, 2, True)
                    txtSupCode.Text = .Trhsucod
                    TxtCracCode.Text = .CrAcCode
                    ' The credit account's validating handler runs only for a non-blank code, so
                    ' an empty code does not run it.
                    If Len(Trim(TxtCracCode.Text)) <> 0 Then
                        TxtCracCode_Validating(Me, Nothing)
                    End If
                    ' Looks up the supplier by code into Acdata. Its Acid is kept in
                    ' txtSupCode.Tag, while lblSuplier shows the supplier name stored with the
                    ' voucher.
                    AcdataFn.GetAcmas(txtSupCode.Text, Acdata, DbService1)
                    TxtRem.Text = .TrhRemark
                    txtSupCode.Tag = Acdata.Acid
                    txtBranch.Text = .Trhbc
                    txtBillNo.Text = .Trhbillno
                    TxtOrdno.Text = .TrhOrdNo
                    TxtCrp.Text = rnull(.TrhCrp)
                    TxtAdd.Text = TransformN(rnull(.TrhAdd), 12, m_IDecpos, True)
                    TxtLess.Text = TransformN(rnull(.Trhless), 12, m_IDecpos, True)
                    ' The stored branch name is shown first and then replaced by the name from the
                    ' branch master looked up below. That lookup also supplies the branch id and
                    ' account code kept in the tags.
                    LblBranch.Text = RctData.TrhBrnm
                    lblSuplier.Text = RctData.TrhSupnm
                    BrdataFn.GetBrmas(txtBranch.Text, Brdata, DbService1)
                    LblBranch.Text = Brdata.Brnm
                    LblBranch.Tag = Brdata.BrAcCode
                    txtBranch.Tag = Brdata.Brid
                    TxtExp.Text = TransformN(rnull(.TrhExp), 12, m_IDecpos, True)
                    ' Val turns a blank or non-numeric currency code into 0, which skips the
                    ' handler. The rate is assigned again after the handler, so the screen shows
                    ' the rate stored with the voucher whatever the handler put there.
                    If Val(TxtCurcod.Text) <> 0 Then
                        TxtCurcod_Validating(Me, Nothing)
                        TxtCurrate.Text = RctData.TrhCurrate
                    End If
                End With
            End If
            ' Each data row is written into the grid's last row, and then a row is appended, so
            ' after the loop the grid ends with one empty row. Columns 12, 14 and 30 to 35 are not
            ' filled here.
            ClearFlex()
            For Each R As DataRow In Dt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(R("TRD_SNO"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(R("TRD_PC"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(R("PM_NM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(R("TRD_MBARCODE"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(R("TRD_QTY"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = RnullS(R("TRD_UNP"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(R("TRD_BATCH"))
                ' Expiry dates of 01-01-1900, 31-12-1899 (what a blank expiry is saved as) or
                ' 30-12-1899 are treated as "no expiry", so column 7 stays blank for them and for
                ' null dates.
                If Not IsDBNull(R("TRD_EXP")) And (Format(Rnulld(R("trd_exp")), "dd-MM-yyyy") <> "01-01-1900") And (Format(Rnulld(R("trd_exp")), "dd-MM-yyyy") <> "31-12-1899") And (Format(Rnulld(R("trd_exp")), "dd-MM-yyyy") <> "30-12-1899") Then
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Format(Rnulld(R("trd_exp")), "dd-MM-yyyy")
                End If
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Trim(TransformN(rnull(R("TRD_PTAX")), 10, 2, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = Trim(TransformN(rnull(R("TRD_TPS")), 10, 2, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = Trim(TransformN(rnull(R("TRD_PRT")), 12, 4, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = Trim(TransformN(rnull(R("TRD_TOT")), 12, m_Iqtypos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Trim(TransformN(rnull(R("TRD_MRP")), 12, m_IDecpos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = Trim(TransformN(rnull(R("TRD_SRT")), 12, m_IDecpos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = RnullS(R("TRD_GOD"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = Trim(TransformN(rnull(R("TRD_FRQ")), 12, m_Iqtypos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = Trim(TransformN(rnull(R("TRD_REPL")), 12, m_Iqtypos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = Trim(TransformN(rnull(R("TRD_DIS")), 6, 2, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = Trim(TransformN(rnull(R("TRD_DIS2")), 10, m_IDecpos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = Trim(TransformN(rnull(R("TRD_ADDDISAMT")), 10, m_IDecpos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(R("TRD_SHO"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = RnullS(R("TRD_OCOD"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = rnull(R("TRD_DISAMT"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 25) = Trim(TransformN(rnull(R("TRD_TAXAMT")), 12, m_Iqtypos, True))
                ' Column 26 is the row's net: total plus tax minus discount, so 100 + 12 - 5 gives
                ' 107, formatted to m_Iqtypos decimals.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = Trim(TransformN(rnull(R("TRD_TOT")) + rnull(R("TRD_TAXAMT")) - rnull(R("TRD_DISAMT")), 12, m_Iqtypos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = rnull(R("TRD_CESS"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = rnull(R("TRD_CESS2"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 29) = RnullS(R("TRD_HSN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 36) = rnull(R("TRD_PMID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 37) = rnull(R("TRD_BUN"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            ' Totals are recalculated from the filled grid. The tag is then cleared, the opposite
            ' of the "Y" that SaveData sets before its own Calc_Total.
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Blanks the labels that show details of the current item. On Error Resume Next lets the
    ''' remaining assignments run if one fails.
    ''' </summary>
    Private Sub ClearItems()
        On Error Resume Next
        lblBarcode.Text = ""
        lblPackQty.Text = ""
        lblSold.Text = ""
        lblStock.Text = ""
        lblSRt.Text = ""
        LblMrp.Text = ""
        LblNetRate.Text = ""
        LblPrRate.Text = ""
        lblMargin.Text = ""
        lblLastPurchase.Text = ""
        LblProfit.Text = ""
        LblUnit.Text = ""
    End Sub
    ''' <summary>
    ''' Setdata must succeed before Insertdata is called; if it fails, nothing is inserted and
    ''' setflg stays False. After the insert, a voucher number of 0 in RctData also leaves setflg
    ''' False.
    ''' </summary>
    Private Sub SaveData()
        Try
            ' Tag "Y" is in place while Calc_Total runs for the save, and Scatter sets it back to
            ' "".
            KtFlex1.Tag = "Y"
            Calc_Total()
            If Setdata() Then
                RctdataFn.Insertdata(RctData)
                If RctData.Trhvn = 0 Then setflg = False
            End If


        Catch ex As Exception
            MsgBox("Savedata " & Err.Description)
            setflg = False
        End Try
    End Sub
    ''' <summary>
    ''' Returns True and sets setflg only when every step finishes. On an exception the message box
    ''' appears, the function returns False, and setflg keeps the False set on its first line.
    ''' </summary>
    Private Function Setdata() As Boolean
        Try
            setflg = False
            Dim Stx, StrRDt As StringWriter
            Stx = New StringWriter
            StrRDt = New StringWriter
            ' Builds a fresh table of 38 columns in the same order as grid columns 0 to 37, so
            ' each row below can be added by position.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("TRD_SNO", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_PC", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("PM_NM", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_MBARCODE", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_QTY", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_UNP", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_BATCH", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_EXP", GetType(System.DateTime)))
            SpDt.Columns.Add(New DataColumn("TRD_PTAX", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_TPS", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_PRT", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_TOT", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_MRPMAR", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_MRP", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_SRTMAR", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_SRT", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_GOD", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_FRQ", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_REPL", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_DIS", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_DIS2", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_ADDDISAMT", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_SHO", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_OCOD", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_DISAMT", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_TAXAMT", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_NET", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_CESS", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_CESS2", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_HSN", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_CESSAMT", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_CESSAMT2", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_SGSTAMT", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_CGSTAMT", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_IGSTAMT", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_TXBLE", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_PMID", GetType(System.String)))
            SpDt.Columns.Add(New DataColumn("TRD_BUN", GetType(System.String)))
            Dim M_Trdexp As Date
            ' Grid row 0 is not read. Rows with a blank product code in column 1 are skipped,
            ' including the empty last row that Scatter leaves. A non-zero Len counts as True.
            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) Then
                    ' A blank expiry is stored as 31-12-1899, one of the dates that Scatter reads
                    ' back as no expiry.
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 7)))) = 0 Then
                        M_Trdexp = New Date(1899, 12, 31)
                    Else
                        M_Trdexp = Rnulld(KtFlex1.TextMatrix(i, 7))
                    End If
                    ' The serial number is the grid row index i, not column 0, so items are
                    ' numbered by position. With rows 1 and 3 filled and row 2 blank, the saved
                    ' numbers are 1 and 3.
                    SpDt.Rows.Add(i, RnullS(KtFlex1.TextMatrix(i, 1)), RnullS(KtFlex1.TextMatrix(i, 2)), RnullS(KtFlex1.TextMatrix(i, 3)), rnull(KtFlex1.TextMatrix(i, 4)), RnullS(KtFlex1.TextMatrix(i, 5)), RnullS(KtFlex1.TextMatrix(i, 6)), M_Trdexp, rnull(KtFlex1.TextMatrix(i, 8)), rnull(KtFlex1.TextMatrix(i, 9)), rnull(KtFlex1.TextMatrix(i, 10)), rnull(KtFlex1.TextMatrix(i, 11)), rnull(KtFlex1.TextMatrix(i, 12)), rnull(KtFlex1.TextMatrix(i, 13)), rnull(KtFlex1.TextMatrix(i, 14)), rnull(KtFlex1.TextMatrix(i, 15)), RnullS(KtFlex1.TextMatrix(i, 16)), rnull(KtFlex1.TextMatrix(i, 17)), rnull(KtFlex1.TextMatrix(i, 18)), rnull(KtFlex1.TextMatrix(i, 19)), rnull(KtFlex1.TextMatrix(i, 20)), rnull(KtFlex1.TextMatrix(i, 21)), rnull(KtFlex1.TextMatrix(i, 22)), RnullS(KtFlex1.TextMatrix(i, 23)), rnull(KtFlex1.TextMatrix(i, 24)), rnull(KtFlex1.TextMatrix(i, 25)), rnull(KtFlex1.TextMatrix(i, 26)), rnull(KtFlex1.TextMatrix(i, 27)), rnull(KtFlex1.TextMatrix(i, 28)), RnullS(KtFlex1.TextMatrix(i, 29)), rnull(KtFlex1.TextMatrix(i, 30)), rnull(KtFlex1.TextMatrix(i, 31)), rnull(KtFlex1.TextMatrix(i, 32)), rnull(KtFlex1.TextMatrix(i, 33)), rnull(KtFlex1.TextMatrix(i, 34)), rnull(KtFlex1.TextMatrix(i, 35)), rnull(KtFlex1.TextMatrix(i, 36)), rnull(KtFlex1.TextMatrix(i, 37)))
                End If
            Next
            ' Both tables are named "Table" before WriteXml, so the XML stored in Tdet and Adjdet
            ' uses that element name for each row.
            SpDt.TableName = "Table"
            SpDt.WriteXml(Stx)
            ' Add/less entries go into the table taken from AcGrid.DataSource. A row is added only
            ' when its amount in column 2 is non-zero and its code in column 0 is non-blank. Each
            ' new row gets empty strings in its fourth and fifth positions and a constant 1 in its
            ' seventh.
            M_SpRDt = AcGrid.DataSource
            For i = 0 To DgvAddLess.Rows.Count - 1
                If rnull(DgvAddLess.Item(2, i).Value) <> 0 And Len(Trim(RnullS(DgvAddLess.Item(0, i).Value))) <> 0 Then
                    M_SpRDt.Rows.Add(RnullS(DgvAddLess.Item(0, i).Value), RnullS(DgvAddLess.Item(1, i).Value), rnull(DgvAddLess.Item(2, i).Value), "", "", RnullS(DgvAddLess.Item(5, i).Value), 1, rnull(DgvAddLess.Item(7, i).Value))
                End If
            Next
            M_SpRDt.TableName = "Table"
            M_SpRDt.WriteXml(StrRDt)
            With RctData
                .TrhRemark = Trim(TxtRem.Text)
                .Odisper = Val(Txtdisper.Text)
                .Trhtyp = CmbType.SelectedIndex
                ' Numeric header fields are read with Val, so a blank or non-numeric box is stored
                ' as 0.
                .Trhbilldt = DtpBdt.Text
                .Trhsucod = txtSupCode.Text
                .Trhbc = txtBranch.Text
                .Trhbillno = txtBillNo.Text
                .Trhvn = txtVouNo.Text
                .Tdet = Stx.ToString
                .Adjdet = StrRDt.ToString
                .TrhAdd = Val(TxtAdd.Text)
                .Trhless = Val(TxtLess.Text)
                .TrhDisamt = Val(LblDis.Text)
                .TrhTaxamt = Val(LblTax.Text)
                .CrAcCode = Trim(TxtCracCode.Text)
                ' Freight is always stored as 0 here.
                .TrhFri = 0
                .TrhTot = Val(LblTot.Text)
                .TrhOrdNo = Trim(TxtOrdno.Text)
                .TrhCrp = Val(TxtCrp.Text)
                .TrhExp = Val(TxtExp.Text)
                .Coi = Val(LblCoin.Text)
                .TrhCurcod = Val(TxtCurcod.Text)
                .TrhCurrate = Val(TxtCurrate.Text)
                .ImportId = ImportId
                .ImportType = ImportType
                ' Type index 2 marks the voucher as an import, and any other type stores 0.
                If CmbType.SelectedIndex = 2 Then .TrhImport = 1 Else .TrhImport = 0
                ' TrhExists records whether this voucher was loaded for editing.
                .TrhExists = Editing
            End With
            Setdata = True
            setflg = True
        Catch ex As Exception
            MsgBox("Setdata " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Resets the header for a new voucher. It clears text boxes and totals, sets both combo boxes
    ''' to their first entry, zeroes the import fields and setflg, and empties the add/less and
    ''' account tables before binding them again. On Error Resume Next skips any step that fails and
    ''' carries on.
    ''' </summary>
    Private Sub ClearAll()
        On Error Resume Next

        CmbType.Enabled = True
        BtnUpdate.Enabled = True
        TxtRem.Text = ""
        TxtCracCode.Text = ""
        CmbType.SelectedIndex = 0
        ImportType = 0
        ImportId = 0
        setflg = False
        TxtCurcod.Text = ""
        TxtCurrate.Text = ""
        LblCurrency.Text = ""
        LblCraccod.Text = ""
        LblTax.Text = ""
        LblCoin.Text = ""
        Txtdisper.Text = ""
        LblActot.Text = ""
        LblTin.Text = ""
        TxtExp.Text = ""
        TxtExpPer.Text = ""
        Nogroup = False
        NewProd = False
        CmbType.SelectedIndex = 0
        CmbRtyp.SelectedIndex = 0
        ' Clearing the tag lets Scatter set the stored type again on the next load.
        CmbType.Tag = ""
        DtpBdt.Text = Now
        TxtOrdno.Text = ""
        txtSupCode.Text = ""
        txtBillNo.Text = ""
        lblSuplier.Text = ""
        TxtAdd.Text = ""
        TxtLess.Text = ""
        LblDis.Text = ""
        LblNet.Text = ""
        LblTot.Text = ""
        LblQty.Text = ""
        AddLessDt.Clear()
        DgvAddLess.DataSource = AddLessDt
        AcDt.Clear()
        AcGrid.DataSource = AcDt
    End Sub
    ''' <summary>
    ''' C_Mar is the purchase rate as a percentage of the selling rate, with a selling rate of 0 or
    ''' less replaced by 1. A rate of 80 against 100 gives 80, and 80 against 0 gives 8000. Because
    ''' M_Mar is fixed at 0, the message appears whenever C_Mar is above 0.
    ''' </summary>
    Private Sub MarCheck()
        On Error Resume Next
        Dim M_Mar, C_Mar As Double
        C_Mar = rnull(ProData.CPM_PRT) / IIf(rnull(ProData.CPM_SRT) > 0, rnull(ProData.CPM_SRT), 1) * 100
        M_Mar = 0
        If C_Mar <> M_Mar And C_Mar > 0 Then
            MessageBox.Show("Check Margin Changed ")
        End If
    End Sub


    ''' <summary>
    ''' Focusing the voucher number box resets the header fields and item labels through ClearAll
    ''' and ClearItems. A blank or zero voucher number then becomes 1.
    ''' </summary>
    Private Sub txtVouNo_GotFocus(sender As Object, e As EventArgs) Handles txtVouNo.GotFocus
        On Error Resume Next
        ClearAll()
        ClearItems()
        If Val(txtVouNo.Text) = 0 Then txtVouNo.Text = 1
    End Sub
End Class
End Namespace
