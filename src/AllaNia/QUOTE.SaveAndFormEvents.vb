' Backs a quotation entry form. It lays out the line-item grid, turns grid rows and header fields
' into a bill record for saving, resets the entry controls, and handles form load and keyboard
' shortcuts. On save, SaveData recomputes totals and then calls Setdata. Setdata calls SetGrid to
' rebuild the shared SpDt table from the grid, serializes it to XML and copies the header values
' into Billdata. Load must set the service URL and read settings into Sysc before ClearAll and
' ClearFlex run, because the grid layout depends on those settings and on Decpos.
Imports System.IO
Imports System.Data.SqlClient

Namespace allaNia
Partial Public Class QUOTE

    Inherits System.Windows.Forms.Form

#Region "Grid Display"

    ''' <summary>
    ''' Rebuilds the grid with 29 columns, one fixed header row and one blank entry row, then
    ''' recomputes totals through Calc_Total and leaves the current row at 1 with an empty Tag.
    ''' </summary>
    Private Sub ClearFlex()

        With KtFlex1

            .CellFontSize = 9
            ' Fixed rows and total rows are dropped to zero and cleared before being restored to 2
            ' rows with 1 fixed, so nothing from a previous quotation survives.
            .FixedRows = 0
            .BackColorFixed = &H808080
            .Rows = 0
            .Clear()
            .Rows = 2
            .FixedRows = 1

            .Cols = 29

            ' A width of 0 hides a column but keeps its cell values, so columns 11–16 and 18–26
            ' stay invisible while still carrying data that SetGrid reads back.
            .ColWidth(0) = 500
            .ColWidth(1) = 1500
            .ColWidth(2) = 6000
            .ColWidth(3) = 1200
            .ColWidth(4) = 1200
            .ColWidth(5) = 1200
            ' The Free column (5) is hidden unless free quantities are enabled in settings; Disc%
            ' (8) below follows the same rule for discounts.
            If Sysc.FreeinBilling = False Then
                .ColWidth(5) = 0
            End If
            .ColWidth(6) = 1200
            .ColWidth(7) = 1200
            .ColWidth(8) = 800
            If Sysc.Discountinbilling = False Then
                .ColWidth(8) = 0
            End If
            .ColWidth(9) = 1200
            .ColWidth(10) = 1200
            .ColWidth(11) = 0
            .ColWidth(12) = 0
            .ColWidth(13) = 0
            .ColWidth(14) = 0
            .ColWidth(15) = 0
            .ColWidth(16) = 0
            .ColWidth(17) = 10000
            .ColWidth(18) = 0
            .ColWidth(19) = 0
            .ColWidth(20) = 0
            .ColWidth(21) = 0
            .ColWidth(22) = 0
            .ColWidth(23) = 0
            .ColWidth(24) = 0
            .ColWidth(25) = 0
            .ColWidth(26) = 0
            .ColWidth(27) = 2500
            .ColWidth(28) = 2500


            ' Header positions must match SetGrid: columns 1–23 map in order to TRD_PC through
            ' TRD_PMID, and columns 26, 27 and 28 go to TRD_UOM, TRD_REM2 and TRD_REM3. Columns 24
            ' (PMUN) and 25 (STOCK) are not saved.
            .TextMatrix(0, 0) = "Sn"
            .TextMatrix(0, 1) = "Code"
            .TextMatrix(0, 2) = "Product                 "
            .TextMatrix(0, 3) = "Qty"
            .TextMatrix(0, 4) = "PACK"
            .TextMatrix(0, 5) = "Free"
            .TextMatrix(0, 6) = "Rate"
            .TextMatrix(0, 7) = "M.R.P"
            .TextMatrix(0, 8) = "Disc%"
            .TextMatrix(0, 9) = "Tax%"
            .TextMatrix(0, 10) = "Amount"
            .TextMatrix(0, 11) = "STID"
            .TextMatrix(0, 12) = "INV"
            .TextMatrix(0, 13) = "Dis.Amount"
            .TextMatrix(0, 14) = "Tax Amount"
            .TextMatrix(0, 15) = "Dept"
            .TextMatrix(0, 16) = "NRT"
            .TextMatrix(0, 17) = "Remarks"
            .TextMatrix(0, 18) = "Ocod"
            .TextMatrix(0, 19) = "Cess"
            .TextMatrix(0, 20) = "Cess2"
            .TextMatrix(0, 21) = "Art"
            .TextMatrix(0, 22) = "Cessamt"
            .TextMatrix(0, 23) = "PMID"
            .TextMatrix(0, 24) = "PMUN"
            .TextMatrix(0, 25) = "STOCK"
            .TextMatrix(0, 26) = "SPACK"
            .TextMatrix(0, 27) = "Remarks-2"
            .TextMatrix(0, 28) = "Remarks-3"

            ' With tax turned off, M.R.P, Tax% and Tax Amount are hidden. This must come after the
            ' width block above, or those widths would overwrite it.
            If Sysc.Tax = 0 Then
                .ColWidth(7) = 0
                .ColWidth(9) = 0
                .ColWidth(14) = 0
            End If


            .ColAlignment(1) = Flexsg.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(2) = Flexsg.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(17) = Flexsg.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(27) = Flexsg.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(28) = Flexsg.AlignmentSettings.flexAlignLeftCenter

            .ValidChar = Valid_string

            ' The two-digit indices listed here are Sn, Product, PACK, M.R.P, Tax% and Amount.
            .SkipCol = "00,02,04,07,09,10"
            .Refresh()

            ' Quantity and Free share the m_Iqtypos setting and Rate uses the current Decpos, so
            ' Decpos has to be final before this runs, as it is when ClearAll precedes ClearFlex
            ' on load.
            .ColFormat(1, Flexsg.sgFormat.General, 15, 0)
            .ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            .ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            .ColFormat(6, Flexsg.sgFormat.Numeric, 12, Decpos)
            .ColFormat(8, Flexsg.sgFormat.Numeric, 6, 2)
            .ColFormat(17, Flexsg.sgFormat.General, 100, 0)
            .ColFormat(27, Flexsg.sgFormat.General, 25, 0)
            .ColFormat(28, Flexsg.sgFormat.General, 25, 0)

            ' Totals are recalculated here so the total labels reflect the emptied grid rather
            ' than the previous quotation.
            Calc_Total()

            .Row = 1
            ' The empty Tag marks the grid as not being saved; SaveData sets it to "Y".
            .Tag = ""


        End With
    End Sub
    ''' <summary>
    ''' Clears only the product-code entry box and the stock label, leaving the grid and header
    ''' untouched.
    ''' </summary>
    Private Sub ClearItems()
        TxtPc.Text = ""

        LblStock.Text = ""

    End Sub

#End Region

#Region "SaveData"
    ''' <summary>
    ''' Marks the grid Tag "Y" and recomputes totals before Setdata, so the total, tax, discount and
    ''' net labels it reads are current.
    ''' </summary>
    Private Sub SaveData()
        KtFlex1.Tag = "Y"
        Calc_Total()
        If Setdata() = True Then
        End If
    End Sub
#End Region
#Region "SPSetdata"
    ''' <summary>
    ''' Replaces SpDt with a new table holding one row per grid line that has a product code. Every
    ''' row also repeats the header-level values (notes, currency, export and tax flags, Decpos).
    ''' </summary>
    Private Sub SetGrid()

        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("TRD_SNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_PC", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_QTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_BUN", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_FRQ", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_SRT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_MRP", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DIS", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TAX", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TOT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_STID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_INV", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DISAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TAXAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DEPT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_NRT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DES", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_OCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESS", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESS2", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_ART", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESSAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_PMID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_UOM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_REM2", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_REM3", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRH_NOTES", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRH_CURRATE", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRH_CURCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRH_CURNAME", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRH_EXPORT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRH_TAX", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRH_DECPOS", GetType(String)))

        Dim Incr As Integer
        ' Starts at 1 to skip the header row.
        For Incr = 1 To KtFlex1.Rows - 1

            ' Lines with a blank or whitespace-only code are skipped without renumbering. For
            ' example, if grid rows 1–3 have codes "A", "" and "C", SpDt gets two rows with
            ' TRD_SNO 1 and 3.
            If Len(Trim(RnullS(KtFlex1.TextMatrix(Incr, 1)))) <> 0 Then
                ' Rows.Add maps its values by position, so this argument order must match the
                ' column-add order above. Export and tax are stored as 1 or 0.
                SpDt.Rows.Add(Incr, RnullS(KtFlex1.TextMatrix(Incr, 1)), RnullS(KtFlex1.TextMatrix(Incr, 2)), rnull(KtFlex1.TextMatrix(Incr, 3)), rnull(KtFlex1.TextMatrix(Incr, 4)), rnull(KtFlex1.TextMatrix(Incr, 5)),
                      rnull(KtFlex1.TextMatrix(Incr, 6)), rnull(KtFlex1.TextMatrix(Incr, 7)), rnull(KtFlex1.TextMatrix(Incr, 8)), rnull(KtFlex1.TextMatrix(Incr, 9)), rnull(KtFlex1.TextMatrix(Incr, 10)),
                      rnull(KtFlex1.TextMatrix(Incr, 11)), rnull(KtFlex1.TextMatrix(Incr, 12)), rnull(KtFlex1.TextMatrix(Incr, 13)), rnull(KtFlex1.TextMatrix(Incr, 14)), RnullS(KtFlex1.TextMatrix(Incr, 15)),
                      rnull(KtFlex1.TextMatrix(Incr, 16)), RnullS(KtFlex1.TextMatrix(Incr, 17)), RnullS(KtFlex1.TextMatrix(Incr, 18)), rnull(KtFlex1.TextMatrix(Incr, 19)), rnull(KtFlex1.TextMatrix(Incr, 20)),
                      rnull(KtFlex1.TextMatrix(Incr, 21)), rnull(KtFlex1.TextMatrix(Incr, 22)), rnull(KtFlex1.TextMatrix(Incr, 23)), RnullS(KtFlex1.TextMatrix(Incr, 26)), RnullS(KtFlex1.TextMatrix(Incr, 27)), RnullS(KtFlex1.TextMatrix(Incr, 28)),
                      Trim(TxtNotes.Text), Val(TxtCurrate.Text), Val(TxtCurcod.Text), Trim(LblCurrency.Text), IIf(ChkExport.Checked = True, 1, 0), IIf(ChkTax.Checked = True, 1, 0), Decpos)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills the shared Billdata record from the grid XML and the header controls, and always
    ''' returns True.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim writer As New StringWriter()
        Dim Sp1Dt As New DataTable
        Dim pdwriter As New StringWriter()
        Dim Spofr As New DataTable
        Dim offerwriter As New StringWriter()
        Dim awriter As New StringWriter()

        SetGrid()
        ' DataTable.WriteXml needs a table name; "Table" becomes the element name of each
        ' serialized row.
        SpDt.TableName = "Table"
        SpDt.WriteXml(writer)

        Billdata.Remark = Trim(TxtRemark.Text)
        Billdata.Nar = Trim(Txtnar.Text)
        Billdata.Odis = Val(TxtDisper.Text)
        Billdata.Offerdis = Val(lblOffer.Text)
        Billdata.Billtype = 0
        Billdata.Rc = Trim(TxtRc.Text)
        Billdata.Cuname = Cunm
        Billdata.Brcod = txtBranch.Text
        Billdata.Tdisamt = Val(lblDis.Text)
        Billdata.Taxamt = Val(LblTax.Text)
        Billdata.Netamt = Val(LblNet.Text)
        Billdata.Cess = TCess
        Billdata.Cuid = Val(TxtCrCode.Tag)
        Billdata.Cess2 = Tcess2
        ' File type starts from the customer's default and is forced to 2 when the export box is
        ' ticked.
        Billdata.Ftyp = Cusdata.Adftyp
        If ChkExport.Checked = True Then
            Billdata.Ftyp = 2
        End If
        Billdata.Tot = Val(Lbltot.Text)
        ' Payment, return, credit and redemption fields are fixed at zero or empty, because this
        ' form collects none of them.
        Billdata.Balancetopay = 0
        Billdata.CashPaid = 0
        Billdata.Sramt = 0
        Billdata.Redeemed = 0
        Billdata.RedeemNo = ""
        Billdata.Srno = ""
        Billdata.Cramt = 0
        Billdata.Crcode = Trim(TxtCrCode.Text)
        Billdata.CashPartPay = 0
        Billdata.Mob = ""
        Billdata.Orddet = writer.ToString
        Billdata.Ship1 = Trim(TxtShip1.Text)
        Billdata.Ship2 = Trim(TxtShip2.Text)
        Billdata.Ship3 = Trim(TxtShip3.Text)
        Billdata.Ship4 = ""
        Billdata.Orderno = Trim(txtorderno.Text)
        Billdata.Addless = Val(TxtAdd.Text)
        Billdata.Orderdate = Format(DtpOrdt.Value, "yyyy-MM-dd")
        Billdata.Ohid = Val(txtorderno.Tag)
        Billdata.RateType = CmbRtyp.SelectedIndex
        Billdata.Paydet = pdwriter.ToString

        Spofr = DgvOffer.DataSource
        ' Offer details are always sent as an empty table, whatever the offer grid holds.
        Billdata.Offerdet = "<NewDataSet><Table></Table></NewDataSet>"


        ' The add/less grid's DataSource must be a DataTable, or this assignment fails at run
        ' time. Because the object is shared, renaming it to "Table" also renames the bound table.
        AddLessDt = DgvAddLess.DataSource
        AddLessDt.TableName = "Table"
        AddLessDt.WriteXml(awriter)
        Billdata.AddLessDet = awriter.ToString
        ' In edit mode (BtnEdit.Tag "Y") the existing bill number and the original date held in
        ' DtpOrdt.Tag are kept. Otherwise Billno is empty and BillDate keeps whatever Billdata
        ' already held.
        If BtnEdit.Tag = "Y" Then
            Billdata.Billno = Ebillno
            Billdata.BillDate = DtpOrdt.Tag
        Else
            Billdata.Billno = ""
        End If

        Return True

    End Function
#End Region
#Region "ClearAll"
    ''' <summary>
    ''' Resets every header field for a new quotation. Clearing BtnEdit.Tag ends edit mode, so the
    ''' next Setdata sends an empty bill number. Decpos goes back to the default m_IDecpos.
    ''' </summary>
    Private Sub ClearAll()
        PnlCurrency.Visible = False
        ChkExport.Checked = False
        ChkTax.Checked = False
        Decpos = m_IDecpos
        TxtCurcod.Text = ""
        TxtCurrate.Text = ""
        LblCurrency.Text = ""
        TxtIdisamt.Text = ""
        TxtDisper.Text = ""
        TxtNotes.Text = ""
        TxtRemark.Text = ""
        BtnPrint.Enabled = True
        Txtnar.Text = ""
        BtnEdit.Tag = ""
        CmbRtyp.SelectedIndex = 0
        ChangedRate = 0
        Hfil = ""
        LblPack1.Text = ""
        ICardno = ""
        TxtAdd.Text = ""
        DtpOrdt.Value = Date.Today
        TxtShip1.Text = ""
        TxtShip2.Text = ""
        TxtShip3.Text = ""
        LblTax.Text = ""
        lblDis.Text = ""
        LblNet.Text = ""
        Lbltot.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        ' The add/less section is reset last through AddLess_Scatter.
        AddLess_Scatter()
    End Sub

#End Region

    Private Sub Billing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each time the form is activated, it is restored to normal size, undoing minimize or
        ' maximize.
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub SpRct_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Escape exits after confirmation, Enter moves focus, F1 prints, F5 clears
    ''' the grid, F7 runs BtnSub, F4 and Alt+C save, and F6 updates.
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes "No" the default, so pressing Enter at the prompt keeps the
            ' form open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
                Me.Dispose()
            Else
                Exit Sub
            End If

        ElseIf e.KeyCode = Keys.Enter Then
            ' Buttons and DataGridViews keep their own Enter handling; every other control turns
            ' Enter into Tab.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F1 Then
            ' Printing is allowed only when the net amount is nonzero.
            If Val(LblNet.Text) <> 0 Then
                Me.BtnPrint_Click(Me, e)
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            If MsgBox("Do You Want to Clear", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Only the grid is cleared; header fields keep their values.
                ClearFlex()
            End If
        ElseIf e.KeyCode = Keys.F7 Then
            Me.BtnSub_Click(Me, e)

            Exit Sub

        ElseIf e.KeyCode = Keys.F4 Then
            Me.Btnsave_Click(Me, e)


            Exit Sub
        ElseIf e.KeyCode = Keys.F6 Then

            Me.BtnUpdate_Click(Me, e)
            Exit Sub

        ElseIf e.KeyData = (Keys.Alt Or Keys.C) Then
            Me.Btnsave_Click(Me, e)
            Exit Sub


        End If

    End Sub
    Private Sub QtyPlus()
    End Sub
    Private Sub QtyMinus()
    End Sub

    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub
    ''' <summary>
    ''' Load order matters. The service URL comes first because both GET_SETTINGS and GetBrmas go
    ''' through DbService1, and Sysc must be filled before ClearFlex reads its tax, free and
    ''' discount flags.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, DbService1)
        NoPort = False
        NoPoleDisp = False


        NoPort = True


        ClearAll()
        ClearFlex()
        ' Each half is padded and cut to exactly 20 characters. For example, firm "ABC" gives five
        ' spaces, "ABC" and twelve more spaces, then "    WELCOMES YOU" padded to 20, for a
        ' 40-character line.
        PoleDisplay(Mid("     " & m_sFirm & StrDup(20, " "), 1, 20) + Mid("    WELCOMES YOU" & StrDup(20, " "), 1, 20), 0)

        Get_Rpt(CmbCopyFormat)
        CmbCopyFormat.SelectedIndex = 0

        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""

        ' Under branch accounting the branch, copy-branch and cancel-branch fields are shown. When
        ' m_BranchCode is set, all three are locked to that code and their names are looked up.
        If m_Sysc.BranchAccounting = True Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            Lblcopybranchcaption.Visible = True
            Lblcapcancel.Visible = True
            TxtCopybranch.Visible = True

            Txtcancbrcod.Visible = True
            Lblcancelbrcod.Visible = True
            LblCopyBranch.Visible = True

            If Len(Trim(m_BranchCode)) <> 0 Then

                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                ' m_Stockcheck is taken from this first lookup. Each later GetBrmas call
                ' overwrites BRdata with the record for the same code.
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False


                TxtCopybranch.ReadOnly = True
                TxtCopybranch.Text = m_BranchCode
                BRdataFn.GetBrmas(TxtCopybranch.Text, BRdata, DbService1)
                LblCopyBranch.Text = BRdata.Brnm
                TxtCopybranch.TabStop = False

                Txtcancbrcod.ReadOnly = True
                Txtcancbrcod.Text = m_BranchCode
                BRdataFn.GetBrmas(Txtcancbrcod.Text, BRdata, DbService1)
                Lblcancelbrcod.Text = BRdata.Brnm
                Txtcancbrcod.TabStop = False

            End If
            ' A user bound to a branch cannot edit any of the three branch boxes.
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
                TxtCopybranch.Enabled = False
                Txtcancbrcod.Enabled = False

            End If
        Else
            ' Without branch accounting, all three branch boxes get the default branch and BRdata
            ' is loaded for it.
            txtBranch.Text = m_DefaultBranch
            TxtCopybranch.Text = m_DefaultBranch
            Txtcancbrcod.Text = m_DefaultBranch

            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)

        End If
        If Sysc.Tax = 0 Then
            LblTaxCaption.Visible = False
            LblTax.Visible = False


        End If
        ' Revised runs only when an order number is already filled in at load time.
        If Len(Trim(txtorderno.Text)) <> 0 Then
            Revised()
        End If
        FraSub.BringToFront()
        ' User type 0 gets every privilege; other users load theirs for "Quotation" under
        ' "INVTRN".
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "Quotation", "INVTRN", Userdata)
        End If
        ' Edit follows the Edit privilege, Copy follows delete and Cancel follows Add.
        BtnEdit.Enabled = Userdata.Edit
        BtnCopy.Enabled = Userdata.delete
        BtnCancel.Enabled = Userdata.Add

        ' The validating handler is called directly with Nothing as its event args, so it must not
        ' depend on e here.
        txtBranch_Validating(Me, Nothing)
    End Sub


    Public Sub PoleDisplay(ByVal PolText As String, ByVal PolVal As Double)

    End Sub


    Public Function mWritePD(mdata As String, mlength As Long) As Long

    End Function

    Public Function mWritePD80(mdataArr As Byte) As Long

    End Function

    Public Function mPdState() As Long

    End Function

    Public Function mOpenUSBpd() As Long

    End Function

    Public Function mCloseUSBpd() As Long

    End Function

End Class
End Namespace
