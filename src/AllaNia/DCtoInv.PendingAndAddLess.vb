' Moves selected pending delivery challans into the invoice item grid (KtFlex1), handles pack
' selection, window dragging and the add/less account grid of the DC-to-invoice form. Ticked rows
' in DgvPend are expanded into detail rows that are appended to KtFlex1, with amounts divided by
' the currency rate for export challans, before Calc_Total is called. The add/less grid is bound
' to an in-memory table built by AddLess_Scatter, its account codes are checked against the
' account master, and Calc_Addlesstotal turns its amounts into TxtAdd and the net figure. Header
' dragging shares the drag, mousex and mousey fields across three mouse handlers.
Imports System.Data.OleDb
Namespace allaNia
Partial Public Class DCtoInv
    Inherits System.Windows.Forms.Form
#Region "Form Events"


    ''' <summary>
    ''' For each ticked challan the detail rows are loaded into Dt, and each detail row adds one
    ''' grid line. The header fields are rewritten on every detail row, so when several challans are
    ''' ticked the last one's values remain.
    ''' </summary>
    Private Sub BtnPexit_Click(sender As Object, e As EventArgs) Handles BtnPexit.Click
        FraPending.Visible = False
        Dim PendCnt As Integer = 0
        ClearFlex()
        For z = 0 To DgvPend.Rows.Count - 1
            If DgvPend.Rows(z).Cells("Sel").Value = True Then
                RctDataFn.GetDcPendingDetailforbilling(Dt, rnull(DgvPend.Rows(z).Cells("Id").Value))
                For Each r As DataRow In Dt.Rows
                    txtorderno.Text = RnullS(DgvPend.Rows(z).Cells("LPO").Value)
                    DtpOrdt.Value = Rnulld(DgvPend.Rows(z).Cells("LPODATE").Value)
                    TxtRemark.Text = RnullS(DgvPend.Rows(z).Cells("REMARK").Value)
                    TxtDisper.Text = rnull(DgvPend.Rows(z).Cells("DISCOUNT").Value)
                    TxtShip1.Text = RnullS(DgvPend.Rows(z).Cells("SHIP1").Value)
                    TxtShip2.Text = RnullS(DgvPend.Rows(z).Cells("SHIP2").Value)
                    TxtShip3.Text = RnullS(DgvPend.Rows(z).Cells("SHIP3").Value)
                    TxtSoNo.Text = RnullS(DgvPend.Rows(z).Cells("WorkOrderNo").Value)
                    TxtNotes.Text = RnullS(DgvPend.Rows(z).Cells("Notes").Value)
                    ' The currency fields come from the selected row z.
                    TxtCurcod.Text = rnull(DgvPend.Rows(z).Cells("CURCOD").Value)
                    LblCurrency.Text = RnullS(DgvPend.Rows(z).Cells("CURRENCY").Value)
                    TxtCurrate.Text = rnull(DgvPend.Rows(z).Cells("CURRATE").Value)
                    ' Export mode is only switched on here. Decpos is taken from the row before
                    ' the TransformN calls below use it, so export rows are formatted with that
                    ' row's decimal places.
                    If rnull(DgvPend.Rows(z).Cells("EXPORT").Value) = 1 Then
                        ChkExport.Checked = True : Decpos = rnull(DgvPend.Rows(z).Cells("DECPOS").Value) : PnlCurrency.Visible = True
                    End If
                    ' RC and mobile are only overwritten when the challan has a non-blank value,
                    ' so an earlier value survives a blank one.
                    If Trim(RnullS(DgvPend.Rows(z).Cells("RC").Value)) <> "" Then TxtRc.Text = RnullS(DgvPend.Rows(z).Cells("RC").Value)
                    If Trim(RnullS(DgvPend.Rows(z).Cells("MOBILE").Value)) <> "" Then TxtMob.Text = RnullS(DgvPend.Rows(z).Cells("MOBILE").Value)

                    PendCnt = PendCnt + 1
                    ' The last grid row serves as the blank entry row. It is filled here and a
                    ' fresh blank row is added at the end, and column 0 gets the row index as its
                    ' serial.
                    With KtFlex1
                        .TextMatrix(.Rows - 1, 0) = CStr(.Rows - 1)
                        .TextMatrix(.Rows - 1, 1) = RnullS(r("SD_PC"))
                        .TextMatrix(.Rows - 1, 2) = RnullS(r("PM_NM")) & " " & (RnullS(r("PM_BARCODE")))
                        ' Quantities are held in base units and divided by the pack size SD_BUN to
                        ' get packs, for example 24 / 12 = 2.
                        .TextMatrix(.Rows - 1, 3) = CStr(rnull(r("SD_QTY")) / rnull(r("SD_BUN")))
                        .TextMatrix(.Rows - 1, 4) = CStr(rnull(r("SD_BUN")))
                        .TextMatrix(.Rows - 1, 5) = CStr(rnull(r("SD_FRQ")) / rnull(r("SD_BUN")))
                        ' Rate per pack is the stored rate per SD_UN units scaled to SD_BUN. For
                        ' example 10 / 1 * 12 = 120.
                        .TextMatrix(.Rows - 1, 6) = TransformN(rnull(r("SD_SRT")) / rnull(r("SD_UN")) * rnull(r("SD_BUN")), 12, Decpos, True, "")
                        .TextMatrix(.Rows - 1, 7) = TransformN(rnull(r("SD_MRP")), 12, Decpos, True, "")
                        .TextMatrix(.Rows - 1, 8) = TransformN(rnull(r("SD_DISPER")), 6, 2, True, "")
                        .TextMatrix(.Rows - 1, 9) = TransformN(rnull(r("PM_TPS")), 12, Decpos, True, "")
                        .TextMatrix(.Rows - 1, 10) = TransformN(rnull(r("SD_AMT")), 12, Decpos, True, "")
                        .TextMatrix(.Rows - 1, 11) = CStr(rnull(r("SD_STID")))
                        .TextMatrix(.Rows - 1, 12) = CStr(rnull(r("PM_INV")))
                        .TextMatrix(.Rows - 1, 13) = TransformN(rnull(r("SD_DISAMT")), 12, Decpos, True, "")
                        .TextMatrix(.Rows - 1, 14) = TransformN(0, 12, Decpos, True, "")
                        .TextMatrix(.Rows - 1, 15) = ""
                        .TextMatrix(.Rows - 1, 16) = TransformN(rnull(r("SD_LCOST")), 12, Decpos, True, "")
                        .TextMatrix(.Rows - 1, 17) = RnullS(r("SD_DES"))
                        .TextMatrix(.Rows - 1, 18) = RnullS(r("SD_PC"))
                        .TextMatrix(.Rows - 1, 19) = CStr(rnull(r("PM_CESS")))
                        .TextMatrix(.Rows - 1, 20) = CStr(rnull(r("PM_CESS2")))
                        .TextMatrix(.Rows - 1, 21) = CStr(rnull(r("SD_SRT")))
                        .TextMatrix(.Rows - 1, 22) = CStr(0)
                        .TextMatrix(.Rows - 1, 23) = CStr(rnull(r("PM_ID")))
                        .TextMatrix(.Rows - 1, 24) = CStr(rnull(r("SD_UN")))
                        .TextMatrix(.Rows - 1, 26) = RnullS(r("SD_UOM"))
                        ' Columns 27 and 28 keep the challan Id and the detail SD_ID, which tie
                        ' this invoice line back to its source.
                        .TextMatrix(.Rows - 1, 27) = CStr(rnull(DgvPend.Rows(z).Cells("Id").Value))
                        .TextMatrix(.Rows - 1, 28) = CStr(rnull(r("SD_ID")))
                        .TextMatrix(.Rows - 1, 29) = RnullS(r("SD_REM2"))
                        .TextMatrix(.Rows - 1, 30) = RnullS(r("SD_REM3"))

                        ' For export, the rate, amount, cost, the two cess values and the raw rate
                        ' are converted by dividing by the currency rate. For example 120 / 3.75 =
                        ' 32.
                        If ChkExport.Checked = True Then
                            .TextMatrix(.Rows - 1, 6) = TransformN(rnull(.TextMatrix(.Rows - 1, 6)) / Val(TxtCurrate.Text), 12, Decpos, True, "")
                            .TextMatrix(.Rows - 1, 10) = TransformN(rnull(.TextMatrix(.Rows - 1, 10)) / Val(TxtCurrate.Text), 12, Decpos, True, "")
                            .TextMatrix(.Rows - 1, 16) = TransformN(rnull(.TextMatrix(.Rows - 1, 16)) / Val(TxtCurrate.Text), 12, Decpos, True, "")
                            .TextMatrix(.Rows - 1, 19) = TransformN(rnull(.TextMatrix(.Rows - 1, 19)) / Val(TxtCurrate.Text), 12, Decpos, True, "")
                            .TextMatrix(.Rows - 1, 20) = TransformN(rnull(.TextMatrix(.Rows - 1, 20)) / Val(TxtCurrate.Text), 12, Decpos, True, "")
                            .TextMatrix(.Rows - 1, 21) = TransformN(rnull(.TextMatrix(.Rows - 1, 21)) / Val(TxtCurrate.Text), 12, Decpos, True, "")
                        End If

                        .Rows = .Rows + 1
                    End With
                Next
            End If
        Next
        ' Totals are recalculated once, after every selected challan has been appended.
        Calc_Total()
        KtFlex1.Focus()


    End Sub

    Private Sub DgvPend_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPend.CellContentClick
    End Sub

    Private Sub DgvPend_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPend.CellDoubleClick
        ' Double-clicking a pending row passes that row's Id to Get_PendingdcDetail.
        Get_PendingdcDetail(rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("iD").Value))
    End Sub

    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's corner so the form does not jump while dragging.
    ''' For example, with the cursor at X 500 and Left at 300, mousex is 200, so moving to 520 puts
    ''' Left at 320.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Enter applies the chosen pack: its size (column 0) goes to grid column 4 and its UOM to
    ''' column 26. Its price comes from column 3 when ProData.Conprice is 0, and column 4 replaces
    ''' that when bill type index 1 is selected. On Error Resume Next skips any failing step.
    ''' </summary>
    Private Sub DgvPack_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvPack.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Return Then
            KtFlex1.TextMatrix(KtFlex1.Row, 4) = CStr(rnull(DgvPack(0, DgvPack.CurrentRow.Index).Value))
            If ProData.Conprice = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 6) = CStr(rnull(DgvPack(3, DgvPack.CurrentRow.Index).Value))
            End If
            If CmbBtyp.SelectedIndex = 1 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 6) = CStr(rnull(DgvPack(4, DgvPack.CurrentRow.Index).Value))
            End If
            KtFlex1.TextMatrix(KtFlex1.Row, 26) = RnullS(DgvPack(1, DgvPack.CurrentRow.Index).Value)
            ' Required base quantity is packs times pack size, for example 3 * 12 = 36. It is
            ' compared with TUstock only when ProData.CPm_Inv is 0.
            Dim RequiredQty As Double = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) * rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
            If RequiredQty > TUstock And ProData.CPm_Inv = 0 Then
                MsgBox("Insufficient Stock")
                ' In this single-line If, both resetting the quantity and moving to column 3
                ' happen only when Sysc.Adhoc is 0.
                If Sysc.Adhoc = 0 Then KtFlex1.TextMatrix(KtFlex1.Row, 3) = CStr(0) : KtFlex1.Col = 3
            End If
            DgvPack.Visible = False
            Calc_Total()
            KtFlex1.Focus()
        End If


    End Sub

    ''' <summary>
    ''' PanelMain is disabled while the add/less panel is open, and BtnAddclose re-enables it.
    ''' </summary>
    Private Sub BtnAddLess_Click(sender As Object, e As EventArgs) Handles BtnAddLess.Click
        PanelAddLess.Visible = True
        PanelAddLess.BringToFront()
        PanelAddLess.Enabled = True
        PanelMain.Enabled = False
        DgvAddLess.Focus()
    End Sub

    Private Sub BtnAddclose_Click(sender As Object, e As EventArgs) Handles BtnAddclose.Click
        PanelAddLess.SendToBack()
        PanelAddLess.Visible = False
        PanelMain.Enabled = True
    End Sub

    ''' <summary>
    ''' After an edit, Enter has already moved down a row. For columns 1 and 2, TAB then UP goes to
    ''' the next column on the same row. Column 3 returns to the row start, and column 0 goes up
    ''' then two cells right to the amount column.
    ''' </summary>
    Private Sub DgvAddLess_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgvAddLess.CellEndEdit
        On Error Resume Next
        If e.ColumnIndex >= 1 And e.ColumnIndex < 3 Then
            SendKeys.Send("{TAB}")
            SendKeys.Send("{UP}")
        ElseIf e.ColumnIndex = 3 Then
            SendKeys.Send("{home}")
        ElseIf e.ColumnIndex = 0 Then
            SendKeys.Send("{Up}")
            SendKeys.Send("{RIGHT}")
            SendKeys.Send("{RIGHT}")
        End If
    End Sub

    ''' <summary>
    ''' Only the account code column is validated, and a blank code is accepted. An unknown code
    ''' opens the account search seeded through LblError and writes back the chosen code. Enter is
    ''' sent when something was picked, and validation is cancelled so the cell stays in edit.
    ''' </summary>
    Private Sub DgvAddLess_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DgvAddLess.CellValidating

        On Error Resume Next
        If e.ColumnIndex = 0 Then
            If Len(Trim(CStr(e.FormattedValue))) = 0 Then Exit Sub
            CusdataFn.GetAcmas(RnullS(e.FormattedValue), Cusdata, DbService1)
            If Cusdata.AcExists = False Then
                If Len(Trim(CStr(e.FormattedValue))) <> 0 Then
                    LblError.Text = CStr(e.FormattedValue)
                    Call m_SrchAcmas(LblError, "")
                    DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                    DgvAddLess.RefreshEdit()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{Enter}")
                    End If
                    LblError.Text = ""
                    e.Cancel = True
                End If
                Exit Sub
            Else
                DgvAddLess.Item(0, e.RowIndex).Value = e.FormattedValue
                DgvAddLess.RefreshEdit()
                DgvAddLess.Item(1, e.RowIndex).Value = Cusdata.Acnm
                ' Columns 4 and 5 are the hidden ac_typ and ac_acid columns set up in
                ' AddLess_Scatter.
                DgvAddLess.Item(4, e.RowIndex).Value = 1
                DgvAddLess.Item(5, e.RowIndex).Value = Cusdata.Acid
            End If

        End If

    End Sub

    ''' <summary>
    ''' Delete asks for confirmation with Cancel as the default button, then removes the row and
    ''' recomputes the totals. F3 on the code column opens the account search. Enter repeats the
    ''' CellEndEdit navigation but sends UP only when the current row is not the last one.
    ''' </summary>
    Private Sub DgvAddLess_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvAddLess.KeyDown
        On Error Resume Next
        Dim ResponseBox As Microsoft.VisualBasic.MsgBoxResult
        If e.KeyCode = Keys.Delete Then
            ResponseBox = MsgBox("Delete Row", MsgBoxStyle.Information + _
                        MsgBoxStyle.OkCancel + _
                        MsgBoxStyle.DefaultButton2)
            If ResponseBox = MsgBoxResult.Ok Then
                DgvAddLess.Rows.Remove(DgvAddLess.CurrentRow)
                Calc_Addlesstotal()
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            If DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                LblError.Text = RnullS(DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value)
                Call m_SrchAcmas(LblError, "")
                DgvAddLess.Item(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{Enter}")
                End If
                LblError.Text = ""
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If DgvAddLess.CurrentCell.ColumnIndex > 0 And DgvAddLess.CurrentCell.ColumnIndex < 3 Then
                SendKeys.Send("{TAB}")
                If DgvAddLess.CurrentRow.Index + 1 < DgvAddLess.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If
            ElseIf DgvAddLess.CurrentCell.ColumnIndex = 3 Then
                SendKeys.Send("{HOME}")
            ElseIf DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                If DgvAddLess.CurrentRow.Index + 1 < DgvAddLess.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If
                SendKeys.Send("{RIGHT}")
                SendKeys.Send("{RIGHT}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Totals are recomputed every time the user leaves a row.
    ''' </summary>
    Private Sub DgvAddLess_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DgvAddLess.RowValidating
        On Error Resume Next
        Calc_Addlesstotal()
    End Sub
#End Region

#Region "Calculation"

    ''' <summary>
    ''' Amounts in column 2 are summed only for rows with a non-zero amount and a non-blank account
    ''' code. Net is add plus total minus discount plus tax, for example 50 + 1000 - 100 + 45 = 995.
    ''' </summary>
    Private Sub Calc_Addlesstotal()
        On Error Resume Next
        Dim Sno As Integer
        Dim Mamt As Double = CDbl(0)
        For Sno = 0 To DgvAddLess.Rows.Count - 1
            If rnull(DgvAddLess.Item(2, Sno).Value) <> CDbl(0) And Len(Trim(RnullS(DgvAddLess.Item(0, Sno).Value))) <> 0 Then
                Mamt = rnull(DgvAddLess.Item(2, Sno).Value) + Mamt
            End If
            ' Every amount cell is reformatted to Decpos places, including rows left out of the
            ' sum.
            DgvAddLess.Item(2, Sno).Value = TransformN(rnull(DgvAddLess.Item(2, Sno).Value), 12, Decpos, True, "")

        Next
        TxtAdd.Text = TransformN(Mamt, 12, Decpos, True, "")
        LblNet.Text = TransformN(Val(TxtAdd.Text) + Val(Lbltot.Text) - Val(lblDis.Text) + Val(LblTax.Text), 12, Decpos, True, "")
        ' When Syrouoff is 100, the net figure is rounded to a whole number and Tag keeps the
        ' rounding difference. For example 995.40 becomes 995 with Tag -0.4. Math.Round rounds
        ' halves to even, so 994.5 becomes 994.
        If m_Sysc.Syrouoff = 100 Then
            LblNet.Tag = LblNet.Text
            LblNet.Text = TransformN(Math.Round(Val(LblNet.Text), 0), 12, Decpos, True, "")
            LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
        End If
    End Sub

    ''' <summary>
    ''' Builds a new six-column string table and binds it to the add/less grid. The visible columns
    ''' get widths and headers, and ac_nm is read-only because it is filled from the account lookup.
    ''' </summary>
    Private Sub AddLess_Scatter()
        On Error Resume Next
        Dim dt As New DataTable
        AddLessDt = New DataTable
        AddLessDt.Clear()
        AddLessDt.Columns.Add(New DataColumn("ac_cod", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_amt", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_rem", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_typ", GetType(String)))
        AddLessDt.Columns.Add(New DataColumn("ac_acid", GetType(String)))
        DgvAddLess.DataSource = AddLessDt
        DgvAddLess.EnableHeadersVisualStyles = False
        DgvAddLess.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvAddLess.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvAddLess.Columns
            .Item("ac_cod").Width = 120
            .Item("ac_cod").HeaderText = "A/c Code"
            .Item("ac_cod").DisplayIndex = 0
            CType(DgvAddLess.Columns("ac_cod"), DataGridViewTextBoxColumn).MaxInputLength = 15
            .Item("ac_nm").Width = 300 : .Item("ac_nm").HeaderText = "Description"
            .Item("ac_nm").ReadOnly = True
            .Item("ac_nm").DisplayIndex = 1
            .Item("ac_amt").Width = 100
            .Item("ac_amt").HeaderText = "Amount"
            .Item("ac_amt").DisplayIndex = 2
            .Item("ac_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str adds a leading space to positive numbers and LTrim removes it, so Decpos 3 gives
            ' the format "N3".
            .Item("ac_amt").DefaultCellStyle.Format = "N" + LTrim(Str(Decpos))
            .Item("ac_rem").Width = 200 : .Item("ac_rem").HeaderText = "Remark"
            .Item("ac_rem").DisplayIndex = 3
            CType(DgvAddLess.Columns("ac_rem"), DataGridViewTextBoxColumn).MaxInputLength = 25
            .Item("ac_typ").Visible = False
            .Item("ac_acid").Visible = False
        End With
        ' Running the total once here makes TxtAdd and the net label reflect the new empty grid.
        Call Calc_Addlesstotal()
    End Sub
#End Region
End Class
End Namespace
