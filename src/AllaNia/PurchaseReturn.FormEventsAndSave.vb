' Runs the purchase return entry form. It loads the form with branch, settings, privileges and the
' next voucher number, validates the voucher, branch and supplier entries, recomputes line and
' footer amounts in the item grid, and saves. Calc_Total rewrites the gross, discount, tax split
' and net columns of the grid rows, and a stock grid selection fills the rate and batch columns
' before that recalculation. Setdata turns the filled grid rows into XML and copies header fields
' into RctData; after SaveData, cmdSave_Click and cmdUpdate_Click check RctData's voucher number
' to decide whether to reset the form. While Searchshown is True, ClearAll, the voucher focus
' handler and voucher validation do nothing.
Namespace allaNia
Partial Public Class PurchaseReturn
    Inherits Form

    ''' <summary>
    ''' Builds the detail XML from the item grid and fills RctData's header from the form controls,
    ''' returning True on every path. txtVouNo.Text must be numeric because CDbl raises on other
    ''' text, while the other numeric fields go through Val, which yields 0 for text that does not
    ''' start with a number.
    ''' </summary>
    Private Function Setdata() As Boolean

        Dim sw As New System.IO.StringWriter
        Dim swa As New System.IO.StringWriter
        Searchshown = False
      
        ' Columns are added in grid order so that Rows.Add below can pass values by position;
        ' every column is typed String, including the GST amounts.
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("TRD_SNO", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_PC", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("PM_NM", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_QTY", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_UNP", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_PTAX", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_TPS", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_PRT", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_MRP", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_SRT", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_GOD", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_FRQ", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_REPL", GetType(System.String)))

        SpDt.Columns.Add(New DataColumn("TRD_DIS", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_DIS2", GetType(System.String)))

        SpDt.Columns.Add(New DataColumn("TRD_SHO", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_TOT", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_OCOD", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_DISAMT", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_TAXAMT", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_STID", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_NET", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_PMID", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("TRD_BUN", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_UN", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_SGSTAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CGSTAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_IGSTAMT", GetType(String)))

        Dim i As Integer

        ' Row 0 is the grid header, so data starts at row 1, and rows with an empty product code
        ' in column 1 are skipped.
        For i = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                ' The first value is the loop index, not grid column 0. Grid columns 1 to 24 fill
                ' the table columns in the same order, grid column 25 is not stored, and grid
                ' columns 26 to 28 (the SGST, CGST and IGST amounts from Calc_Total) fill the last
                ' three table columns.
                SpDt.Rows.Add(i, RnullS(KtFlex1.TextMatrix(i, 1)), RnullS(KtFlex1.TextMatrix(i, 2)), RnullS(KtFlex1.TextMatrix(i, 3)), RnullS(KtFlex1.TextMatrix(i, 4)), RnullS(KtFlex1.TextMatrix(i, 5)), RnullS(KtFlex1.TextMatrix(i, 6)), RnullS(KtFlex1.TextMatrix(i, 7)), RnullS(KtFlex1.TextMatrix(i, 8)), RnullS(KtFlex1.TextMatrix(i, 9)), RnullS(KtFlex1.TextMatrix(i, 10)), RnullS(KtFlex1.TextMatrix(i, 11)), RnullS(KtFlex1.TextMatrix(i, 12)), RnullS(KtFlex1.TextMatrix(i, 13)), RnullS(KtFlex1.TextMatrix(i, 14)), RnullS(KtFlex1.TextMatrix(i, 15)), RnullS(KtFlex1.TextMatrix(i, 16)), RnullS(KtFlex1.TextMatrix(i, 17)), RnullS(KtFlex1.TextMatrix(i, 18)), RnullS(KtFlex1.TextMatrix(i, 19)), RnullS(KtFlex1.TextMatrix(i, 20)), RnullS(KtFlex1.TextMatrix(i, 21)), (rnull(KtFlex1.TextMatrix(i, 22))), (rnull(KtFlex1.TextMatrix(i, 23))), (rnull(KtFlex1.TextMatrix(i, 24))), ((rnull(KtFlex1.TextMatrix(i, 26)))), ((rnull(KtFlex1.TextMatrix(i, 27)))), ((rnull(KtFlex1.TextMatrix(i, 28)))))
            End If
        Next
        ' DataTable.WriteXml raises an exception when TableName is empty, so a name is set before
        ' serializing. The table is written twice, so Tdet and Adjdet receive the same XML.
        SpDt.TableName = "Table"
        SpDt.WriteXml(sw)
        SpDt.WriteXml(swa)
        With RctData
            .TrhRemark = Trim(TxtRemark.Text)
            .Odisper = Val(Txtdisper.Text)
            .Trhtyp = 0
            .Trhbilldt = DtpBdt.Value
            .Trhsucod = txtSupCode.Text
            .Trhbc = txtBranch.Text
            .Trhbillno = Txtbillno.Text
            .Trhvn = CDbl(txtVouNo.Text)
            .Tdet = sw.ToString
            .Adjdet = swa.ToString
            .TrhAdd = Val(TxtAdd.Text)
            .Trhless = Val(TxtLess.Text)
            .TrhDisamt = Val(LblDis.Text)
            .TrhTaxamt = Val(LblTax.Text)
            .TrhFri = Val(0)
            .TrhTot = Val(LblTot.Text)
            .TrhOrdNo = ""
            ' Acid is the account id that txtSupCode_Validating stored in the tag; Val gives 0 if
            ' the supplier was never validated.
            .Acid = Val(txtSupCode.Tag)
            .TrhCrp = 0
            .TrhExp = 0
            .Coi = 0
            ' Editing is set by txtVouNo_Validating according to whether the voucher number was
            ' found.
            .TrhExists = Editing
        End With
        sw.Close()
        swa.Close()
        Return True
    End Function

    ''' <summary>
    ''' Resets the header fields, grid and both data tables for a new entry but leaves txtVouNo and
    ''' the branch fields alone, so callers set the next voucher number afterwards.
    ''' </summary>
    Private Sub ClearAll()
        If Searchshown = True Then Exit Sub
        TxtRemark.Text = ""
        BtnUpdate.Enabled = True
        ClearFlex()
        Searchshown = False
        LblTax.Text = ""
        Txtdisper.Text = ""
        Nogroup = False
        NewProd = False
        DtpBdt.Value = Now
        txtSupCode.Text = ""
        Txtbillno.Text = ""
        lblSuplier.Text = ""
        TxtAdd.Text = ""
        TxtLess.Text = ""
        LblDis.Text = ""
        LblNet.Text = ""
        LblTot.Text = ""
        SpDt.Clear()
        AcDt.Clear()

    End Sub

    ''' <summary>
    ''' Entering the voucher box starts a fresh entry: the form and items are cleared each time it
    ''' gains focus, and a blank or zero number becomes 1.
    ''' </summary>
    Private Sub txtVouNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVouNo.GotFocus
        If Searchshown = True Then Exit Sub
        ClearAll()
        ClearItems()
        If Val(txtVouNo.Text) = 0 Then
            txtVouNo.Text = 1
        End If
    End Sub

    Private Sub txtVouNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVouNo.KeyDown
        If e.KeyCode = Keys.F3 Then
            txtVouNo.Text = ""
            ' F3 opens the voucher search limited to the current branch; single quotes in the
            ' branch code are doubled so the filter stays a valid SQL string literal, e.g. A'B
            ' becomes A''B.
            m_srchtPRET(txtVouNo, "TRH_BRCOD='" & Replace(Trim(txtBranch.Text), "'", "''") & "'")
        End If
    End Sub

    Private Sub txtVouNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVouNo.Validating
        If Searchshown = True Then Exit Sub
        ' Blank text cancels, keeping focus in the box until a number is typed; a zero number is
        ' replaced by 1 before the lookup.
        If Len(Trim(txtVouNo.Text)) = 0 Then e.Cancel = True : Exit Sub
        If Val(txtVouNo.Text) = 0 Then txtVouNo.Text = "1"
        ' GetTRct fills RctData and Dt for the number, and TrhExists then decides between a new
        ' entry and editing an existing voucher.
        RctdataFn.GetTRct(Val(txtVouNo.Text), RctData, Dt)
        If RctData.TrhExists = False Then
            Editing = False
        Else
            Editing = True
            ' An existing voucher is refused when a branch is entered and differs from the
            ' voucher's branch; with a blank branch any voucher loads.
            If Len(Trim(txtBranch.Text)) <> 0 Then
                If Trim(txtBranch.Text) <> Trim(RctData.Trhbc) Then
                    MessageBox.Show("This voucher does not belongs to Default Branch")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' The tag reads Y only while Scatter copies the loaded voucher onto the form and is
        ' emptied right after.
        txtVouNo.Tag = "Y"
        Scatter()
        txtVouNo.Tag = ""
    End Sub

  
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Turning off automatic validation stops the Validating handlers, several of which cancel
        ' on bad input, from keeping the form open while it closes.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
        Exit Sub
    End Sub

    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Exit Sub
        ' Enter moves to the next control as Tab would, except on buttons and grids, where Enter
        ' keeps its own meaning.
        If e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F1 Then
            Dim inamount_1 As Double
            ' F1 converts an entered discount amount into the percent in Txtdisper; a non-numeric
            ' entry or a cancelled prompt leaves the percent unchanged.
            If Not Double.TryParse(InputBox("Enter Discount Amount"), inamount_1) Then Exit Sub
            ' Example: an amount of 50 against a total of 1000 gives 5. A zero total divides by 1
            ' instead, so the amount times 100 becomes the percent.
            Txtdisper.Text = ((inamount_1 / IIf(Val(LblTot.Text) = 0, 1, Val(LblTot.Text))) * 100)
            Calc_Total()
        ElseIf e.KeyCode = Keys.F11 Then
        End If
    End Sub

    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Semicolons typed anywhere on the form are discarded by replacing the character with a
        ' null char.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    ''' <summary>
    ''' Order matters here: the service URL is set before any branch lookup, branch fields are
    ''' settled before txtBranch_Validating fills the label and tag, and ClearAll runs last without
    ''' touching the voucher number fetched earlier.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_Url
        txtBranch.Text = m_DefaultBranch
        Txtcancbrcod.Text = m_DefaultBranch


        ' Without branch accounting, the branch and cancel-branch controls end up visible with the
        ' default branch; with it, a user tied to a branch cannot change the branch field.
        If m_Sysc.BranchAccounting = False Then
            txtBranch.Text = m_DefaultBranch
            txtBranch.Visible = False
            LblBranch.Visible = False
            LblBranchCap.Visible = False
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            Lblcapcancel.Visible = True
            Txtcancbrcod.Visible = True
            Lblcancelbrcod.Visible = True

        Else
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
            End If
        End If
        ' A set branch code overrides the default for both the branch and cancel-branch fields and
        ' makes them read-only and skipped by Tab; the branch field is locked only if the lookup
        ' finds the branch.
        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
            If Brdata.BrExists = True Then
                LblBranch.Text = Brdata.Brnm
                txtBranch.TabStop = False
                txtBranch.ReadOnly = True
            End If
            Txtcancbrcod.ReadOnly = True
            Txtcancbrcod.Text = m_BranchCode
            BrdataFn.GetBrmas(Txtcancbrcod.Text, Brdata, DbService1)
            Lblcancelbrcod.Text = Brdata.Brnm
            Txtcancbrcod.TabStop = False
        End If
        ' Called directly, with no event arguments, to put the branch name and id on the form.
        txtBranch_Validating(Me, Nothing)
        CmbRtyp.SelectedIndex = 0

        syscFn.GET_SETTINGS(Sysc, DbService1)
        txtVouNo.Text = RctdataFn.GetVouno()
        PnlTrn.BringToFront()
        PnlBrstock.BringToFront()
        GrpCancel.BringToFront()

        ' User type 0 receives all four privileges, and other users get theirs loaded for the
        ' Purchase Return entry. Only the Add privilege is checked here, to enable BtnCancel.
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Purchase Return", "INVTRN", Userdata)
        End If

        If Userdata.Add = True Then
            BtnCancel.Enabled = True
        Else
            BtnCancel.Enabled = False

        End If
        ClearAll()
    End Sub

    Private Sub DtpBdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DtpBdt.Validating
        On Error Resume Next
        Dim F As String
        Dim T As String
        F = Format(m_Date, "yyyy-MM-dd").ToString
        T = Format(DtpBdt.Value, "yyyy-MM-dd").ToString


    End Sub

    ''' <summary>
    ''' The branch cannot be changed once the first grid row has a product; Calc_Total enables it
    ''' again when that row is empty and the user has no fixed branch.
    ''' </summary>
    Private Sub txtBranch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBranch.GotFocus
        If Trim(RnullS(KtFlex1.TextMatrix(1, 1))) <> "" Then
            txtBranch.Enabled = False
        Else
            txtBranch.Enabled = True
        End If
    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(txtBranch, "")
        End If
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        ' With On Error Resume Next, a failing statement is skipped and execution continues on the
        ' next line. An unknown branch cancels, so focus stays in the box.
        On Error Resume Next
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then e.Cancel = True : Exit Sub
        LblBranch.Text = Brdata.Brnm
        ' The tag keeps the branch id, separate from the code shown in the box.
        txtBranch.Tag = Brdata.Brid
    End Sub

    Private Sub txtSupCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 lists only accounts of type CA, BA or SC, and validation below applies the same
            ' three types to a typed code.
            m_SrchAcmas(txtSupCode, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SC')")
        End If
    End Sub

    Private Sub txtSupCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSupCode.Validating
        On Error Resume Next
        SupdataFn.GetAcmas(txtSupCode.Text, Supdata, DbService1)
        If Supdata.AcExists = False Then e.Cancel = True : Exit Sub
        If Supdata.AcUntyp <> "CA" And Supdata.AcUntyp <> "BA" And Supdata.AcUntyp <> "SC" Then e.Cancel = True : Exit Sub
        lblSuplier.Text = RnullS(Supdata.Acnm)
        ' The account id saved here is what Setdata passes on as Acid.
        txtSupCode.Tag = Supdata.Acid
    End Sub

    Private Sub txtBillNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtbillno.GotFocus
        SelectAll(Txtbillno)
    End Sub

    Private Sub txtBillNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtbillno.Validating

    End Sub

    ''' <summary>
    ''' Recomputes every filled grid row and the footer labels, rewriting the rows in place. Inputs
    ''' are quantity (column 3), rate (7), line discount percent and amount (13, 14), tax percent
    ''' (5), the header discount percent and the two check boxes.
    ''' </summary>
    Private Sub Calc_Total()
        Dim sgst As Double, igst As Double, Cgst As Double
        Dim ll As Integer
        Dim totdis As Double
        Dim TotalTax As Double
        Dim Totalamt As Double

        totdis = 0
        Cgst = 0
        TotalTax = 0
        sgst = 0
        Totalamt = 0
        totdis = 0


        For ll = 1 To KtFlex1.Rows - 1
            If Len(Trim(KtFlex1.TextMatrix(ll, 1))) <> 0 Then
                Dim No As Double
                ' Gross value is quantity times rate, e.g. 10 x 100 = 1000.
                No = (rnull(KtFlex1.TextMatrix(ll, 3)) * rnull(KtFlex1.TextMatrix(ll, 7)))
                KtFlex1.TextMatrix(ll, 16) = (TransformN(No, 12, m_IDecpos))
                Dim d As Double
                Dim T As Double
                d = 0
                If ChkAfterdis.Checked = False Then d = (No * Val(Txtdisper.Text)) / 100
                d = d + ((No - d) * rnull(KtFlex1.TextMatrix(ll, 13))) / 100
                d = d + (rnull(KtFlex1.TextMatrix(ll, 14)))
                ' With ChkAfterdis, the header percent is taken last from what the line discounts
                ' leave: the same numbers give 50 + 20 + 93 = 163.
                If ChkAfterdis.Checked = True Then d = d + ((No - d) * Val(Txtdisper.Text)) / 100
                totdis = totdis + d

                ' Inclusive tax is backed out of the discounted value and gross is reduced by it:
                ' 1180 at 18% gives base 1000 and tax 180, and gross drops by 180. Otherwise tax
                ' is added on top: 1000 at 18% gives 180.
                If ChkIncl.Checked = True Then
                    T = (((No - d) / (100 + rnull(KtFlex1.TextMatrix(ll, 5)))) * (100))
                    T = (No - d) - T
                    No = No - T
                Else
                    T = (((No - d) * rnull(KtFlex1.TextMatrix(ll, 5))) / 100)
                End If

                KtFlex1.TextMatrix(ll, 16) = TransformN(No, 12, m_IDecpos)
                ' Footer tax is summed here, before the rounding and split below, so the tax label
                ' adds the unrounded values while column 19 shows the adjusted ones.
                TotalTax = TotalTax + T
                Totalamt = Totalamt + No

                sgst = 0
                Cgst = 0
                igst = 0

                T = Math.Round(T, m_IDecpos)
                ' Supplier Adftyp 0 splits tax into equal SGST and CGST halves, each rounded to
                ' m_IDecpos places; any other value puts the whole tax into IGST. When Sysc.Tax is
                ' 2, the row tax becomes the sum of the rounded halves, so the row matches its
                ' split.
                If Supdata.Adftyp = 0 Then
                    sgst = Math.Round((T / 2), m_IDecpos)
                    Cgst = sgst
                    If Sysc.Tax = 2 Then
                        T = sgst + Cgst
                    End If
                Else
                    igst = T
                End If
                sgst = Math.Round(sgst, m_IDecpos)
                Cgst = Math.Round(Cgst, m_IDecpos)
                igst = Math.Round(igst, m_IDecpos)

                KtFlex1.TextMatrix(ll, 26) = sgst
                KtFlex1.TextMatrix(ll, 27) = Cgst
                KtFlex1.TextMatrix(ll, 28) = igst




                ' Column 0 is renumbered with the row index, column 18 holds the total discount,
                ' column 19 the tax, and column 21 the net, which is gross plus tax minus
                ' discount.
                KtFlex1.TextMatrix(ll, 0) = ll
                KtFlex1.TextMatrix(ll, 18) = d
                KtFlex1.TextMatrix(ll, 19) = (TransformN(T, 10, m_IDecpos))
                KtFlex1.TextMatrix(ll, 21) = TransformN((No + T) - d, 10, m_IDecpos)
            End If
        Next

        LblTot.Text = TransformN((Totalamt), 12, m_IDecpos)
        LblDis.Text = TransformN(totdis, 12, m_IDecpos)
        LblTax.Text = TransformN(TotalTax, 12, m_IDecpos)

        ' Net is add minus less plus gross minus discount plus tax; the add and less handlers
        ' recompute the same formula from the labels without rerunning the row loop.
        LblNet.Text = TransformN((Val(TxtAdd.Text) - Val(TxtLess.Text) + Totalamt - totdis + TotalTax), 12, m_IDecpos)
        KtFlex1.Tag = ""

        If Trim(RnullS(KtFlex1.TextMatrix(1, 1))) = "" Then
            If Len(Trim(m_UserBranch)) = 0 Then
                txtBranch.Enabled = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Recomputes net from the footer labels whenever the extra charge changes, so the row figures
    ''' need not be recalculated.
    ''' </summary>
    Private Sub TxtAdd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAdd.TextChanged
        LblNet.Text = TransformN((Val(TxtAdd.Text) - Val(TxtLess.Text) + Val(LblTot.Text) - Val(LblDis.Text) + Val(LblTax.Text)), 12, m_IDecpos)
    End Sub

    ''' <summary>
    ''' Selects the whole entry so that typing replaces it.
    ''' </summary>
    Private Sub TxtLess_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLess.GotFocus
        TxtLess.SelectionStart = 0
        TxtLess.SelectionLength = TxtLess.Text.Length
        Application.DoEvents()
    End Sub

    Private Sub TxtLess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLess.TextChanged
        LblNet.Text = TransformN((Val(TxtAdd.Text) - Val(TxtLess.Text) + Val(LblTot.Text) - Val(LblDis.Text) + Val(LblTax.Text)), 12, m_IDecpos)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' A supplier code is required. After SaveData, a nonzero voucher number in RctData clears
        ' the form and loads the next number.
        If Len(Trim(txtSupCode.Text)) = 0 Then MessageBox.Show("Supplier code not entered") : txtSupCode.Focus() : Exit Sub
        SaveData()
        If RctData.Trhvn <> 0 Then
            ClearAll()
            txtVouNo.Text = RctdataFn.GetVouno()
            txtVouNo.Focus()
        End If
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click

        Dim TmpDt As New DataTable
        ' The default button is No, so pressing Enter alone cancels.
        If MsgBox("Confirm Y/N", MsgBoxStyle.ApplicationModal + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Len(Trim(txtSupCode.Text)) = 0 Then MessageBox.Show("Supplier code not entered") : txtSupCode.Focus() : Exit Sub
        Dim i As Integer
        ' Every filled row needs a batch in column 20, which DgStock_KeyDown writes. The first row
        ' without one stops the update, and the message names its product and serial number.
        For i = 1 To KtFlex1.Rows - 1

            If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then

                If rnull(KtFlex1.TextMatrix(i, 20)) = 0 Then
                    MsgBox("No Batch selected for " + RnullS(KtFlex1.TextMatrix(i, 2)) + " Serial No. " + RnullS(KtFlex1.TextMatrix(i, 0)))
                    KtFlex1.Focus()
                    Exit Sub
                End If
            End If
        Next i
        ' The button is disabled while saving to block a second click and is enabled again at the
        ' end.
        BtnUpdate.Enabled = False
        SaveData()

        If RctData.Trhvn <> 0 Then

            ' The bill number is the part of UpdatePurchaseReurn's returned text from character 23
            ' on, up to 25 characters; it is used to print the note before the form is cleared.
            Txtbillno.Text = Mid(RctdataFn.UpdatePurchaseReurn(RctData), 23, 25)
            View_Bill(Txtbillno.Text, txtBranch.Text, "BILL")

            ClearAll()
            txtVouNo.Text = RctdataFn.GetVouno()
            txtVouNo.Focus()
        End If
        BtnUpdate.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads the debit note report from the Reports folder next to the executable, binds RPT_BILL's
    ''' table for the bill and branch, and shows the report in a non-modal viewer.
    ''' </summary>
    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Opt As String)
        Dim RptVr As New Rpt_Viewer
        Dim Rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument, Rstyp As New DataTable, Rdt As New DataTable

        Rstyp = RctdataFn.RPT_BILL(Billno, Brcod)
        Rptdoc.Load(Application.StartupPath + "\Reports\PRETDRNOTE.rpt")
        Rptdoc.SetDataSource(Rstyp)
        RptVr.CrptV.ReportSource = Rptdoc
        RptVr.Show()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Leaving the discount percent box reapplies the percent to all rows.
    ''' </summary>
    Private Sub Txtdisper_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtdisper.LostFocus
        Calc_Total()
    End Sub

    ''' <summary>
    ''' Enter on the stock grid picks a batch for the current item row. The batch's stock (column 4)
    ''' must cover quantity times item column 23, e.g. quantity 2 with 12 in column 23 needs 24.
    ''' </summary>
    Private Sub DgStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgStock.KeyDown
        ' Any exception raised while picking the batch is caught and ignored.
        Try
            If e.KeyCode = Keys.Return Then
                If rnull(DgStock.Item(4, DgStock.CurrentRow.Index).Value) < (rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) * rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23))) Then

                    MsgBox("NO STOCK")
                    Exit Sub

                End If
                ' Column 20 takes the batch id that is checked before update, column 8 takes stock
                ' column 3, and column 25 takes the available stock.
                KtFlex1.TextMatrix(KtFlex1.Row, 20) = rnull(DgStock.Item(6, DgStock.CurrentRow.Index).Value)
                KtFlex1.TextMatrix(KtFlex1.Row, 8) = rnull((DgStock.Item(3, DgStock.CurrentRow.Index).Value))

                ' The rate is stock column 2 divided by item column 24, times item column 23, then
                ' rounded: 120 / 12 x 1 = 10.
                KtFlex1.TextMatrix(KtFlex1.Row, 7) = Math.Round((rnull((DgStock.Item(2, DgStock.CurrentRow.Index).Value)) / rnull(KtFlex1.TextMatrix(KtFlex1.Row, 24))) * rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)), m_IDecpos)
                KtFlex1.TextMatrix(KtFlex1.Row, 25) = rnull((DgStock.Item(4, DgStock.CurrentRow.Index).Value))
                FraStock.Visible = False
                Calc_Total()
                KtFlex1.Focus()
            End If


        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
