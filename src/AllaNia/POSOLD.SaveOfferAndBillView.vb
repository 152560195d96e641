' Runs the till screen's button actions for a bill: editing and deleting lines, picking
' favourites, holding a bill to disk, taking cash payment and printing the receipt. Lines live in
' DgvItem, bound to a DataTable, and deleting a line or starting a payment runs CheckOffer before
' Calc_Total so offers and line discounts follow the current items. Payment runs from BtnPayCash
' to BtnCashOk, which saves through UpdateOFFERBill, deletes any held file named by Hfil, prints
' with View_Bill and then resets the screen. Hfil is shared state: BtnSave fills it when empty and
' ClearAll empties it. The customer display is mirrored only when m_Wsport is "F".
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Partial Public Class POSOLD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the cancel panel with both type lists on their first entry, and clears the lookup
    ''' fields and the stored user name and password, so nothing from an earlier lookup or login
    ''' remains when the panel opens.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        GrpCancel.Visible = True
        CmbCtype.SelectedIndex = 0
        CmbCtyp.SelectedIndex = 0
        TxtLno.Text = ""
        LblCancelAmt.Text = ""
        LblCancelBdate.Text = ""
        Billdata.BillExists = False
        txtPassword.Text = ""
        txtUserID.Text = ""
        Userdata.UsrName = ""
        Userdata.UsrPwd = ""

        CmbCtype.Focus()
    End Sub

    Private Sub BtnCashdraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashdraw.Click
        OpenCashDrawer()
        TxtPc.Focus()
    End Sub

    ''' <summary>
    ''' Prefills the copy panel with whatever Billdata.Billno holds, so it opens on the last bill
    ''' number known to the form.
    ''' </summary>
    Private Sub BtnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopy.Click
        GrpCopy.Visible = True
        TxtCno.Text = Billdata.Billno
        CmbCtyp.SelectedIndex = 0
        CmbCtype.SelectedIndex = 0
        LblCopyAmt.Text = ""
        LblCopydate.Text = ""
        Billdata.BillExists = False
        TxtCno.Focus()
    End Sub

  Private Sub BtnEditOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditOk.Click
    PanelEDIT.Visible = False
    PnlSub.Enabled = True
    ' The typed quantity is multiplied by column 9 before it is stored in column 3; typing 3 with
    ' 0.5 in column 9 stores 1.5. Currow must still be the row that opened the edit panel.
    DgvItem.Item(3, Currow).Value = Val(TxtEdQty.Text) * rnull(DgvItem.Item(9, Currow).Value)

    Calc_Total()
    ' The item name from column 2 is padded with dots and cut to 11 characters, so "Milk" shows as
    ' "Milk" plus seven dots, followed by column 8 at width 8 and the net total at width 10.
    PoleDisplay(Mid(RnullS(DgvItem.Item(2, Currow).Value) & StrDup(11, "."), 1, 11) & " " & TransformN(rnull(DgvItem.Item(8, Currow).Value), 8, m_IDecpos) & "Total....." & TransformN(Val(Lblnet.Text), 10, m_IDecpos), 0)

    TxtPc.Focus()

  End Sub

  ''' <summary>
  ''' The favourites buttons differ only in the number they pass to ClearFavflex.
  ''' </summary>
  Private Sub BtnFav1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFav1.Click
    ClearFavflex(1)
  End Sub

  Private Sub BtnFav2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFav2.Click
    ClearFavflex(2)
  End Sub

  Private Sub BtnFav5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFav5.Click
    ClearFavflex(5)
  End Sub

  ''' <summary>
  ''' Every favourites row with a count above zero in column 3 is added as a bill line, as if its
  ''' code in column 1 had been typed with that count as the quantity.
  ''' </summary>
  Private Sub BtnFavOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFavOk.Click
    PanelFav.Visible = False

    For i As Integer = 0 To DgvFav.Rows.Count - 1
      If rnull(DgvFav.Item(3, i).Value) > 0 Then
        TxtPc.Text = RnullS(DgvFav.Item(1, i).Value)

        ProDataFn.GetProMas(TxtPc.Text, ProData)
        LblPc.Text = ProData.CPM_NM
        Qty = rnull(DgvFav.Item(3, i).Value)
        ' These shared values are reset before each AddtoGrid call so that values left by an
        ' earlier entry do not apply to this row.
        Multirate = False
        Stid = 0
        Barcodedata.Barcodeexists = False
        ' The index passed is the current row count less one, and it moves on as each favourite is
        ' added.
        AddtoGrid(DgvItem.Rows.Count - 1)
      End If
    Next
    TxtPc.Focus()

  End Sub

  Private Sub BtnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLeft.Click
    ' Deleting is blocked while a line is open for editing, because Currow would then point at a
    ' row that no longer exists.
    If PanelEDIT.Visible Then Exit Sub

    ' DefaultButton2 makes No the default, so pressing Enter does not delete the line.
    If MsgBox("Delete " & RnullS(DgvItem.Item(2, DgvItem.CurrentRow.Index).Value), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

      ' The void is recorded with the item code from column 1 before the row is removed, because
      ' after Remove the row can no longer be read.
      BilldataFn.Addvoid(RnullS(DgvItem.Item(1, DgvItem.CurrentRow.Index).Value))
      DgvItem.Rows.Remove(DgvItem.CurrentRow)

      ' Offers are worked out again from the remaining lines before the totals, so an offer that
      ' depended on the deleted item stops applying.
      CheckOffer()
      Calc_Total()
      My.Forms.Display.ClearFlex()
      If m_Wsport = "F" Then
        For i As Integer = 0 To DgvItem.Rows.Count - 1
          My.Forms.Display.Addtogrid(i + 1, RnullS(DgvItem.Rows(i).Cells("PM_NM").Value), "", rnull(DgvItem.Rows(i).Cells("TRD_QTY").Value), rnull(DgvItem.Rows(i).Cells("TRD_TOT").Value), "")
        Next
        My.Forms.Display.LblNet.Text = Lblnet.Text
        ' Balance is net less collected; a net of 100 with 40 collected shows 60.
        My.Forms.Display.LblBalance.Text = TransformN(Val(Lblnet.Text) - Val(LblColtot.Text), 10, m_IDecpos)
        My.Forms.Display.Lblpaid.Text = TransformN(Val(LblColtot.Text), 10, m_IDecpos)
        ' The display's offer figure is the offer amount plus the discount label.
        My.Forms.Display.LblOffer.Text = TransformN(Val(LblOfferAmt.Text) + Val(Lbldis.Text), 10, m_IDecpos)
      End If

      TxtPc.Focus()
    Else
      TxtPc.Focus()
    End If
  End Sub

  Private Sub BtnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMinus.Click
    ' Val reads an empty box as 0, so pressing minus on an empty box gives -1.
    TxtEdQty.Text = Val(TxtEdQty.Text) - 1
  End Sub

    Private Sub BtnPayCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPayCash.Click

        ' A bill with a net of zero, including an empty bill, cannot be paid.
        If Val(Lblnet.Text) = 0 Then
            Exit Sub
        End If

        Panelpaybuttons.Enabled = False
        CheckOffer()
        Calc_Total()
        BtnPinelab.Visible = True
        PayTot = 0
        ClearPayFlex()
        LblColtot.Text = ""
        LblBalancetopay.Text = ""
        LblBillamt.Text = ""
        TxtCashPaid2.Text = " "
        TxtCashPaid.Text = ""
        TxtCreditAmt.Text = ""
        TxtCreditCode.Text = ""
        LblCreditcode.Text = ""
        LblBalancetopay2.Text = Lblnet.Text
        LblBillamt2.Text = Lblnet.Text
        ' With m_Counter "NO" the whole net is taken as cash and BtnCashOk runs at once;
        ' LblBalancetopay is left empty, Val reads it as 0, and so the tally check there passes.
        If m_Counter = "NO" Then
            TxtCashPaid.Text = Lblnet.Text
            LblColtot.Text = Lblnet.Text
            LblBalancetopay.Text = ""
            Me.BtnCashOk_Click(Me, e)
            Exit Sub
        End If

        PnlSub.Visible = False
        PnlSub2.Visible = True
        FraCashPayment.Visible = True
        TxtCashPaid2.Focus()
    End Sub

  Private Sub BtnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPlus.Click
    TxtEdQty.Text = Val(TxtEdQty.Text) + 1
  End Sub

  Private Sub BtnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRight.Click

    F8Pressed()
  End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Holds the bill: the item table goes into an XML file in the hold folder, which
        ' Recallselected reads back, and the screen is cleared for the next bill.
        If DgvItem.Rows.Count = 0 Then Exit Sub
        ' A copy is written because ClearAll clears SpDt and rebinds the grid right after, and the
        ' copy stays unaffected by that.
        Dim Hdt As DataTable = CType(DgvItem.DataSource, DataTable).Copy()
        ' DataTable.WriteXml needs a table name and throws if none is set.
        Hdt.TableName = "Table"
        ' CreateDirectory does nothing when the folder already exists.
        Directory.CreateDirectory(Application.StartupPath & "\hold")
        ' A bill recalled from the hold list is written back under its own file name.
        If Len(Trim(Hfil)) = 0 Then Hfil = Trim(m_DefaultBranch) & Format(Now, "ddMMyyHHmmss") & ".xml"
        Hdt.WriteXml(Application.StartupPath & "\hold\" & Hfil)
        ClearAll()
        ClearFlex()
        ClearItems()
        TxtPc.Focus()
    End Sub

  Private Sub Btnfav3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnfav3.Click
    ClearFavflex(3)
  End Sub

  Private Sub Btnfav4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnfav4.Click
    ClearFavflex(4)
  End Sub

    Private Sub CmdA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdA.Click
        ' The braces make SendKeys type the letter A into the control that has focus.
        SendKeys.Send("{A}")
    End Sub

    Private Sub CmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClear.Click

    End Sub

    Private Sub CmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdOk.Click

    End Sub

  Private Sub DgvFav_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvFav.CellClick
    ' Columns 4 and 5 act as plus and minus buttons for the count in column 3.
    If e.ColumnIndex = 4 Then
      DgvFav.Item(3, DgvFav.CurrentRow.Index).Value = rnull(DgvFav.Item(3, DgvFav.CurrentRow.Index).Value) + 1
    End If
    If e.ColumnIndex = 5 Then
      DgvFav.Item(3, DgvFav.CurrentRow.Index).Value = rnull(DgvFav.Item(3, DgvFav.CurrentRow.Index).Value) - 1
    End If

  End Sub

  Private Sub TxtEdQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEdQty.GotFocus
    ' Tbxt records which edit box last received focus.
    Tbxt = TxtEdQty

  End Sub

  Private Sub TxtEdRate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEdRate.GotFocus
    Tbxt = TxtEdRate

  End Sub

    ''' <summary>
    ''' Serialises the grid table to XML in Billdata.Orddet, lets GetBILLOFFER fill OfferDt2 with
    ''' matching offers for the branch, and turns each offer into a display row in OfferDt3 for
    ''' DgvOffer. Only fixed-amount offers add to Ofamt.
    ''' </summary>
    Private Function CheckOffer() As Boolean
        Dim I As Integer

        Dim SW As New System.IO.StringWriter
        Dim Dt As New DataTable
        Dim SW2 As New System.IO.StringWriter
        Ofamt = 0
        DgvItem.Refresh()
        ' OfferDt takes the grid's own table, not a copy, so renaming it below also renames the
        ' bound table.
        OfferDt = DgvItem.DataSource
        OfferDt.TableName = "Table"
        OfferDt.WriteXml(SW)
        Billdata.Orddet = SW.ToString
        OfferDt2.Clear()
        BilldataFn.GetBILLOFFER(OfferDt2, Billdata.Orddet, m_DefaultBranch)
        OfferDt3 = New DataTable
        OfferDt3.Clear()
        OfferDt3.Columns.Add(New DataColumn("Description", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("Qty", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("Amount", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_id", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("oe_pmcod", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_name", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_pmcod", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_amt", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_qty", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_dis", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_typ", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("oe_qty", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("oe_srt", GetType(String)))

        Dim Dr As DataRow
        For Each Dr In OfferDt2.Rows
            Dim RetnPmnm As String
            Dim Disc As String
            RetnPmnm = ""
            Disc = ""
            ' These locals hide the form's Qty, so working out offers does not change the quantity
            ' AddtoGrid uses.
            Dim Qty As Double
            Dim Amt As Double
            Qty = 0
            Amt = 0
            ' Type 0 is a fixed-amount offer: its amount goes into Ofamt, and it is named after
            ' the first bill line whose code matches OE_PMCOD.
            If rnull(Dr("om_typ")) = 0 Then
                Disc = " Offer Amount"
                Qty = 0 : Amt = rnull(Dr("om_amt"))
                Ofamt = Ofamt + Amt
                For i = 0 To DgvItem.Rows.Count - 1
                    ' Len used as a condition is True for any non-zero length, so lines with a
                    ' blank code are skipped.
                    If Len(Trim(RnullS(DgvItem(1, i).Value))) Then
                        If Trim(RnullS(DgvItem(1, i).Value)) = Trim(RnullS(Dr("OE_PMCOD"))) Then
                            RetnPmnm = Trim(RnullS(DgvItem.Rows(i).Cells("PM_NM").Value)) & " " & Disc
                            Exit For
                        End If
                    End If
                Next
            ElseIf rnull(Dr("om_typ")) = 1 Then
                Disc = " Offer Discount"
                ' Type 1 is a percentage: oe_qty times oe_srt times om_dis over 100, so 2 at 50
                ' with 10 percent gives 10. There is no Exit For, so every matching line gets
                ' TRD_DIS.
                Qty = 0 : Amt = (rnull(Dr("oe_qty")) * rnull(Dr("oe_srt"))) * rnull(Dr("om_dis")) / 100
                For i = 0 To DgvItem.Rows.Count - 1
                    If Len(Trim(RnullS(DgvItem(1, i).Value))) Then
                        If Trim(RnullS(DgvItem(1, i).Value)) = Trim(RnullS(Dr("OE_PMCOD"))) Then
                            DgvItem.Rows(i).Cells("TRD_DIS").Value = rnull(Dr("om_dis"))
                            RetnPmnm = Trim(RnullS(DgvItem.Rows(i).Cells("PM_NM").Value)) & " " & Disc
                        End If
                    End If
                Next
            Else
                ' Any other type names a product given with the offer: its name and om_qty are
                ' shown at zero amount, and the description stays blank if the product is not
                ' found.
                ProDataFn.GetProMas(RnullS(Dr("om_pmcod")), ProData)
                If ProData.CPM_EXIST Then
                    RetnPmnm = ProData.CPM_NM : Qty = rnull(Dr("om_qty")) : Amt = 0
                End If
            End If

            ' Quantity is shown with 3 decimals and amount with m_IDecpos. The raw offer fields
            ' follow in hidden columns so the row keeps its source values.
            OfferDt3.Rows.Add(RetnPmnm, TransformN(Qty, 10, 3, True), _
                               TransformN(Amt, 12, m_IDecpos, True), _
                               rnull(Dr("om_id")), RnullS(Dr("oe_pmcod")), RnullS(Dr("om_name")), _
                               RnullS(Dr("om_pmcod")), rnull(Dr("om_amt")), rnull(Dr("om_qty")), _
                                                  rnull(Dr("om_dis")), rnull(Dr("om_typ")), _
                                                   rnull(Dr("oe_qty")), rnull(Dr("oe_srt")))
        Next
        DgvOffer.DataSource = OfferDt3
        DgvOffer.EnableHeadersVisualStyles = False
        DgvOffer.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSlateGray
        DgvOffer.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvOffer.ReadOnly = True
        With DgvOffer.Columns
            .Item("qty").Width = 60
            .Item("Amount").Width = 100
            .Item("Description").Width = 460
            .Item("OM_ID").Visible = False
            .Item("oe_pmcod").Visible = False
            .Item("om_name").Visible = False
            .Item("om_pmcod").Visible = False
            .Item("om_amt").Visible = False
            .Item("om_qty").Visible = False
            .Item("om_dis").Visible = False
            .Item("om_typ").Visible = False
            .Item("oe_qty").Visible = False
            .Item("oe_srt").Visible = False
        End With
    End Function

    Private Sub BtnCashOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCashOk.Click
        Dim msg As String = ""
        ' Only a positive remaining balance blocks the save; zero or a negative balance, as when
        ' change is due, goes ahead.
        If Val(LblBalancetopay.Text) > 0 Then
            MsgBox("Payment Not Tallying")
            TxtCashPaid.Focus()

        Else
            ' The customer name comes from LblCrcode when set, otherwise from a prompt; cancelling
            ' the prompt leaves it empty.
            Cunm = LblCrcode.Text
            If Len(Trim(Cunm)) = 0 Then
                Cunm = InputBox("Customer Name", "", "")
            End If
            TxtPc.Enabled = True
            If Setdata() Then
                BilldataFn.UpdateOFFERBill(Billdata, msg)
                AltCash.Visible = False
                ' A blank bill number after UpdateOFFERBill means the save failed, and msg holds the
                ' reason. The cash panel is already hidden by then.
                If Len(LTrim(RTrim(Billdata.Billno))) = 0 Then
                    MsgBox(msg)
                    Return
                End If
                If Not Len(Trim(Hfil)) = 0 Then
                    Try
                        ' Once saved, the held file is deleted so the bill leaves the hold folder;
                        ' a failure here, such as a file already gone, is ignored.
                        Kill(Application.StartupPath & "\hold\" & Hfil)
                    Catch ex As Exception

                    End Try

                End If
                View_Bill(Billdata.Billno, m_DefaultBranch, 1, "BILL", Hd)
                ClearAll()
                ClearFlex()
                ClearItems()
                TxtPc.Focus()


                ' Each half is padded with spaces and cut to 20 characters, filling the pole
                ' display's two lines.
                PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) & Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints HDRCT.rpt once, with the bill rows in the main report and the payments in its first
    ''' subreport. It has no On Error Resume Next, so any failure reaches the caller.
    ''' </summary>
    Private Sub View_HD(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String)
        Dim frmrep As New Rpt_Viewer
        Dim dt, dt1 As DataTable
        Dim cReportDocument As New ReportDocument
        dt = New DataTable
        dt1 = New DataTable
        dt = BilldataFn.RPT_BILL(Billno, Brcod, Typ)
        dt1 = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)

        cReportDocument.Load(Application.StartupPath & "\Reports\HDRCT.rpt")
        cReportDocument.SetDataSource(dt)
        cReportDocument.Subreports(0).SetDataSource(dt1)
        cReportDocument.SetParameterValue("cpy", Trim(Opt))
        ' One copy, not collated, pages 1 to 999.
        cReportDocument.PrintToPrinter(1, False, 1, 999)
    End Sub

    ''' <summary>
    ''' Sets Stid and Qty, shows stock only when Inv is 0, and adds the line at row R through
    ''' AddtoGrid; it returns True in every case.
    ''' </summary>
    Private Function QtyEdit(ByVal Id As Double, ByVal Iqty As Double, ByVal Inv As Integer, ByVal R As Integer) As Boolean
        Dim DT As New DataTable
        Stid = Id
        QtyEdit = True
        If Inv = 0 Then
            Showstock(1, Id)
        End If
        Qty = Iqty
        AddtoGrid(R)
    End Function

    Private Sub ClearAll()
        ' Emptying Hfil makes the next hold start a new file instead of overwriting the recalled
        ' one.
        Hfil = ""


        If m_Wsport = "F" Then
            Display.ClearFlex()
        End If
        Searchshown = False
        TxtMobile.Text = ""
        TxtCuname.Text = ""
        Ofamt = 0
        LblOfferAmt.Text = ""
        ChangedRate = 0
        TxtCreditAmt.Text = ""
        TxtCreditCode.Text = ""
        LblCreditcode.Text = ""
        TxtCardPaidHd.Text = ""
        TxtCreditAmtHd.Text = ""
        TxtCreditCodeHd.Text = ""
        LblCreditcodeHd.Text = ""
        Billtyp = 0
        DgvOffer.DataSource = Nothing
        DgvOffer.Refresh()
        ICardno = ""
        FraSr.Visible = False
        FraRedeem.Visible = False

        LblRtn.Text = ""
        Lblredeemed.Text = ""
        LblDisvouamt.Text = ""
        TxtDisvouno.Text = ""
        TxtCrno.Text = ""
        Cunm = ""
        TxtRedeem.Text = ""
        LblDnet.Text = ""
        LblTax.Text = ""
        LblColtot.Text = ""
        Lbldis.Text = ""
        Lblnet.Text = ""
        LblTot.Text = ""
        LblPoint.Text = ""
        TxtMob.Text = ""
        LblBalancetopay.Text = ""
        TxtCashPaid.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""

        ' Clear removes the rows but keeps the columns, so the rebound grid is empty yet ready for
        ' new lines.
        SpDt.Clear()
        DgvItem.DataSource = SpDt

    End Sub

    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        ' Any failing step, such as a missing report file or printer, is skipped silently;
        ' BtnCashOk has already saved the bill by then.
        On Error Resume Next
        Dim dt, dt1 As DataTable
        Dim cReportDocument As New ReportDocument
        dt = BilldataFn.RPT_BILL(Billno, Brcod, Typ)
        dt1 = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        cReportDocument.Load(Application.StartupPath & "\Reports\BILL1.RPT")
        cReportDocument.SetDataSource(dt)
        cReportDocument.Subreports(0).SetDataSource(dt1)
        cReportDocument.SetParameterValue("cpy", Trim(Opt))
        cReportDocument.SetParameterValue("HD", Trim(Hd))
        ' Sysc.TopMargin sets how many times the bill is printed, with 0 counting as 1.
        For I = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
            cReportDocument.PrintToPrinter(1, False, 1, 999)
        Next
    End Sub

    Private Sub ScatterItemdetails()

        ' Shows the product name that GetProMas last loaded into ProData.
        LblPc.Text = ProData.CPM_NM
    End Sub
End Class
End Namespace
