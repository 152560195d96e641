' Runs the POS billing form's startup, the customer-facing pole display and the payment totals.
' POS_Load reads the system settings into Sysc, prepares the screen and privileges, and sends a
' welcome message through PoleDisplay. PoleDisplay either refreshes the on-screen Display form
' when m_Wsport is "F" or writes two 20-character lines to a serial port. The item grid's handlers
' recalculate totals through Calc_Total and CheckOffer, and they redraw Display after a row is
' deleted. Calc_PayTotal sums the payment grid DgvPay into LblColtot and LblBalancetopay.
Imports System.Math
Namespace allaNia
Partial Public Class POSNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the rows of Bardt into a new string-typed table, shows it in DgvPack as a read-only
    ''' pick list and gives it focus. The rate and wholesale rate are padded to width 10 with
    ''' m_IDecpos decimals by TransformN.
    ''' </summary>
    Private Sub ScatterBarcodes()
        ' If any step fails, it is skipped, so the grid can still be shown with only part of its
        ' setup applied.
        On Error Resume Next
        Dim BRow As DataRow
        Dim dt As New DataTable
        dt = New DataTable
        dt.Clear()
        dt.Columns.Add(New DataColumn("Barcode", GetType(String)))
        dt.Columns.Add(New DataColumn("Packing", GetType(String)))
        dt.Columns.Add(New DataColumn("UOM", GetType(String)))
        dt.Columns.Add(New DataColumn("SeRate", GetType(String)))
        dt.Columns.Add(New DataColumn("Slno", GetType(String)))
        dt.Columns.Add(New DataColumn("WhRate", GetType(String)))
        For Each BRow In Bardt.Rows
            With dt.Rows
                .Add(RnullS(BRow("Barcode")), RnullS(BRow("Packing")), RnullS(BRow("UOM")), TransformN(rnull(BRow("rate")), 10, m_IDecpos, True), rnull(BRow("slno")), TransformN(rnull(BRow("Whrate")), 10, m_IDecpos, True))
            End With
        Next
        DgvPack.DataSource = dt
        DgvPack.EnableHeadersVisualStyles = False
        DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        Dim column As DataGridViewColumn
        ' Turning sorting off keeps the grid rows in the same order as the rows of Bardt.
        For Each column In DgvPack.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DgvPack.ReadOnly = True
        ' Grid column names are matched regardless of case, so "serate" and "slno" find the SeRate
        ' and Slno columns.
        With DgvPack.Columns

            .Item("Barcode").Width = 100

            CType(DgvPack.Columns("Barcode"), DataGridViewTextBoxColumn).MaxInputLength = 20

            ' Slno stays in the table so it can be read from the selected row, but the user does
            ' not see it.
            .Item("slno").Visible = False

            .Item("serate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("serate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str puts a leading space before a positive number and LTrim removes it. For example,
            ' m_IDecpos = 2 gives "N2".
            .Item("serate").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

            .Item("Packing").DefaultCellStyle.Format = "N0"
            .Item("Packing").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Packing").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

            .Item("Whrate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Whrate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Whrate").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

        End With
        DgvPack.Visible = True
        DgvPack.Focus()
    End Sub
    ''' <summary>
    ''' Sets up the billing screen when the form opens: layout, settings, pole greeting, favourite
    ''' buttons, counter session and user rights, in that order.
    ''' </summary>
    Private Sub POS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RowV As DataRow
        Kiti = False
        Dim BRow As DataRow
        Me.WindowState = FormWindowState.Maximized
        With Me
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
        ' Centres PnlMain on the maximised form. PnlSub is then placed 40 pixels lower, at the
        ' same left edge.
        PnlMain.Top = (Me.Height - PnlMain.Height) / 2
        PnlMain.Left = (Me.Width - PnlMain.Width) / 2


        PnlSub.Left = PnlMain.Left
        PnlSub.Top = PnlMain.Top + 40

        ' The flags below depend on Sysc, so the settings must be loaded first. Printer type "3"
        ' sets NoPort, and pole type "2" sets NoPoleDisp.
        syscFn.GET_SETTINGS(Sysc, Srv)
        NoPort = False
        NoPoleDisp = False
        If Sysc.PrnTyp = "3" Then NoPort = True
        If Sysc.PoleTyp = "2" Then NoPoleDisp = True

        CmbCurrency.Visible = False
        ClearAll()
        ClearFlex()
        ' Each half is padded and then cut to 20 characters, because PoleDisplay sends characters
        ' 1–20 and 21–40 as its two lines. For example, firm "ABC" becomes five spaces, "ABC" and
        ' 12 spaces.
        PoleDisplay(Mid("     " & m_sFirm & StrDup(20, " "), 1, 20) & Mid("    WELCOMES YOU" & StrDup(20, " "), 1, 20), 0)
        ' When m_Counter is "NO", the cash, payment-grid and Sod entry controls are hidden or
        ' disabled.
        If m_Counter = "NO" Then
            CmdSrpay.Text = "F11 Rdm/Rtn"
            TxtCashPaid.Enabled = False
            DgvPay.Visible = False
            TxtSod.Visible = False
            LblSod.Visible = False
            TxtSodqty.Visible = False
            TxtSodrate.Visible = False
            LblSodamt.Visible = False
        End If
        ' From here on, errors are skipped. A missing logo.png or a failed lookup leaves the rest
        ' of the setup to run.
        On Error Resume Next
        PicLogo.Load(Application.StartupPath & "\logo.png")
        If m_Wsport = "F" Then
            Display.ClearFlex()
        End If
        Lblfirm.Text = m_sFirm
        ' Str(m_Shift) adds its own leading space, giving "Shift  1".
        LblStat.Text = "   User:" & m_LogedinUser & "   Date " & Format(m_logedinDate, "dd/MM/yyyy") & "   Shift " & Str(m_Shift)
        FavDataFn.GetFavGroup(Tempdt)
        ' Only ft_sn values 1 to 5 label a button. Other rows are ignored.
        For Each RowV In Tempdt.Rows
            If rnull(RowV("ft_sn")) = 1 Then
                BtnFav1.Text = RnullS(RowV("ft_nm"))
            ElseIf rnull(RowV("ft_sn")) = 2 Then
                BtnFav2.Text = RnullS(RowV("ft_nm"))
            ElseIf rnull(RowV("ft_sn")) = 3 Then
                Btnfav3.Text = RnullS(RowV("ft_nm"))
            ElseIf rnull(RowV("ft_sn")) = 4 Then
                Btnfav4.Text = RnullS(RowV("ft_nm"))
            ElseIf rnull(RowV("ft_sn")) = 5 Then
                BtnFav5.Text = RnullS(RowV("ft_nm"))
            End If
        Next

        ' Simulates clicking the first favourite group and OK, so its items are loaded when the
        ' form opens.
        BtnFav1_Click(Me, Nothing)
        BtnFavOk_Click(Me, Nothing)
        m_couid = 0
        ' When counter closing is enabled, the user's open counter id goes into m_couid. If none
        ' is found, the counter-open form is shown without blocking, and m_couid stays 0.
        If Sysc.Couclose = 1 Then
            Csrdatafn.GetCounterOpen(m_LogedinUser, Vdt)
            If Vdt.Rows.Count > 0 Then
                m_couid = rnull(Vdt.Rows(0)("ct_id"))
            Else
                CounterOpen.Show()
            End If
        End If

        ' ADMIN gets every right. Other users get the rights stored for "POS Billing".
        If m_LogedinUser = "ADMIN" Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.Delete = True
            Userdata.View = True
        Else
            UserdataFn.LoadPrivileges(m_LogedinUser, "POS Billing", "INVTRN", Userdata)
        End If
        If Userdata.Add = False Then
            BtnCancel.Enabled = False

        End If

        If Userdata.Edit = False Then
            BtnCopy.Enabled = False
        End If

        If Sysc.Discountinbilling = False Then
            Txtidisper.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Sends PolText to the customer display. With m_Wsport "F", it instead copies the net, paid,
    ''' balance and offer-plus-discount figures onto the Display form. The balance is the net minus
    ''' the collected total.
    ''' </summary>
    Sub PoleDisplay(ByVal PolText As String, ByVal PolVal As Double)
        Dim i As Integer
        ' A missing or busy serial port raises errors that are skipped, so billing carries on
        ' without the pole display.
        On Error Resume Next
        If m_Wsport = "F" Then
            If Not Display Is Nothing Then
                Display.LblNet.Text = Lblnet.Text
                Display.LblBalance.Text = TransformN(Val(Lblnet.Text) - Val(LblColtot.Text), 10, m_IDecpos, True)
                Display.Lblpaid.Text = TransformN(Val(LblColtot.Text), 10, m_IDecpos, True)
                Display.LblOffer.Text = TransformN(Val(LblOfferAmt.Text) + Val(Lbldis.Text), 10, m_IDecpos, True)
            End If
            Display.Show()
            Exit Sub
        Else
            NoPoleDisp = False
            If NoPoleDisp = True Then Exit Sub
            With Me
                ' The pole type is set to "0" and the port is taken from m_Wsport, so the port is
                ' "COM" followed by that value, for example "COM3".
                Sysc.PoleTyp = "0"
                Sysc.PoleDispPort = m_Wsport
                If Sysc.PoleTyp = "0" Then
                    Mscomm1.PortName = "COM" & Trim(Sysc.PoleDispPort)

                    ' The port is opened and closed on every call, so another call can open it
                    ' next time.
                    Mscomm1.Open()
                    Mscomm1.BaudRate = 9600
                    Mscomm1.Parity = IO.Ports.Parity.None
                    Mscomm1.DataBits = 8
                    Mscomm1.ReceivedBytesThreshold = 1

                    ' ESC @ initialises the device, and form feed plus Chr(17) comes before the
                    ' text. The two Mid calls then send the upper and lower 20-character lines.
                    Mscomm1.Write(Chr(27) + "@")
                    Mscomm1.Write(vbFormFeed + Chr(17))
                    For i = 1 To 1
                        Mscomm1.Write("")
                        Mscomm1.Write(Mid(PolText, 1, 20))
                        Mscomm1.Write(Mid(PolText, 21, 20))
                        System.Windows.Forms.Application.DoEvents()
                    Next
                    Mscomm1.Close()
                Else
                    Mscomm1.PortName = "COM" & Trim(Sysc.PoleDispPort)
                    Mscomm1.Open()
                    Mscomm1.BaudRate = 9600
                    Mscomm1.Parity = IO.Ports.Parity.None
                    Mscomm1.DataBits = 8
                    Mscomm1.ReceivedBytesThreshold = 1

                    Mscomm1.Write(vbFormFeed + Chr(17))
                    For i = 1 To Sysc.PoleDisplayLoop
                        Mscomm1.Write("")
                        Mscomm1.Write(Mid(PolText, 1, 20))
                        Mscomm1.Write(Mid(PolText, 21, 20))
                        System.Windows.Forms.Application.DoEvents()
                    Next
                    Mscomm1.Close()
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Writes mdata to Mscomm1 as it is. The function returns its default value of 0.
    ''' </summary>
    Function mWritePD(ByVal mdata As String, ByVal mlength As Long) As Long
        Dim mdata1 As String

        If False Then
            mWritePD = WritePD(mdata, mlength)
        Else
            Mscomm1.Write(mdata)
        End If
    End Function
    ''' <summary>
    ''' Sends the single byte value through Mscomm1.
    ''' </summary>
    Function mWritePD80(ByVal mdataArr As Byte) As Long
        Dim bytArr(0 To 0) As Byte
        Dim mdataArr1 As String
        If False Then
            mdataArr1 = CType(mdataArr, String)
            mWritePD80 = WritePD80(mdataArr1, 1)
            mdataArr = CType(mdataArr1, Byte)
        Else
            bytArr(0) = mdataArr
            Mscomm1.Write(bytArr(0))
            mWritePD80 = Nothing
        End If
    End Function

    Function mPdState() As Long
        If False Then
            mPdState = PdState()
        Else
        End If
    End Function

    ''' <summary>
    ''' Opens Mscomm1 on COM1, whatever port is set in the settings.
    ''' </summary>
    Function mOpenUSBpd() As Long
        If False Then
            mOpenUSBpd = OpenUSBpd()
        Else
            Mscomm1.PortName = "COM1"
            Mscomm1.Open()
        End If
    End Function
    Function mCloseUSBpd() As Long
        If False Then
            mCloseUSBpd = CloseUSBpd()
        Else
            Mscomm1.Close()
        End If
    End Function


    Private Sub DgvItem_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellClick
    End Sub

    ''' <summary>
    ''' Opens the edit panel for the double-clicked item and locks PnlSub while editing. Currow
    ''' records which row the later edit applies to.
    ''' </summary>
    Private Sub DgvItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellDoubleClick
        PanelEDIT.Visible = True
        PnlSub.Enabled = False
        LblEpmnm.Text = RnullS(DgvItem(2, DgvItem.CurrentRow.Index).Value)
        ' The quantity shown is column 3 divided by column 9. For example, 24 with 12 in column 9
        ' shows 2.
        TxtEdQty.Text = rnull(DgvItem(3, DgvItem.CurrentRow.Index).Value) / rnull(DgvItem(9, DgvItem.CurrentRow.Index).Value)

        TxtEdRate.Text = rnull(DgvItem(4, DgvItem.CurrentRow.Index).Value)
        Txtidisper.Text = rnull(DgvItem(6, DgvItem.CurrentRow.Index).Value)
        ' The rate can be edited by users with edit rights, or on any item whose rate is 0.
        If m_Editrights = True Or Val(TxtEdRate.Text) = 0 Then
            TxtEdRate.ReadOnly = False
        Else
            TxtEdRate.ReadOnly = True
        End If
        Currow = DgvItem.CurrentRow.Index
        TxtEdQty.Focus()
    End Sub

    Private Sub DgvItem_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.RowEnter
    End Sub

    ''' <summary>
    ''' Recalculates the bill totals each time a row is left. Any error from Calc_Total is ignored.
    ''' </summary>
    Private Sub DgvItem_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvItem.RowValidating
        Try
            Calc_Total()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DgvItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvItem.KeyDown
        Dim cnt As Integer
        Try
            Select Case e.KeyCode
                Case Keys.Left

                ' No is the default button, so pressing Enter on the prompt does not delete the
                ' row. The void is logged using column 1 before the row is removed.
                Case Keys.Delete
                    If MsgBox("Delete Row", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        BilldataFn.Addvoid(RnullS(DgvItem(1, DgvItem.CurrentRow.Index).Value))
                        DgvItem.Rows.Remove(DgvItem.CurrentRow)
                        ' Offers are applied again before the totals, because removing an item can
                        ' change which offers apply.
                        CheckOffer()
                        Calc_Total()
                        Display.ClearFlex()
                        If m_Wsport = "F" Then
                            ' Rebuilds the customer display from the remaining rows, numbered from
                            ' 1, and then refreshes its totals in the same way as PoleDisplay.
                            For cnt = 0 To DgvItem.Rows.Count - 1
                                Display.Addtogrid(cnt + 1, RnullS(DgvItem.Rows(cnt).Cells("PM_NM").Value), "", rnull(DgvItem.Rows(cnt).Cells("TRD_QTY").Value), rnull(DgvItem.Rows(cnt).Cells("TRD_TOT").Value), "")
                            Next
                            Display.LblNet.Text = Lblnet.Text
                            Display.LblBalance.Text = TransformN(Val(Lblnet.Text) - Val(LblColtot.Text), 10, m_IDecpos, True)
                            Display.Lblpaid.Text = TransformN(Val(LblColtot.Text), 10, m_IDecpos, True)
                            Display.LblOffer.Text = TransformN(Val(LblOfferAmt.Text) + Val(Lbldis.Text), 10, m_IDecpos, True)

                        End If
                        TxtPc.Focus()
                    End If
            End Select
            ' Enter moves to the next cell as Tab does. In column 8 it jumps to the TxtPc entry
            ' box instead.
            If e.KeyCode = Keys.Return Then
                If DgvItem.CurrentCell.ColumnIndex = 8 Then
                    TxtPc.Focus()
                Else
                    SendKeys.Send("{tab}")
                End If
            End If
            If e.KeyCode = Keys.F3 Then
                ' F3 in column 1 runs the product search. LblError carries the typed text in and
                ' the chosen code out, then is cleared.
                If DgvItem.CurrentCell.ColumnIndex = 1 Then
                    LblError.Text = RnullS(DgvItem(1, DgvItem.CurrentRow.Index).Value)
                    m_srchpromasBILL(LblError)
                    Dim objcol As DataGridView
                    DgvItem(1, DgvItem.CurrentRow.Index).Value = LblError.Text
                    LblError.Text = ""
                End If
                If DgvItem.CurrentCell.ColumnIndex = 16 Then
                    LblError.Text = RnullS(DgvItem(16, DgvItem.CurrentRow.Index).Value)
                    DgvItem(16, DgvItem.CurrentRow.Index).Value = LblError.Text
                    LblError.Text = ""

                End If
            End If
            Try
                If (e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Right) And (DgvItem.CurrentCell.ColumnIndex = 1 Or DgvItem.CurrentCell.ColumnIndex = 3) Then

                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' F3 with sSrchFlg "I" searches using the editing control's text and writes the result to
    ''' column 1 and back into the editor. Every F3 clears the flag.
    ''' </summary>
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "I" Then
                LblError.Text = sender.text
                m_srchpromasBILL(LblError)
                DgvItem(1, DgvItem.CurrentRow.Index).Value = LblError.Text
                sender.text = LblError.Text
                LblError.Text = ""
            End If
            sSrchFlg = ""
        End If
    End Sub

    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub
    ''' <summary>
    ''' Works out the collected total and the balance from DgvPay and the separate paid, return,
    ''' redeemed, voucher, credit and card amounts.
    ''' </summary>
    Private Sub Calc_PayTotal()
        Dim temp As Double
        Dim CashOnly As Double = 0
        Dim amt As Double
        Dim inz As Double
        Dim i As Integer
        Hd = ""
        PayTot = 0
        For i = 0 To DgvPay.Rows.Count - 1
            ' Rows with a blank payment type in column 0 are skipped.
            If Len(Trim(RnullS(DgvPay(0, i).Value))) = 0 Then
            Else
                Do
                    ' A multiplier of 0 in column 3 counts as 1. Column 4 is set to the multiplier
                    ' times column 2.
                    inz = IIf(rnull(DgvPay(3, i).Value) = 0, 1, rnull(DgvPay(3, i).Value))
                    amt = inz * rnull(DgvPay(2, i).Value)
                    PayTot = PayTot + amt
                    DgvPay(3, i).Value = TransformN(inz, 4, 0, True)
                    DgvPay(4, i).Value = TransformN(amt, 10, m_IDecpos, True)
                    ' Type "H" sets Hd to "Y". Cash ("C") rows are added up separately, so cash
                    ' alone can never exceed the bill.
                    If UCase(Trim(RnullS(DgvPay(0, i).Value))) = "C" Then CashOnly = CashOnly + amt
                    If UCase(Trim(RnullS(DgvPay(0, i).Value))) = "H" Then Hd = "Y"

                    ' If cash goes over the bill, this row is taken back out and zeroed, and the
                    ' loop runs once more with amount 0. For example, with a bill of 100 and cash
                    ' rows of 60 and 50, the 50 row becomes 0.
                    If CashOnly > Val(LblBillamt.Text) Then
                        CashOnly = CashOnly - amt
                        PayTot = PayTot - amt
                        DgvPay(2, i).Value = 0
                        DgvPay(4, i).Value = 0
                        LblBalancetopay.Text = TransformN(Val(LblBillamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text) + Val(LblDisvouamt.Text)), 12, m_IDecpos, True)
                    Else
                        LblBalancetopay.Text = TransformN(Val(LblBillamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text) + Val(LblDisvouamt.Text)), 12, m_IDecpos, True)
                        Exit Do
                    End If
                Loop
            End If
        Next
        ' The balance set inside the loop leaves out credit and card. These final lines include
        ' them, so the figures shown always contain all payment sources.
        LblColtot.Text = TransformN((PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text) + Val(LblDisvouamt.Text) + Val(TxtCreditAmt.Text) + Val(TxtCardpay.Text)), 12, m_IDecpos, True)
        LblBalancetopay.Text = TransformN(Val(LblBillamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text) + Val(LblDisvouamt.Text) + Val(TxtCreditAmt.Text) + Val(TxtCardpay.Text)), 12, m_IDecpos, True)
    End Sub

End Class
End Namespace
