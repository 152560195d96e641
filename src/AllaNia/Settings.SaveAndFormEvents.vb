' Settings screen logic: the save handler copies control values into the shared SYdata object,
' packs them into a one-row DataTable and sends its XML to DbService1.fbupdSettingsXML, then
' reloads settings and closes only when the service answers "1". On load, the service URL is set,
' the stored settings are fetched into SYdata and scatter puts them into the controls, so a save
' starts from what is stored. Key handlers open F3 lookups, make Enter act like Tab and confirm
' Escape before closing. Validating handlers check group, account and product codes against master
' data and hold focus on blank or unknown codes. Closing turns validation off so those checks
' cannot trap the user.
Imports System.ComponentModel
Imports System.IO

Namespace allaNia
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The save runs in a fixed order: define the columns, fill SYdata from the controls, add one
    ''' row of values by position, serialise the table to XML, then send it to the service. Nothing
    ''' is written until the service call, so an early exit leaves stored settings unchanged, though
    ''' SYdata already holds the edited values.
    ''' </summary>
    Private Sub CmdSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim DtSy As New DataTable
        Dim StrWriter As New StringWriter
        Dim rtn As String
        DtSy = New DataTable
        With DtSy
            .Clear()
            ' Column order here is the contract with the Rows.Add call below, which fills values
            ' by position with no names: 64 columns here, 64 values there. A column added, removed
            ' or moved here must be matched at the same place in that argument list, or every
            ' later value lands under the wrong column name. Every column is typed String, so
            ' numbers and booleans are stored in their string form.
            .Columns.Add(New DataColumn("CSY_SPOS", GetType(String)))
            .Columns.Add(New DataColumn("CSY_RMK", GetType(String)))
            .Columns.Add(New DataColumn("CSY_BACKDAYS", GetType(String)))
            .Columns.Add(New DataColumn("CSY_ROUOFF", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CASHDISCOUNTINBILL", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CLSTKCAL", GetType(String)))
            .Columns.Add(New DataColumn("CSY_MAXCASHDISPER", GetType(String)))
            .Columns.Add(New DataColumn("CSY_MAXCASHDISAMT", GetType(String)))
            .Columns.Add(New DataColumn("CSY_ADHOC", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CASHGRP", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CAPGC", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CURASSGC", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CURLIAGC", GetType(String)))
            .Columns.Add(New DataColumn("CSY_BCCODE", GetType(String)))
            .Columns.Add(New DataColumn("CSY_DISCODE", GetType(String)))
            .Columns.Add(New DataColumn("CSY_MRPAMT", GetType(String)))
            .Columns.Add(New DataColumn("CSY_TOPMAR", GetType(String)))
            .Columns.Add(New DataColumn("CSY_TMPDIR", GetType(String)))
            .Columns.Add(New DataColumn("CSY_PS", GetType(String)))
            .Columns.Add(New DataColumn("CSY_MUL", GetType(String)))
            .Columns.Add(New DataColumn("CSY_PL", GetType(String)))
            .Columns.Add(New DataColumn("CSY_NL", GetType(String)))
            .Columns.Add(New DataColumn("CSY_SKP", GetType(String)))
            .Columns.Add(New DataColumn("CSY_SKA", GetType(String)))
            .Columns.Add(New DataColumn("CSY_LOCK", GetType(String)))
            .Columns.Add(New DataColumn("CSY_LS", GetType(String)))
            .Columns.Add(New DataColumn("CSY_VNN", GetType(String)))
            .Columns.Add(New DataColumn("CSY_SS", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CS", GetType(String)))
            .Columns.Add(New DataColumn("CSY_ACSD", GetType(String)))
            .Columns.Add(New DataColumn("CSY_ACED", GetType(String)))
            .Columns.Add(New DataColumn("CSY_PRO", GetType(String)))
            .Columns.Add(New DataColumn("CSY_BRACCT", GetType(String)))
            .Columns.Add(New DataColumn("CSY_BRANCH", GetType(String)))
            .Columns.Add(New DataColumn("CSY_BOUT", GetType(String)))
            .Columns.Add(New DataColumn("CSY_POUT", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CA", GetType(String)))
            .Columns.Add(New DataColumn("CSY_PR", GetType(String)))
            .Columns.Add(New DataColumn("CSY_SA", GetType(String)))
            .Columns.Add(New DataColumn("CSY_SD", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CD", GetType(String)))
            .Columns.Add(New DataColumn("CSY_BA", GetType(String)))
            .Columns.Add(New DataColumn("CSY_PRINTER", GetType(String)))
            .Columns.Add(New DataColumn("CSY_TAX", GetType(String)))
            .Columns.Add(New DataColumn("CSY_GOD", GetType(String)))
            .Columns.Add(New DataColumn("CSY_LL", GetType(String)))
            .Columns.Add(New DataColumn("CSY_QRCODE", GetType(String)))
            .Columns.Add(New DataColumn("CSY_PARTNO", GetType(String)))

            ' These last sixteen columns take the tail of the Rows.Add list in the same order. For
            ' example, CSY_QTYPOS is the 49th value, Val(Txtqtydec.Text), read straight from the
            ' control. CSY_POINTAMT and CSY_CUSPOINT take LoyltyPointamt and CusLoyltyProgPoints
            ' in that order.
            .Columns.Add(New DataColumn("CSY_QTYPOS", GetType(String)))
            .Columns.Add(New DataColumn("CSY_MULTICOST", GetType(String)))
            .Columns.Add(New DataColumn("CSY_JPMCOD", GetType(String)))
            .Columns.Add(New DataColumn("CSY_SUPMUST", GetType(String)))
            .Columns.Add(New DataColumn("CSY_POVALIDITY", GetType(String)))
            .Columns.Add(New DataColumn("CSY_MARGPER", GetType(String)))
            .Columns.Add(New DataColumn("CSY_OPCODE", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CLCODE", GetType(String)))
            .Columns.Add(New DataColumn("CSY_PNLCODE", GetType(String)))
            .Columns.Add(New DataColumn("CSY_REPINBILL", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CUSLOY", GetType(String)))
            .Columns.Add(New DataColumn("CSY_POINTAMT", GetType(String)))
            .Columns.Add(New DataColumn("CSY_CUSPOINT", GetType(String)))
            .Columns.Add(New DataColumn("CSY_SAMEDAYREDEEM", GetType(String)))
            .Columns.Add(New DataColumn("CSY_MINIMUMREDEEM", GetType(String)))
            .Columns.Add(New DataColumn("CSY_REFMAND", GetType(String)))

        End With




        ' Combo boxes are stored by SelectedIndex, so the saved value depends on the item order in
        ' each list. Numeric text boxes go through Val, which reads leading digits and gives 0
        ' otherwise: "12abc" gives 12 and "abc" gives 0. Code boxes are trimmed.
        SYdata.RepinBill = Cmbrepinbill.SelectedIndex
        SYdata.RefMand = cmbRefSr.SelectedIndex
        SYdata.PnlCode = Trim((TxtPnlCode.Text))
        SYdata.OpCode = Trim((TxtOpcode.Text))
        SYdata.ClCode = Trim((TxtClcode.Text))
        SYdata.JobCod = Trim((TxtJobCod.Text))
        SYdata.Spos = Val(TxtSpos.Text)
        SYdata.CapitalGroup = Trim(TxtCapGc.Text)
        SYdata.CuraAssetGroup = Trim(TxtCuassGc.Text)
        SYdata.CurLiabGroup = Trim(TxtLiaGc.Text)
        SYdata.CashDiscountinBill = CmbCdis.SelectedIndex

        SYdata.Partno = CmbPartNo.SelectedIndex


        SYdata.SYQrcode = CmbQrcode.SelectedIndex




        ' Index 0 maps to False and any other index maps to True. That includes -1 when nothing is
        ' selected.
        SYdata.RemarkinBilling = IIf(ComboBox1.SelectedIndex = 0, False, True)
        SYdata.Syrouoff = Val(TxtRouoff.Text)
        SYdata.ClstkCal = CmbClstk.SelectedIndex
        SYdata.Tax = CmbTax.SelectedIndex
        SYdata.Godown = CmbGod.SelectedIndex
        SYdata.CashGroup = Trim(TxtCashGroup.Text)
        SYdata.Backdays = Val(TxtBackdays.Text)
        SYdata.MaxCashDisper = Val(TxtMaxcashdisper.Text)
        SYdata.MaxCashDisAmt = Val(TxtMaxDisamt.Text)
        SYdata.ChargesCode = Trim(txtchargescode.Text)
        SYdata.DiscountCode = Trim(TxtDiscountCode.Text)
        ' The same index-0-is-False mapping applies to the discount and free-item flags.
        SYdata.Discountinbilling = IIf(CmbDisinbill.SelectedIndex = 0, False, True)
        SYdata.FreeinBilling = IIf(CmbFreeinBill.SelectedIndex = 0, False, True)
        SYdata.MrpColumn = CmbMrpColumn.SelectedIndex
        SYdata.TopMargin = Val(TxtTopMargin.Text)
        SYdata.TemPdir = Trim(TxtTemPdir.Text)
        SYdata.PrintStyle = CmbDisinbill.SelectedIndex
        SYdata.MultiVoucher = Trim(CmbMultiVoucher.SelectedIndex)
        SYdata.Linestobeprinted = Val(TxtLinestobeprinted.Text)
        SYdata.TotalLines = Val(TxtTotalLines.Text)
        SYdata.SkipafterGrou = Trim(CmbSkipafterGrou.SelectedIndex)
        SYdata.SkipafterAc = Trim(CmbSkipafterAC.SelectedIndex)
        SYdata.Customcolor = False
        SYdata.LineSpace = Trim(Str(cmbBackdt.SelectedIndex))
        SYdata.Backdatepurchase = cmbBackdt.SelectedIndex
        SYdata.VouRef = Trim(Str(CmbVouRef.SelectedIndex))
        SYdata.SalesSummary = Trim(CmbSalesSummary.SelectedIndex)
        SYdata.Collectionsummary = Trim(CmbCollectionsummary.SelectedIndex)
        SYdata.AcStartDate = Format((DtpAcStartDate.Value), "yyyy-MM-dd")
        SYdata.AcEndDate = Format((DtpAcEndDate.Value), "yyyy/MM/dd")
        SYdata.Profitcentre = IIf(Val(Cmbprofitcenter.SelectedIndex) = 0, False, True)
        ' The mapping is reversed for BranchAccounting, Boutstanding and BPayment: index 0 means
        ' True. These later become "Y"/"N", so index 0 is saved as "Y".
        SYdata.BranchAccounting = IIf(CmbBranchAccounting.SelectedIndex = 0, True, False)
        SYdata.DefaultBranch = Trim(TxtDefaultBranch.Text)
        SYdata.Boutstanding = IIf(CmbBoutStanding.SelectedIndex = 0, True, False)
        SYdata.BPayment = IIf(CmbBPayment.SelectedIndex = 0, True, False)
        SYdata.CashCode = Trim(TxtCashCode.Text)
        SYdata.PurchaseGroup = Trim(TxtPurchasesGroup.Text)
        SYdata.SalesGroup = Trim(TxtSalesGroup.Text)
        SYdata.SundryDebtorsGroup = Trim(TxtSundryDebtorsGroup.Text)
        SYdata.SundryCreditorsGroup = Trim(TxtSundryCreditorsGroup.Text)
        SYdata.BankGroup = Trim(TxtBankGroup.Text)
        SYdata.PrinterName = Trim(TxtPrinterName.Text)
        SYdata.SyLL = CmbLL.SelectedIndex
        SYdata.ClstkCal = CmbClstk.SelectedIndex
        SYdata.Adhoc = CmbAdhoc.SelectedIndex
        SYdata.MultiCost = CmbMultiCost.SelectedIndex
        SYdata.SupMust = Cmbsupmust.SelectedIndex
        SYdata.POValidity = Val(TxtPovalidity.Text)
        SYdata.Margper = Val(Txtmarg.Text)
        SYdata.MinRedeem = Val(TxtMinRedeem.Text)
        SYdata.SamedayRedeem = CmbsamedayRedeem.SelectedIndex
        ' The checkbox is stored as 1 when ticked and 0 otherwise, and is written unchanged into
        ' CSY_CUSLOY.
        SYdata.CusLoylty = IIf(ChkEnableLoyalty.Checked = True, 1, 0)
        SYdata.CusLoyltyProgPoints = Val(TxtPoint.Text)
        SYdata.LoyltyPointamt = Val(TxtPointAmt.Text)
        ' Values are matched to columns only by position. IIf turns several SYdata booleans into
        ' 1/0 or "Y"/"N". The 25th value, a literal 0, is CSY_LOCK, so this form always writes
        ' that column as 0. Some values are read from controls rather than SYdata: ComboBox1,
        ' CmbCdis, CmbDisinbill, CmbVouRef, Txtqtydec and CmbMultiCost.
        DtSy.Rows.Add(SYdata.Spos,
                      ComboBox1.SelectedIndex,
                      SYdata.Backdays,
                      SYdata.Syrouoff,
                      CmbCdis.SelectedIndex,
                      SYdata.ClstkCal,
                      SYdata.MaxCashDisper,
                      SYdata.MaxCashDisAmt,
                      SYdata.Adhoc,
                      SYdata.CashGroup,
                      SYdata.CapitalGroup,
                      SYdata.CuraAssetGroup,
                      SYdata.CurLiabGroup,
                      SYdata.ChargesCode,
                      SYdata.DiscountCode,
                      SYdata.MrpColumn,
                      SYdata.TopMargin,
                      SYdata.TemPdir,
                      CmbDisinbill.SelectedIndex,
                      IIf(SYdata.MultiVoucher = True, "Y", "N"),
                      IIf(SYdata.FreeinBilling = True, 1, 0),
                      SYdata.Linestobeprinted,
                      IIf(SYdata.SkipafterGrou = True, 1, 0),
                      IIf(SYdata.SkipafterAc = True, 1, 0),
                      0,
                      SYdata.LineSpace,
                      CmbVouRef.SelectedIndex,
                      IIf(SYdata.SalesSummary = True, 1, 0),
                      IIf(SYdata.Collectionsummary = True, 1, 0),
                      Format(SYdata.AcStartDate, "yyyy-MM-dd"),
                      Format(SYdata.AcEndDate, "yyyy-MM-dd"),
                      IIf(SYdata.Profitcentre = True, 1, 0),
                      IIf(SYdata.BranchAccounting = True, "Y", "N"),
                      SYdata.DefaultBranch,
                      IIf(SYdata.Boutstanding = True, "Y", "N"),
                      IIf(SYdata.BPayment = True, "Y", "N"),
                      SYdata.CashCode,
                      SYdata.PurchaseGroup,
                      SYdata.SalesGroup,
                      SYdata.SundryDebtorsGroup,
                      SYdata.SundryCreditorsGroup,
                        SYdata.BankGroup,
                      SYdata.PrinterName,
                      SYdata.Tax,
                      SYdata.Godown,
                      SYdata.SyLL,
                      SYdata.SYQrcode,
                      SYdata.Partno,
                      Val(Txtqtydec.Text),
                        CmbMultiCost.SelectedIndex,
                      SYdata.JobCod, SYdata.SupMust, SYdata.POValidity, SYdata.Margper,
                      SYdata.OpCode, SYdata.ClCode, SYdata.PnlCode, SYdata.RepinBill, SYdata.CusLoylty, SYdata.LoyltyPointamt, SYdata.CusLoyltyProgPoints, SYdata.SamedayRedeem, SYdata.MinRedeem, SYdata.RefMand)
        ' DataTable.WriteXml throws when TableName is empty, so the name must be set first. It
        ' also becomes the element name of the row in the XML.
        DtSy.TableName = "Table"
        ' Without a schema argument, only data is written: one Table element whose children are
        ' named after the columns above. The service therefore sees exactly the CSY_ names defined
        ' here.
        DtSy.WriteXml(StrWriter)
        SYdata.Xdet = StrWriter.ToString
        ' The service returns a string. "1" is treated as success, and any other text is treated
        ' as a message for the user.
        rtn = DbService1.fbupdSettingsXML(SYdata.Xdet, m_Constring, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        ' On failure the message is shown and the form stays open, so the user can correct values
        ' and press save again.
        If rtn <> "1" Then
            MsgBox(rtn)
            Exit Sub
        Else
            ' After a successful save, settings are fetched again into m_Sysc so the in-memory
            ' copy matches what was stored.
            m_SyscFn.GET_SETTINGS(m_Sysc, DbService1)

        End If
        ' Close is reached only on the success path. FormClosing then lets it through even if a
        ' code box fails validation.
        Me.Close()
    End Sub

    ''' <summary>
    ''' F3 in each code box opens a lookup (m_SrchAcmas, M_SrchGroup or m_srchpromas) and hands over
    ''' the text box itself. The Validating handlers then check whatever code ends up in it.
    ''' </summary>
    Private Sub TxtCashCode_KeyDown1(sender As Object, e As KeyEventArgs) Handles TxtCashCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtCashCode, "")
        End If
    End Sub

    Private Sub TxtCashCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCashCode.TextChanged

    End Sub

    ''' <summary>
    ''' Each time the form is activated it is restored to Normal, so it never stays minimised or
    ''' maximised when the user returns to it.
    ''' </summary>
    Private Sub Settings_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' The Validating handlers below cancel on blank or unknown codes, which would otherwise keep
    ''' focus and can block closing. Turning AutoValidate off and clearing e.Cancel lets the form
    ''' close regardless.
    ''' </summary>
    Private Sub Settings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub Settings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Yes closes the form; No leaves it open with nothing changed.
            If MsgBox("Do you want exit  ", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.Close()
            Else

            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Buttons are skipped so Enter still clicks them, and grids are skipped so they keep
            ' their own Enter handling.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            ' Moving on with a simulated Tab fires the Validating handlers, so an invalid code
            ' keeps focus in its box.
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub Settings_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A semicolon reaching this handler is replaced before it is used, so it cannot be typed
        ' through here.
        If e.KeyChar = ";" Then
            e.KeyChar = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The URL must be set before GET_SETTINGS because that call goes through DbService1. scatter
    ''' runs last, once SYdata holds the stored values it copies into the controls.
    ''' </summary>
    Private Sub Settings_Load1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        SYdataFn.GET_SETTINGS(SYdata, DbService1)
        Call scatter()


    End Sub

    Private Sub TxtBankGroup_TextChanged(sender As Object, e As EventArgs) Handles TxtBankGroup.TextChanged

    End Sub

    Private Sub TxtCapGc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCapGc.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtCapGc)
        End If
    End Sub

    Private Sub TxtCuassGc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCuassGc.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtCuassGc)
        End If
    End Sub

    Private Sub TxtLiaGc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtLiaGc.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtLiaGc)
        End If
    End Sub

    ''' <summary>
    ''' Validation steps: a blank code cancels, a lookup fills the shared Grdata, an unknown code
    ''' cancels, and a known code shows its name in the label. Cancelling holds focus here, so Enter
    ''' or Tab cannot leave an unknown group code.
    ''' </summary>
    Private Sub TxtCapGc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCapGc.Validating
        If Len(Trim(TxtCapGc.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Grdata is shared by all three group boxes. Each lookup overwrites it, so only the label
        ' keeps the name.
        GrdataFn.GetGrmas(Trim(TxtCapGc.Text), Grdata, DbService1)
        If Not Grdata.GrExists Then
            e.Cancel = True
            Exit Sub

        Else
            LblCapGc.Text = Grdata.Grnm
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the capital group code: blank or unknown cancels, and a found group's name goes
    ''' into LblAssGc.
    ''' </summary>
    Private Sub TxtCuassGc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCuassGc.Validating

        If Len(Trim(TxtCuassGc.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        GrdataFn.GetGrmas(Trim(TxtCuassGc.Text), Grdata, DbService1)
        If Not Grdata.GrExists Then
            e.Cancel = True
            Exit Sub
        Else
            LblAssGc.Text = Grdata.Grnm
        End If
    End Sub

    ''' <summary>
    ''' Same rule again; a found group's name goes into LblliaGc.
    ''' </summary>
    Private Sub TxtLiaGc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtLiaGc.Validating
        If Len(Trim(TxtLiaGc.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        GrdataFn.GetGrmas(Trim(TxtLiaGc.Text), Grdata, DbService1)
        If Not Grdata.GrExists Then
            e.Cancel = True
            Exit Sub

        Else
            LblliaGc.Text = Grdata.Grnm
        End If
    End Sub

    Private Sub TxtJobCod_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtJobCod.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' The filter string limits the product search to rows where pm_inv, with null read as
            ' 0, equals 3.
            m_srchpromas(TxtJobCod, "isnull(pm_inv,0)=3")
        End If
    End Sub

    Private Sub TxtJobCod_TextChanged(sender As Object, e As EventArgs) Handles TxtJobCod.TextChanged

    End Sub

    ''' <summary>
    ''' Unlike the group and account codes, a blank job code is accepted and skips the lookup.
    ''' </summary>
    Private Sub TxtJobCod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtJobCod.Validating
        If Trim(TxtJobCod.Text) = "" Then
            Exit Sub
        End If
        ' The typed text is replaced by GetBarcode's result before the lookup. The box then holds
        ' that returned code, whether or not the product is found.
        TxtJobCod.Text = ProdataFn.GetBarcode(Trim(TxtJobCod.Text), 0, m_BranchCode, "")
        ProdataFn.GetProMas(TxtJobCod.Text, Prodata)

        ' A found product shows its name. Otherwise focus is held, and the label keeps whatever it
        ' showed before.
        If Prodata.CPM_EXIST Then
            LblJobcod.Text = Prodata.CPM_NM

        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub TxtOpcode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtOpcode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtOpcode, "")
        End If
    End Sub

    Private Sub TxtOpcode_TextChanged(sender As Object, e As EventArgs) Handles TxtOpcode.TextChanged

    End Sub

    Private Sub TxtClcode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtClcode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtClcode, "")
        End If
    End Sub

    ''' <summary>
    ''' Account codes follow the group-code pattern through GetAcmas and the shared Acdata: blank or
    ''' unknown cancels, and a found account's name goes to its label.
    ''' </summary>
    Private Sub TxtClcode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtClcode.Validating
        If Len(Trim(TxtClcode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        AcdataFn.GetAcmas(Trim(TxtClcode.Text), Acdata, DbService1)
        If Not Acdata.AcExists Then
            e.Cancel = True
            Exit Sub
        Else
            LblClcode.Text = Acdata.Acnm
        End If
    End Sub

    ''' <summary>
    ''' Same account check; a found account's name goes into LblOpcode.
    ''' </summary>
    Private Sub TxtOpcode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtOpcode.Validating
        If Len(Trim(TxtOpcode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        AcdataFn.GetAcmas(Trim(TxtOpcode.Text), Acdata, DbService1)
        If Not Acdata.AcExists Then
            e.Cancel = True
            Exit Sub
        Else
            LblOpcode.Text = Acdata.Acnm
        End If

    End Sub

    Private Sub TxtPnlCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPnlCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtPnlCode, "")
        End If
    End Sub

    ''' <summary>
    ''' Same account check; a found account's name goes into LblPnlcode.
    ''' </summary>
    Private Sub TxtPnlCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPnlCode.Validating
        If Len(Trim(TxtPnlCode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        AcdataFn.GetAcmas(Trim(TxtPnlCode.Text), Acdata, DbService1)
        If Not Acdata.AcExists Then
            e.Cancel = True
            Exit Sub
        Else
            LblPnlcode.Text = Acdata.Acnm
        End If
    End Sub

End Class
End Namespace
