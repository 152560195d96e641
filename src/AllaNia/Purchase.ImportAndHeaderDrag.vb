' Handles the purchase form's transfer-bill import, its net-total recalculation, header dragging,
' expense panel, grid keys and stock display. Import takes two steps: validating TxtIbno loads the
' bill into ImpData, then CmdIok copies each row into the KtFlex1 grid and the bill header and
' recalculates totals. Dragging shares the drag, mousex and mousey fields across the MouseDown,
' MouseMove and MouseUp handlers on PnlHeader. The expense panel disables PanelButtons while it is
' open and re-enables them only after its credit-code check passes. Showstock splits a product's
' total stock into counts of its three pack sizes and writes them to grid column 38.
Imports System
Imports Ionic.Zip
Imports System.Drawing.Color
Imports System.Data.OleDb
Imports System.Data.SqlClient
Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Depends on ImpData already filled by TxtIbno_Validating. After ClearFlex, each row is
    ''' written into the grid's last row (Rows - 1), which is the blank entry row. The grid then
    ''' grows by one, so a fresh blank row always stays at the bottom.
    ''' </summary>
    Private Sub CmdIok_Click(sender As System.Object, e As System.EventArgs) Handles CmdIok.Click
        Dim Ino As Integer = 0
        ClearFlex()
        For Each DRow As DataRow In ImpData.Rows
            Ino = Ino + 1
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = Ino
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(DRow("SD_PC"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(DRow("PM_NM"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(DRow("PM_BARCODE"))
            ' Quantity is divided by the row's SD_BUN, which column 37 also keeps. For example,
            ' SD_QTY 24 with SD_BUN 12 shows 2.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(DRow("SD_QTY")) / rnull(DRow("SD_BUN"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = RnullS(DRow("SD_UOM"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(DRow("SD_BN"))
            ' Expiry goes in column 7 only when it is not null and is neither 01-01-1900 nor
            ' 30-12-1899. Otherwise the column stays blank.
            Dim SExp As Boolean = Not IsDBNull(DRow("SD_EXP")) And Format(Rnulld(DRow("sd_exp")), "dd-MM-yyyy") <> "01-01-1900" And Format(Rnulld(DRow("sd_exp")), "dd-MM-yyyy") <> "30-12-1899"
            If SExp = True Then KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Format(Rnulld(DRow("sd_exp")), "dd-MM-yyyy")
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Trim(TransformN(0, 10, 2, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = Trim(TransformN(rnull(DRow("SD_STPER")), 10, 2, True, ""))
            ' Rate scaled from SD_UN to SD_BUN with 4 decimals. For example, SD_SRT 120, SD_UN 12
            ' and SD_BUN 6 give 120 / 12 * 6 = 60.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = Trim(TransformN(rnull(DRow("SD_SRT")) / rnull(DRow("SD_UN")) * rnull(DRow("SD_BUN")), 12, 4, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = Trim(TransformN(rnull(DRow("SD_AMT")), 12, m_IDecpos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Trim(TransformN(rnull(DRow("SD_MRP")), 12, m_IDecpos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = Trim(TransformN(rnull(DRow("SD_SRT")), 12, m_IDecpos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = ""
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = Trim(TransformN(rnull(DRow("SD_FRQ")) / rnull(DRow("SD_BUN")), 12, m_Iqtypos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = ""
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = Trim(TransformN(rnull(DRow("SD_DISPER")), 6, 2, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = ""
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = Trim(TransformN(rnull(DRow("SD_DISAMT")), 10, m_IDecpos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = ""
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = RnullS(DRow("SD_PC"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = rnull(DRow("SD_DISAMT"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 25) = Trim(TransformN(rnull(DRow("SD_TAXAMT")), 12, m_Iqtypos, True, ""))
            ' Line total is amount plus tax minus discount. For example, 1000 + 50 - 20 = 1030.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = Trim(TransformN(rnull(DRow("SD_AMT")) + rnull(DRow("SD_TAXAMT")) - rnull(DRow("SD_DISAMT")), 12, m_Iqtypos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = rnull(DRow("SD_CESS"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = rnull(DRow("SD_CESS2"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 29) = RnullS(DRow("PM_HSN"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 36) = rnull(DRow("PM_ID"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 37) = rnull(DRow("SD_BUN"))
            KtFlex1.Rows = KtFlex1.Rows + 1
            ' The header fields are reassigned on every row, so the last imported row's bill
            ' number, date and supplier are the ones left. The supplier name label is set only
            ' when the account lookup finds the code.
            txtBillNo.Text = Trim(RnullS(DRow("SH_NO")))
            DtpBdt.Text = Trim(RnullS(DRow("SH_DT")))
            txtSupCode.Text = Trim(RnullS(DRow("BR_ACCOD")))
            AcdataFn.GetAcmas(txtSupCode.Text, Acdata, DbService1)
            If Acdata.AcExists = True Then lblSuplier.Text = RnullS(Acdata.Acnm)
        Next
        ' Totals are computed once, after every row is in the grid. The import frame is then
        ' hidden.
        Calc_Total()
        FraImport.Visible = False
    End Sub
  
    ''' <summary>
    ''' The source branch is looked up only when it differs from the form's own branch. If the
    ''' lookup finds nothing, LblBrfrom keeps its earlier text.
    ''' </summary>
    Private Sub TxtBrFrom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBrFrom.Validating
        If Trim(txtBranch.Text) <> Trim(TxtBrFrom.Text) Then
            BrdataFn.GetBrmas(Trim(TxtBrFrom.Text), Brdata, DbService1)
            If Brdata.BrExists = True Then LblBrfrom.Text = Brdata.Brnm
        End If
    End Sub
    ''' <summary>
    ''' Skips the lookup when focus is moving to either import exit button or the import frame is
    ''' hidden, so the user can leave without a valid bill number.
    ''' </summary>
    Private Sub TxtIbno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtIbno.Validating
        If ActiveControl Is CmdIexit Or ActiveControl Is CmdImpclose Or FraImport.Visible = False Then
            Exit Sub
        End If
        ' The result rows are kept in ImpData for CmdIok_Click, and RctData.Importexist reports
        ' whether the bill was found.
        ImpData = RctdataFn.GET_TFRBILL(TxtIbno.Text, TxtBrFrom.Text, 2, LblBranch.Tag, RctData)
        If RctData.Importexist = True Then
        Else
            MessageBox.Show("Transfer Bill not found")
            ' Cancelling keeps focus in the bill-number box until a bill that exists is entered.
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the net total whenever any listed component changes. For example, total 1000,
    ''' discount 50, tax 90, add 10, less 0, coin 0.4 and actot 0 give 1050.4.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblNet.TextChanged, _
    LblTax.TextChanged, LblCoin.TextChanged, TxtAdd.TextChanged, LblTot.TextChanged, LblDis.TextChanged, TxtExpPer.TextChanged, TxtExp.TextChanged, LblActot.TextChanged
        LblNet.Text = TransformN(Val(TxtAdd.Text) - Val(TxtLess.Text) + Val(LblTot.Text) - Val(LblDis.Text) + Val(LblCoin.Text) + Val(LblTax.Text) - Val(LblActot.Text), 12, m_IDecpos, True, "")
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PnlAcMas_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlHeader.Paint

    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner, so the form keeps the same grab
    ''' point while dragging.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' With the stored offset, a cursor at X 650 and mousex 200 puts the form's Left at 450.
    ''' </summary>
    Private Sub PnlAcMas_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag = True Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag; MouseMove ignores movement until the next MouseDown.
    ''' </summary>
    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Opens the expense panel on top and disables the main buttons. The panel is closed only
    ''' through CmdIexit_Click.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExp.Click
        PnlExpense.Visible = True
        PnlExpense.BringToFront()
        PnlExpense.Enabled = True
        PanelButtons.Enabled = False
        AcGrid.Focus()
    End Sub

    ''' <summary>
    ''' A row with a nonzero amount in column 2 and a code in column 0 must also have a credit code
    ''' in column 3. The first row failing this keeps the panel open with focus on AcGrid.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdIexit.Click
        Dim i As Integer
        For i = 0 To AcGrid.Rows.Count - 1
            If rnull(AcGrid.Item(2, i).Value) <> 0 And Len(Trim(RnullS(AcGrid.Item(0, i).Value))) <> 0 Then
                If Len(Trim(RnullS(AcGrid.Item(3, i).Value))) = 0 Then
                    MsgBox("Expense Credit code not entered")
                    AcGrid.Focus()
                    Exit Sub
                End If
            End If
        Next i
        ' Reverses the steps of opening the panel and returns focus to the save button.
        PnlExpense.SendToBack()
        PnlExpense.Enabled = False
        PnlExpense.Visible = False
        PanelButtons.Enabled = True
        Btnsave.Focus()
    End Sub
    Private Sub Label33_Click(sender As System.Object, e As System.EventArgs) Handles Label33.Click

    End Sub
    ''' <summary>
    ''' Key 37 (Left arrow) marks TxtOrdno.Tag with "Y" before any other handling.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        If e.keyCode = 37 Then TxtOrdno.Tag = "Y"
        Dim CurRow As Double
        CurRow = KtFlex1.Row
        ' F2 starts editing the current cell. An empty cell is filled from the clipboard and
        ' validated; otherwise the cell's lowercased text is typed back in as keystrokes.
        If e.keyCode = Keys.F2 Then
            Dim [cstr] As String
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            [cstr] = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            If Trim([cstr]) = "" Then
                ' Carriage returns and line feeds are stripped so multi-line clipboard text
                ' becomes a single cell value.
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), vbCr, ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, vbLf, ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
            Else
                ' Before the keystrokes are sent, "%" in the text is replaced by " PERCENT".
                [cstr] = Replace([cstr], "%", " PERCENT")
                Dim i As Integer
                For i = 1 To Len([cstr])
                    Try
                        ' Each character is mapped through SendKeysChar and sent. If that throws,
                        ' a minus is sent in its place, so the keystroke count still matches the
                        ' text length.
                        SendKeys.Send(SendKeysChar(Mid([cstr], i, 1)))
                    Catch ex As Exception
                        SendKeys.Send("-")    'Send Minus
                    End Try
                Next i
            End If
            KtFlex1.Focus()
        ElseIf e.keyCode = 46 And CmbType.SelectedIndex <> 1 Then
            Dim DeleteOk As Boolean
            DeleteOk = MsgBox("Delete Row", MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok
            If DeleteOk = True Then
                ' With only the header and one row left, a row is added first, so the grid still
                ' has a data row after the removal.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Rows = KtFlex1.Rows + 1
                    KtFlex1.Row = KtFlex1.Rows - 1
                End If
                KtFlex1.RemoveItem(CurRow)
                ' When one data row remains, the selection is placed at row 1, column 1. Otherwise
                ' it moves down one row if a row exists below.
                If KtFlex1.Rows = 2 Then
                    KtFlex1.Col = 2
                    KtFlex1.Col = 1
                    KtFlex1.Row = 1
                Else
                    If KtFlex1.Rows > KtFlex1.Row + 1 Then KtFlex1.Row = KtFlex1.Row + 1

                End If

                ' Keeps the selection off row 0, the header row.
                If KtFlex1.Row = 0 Then
                    KtFlex1.Row = 1
                End If
                Calc_Total()
                Exit Sub
            End If
        ElseIf e.keyCode = 114 And CmbType.SelectedIndex <> 1 Then
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_srchpromas(LblError, "ISNULL(PM_INV,0)=0 AND ISNULL(PM_INACTIVE,0)=0")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                ' A chosen code is confirmed with Enter and validated like a typed one. LblError
                ' is cleared afterwards because it served only as the search's transfer field.
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{enter}")
                    KtFlex1_KtValidate(Me, Nothing)
                End If
                LblError.Text = ""
            End If
        ElseIf e.keyCode = Keys.F2 Then
            Dim New_prodmas As New ProctMaster
            New_prodmas.ShowDialog()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Relies on ProData already holding the current product's pack sizes: CPM_UN, CPM_Q1 and
    ''' CPM_Q2, each with a unit name.
    ''' </summary>
    Private Sub Showstock(ByVal Opt As Object, ByVal Id As Object)
        Dim Fullpck As String
        Dim QtQty4 As Double
        Dim QtQty3 As Double
        Dim QtQty2 As Double
        Dim QtQty1 As Double
        ' Total stock for the product code in TxtPc and the branch in txtBranch, read back as
        ' StockData.Cst_Tstqty.
        StockDataFn.GetTotStoQtyoneproduct(Trim(TxtPc.Text), Trim(txtBranch.Text), StockData)
        QtQty1 = 0
        QtQty2 = 0
        QtQty3 = 0
        QtQty4 = StockData.Cst_Tstqty
        ' Exactly one of the three blocks can run, the one whose pack size is strictly the
        ' largest. The largest size's count comes from the whole stock; each next count comes from
        ' what remains after subtracting earlier counts times their sizes. The nonzero checks
        ' avoid dividing by an unused size. If two sizes tie for largest, no block runs and all
        ' counts stay zero.
        If ProData.CPM_UN > ProData.CPM_Q1 And ProData.CPM_UN > ProData.CPM_Q2 Then
            QtQty1 = ConInt(QtQty4 / ProData.CPM_UN)
            ' The larger of the remaining two sizes is counted next, and the smaller one takes
            ' whatever is left.
            If ProData.CPM_Q1 > ProData.CPM_Q2 Then
                QtQty2 = QtQty1 * ProData.CPM_UN
                QtQty2 = QtQty4 - QtQty2
                QtQty2 = ConInt(QtQty2 / ProData.CPM_Q1)
                If ProData.CPM_Q2 <> 0 Then
                    QtQty3 = QtQty1 * ProData.CPM_UN
                    QtQty3 = QtQty3 + QtQty2 * ProData.CPM_Q1
                    QtQty3 = QtQty4 - QtQty3
                    QtQty3 = ConInt(QtQty3 / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    QtQty3 = QtQty1 * ProData.CPM_UN
                    QtQty3 = QtQty4 - QtQty3
                    QtQty3 = ConInt(QtQty3 / ProData.CPM_Q2)
                End If
                If ProData.CPM_Q1 <> 0 Then
                    QtQty2 = QtQty1 * ProData.CPM_UN
                    QtQty2 = QtQty2 + QtQty3 * ProData.CPM_Q2
                    QtQty2 = QtQty4 - QtQty2
                    QtQty2 = ConInt(QtQty2 / ProData.CPM_Q1)
                End If
            End If

        End If
        ' Same breakdown with CPM_Q1 as the largest size.
        If ProData.CPM_Q1 > ProData.CPM_UN And ProData.CPM_Q1 > ProData.CPM_Q2 Then
            QtQty2 = ConInt(QtQty4 / ProData.CPM_Q1)
            If ProData.CPM_UN > ProData.CPM_Q2 Then
                QtQty1 = QtQty2 * ProData.CPM_Q1
                QtQty1 = QtQty4 - QtQty1
                QtQty1 = ConInt(QtQty1 / ProData.CPM_UN)

                If ProData.CPM_Q2 <> 0 Then
                    QtQty3 = QtQty1 * ProData.CPM_UN
                    QtQty3 = QtQty3 + QtQty2 * ProData.CPM_Q1
                    QtQty3 = QtQty4 - QtQty3
                    QtQty3 = ConInt(QtQty3 / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    QtQty3 = QtQty2 * ProData.CPM_Q1
                    QtQty3 = QtQty4 - QtQty3
                    QtQty3 = ConInt(QtQty3 / ProData.CPM_Q2)
                End If
                If ProData.CPM_UN <> 0 Then
                    QtQty1 = QtQty3 * ProData.CPM_Q2
                    QtQty1 = QtQty1 + QtQty2 * ProData.CPM_Q1
                    QtQty1 = QtQty4 - QtQty1
                    QtQty1 = ConInt(QtQty1 / ProData.CPM_UN)
                End If
            End If
        End If
        ' Same breakdown with CPM_Q2 as the largest size.
        If ProData.CPM_Q2 > ProData.CPM_UN And ProData.CPM_Q2 > ProData.CPM_Q1 Then
            QtQty3 = ConInt(QtQty4 / ProData.CPM_Q2)
            If ProData.CPM_UN > ProData.CPM_Q1 Then
                QtQty1 = QtQty3 * ProData.CPM_Q2
                QtQty1 = QtQty4 - QtQty1
                QtQty1 = ConInt(QtQty1 / ProData.CPM_UN)
                If ProData.CPM_Q1 <> 0 Then
                    QtQty2 = QtQty1 * ProData.CPM_UN
                    QtQty2 = QtQty2 + QtQty3 * ProData.CPM_Q2
                    QtQty2 = QtQty4 - QtQty2
                    QtQty2 = ConInt(QtQty2 / ProData.CPM_Q1)
                End If
            Else

                If ProData.CPM_Q1 <> 0 Then
                    QtQty2 = QtQty3 * ProData.CPM_Q2
                    QtQty2 = QtQty4 - QtQty2
                    QtQty2 = ConInt(QtQty2 / ProData.CPM_Q1)
                End If
                If ProData.CPM_UN <> 0 Then
                    QtQty1 = QtQty3 * ProData.CPM_Q2
                    QtQty1 = QtQty1 + QtQty2 * ProData.CPM_Q1
                    QtQty1 = QtQty4 - QtQty1
                    QtQty1 = ConInt(QtQty1 / ProData.CPM_UN)
                End If
            End If
        End If
        Fullpck = ""
        ' Each nonzero count is shown as count, unit name and size in brackets, joined by " - ".
        ' For example, 2 of size 12 gives "2 " + CPM_UNP + "(12) - ".
        If QtQty4 <> 0 Then
            If QtQty1 <> 0 Then
                Fullpck = Trim(Str(QtQty1)) + " " + ProData.CPM_UNP + "(" + Trim(Str(ProData.CPM_UN)) + ")" + " - "
            End If
            If QtQty2 <> 0 Then
                Fullpck = Fullpck + " " + Trim(Str(QtQty2)) + " " + ProData.CPM_P1 + "(" + Trim(Str(ProData.CPM_Q1)) + ")" + " - "
            End If
            If QtQty3 <> 0 Then
                Fullpck = Fullpck + " " + Trim(Str(QtQty3)) + " " + ProData.CPM_P2 + "(" + Trim(Str(ProData.CPM_Q2)) + ")  "
            End If
        Else
            Fullpck = "NIL"
        End If
        ' Covers stock that is nonzero but where every count came out zero, such as when the
        ' largest sizes tie.
        If Len(Trim(Fullpck)) = 0 Then Fullpck = "NIL"
        ' The summary goes to column 38 of the grid's current row.
        KtFlex1.TextMatrix(KtFlex1.Row, 38) = Fullpck
    End Sub
End Class
End Namespace
