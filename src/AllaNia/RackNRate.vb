' Runs a form for looking up one product by code or barcode within a branch, editing its selling
' rates, tax percentages and rack number, and saving them through the DBService web service. Load
' sets up the branch. Validating TxtCode resolves the code, loads it into prodata and calls
' scatter to fill the boxes. Btnsave_Click checks the name through SetData, sends the boxes'
' values to fsUpdateRateNRack and then clears the form. A separate stock panel lists this
' product's stock rows for the chosen branch in dgvstock and writes edited rows back row by row
' through EditStomas. BtnSclose or BtnSsave closes that panel and re-enables the save frame.
Namespace allaNia
Public Class RackNRate
    ''' <summary>
    ''' The drag flag and the mousex/mousey offsets are shared by the three PnlHeader mouse
    ''' handlers, which move the form while the header is held down.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Stid is passed to every GetBarcode call in this form and is never assigned here, so each
    ''' lookup receives its default value of 0.
    ''' </summary>
    Dim Stid As Double
    Dim DtStock As New DataTable
    Dim Newcode As Boolean
    Dim Editing As Boolean
    Dim Barcodedata As New ClassBarcode
    Dim BarcodedataFn As New ClassBarcodeFn
    Dim Procatdata As New ClassProcat
    Dim ProcatdataFn As New ClassProcatFn
    Dim prodata As New ClassProduct
    Dim prodatafn As New ClassProductFn
    Dim compdata As New ClassCompany
    Dim compdatafn As New ClassCompanyFn
    Dim gendata As New ClassGeneric
    Dim gendatafn As New ClassGenericFn
    Dim stodata As New ClassStock
    Dim stodatafn As New ClassStockFn
    Dim dtsstock As New DataTable
    Dim Sysc As New Classsetmas
    Dim Srv As New allaNia.DBService.DBService
    Dim SyscFn As New ClasssetmasFn
    Dim Txdata As New ClassPTxmas
    Dim TxdataFn As New ClassPTxMasFn
    Dim Acdata As New ClassAcmas
    Dim Acdatafn As New ClassAcmasFn
    Dim Prm As Double
    Dim Bdt As New DataTable
    Dim Rackdt As New DataTable
    ''' <summary>
    ''' First is set True in Load, and btnstock_Click consumes it: the first click after loading
    ''' only returns focus to TxtCode, and only later clicks open the stock panel.
    ''' </summary>
    Dim First As Boolean
    Dim BRdata As New ClassBrmas
    Dim BRdataFn As New ClassBrmasFn

    Private Sub ProductMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ProductMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape asks for confirmation and defaults to No, so pressing Enter on the dialog keeps
        ' the form open.
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab to step through fields, except on a button, where Enter
            ' must press it, or on the grid, where Enter belongs to cell editing.
            If TypeOf (Me.ActiveControl) Is Button Or TypeOf (Me.ActiveControl) Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' Reads system settings and fixes the tab order, then decides which branch the form works on.
    ''' That branch code in txtBranch is later passed to every rack, stock and barcode lookup.
    ''' </summary>
    Private Sub ProductMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button5.TabStop = False
        Button6.TabStop = False
        BtnMx.TabStop = False
        DbService1.Url = m_URL
        SyscFn.GET_SETTINGS(Sysc, DbService1)

        TxtCode.TabIndex = 0
        TxtCode.Text = ""
        TxtCode.Focus()
        First = True
        btnstock.TabStop = True
        BtnSave.TabStop = True
        btnstock.TabIndex = 100
        BtnSave.TabIndex = 101
        BtnExit.TabIndex = 105
        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        ' With branch accounting on, the branch box is shown. A nonblank m_BranchCode locks it to
        ' that branch and loads its name, id (kept in Tag) and stock-check setting into the shared
        ' m_Stockcheck. If m_BranchCode is blank, the box keeps m_DefaultBranch with an empty
        ' label until txtBranch_Validating runs.
        If m_Sysc.BranchAccounting Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False
                txtBranch.Tag = BRdata.Brid
            End If
            ' A nonblank m_UserBranch disables the box entirely, so the user cannot even tab into
            ' it or search with F3.
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
            End If
        Else
            txtBranch.Text = m_DefaultBranch
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
            LblBranch.Text = BRdata.Brnm
            m_Stockcheck = BRdata.StockCheck
            txtBranch.Tag = BRdata.Brid
        End If
        ' When m_ShowCost is 0, PnlRate is hidden, but its text boxes still take part in SetData
        ' and the save call.
        If m_ShowCost = 0 Then
            PnlRate.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each return to TxtCode starts a fresh entry. It re-enables BtnSave, which Btnsave_Click
    ''' disabled, and blanks the fields unless Newcode is set.
    ''' </summary>
    Private Sub txtcodegotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        BtnSave.Enabled = True
        If Not Newcode Then
            clearall()
        End If
        ' Len of the trimmed text is used as a condition, so any nonblank m_Globalcode is copied
        ' in once and then reset, and later focus visits do not reuse it.
        If Len(Trim(m_Globalcode)) Then
            TxtCode.Text = m_Globalcode
            m_Globalcode = ""
        End If
    End Sub

    ''' <summary>
    ''' Turning off AutoValidate lets the form close even while a Validating handler such as
    ''' txtcode_Validating would cancel for a blank or unknown code.
    ''' </summary>
    Private Sub ProductMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub ProductMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Setting KeyChar to Nothing replaces the typed semicolon with a null character, so no
        ' control on the form receives a semicolon.
        If e.KeyChar = ";" Then
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The stock panel is opened over the form, and FraSave is disabled so that the main fields
    ''' cannot be edited until BtnSclose or BtnSsave re-enables it.
    ''' </summary>
    Private Sub btnstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnstock.Click
        If First Then
            First = False
            TxtCode.Focus()
            Exit Sub
        End If
        FraSave.Enabled = False
        AlpnlStock.BringToFront()
        AlpnlStock.Visible = True
        LoadDgvStock()
    End Sub

    ''' <summary>
    ''' Returns False only when the name is blank, after showing a message. In every case it goes on
    ''' to copy the boxes into prodata, with CPM_EDIT set to 1 or 0 from Editing. CDbl is applied
    ''' after rnull to the five rate boxes, while the net rate and both tax boxes go through Val,
    ''' which reads non-numeric text as 0.
    ''' </summary>
    Function SetData() As Boolean
        SetData = True
        If Len(Trim(TxtName.Text)) = 0 Then
            SetData = False
            MessageBox.Show("Name Cannot be blank")
        End If
        Dim Dt As New DataTable
        Dim objWriter As New System.IO.StringWriter
        If Editing Then
            prodata.CPM_EDIT = 1
        Else
            prodata.CPM_EDIT = 0
        End If
        ' Prosub is reset to an empty dataset document, and the two Tfr fields are zeroed, on
        ' every call.
        prodata.Prosub = "<NewDataSet><Table></Table></NewDataSet>"
        prodata.CPM_COD = Trim(TxtCode.Text)
        prodata.CPM_NM = Trim(TxtName.Text)
        prodata.CPM_PRT = CDbl(Trim(rnull(TxtByRate.Text)))
        prodata.CPM_MRP = CDbl(Trim(rnull(TxtMrp.Text)))
        prodata.CPM_SRT = CDbl(Trim(rnull(Txtsrt.Text)))
        prodata.Cpm_Wrt = CDbl(Trim(rnull(Txtwrt.Text)))
        prodata.Cpm_Crt = CDbl(Trim(rnull(Txtcrt.Text)))
        prodata.CPM_RCK = Trim(txtrackno.Text)
        prodata.CPM_BARCODE = Trim(Txtbarcode.Text)
        prodata.CPM_NRT = Val(Txtnetrate.Text)
        prodata.Cpm_Ptax = Val(TxtPtax.Text)
        prodata.Cpm_Tps = Val(TxtStper.Text)
        prodata.Cpm_Tfrl = 0
        prodata.Cpm_Tfrq = 0
    End Function

    ''' <summary>
    ''' Blanks every editable field and clears Prm and Newcode, and makes the code box editable
    ''' again. TxtCode itself and the branch box are left as they are.
    ''' </summary>
    Sub clearall()
        Newcode = False
        TxtCode.ReadOnly = False
        TxtPtax.Text = ""
        TxtStper.Text = ""
        TxtName.Text = ""
        TxtByRate.Text = ""
        TxtMrp.Text = ""
        txtrackno.Text = ""
        Txtbarcode.Text = ""
        Txtnetrate.Text = ""
        Txtcrt.Text = ""
        Txtwrt.Text = ""
        TxtMrp.Text = ""
        Txtsrt.Text = ""
        Prm = 0
    End Sub

    ''' <summary>
    ''' Copies the loaded prodata into the boxes, with each rate passed through TransformN under the
    ''' shared m_IDecpos setting and both tax percentages with 2 decimals. The CPM_ID goes into
    ''' TxtCode.Tag.
    ''' </summary>
    Sub scatter()
        Dim Ds As New DataSet
        TxtCode.Tag = prodata.CPM_ID
        TxtName.Text = RnullS(prodata.CPM_NM)
        TxtByRate.Text = TransformN(rnull(prodata.CPM_PRT), 10, m_IDecpos, True, "")
        TxtMrp.Text = TransformN(rnull(prodata.CPM_MRP), 10, m_IDecpos, True, "")
        Txtcrt.Text = TransformN(rnull(prodata.Cpm_Crt), 10, m_IDecpos, True, "")
        Txtwrt.Text = TransformN(rnull(prodata.Cpm_Wrt), 10, m_IDecpos, True, "")
        Txtsrt.Text = TransformN(rnull(prodata.CPM_SRT), 10, m_IDecpos, True, "")
        Txtbarcode.Text = RnullS(prodata.CPM_BARCODE)
        Txtnetrate.Text = TransformN(RnullS(prodata.CPM_NRT), 10, m_IDecpos, True, "")
        TxtPtax.Text = TransformN(rnull(prodata.Cpm_Ptax), 6, 2, True, "")
        TxtStper.Text = TransformN(rnull(prodata.Cpm_Tps), 6, 2, True, "")
        Prm = rnull(prodata.Cpm_Rm)
        ' The rack number comes from the branch's rack record for this code, not from prodata.
        ' Only the first returned row is used, and with no rows txtrackno keeps the blank that
        ' clearall gave it.
        Ds = DbService1.GetRack(m_Constring, Trim(TxtCode.Text), Trim(txtBranch.Text), "")
        If Ds.Tables(0).Rows.Count > 0 Then
            txtrackno.Text = RnullS(Ds.Tables(0).Rows(0).Item("bk_rackno"))
        End If

        ' The branch's total stock quantity, Cst_Tstqty, is split across the three pack sizes
        ' CPM_UN, CPM_Q1 and CPM_Q2. The largest size takes its share first, through ConInt, and
        ' what remains is divided by the other sizes in order of size. With sizes 12, 6 and 1, the
        ' first block runs and fills Qty1, then Qty2, then Qty3.
        stodatafn.GetTotStoQtyoneproduct(Trim(TxtCode.Text), Trim(txtBranch.Text), stodata)
        Dim Qty1, Qty2, Qty3 As Double
        Qty1 = 0
        Qty2 = 0
        Qty3 = 0
        ' The three top-level blocks each need one size to be strictly larger than both others. If
        ' the two largest sizes are equal, for example 6, 6 and 1, no block runs and all three
        ' quantities stay 0.
        If prodata.CPM_UN > prodata.CPM_Q1 And prodata.CPM_UN > prodata.CPM_Q2 Then
            Qty1 = ConInt(stodata.Cst_Tstqty / prodata.CPM_UN)
            If prodata.CPM_Q1 > prodata.CPM_Q2 Then
                Qty2 = Qty1 * prodata.CPM_UN
                Qty2 = stodata.Cst_Tstqty - Qty2
                Qty2 = ConInt(Qty2 / prodata.CPM_Q1)
                ' A size of 0 counts as False here, so the division by that size is skipped and
                ' its quantity stays 0.
                If prodata.CPM_Q2 Then
                    Qty3 = Qty1 * prodata.CPM_UN
                    Qty3 = Qty3 + (Qty2 * prodata.CPM_Q1)
                    Qty3 = stodata.Cst_Tstqty - Qty3
                    Qty3 = ConInt(Qty3 / prodata.CPM_Q2)
                End If
            Else
                If prodata.CPM_Q2 Then
                    Qty3 = Qty1 * prodata.CPM_UN
                    Qty3 = stodata.Cst_Tstqty - Qty3
                    Qty3 = ConInt(Qty3 / prodata.CPM_Q2)
                End If
                If prodata.CPM_Q1 Then
                    Qty2 = Qty1 * prodata.CPM_UN
                    Qty2 = Qty2 + (Qty3 * prodata.CPM_Q2)
                    Qty2 = stodata.Cst_Tstqty - Qty2
                    Qty2 = ConInt(Qty2 / prodata.CPM_Q1)
                End If
            End If
        End If

        ' Same scheme with CPM_Q1 as the largest size: Qty2 is computed first, then the remainder
        ' goes to the next-largest of CPM_UN and CPM_Q2.
        If prodata.CPM_Q1 > prodata.CPM_UN And prodata.CPM_Q1 > prodata.CPM_Q2 Then
            Qty2 = ConInt(stodata.Cst_Tstqty / prodata.CPM_Q1)
            If prodata.CPM_UN > prodata.CPM_Q2 Then
                Qty1 = Qty2 * prodata.CPM_Q1
                Qty1 = stodata.Cst_Tstqty - Qty1

                Qty1 = ConInt(Qty1 / prodata.CPM_UN)
                If prodata.CPM_Q2 Then
                    Qty3 = Qty1 * prodata.CPM_UN
                    Qty3 = Qty3 + (Qty2 * prodata.CPM_Q1)
                    Qty3 = stodata.Cst_Tstqty - Qty3
                    Qty3 = ConInt(Qty3 / prodata.CPM_Q2)
                End If
            Else
                If prodata.CPM_Q2 Then
                    Qty3 = Qty2 * prodata.CPM_Q1
                    Qty3 = stodata.Cst_Tstqty - Qty3
                    Qty3 = ConInt(Qty3 / prodata.CPM_Q2)
                End If
                If prodata.CPM_UN Then
                    Qty1 = Qty3 * prodata.CPM_Q2
                    Qty1 = Qty1 + (Qty2 * prodata.CPM_Q1)
                    Qty1 = stodata.Cst_Tstqty - Qty1
                    Qty1 = ConInt(Qty1 / prodata.CPM_UN)
                End If
            End If
        End If

        ' Same scheme with CPM_Q2 as the largest size: Qty3 is computed first, then the remainder
        ' goes to the next-largest of CPM_UN and CPM_Q1.
        If prodata.CPM_Q2 > prodata.CPM_UN And prodata.CPM_Q2 > prodata.CPM_Q1 Then
            Qty3 = ConInt(stodata.Cst_Tstqty / prodata.CPM_Q2)
            If prodata.CPM_UN > prodata.CPM_Q1 Then
                Qty1 = Qty3 * prodata.CPM_Q2
                Qty1 = stodata.Cst_Tstqty - Qty1
                Qty1 = ConInt(Qty1 / prodata.CPM_UN)
                If prodata.CPM_Q1 Then
                    Qty2 = Qty1 * prodata.CPM_UN
                    Qty2 = Qty2 + (Qty3 * prodata.CPM_Q2)
                    Qty2 = stodata.Cst_Tstqty - Qty2
                    Qty2 = ConInt(Qty2 / prodata.CPM_Q1)
                End If
            Else
                If prodata.CPM_Q1 Then
                    Qty2 = Qty3 * prodata.CPM_Q2
                    Qty2 = stodata.Cst_Tstqty - Qty2
                    Qty2 = ConInt(Qty2 / prodata.CPM_Q1)
                End If
                If prodata.CPM_UN Then
                    Qty1 = Qty3 * prodata.CPM_Q2
                    Qty1 = Qty1 + (Qty2 * prodata.CPM_Q1)
                    Qty1 = stodata.Cst_Tstqty - Qty1
                    Qty1 = ConInt(Qty1 / prodata.CPM_UN)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' F3 empties the box and opens the shared branch search, which is given txtBranch to fill. Any
    ''' exception from the search is caught and ignored.
    ''' </summary>
    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.F3 Then
                txtBranch.Text = ""
                m_SrchBranch(txtBranch, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A blank or unknown branch cancels, so focus stays in the box. A known branch refreshes the
    ''' name label, the id in Tag and the shared m_Stockcheck. An exception is caught and ignored
    ''' without cancelling, so focus then moves on.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try
            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            Else
                BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
                If Not BRdata.BrExists Then
                    e.Cancel = True
                    Exit Sub
                Else
                    LblBranch.Text = BRdata.Brnm
                    txtBranch.Tag = BRdata.Brid
                    m_Stockcheck = BRdata.StockCheck
                End If
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Moving to the exit button skips validation, so the form can be left with a blank or bad
    ''' code.
    ''' </summary>
    Private Sub txtcode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If ActiveControl Is BtnExit Then
            Exit Sub
        End If
        If Len(Trim(TxtCode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        Else
            ' The typed text is passed through GetBarcode for this branch, and the first 15
            ' characters of the result, trimmed, replace the code. This is how an entered barcode
            ' is resolved to a product code before the master lookup.
            TxtCode.Text = Trim(Mid(prodatafn.GetBarcode(Trim(TxtCode.Text), Stid, Trim(txtBranch.Text), ""), 1, 15))
            prodatafn.GetProMas(Trim(TxtCode.Text), prodata)
            ' An unknown code cancels, which keeps focus in the box. A found code fills the form
            ' and sets Editing, so a later SetData marks the record with CPM_EDIT = 1.
            If Not prodata.CPM_EXIST Then
                e.Cancel = True
                Exit Sub
            Else
                scatter()
                Editing = True
            End If
        End If
    End Sub

    Private Sub txtcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F3 Then
            ' F3 opens the shared product search, which is given TxtCode to fill.
            m_srchpromas(TxtCode, "")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Builds a table of display strings, with one column per stock field plus the GRN column, from
    ''' the product's stock rows. Only rows of the branch in txtBranch are kept. The table is bound
    ''' to dgvstock and the grid is then styled column by column.
    ''' </summary>
    Sub LoadDgvStock()
        Dim StockTable As New DataTable
        StockTable.Columns.Add(New DataColumn("st_id", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_god", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_qty", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_prt", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_nrt", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_srt", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_crt", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_wrt", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_mrp", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_cdis", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_mar", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_tps", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_ptax", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_fq", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_repl", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_Rqty", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_rn", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_bdt", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_dt", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_sup", GetType(String)))
        StockTable.Columns.Add(New DataColumn("su_nm", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_flg", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_sho", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_barcode", GetType(String)))
        StockTable.Columns.Add(New DataColumn("st_mbarcode", GetType(String)))
        StockTable.Columns.Add(New DataColumn("GRN", GetType(String)))
        Dim cmar As Double
        Dim cdisc As Double
        ' GetStoMas receives TxtCode.Text untrimmed, unlike the other lookups in this form, and
        ' fills DtStock, the field the loop reads.
        stodatafn.GetStoMas(TxtCode.Text, stodata, DtStock)
        For Each Dr As DataRow In DtStock.Rows
            ' Rows of other branches are skipped by comparing the trimmed BRANCH value with the
            ' trimmed branch box.
            If Trim(RnullS(Dr("BRANCH"))) <> Trim(txtBranch.Text) Then
                Continue For
            End If
            ' cmar is the gap between MRP and retail rate as a percentage of MRP. For example, MRP
            ' 100 and retail 90 give (100 - 90) / 100 * 100 = 10. A zero MRP skips the division
            ' and gives 0.
            If rnull(Dr("st_mrp")) Then
                cmar = ((rnull(Dr("st_mrp")) - rnull(Dr("st_SRT"))) / rnull(Dr("st_MRP"))) * 100
            Else
                cmar = 0
            End If
            ' cdisc is the retail rate above the net rate as a percentage of the net rate. For
            ' example, retail 90 and net 75 give (90 - 75) / 75 * 100 = 20. The comparison with
            ' Nothing treats a numeric zero as Nothing, so a zero net rate gives 0.
            If Not rnull(Dr("st_nrt")) = Nothing Then
                cdisc = ((rnull(Dr("st_SRT")) - rnull(Dr("st_Nrt"))) / rnull(Dr("st_Nrt"))) * 100
            Else
                cdisc = 0
            End If
            ' Rows.Add fills columns by position, so cmar lands in st_cdis, cdisc lands in st_mar,
            ' and the last value, ST_VN, lands in GRN. Each number is already a TransformN string
            ' at this point.
            StockTable.Rows.Add(rnull(Dr("ST_id")), RnullS(Dr("ST_god")), TransformN(rnull(Dr("ST_qty")), 13, m_Iqtypos, True, ""), TransformN(rnull(Dr("ST_prt")), 10, m_IDecpos, True, ""), TransformN(rnull(Dr("ST_nrt")), 10, m_IDecpos, True, ""), TransformN(rnull(Dr("ST_srt")), 10, m_IDecpos, True, ""), TransformN(rnull(Dr("ST_crt")), 10, m_IDecpos, True, ""), TransformN(rnull(Dr("ST_wrt")), 10, m_IDecpos, True, ""), TransformN(rnull(Dr("ST_mrp")), 10, m_IDecpos, True, ""), TransformN(cmar, 6, 2, True, ""), TransformN(cdisc, 6, 2, True, ""), TransformN(rnull(Dr("ST_tps")), 6, 2, True, ""), TransformN(rnull(Dr("ST_ptax")), 6, 2, True, ""), TransformN(rnull(Dr("ST_fq")), 13, m_Iqtypos, True, ""), TransformN(rnull(Dr("ST_repl")), 13, m_Iqtypos, True, ""), TransformN(rnull(Dr("ST_rQTY")), 13, m_Iqtypos, True, ""), RnullS(Dr("ST_rn")), RnullS(Dr("ST_bdt")), RnullS(Dr("ST_dt")), RnullS(Dr("ST_SUP")), RnullS(Dr("SU_NM")), RnullS(Dr("ST_flg")), TransformN(rnull(Dr("ST_sho")), 13, m_Iqtypos, True, ""), RnullS(Dr("ST_BARCODE")), RnullS(Dr("ST_MBARCODE")), RnullS(Dr("ST_VN")))

        Next
        ' Because the table is newly built and bound, the columns exist under the names above, and
        ' the Item lookups below depend on those exact names.
        dgvstock.DataSource = StockTable
        With dgvstock
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.DarkBlue
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            .DefaultCellStyle.ForeColor = Color.Black
            With .Columns
                .Item("st_id").Width = 70
                .Item("st_id").HeaderText = "Id"
                .Item("st_id").DisplayIndex = 0
                .Item("st_id").Visible = False

                .Item("st_god").Width = 40
                .Item("st_god").HeaderText = "G"
                .Item("st_god").DisplayIndex = 1
                DirectCast(dgvstock.Columns("st_god"), DataGridViewTextBoxColumn).MaxInputLength = 2
                .Item("st_god").Visible = False

                .Item("st_qty").Width = 100
                .Item("st_qty").HeaderText = "Qty"
                .Item("st_qty").ReadOnly = True
                .Item("st_qty").DisplayIndex = 2
                .Item("st_qty").ReadOnly = True
                .Item("st_qty").DefaultCellStyle.Format = "N" & Trim(Str(Module1.m_Iqtypos))
                .Item("st_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_prt").Width = 70
                .Item("st_prt").HeaderText = "By.Rate"
                .Item("st_prt").ReadOnly = True
                .Item("st_prt").DisplayIndex = 3
                .Item("st_prt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_prt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_prt").DefaultCellStyle.Format = "N" & LTrim(Str(Module1.m_IDecpos))

                .Item("st_nrt").Width = 70
                .Item("st_nrt").HeaderText = "Net Rate"
                .Item("st_nrt").ReadOnly = True
                .Item("st_nrt").DisplayIndex = 5
                .Item("st_nrt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_nrt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_nrt").DefaultCellStyle.Format = "N" & LTrim(Str(Module1.m_IDecpos))

                ' The retail, contract, wholesale and MRP columns stay editable. BtnSsave_Click
                ' reads these cells, along with st_god, st_tps, st_ptax, st_flg and st_mbarcode,
                ' when it writes the rows back.
                .Item("st_srt").Width = 70
                .Item("st_srt").HeaderText = "Ret.Rate"
                .Item("st_srt").DisplayIndex = 6
                .Item("st_srt").DefaultCellStyle.Format = "N" & LTrim(Str(Module1.m_IDecpos))
                .Item("st_srt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_srt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_crt").Width = 70
                .Item("st_crt").HeaderText = "Con.Rate"
                .Item("st_crt").DisplayIndex = 7
                .Item("st_crt").DefaultCellStyle.Format = "N" & LTrim(Str(Module1.m_IDecpos))
                .Item("st_crt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_crt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_wrt").Width = 70
                .Item("st_wrt").HeaderText = "Wh.Rate"
                .Item("st_wrt").DisplayIndex = 8
                .Item("st_wrt").DefaultCellStyle.Format = "N" & LTrim(Str(Module1.m_IDecpos))
                .Item("st_wrt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_wrt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_mrp").Width = 70
                .Item("st_mrp").HeaderText = "M.R.P"
                .Item("st_mrp").DisplayIndex = 9
                .Item("st_mrp").DefaultCellStyle.Format = "N" & LTrim(Str(Module1.m_IDecpos))
                .Item("st_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_cdis").Width = 60
                .Item("st_cdis").HeaderText = "C.Dis"
                .Item("st_cdis").ReadOnly = True
                .Item("st_cdis").DisplayIndex = 10
                .Item("st_cdis").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_cdis").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_mar").Width = 60
                .Item("st_mar").HeaderText = "Mar%"
                .Item("st_mar").ReadOnly = True
                .Item("st_mar").DisplayIndex = 11
                .Item("st_mar").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_mar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_tps").Width = 60
                .Item("st_tps").HeaderText = "Gst%"
                .Item("st_tps").DisplayIndex = 12
                .Item("st_tps").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_tps").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_ptax").Width = 60
                .Item("st_ptax").HeaderText = "P-Tax%"
                .Item("st_ptax").DisplayIndex = 11
                .Item("st_ptax").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_ptax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_fq").Width = 60
                .Item("st_fq").HeaderText = "Free"
                .Item("st_fq").ReadOnly = True
                .Item("st_fq").DisplayIndex = 13
                .Item("st_fq").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_fq").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_repl").Width = 60
                .Item("st_repl").HeaderText = "Repl"
                .Item("st_repl").ReadOnly = True
                .Item("st_repl").DisplayIndex = 14
                .Item("st_repl").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_repl").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight


                .Item("st_Rqty").Width = 100
                .Item("st_Rqty").HeaderText = "Rcvd.Qty"
                .Item("st_Rqty").ReadOnly = True
                .Item("st_Rqty").DisplayIndex = 15
                .Item("st_Rqty").ReadOnly = True
                .Item("st_Rqty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_Rqty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_rn").Width = 100
                .Item("st_rn").HeaderText = "Bill NO"
                .Item("st_rn").ReadOnly = True
                .Item("st_rn").DisplayIndex = 16

                .Item("st_bdt").Width = 75
                .Item("st_bdt").HeaderText = "Bill Date"
                .Item("st_bdt").ReadOnly = True
                .Item("st_bdt").DisplayIndex = 17

                .Item("st_dt").Width = 75
                .Item("st_dt").HeaderText = "Inw Date"
                .Item("st_dt").ReadOnly = True
                .Item("st_dt").DisplayIndex = 18

                .Item("st_sup").Width = 60
                .Item("st_sup").HeaderText = "Supp"
                .Item("st_sup").ReadOnly = True
                .Item("st_sup").DisplayIndex = 19

                .Item("su_nm").Width = 150
                .Item("su_nm").HeaderText = "Supplier"
                .Item("su_nm").ReadOnly = True
                .Item("su_nm").DisplayIndex = 20

                ' st_flg is left editable, and its text is passed to EditStomas as is.
                .Item("st_flg").Width = 40
                .Item("st_flg").HeaderText = "H"
                .Item("st_flg").DisplayIndex = 21

                .Item("st_sho").Width = 60
                .Item("st_sho").HeaderText = "Short"
                .Item("st_sho").ReadOnly = True
                .Item("st_sho").DisplayIndex = 22
                .Item("st_sho").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_sho").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_barcode").Width = 80
                .Item("st_barcode").HeaderText = "Bar Code"
                .Item("st_barcode").ReadOnly = True
                .Item("st_barcode").DisplayIndex = 23
                ' The st_mbarcode cell is editable and limited to 25 characters, the same length
                ' Txtbarcode_Validating takes from a barcode lookup.
                .Item("st_mbarcode").Width = 100
                .Item("st_mbarcode").HeaderText = "Com.Bar Code"
                .Item("st_mbarcode").DisplayIndex = 24
                DirectCast(dgvstock.Columns("st_mbarcode"), DataGridViewTextBoxColumn).MaxInputLength = 25
                .Item("GRN").DisplayIndex = 25
                .Item("GRN").ReadOnly = True
            End With
            dgvstock.Focus()
        End With
    End Sub

    ''' <summary>
    ''' The button is disabled at once so repeated clicks do not send the update twice. It becomes
    ''' usable again when focus returns to TxtCode at the end, through txtcodegotfocus.
    ''' </summary>
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BtnSave.Enabled = False
        If SetData() Then
            Srv.Url = m_URL
            ' The service call takes the boxes' text through Val, not the prodata values that
            ' SetData filled. A reply of exactly "1" is treated as success, and any other text is
            ' shown to the user.
            Dim Msg As String = Srv.fsUpdateRateNRack(m_Constring, Trim(txtBranch.Text), TxtCode.Text, Val(Txtsrt.Text), Val(Txtwrt.Text), Val(Txtcrt.Text), Val(TxtStper.Text), Val(TxtPtax.Text), txtrackno.Text, m_LogedinUser, Val(TxtMrp.Text), "<service-user>", "<service-password>")
            If Msg <> "1" Then
                MsgBox(Msg)
            End If
        End If

        ' The form is cleared and returned to the code box whether the name check failed or the
        ' service reported an error.
        clearall()
        Newcode = False
        TxtCode.Text = ""
        TxtCode.Focus()
    End Sub

    Private Sub btnexit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.GotFocus
        BtnExit.BackColor = System.Drawing.Color.MidnightBlue
    End Sub

    Private Sub btnexit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.LostFocus
        BtnExit.BackColor = System.Drawing.Color.SteelBlue
    End Sub

    Private Sub Btnsave_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.GotFocus
        BtnSave.BackColor = System.Drawing.Color.MidnightBlue
    End Sub

    Private Sub Btnsave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.LostFocus
        BtnSave.BackColor = System.Drawing.Color.SteelBlue
    End Sub
    ''' <summary>
    ''' BtnSclose uses SteelBlue for both focus states, so unlike the other buttons it shows no
    ''' focus highlight.
    ''' </summary>
    Private Sub BtnSclose_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSclose.GotFocus
        BtnSclose.BackColor = System.Drawing.Color.SteelBlue
    End Sub

    Private Sub BtnSclose_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSclose.LostFocus
        BtnSclose.BackColor = System.Drawing.Color.SteelBlue
    End Sub

    Private Sub BtnSsave_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSsave.GotFocus
        BtnSsave.BackColor = System.Drawing.Color.MidnightBlue
    End Sub

    Private Sub BtnSsave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSsave.LostFocus
        BtnSsave.BackColor = System.Drawing.Color.SteelBlue
    End Sub
    Private Sub btnstock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnstock.GotFocus
        btnstock.BackColor = System.Drawing.Color.MidnightBlue
    End Sub

    Private Sub btnstock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnstock.LostFocus
        btnstock.BackColor = System.Drawing.Color.SteelBlue
    End Sub

    ''' <summary>
    ''' The tax percentage must exist in the tax master. Val reads a blank box as 0, so a blank box
    ''' is accepted only if 0 exists there.
    ''' </summary>
    Private Sub TxtPtax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPtax.Validating
        TxdataFn.GetPTxMas(Val(TxtPtax.Text), Txdata)
        If Not Txdata.Txexists Then
            e.Cancel = True
            Exit Sub
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same existence check as TxtPtax, applied to the GST percentage that the grid heads as Gst%.
    ''' </summary>
    Private Sub TxtStper_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtStper.Validating
        TxdataFn.GetPTxMas(Val(TxtStper.Text), Txdata)
        If Not Txdata.Txexists Then
            e.Cancel = True
            Exit Sub
        Else
        End If
    End Sub

    ''' <summary>
    ''' Opens the rate frame with copies of the current retail rate and MRP. The main boxes are not
    ''' changed when this frame opens or closes.
    ''' </summary>
    Private Sub CmdRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRate.Click
        FraRate.Visible = True
        TxtCsrt.Text = Txtsrt.Text
        TxtCMrp.Text = TxtMrp.Text
        TxtCsrt.Focus()
    End Sub

    Private Sub CmdCclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCclose.Click
        FraRate.Visible = False
    End Sub

    Private Sub CmdCok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCok.Click

    End Sub

    ''' <summary>
    ''' The offsets from the form's corner to the cursor are stored here so that MouseMove keeps
    ''' that same offset while dragging.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Minimises the window; BtnMx has its own handler below.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub BtnMx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMx.Click
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Closes the stock panel without saving grid edits and gives the main frame back, since
    ''' btnstock_Click had disabled it.
    ''' </summary>
    Private Sub BtnSclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSclose.Click
        AlpnlStock.Visible = False
        FraSave.Enabled = True
        BtnSave.Focus()
    End Sub

    ''' <summary>
    ''' Each grid row whose st_id reads as nonzero through rnull is written back through EditStomas,
    ''' with its display strings passed through rnull or RnullS. Rows with a blank or zero id are
    ''' skipped.
    ''' </summary>
    Private Sub BtnSsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSsave.Click
        AlpnlStock.Visible = False
        Dim Row As DataGridViewRow
        FraSave.Enabled = True
        For Each Row In dgvstock.Rows
            If rnull(Row.Cells("ST_ID").Value) Then
                prodatafn.EditStomas(Trim(TxtCode.Text), rnull(Row.Cells("st_id").Value), Trim(RnullS(Row.Cells("st_god").Value)), rnull(Row.Cells("st_srt").Value), rnull(Row.Cells("st_mrp").Value), rnull(Row.Cells("st_tps").Value), rnull(Row.Cells("st_ptax").Value), RnullS(Row.Cells("st_flg").Value), Trim(RnullS(Row.Cells("st_mbarcode").Value)), rnull(Row.Cells("st_crt").Value), rnull(Row.Cells("st_wrt").Value))
            End If
        Next
        BtnSave.Focus()

    End Sub

    Private Sub Txtbarcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtbarcode.TextChanged

    End Sub

    ''' <summary>
    ''' Validation is skipped when leaving through Button5, which closes the form, and a blank
    ''' barcode is always allowed.
    ''' </summary>
    Private Sub Txtbarcode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtbarcode.Validating
        If ActiveControl Is Button5 Then
            Exit Sub
        ElseIf Trim(Txtbarcode.Text) = "" Then
            Exit Sub
        End If
        Dim barcode As String
        Txtbarcode.Text = UCase(Txtbarcode.Text)
        barcode = ""
        ' The barcode is upper-cased and looked up, and the first 25 characters of the result,
        ' upper-cased and trimmed, are compared. The entry passes if the lookup returns the
        ' barcode itself or the current product code. For example, if "AB12" returns "P001" while
        ' the product loaded is "P002", the user sees the duplicate message and focus stays in the
        ' box.
        barcode = UCase(Trim(Mid(prodatafn.GetBarcode(Trim(Txtbarcode.Text), Stid, Trim(txtBranch.Text), ""), 1, 25)))
        If barcode <> Trim(Txtbarcode.Text) Then
            If Trim(barcode) <> Trim(TxtCode.Text) Then
                MsgBox("Duplicate Barcode.  Given for Product Code " + barcode)
                e.Cancel = True
            Else

            End If
        Else

        End If


    End Sub
End Class
End Namespace
