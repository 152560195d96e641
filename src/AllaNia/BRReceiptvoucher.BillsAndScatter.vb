' Drives a receipt voucher form: a voucher number is picked, loaded with its ledger lines, and
' shown for editing, and one line's bills can be matched against the amount received. Focus on the
' voucher box clears the form through ClearAll and records the highest allowed number in LastVou.
' Validating that box loads RctData and SpDt, and scatter then copies them into the header fields
' and the KtFlex1 grid. Get_Bills fills RtcColDt for one line with the bills already adjusted on
' this voucher plus the outstanding bills, and shows them in ColGrid. Calc_Total and Calc_Coltotal
' keep the two totals current as rows are loaded or edited.
Imports System.ComponentModel
Namespace allaNia
Partial Public Class BRReceiptvoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the bill-adjustment panel for one ledger line. The line's serial number, account code,
    ''' account id and branch id are kept on Lblslno, LblCabank and TxtNar. Any error inside the
    ''' inner Try is shown in a message box.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try

            Dim Dt As New DataTable
            Dim key As Double
            Try

                Esc = False

                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid

                ClearColgrid()

                ' Empties the table that ColGrid is bound to, so bills from a line opened earlier
                ' do not stay in it.
                RtcColDt.Clear()

                'get present bill adjustment through payment voucher

                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)
                ' Bills already adjusted on this voucher and serial number come first; the OAC
                ' entry is skipped. Billamt is amount plus discount, so a row with hc_amt 900 and
                ' hc_dis 100 shows 1000, 900 and 100.
                For Each rw As DataRow In Pbilldt.Rows
                    If Trim(RnullS(rw!hc_bno)) = "OAC" Then Continue For
                    RtcColDt.Rows.Add(New Object() {RnullS(rw!hc_bno), Format(rw!hc_bdt, "dd/MM/yyyy"), rnull(rw!hc_amt) + rnull(rw!hc_dis), rnull(rw!hc_amt), rnull(rw!hc_dis), RnullS(rw!hc_BC), rnull(rw!hc_acid), rnull(rw!hc_brid)})
                Next

                ' Binding here lets the loop below find the already-adjusted bills through
                ' ColGrid.Rows.
                ColGrid.DataSource = RtcColDt

                'get outstanding bills
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)


                ' Outstanding bills are merged in. Amounts within 0.001 of zero are dropped, and a
                ' TTYP of 2 flips the sign, so an AMOUNT of 500 becomes -500.
                For Each rw1 As DataRow In Pbilldt.Rows


                    If Math.Abs(rnull(rw1!AMOUNT)) > 0.001 Then
                        key = rnull(rw1!AMOUNT)
                        If rnull(rw1!TTYP) = 2 Then key *= -1
                        If Math.Abs(key) > 0.001 Then
                            For Each rw2 As DataGridViewRow In ColGrid.Rows
                                ' A bill counts as already present when its trimmed number and its
                                ' date, formatted dd/MM/yyyy, both match. Its Billamt is then
                                ' replaced by the outstanding amount and the GoTo skips the add.
                                If Trim(RnullS(rw2.Cells("Billno").Value)) = Trim(RnullS(rw1!billno)) And Trim(RnullS(rw2.Cells("Billdt").Value)) = Format(rw1!bdate, "dd/MM/yyyy") Then
                                    rw2.Cells("Billamt").Value = key
                                    GoTo nextrw
                                End If
                            Next
                            ' An unmatched bill starts with zero adjustment and zero discount. It
                            ' carries the Acid and brid passed in, not values from the bill row.
                            RtcColDt.Rows.Add(New Object() {RnullS(rw1!billno), Format(rw1!bdate, "dd/MM/yyyy"), key, 0, 0, RnullS(rw1!le_bc), Acid, brid})
                        End If
                    End If
nextrw:
                Next


                ' The Boolean Sel column is added after the rows and defaults to False.
                ' Calc_Coltotal later sets it from each row's Adjamt.
                Dim ad As DataColumn
                ad = New DataColumn("Sel")
                ad.DataType = System.Type.GetType("System.Boolean")
                ad.DefaultValue = False
                RtcColDt.Columns.Add(ad)

                ' Rebinding makes the grid pick up the new Sel column.
                ColGrid.DataSource = RtcColDt


                ColGrid.EnableHeadersVisualStyles = False
                ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                ColGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                ' Bill number, date, amount and branch are read-only, so only Adjamt, Disamt and
                ' Sel can be edited. Acid and brid stay hidden.
                With ColGrid.Columns
                    .Item("Billno").Width = 100
                    .Item("Billno").HeaderText = "Bill No."
                    .Item("Billno").DisplayIndex = 0
                    .Item("Billno").ReadOnly = True
                    .Item("Billdt").Width = 100
                    .Item("Billdt").HeaderText = "Date"
                    .Item("Billdt").DisplayIndex = 1
                    .Item("Billdt").ReadOnly = True
                    .Item("Billamt").Width = 110
                    .Item("Billamt").HeaderText = "Amount"
                    .Item("Billamt").DisplayIndex = 2
                    .Item("Billamt").ReadOnly = True
                    .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    ' Str puts a leading space before a positive number, so LTrim is needed: with
                    ' two decimal places the format becomes "N2", not "N 2".
                    .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    .Item("Adjamt").Width = 110
                    .Item("Adjamt").HeaderText = "Adj.Amount"
                    .Item("Adjamt").DisplayIndex = 3

                    .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                    .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    .Item("Disamt").Width = 110
                    .Item("Disamt").HeaderText = "Discount"
                    .Item("Disamt").DisplayIndex = 4

                    .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                    .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    .Item("bc").Width = 100
                    .Item("bc").HeaderText = "Branch"
                    .Item("bc").DisplayIndex = 5
                    .Item("bc").ReadOnly = True

                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                End With
                ' The bill panel is shown while the main and save frames are disabled, so the
                ' voucher cannot be changed or saved during adjustment.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False

                Calc_Coltotal()
                ColGrid.Focus()
            Catch
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies the loaded voucher onto the form. Header fields are filled only when Editing is set,
    ''' but the ledger grid is always rebuilt from SpDt, so a new voucher gets an empty grid.
    ''' </summary>
    Public Sub scatter()
        Try
            If Editing Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))

                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                DtpChdt.Value = RctData.Lechdt

                ' The code and branch validation handlers run as if the user had left those
                ' fields, with Nothing passed as the event arguments.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)


                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If

                dtpdt.Value = RctData.Ledt

                ' A voucher dated outside the entry window stays visible but cannot be saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If

            End If
            ' ClearFlex leaves a header row and one blank row, so Rows - 1 is the first data row.
            ' Each record fills the last row and then adds a new one. For three records, rows 1 to
            ' 3 are filled, Rows ends at 5 and row 4 stays blank.
            ClearFlex()
            For Each dw As DataRow In SpDt.Rows
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, rnull(dw!le_sn))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(dw!le_cod))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(dw!ac_nm))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, RnullS(dw!le_bc))

                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 4, RnullS(dw!le_rn))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, TransformN(rnull(dw!le_amt), 12, m_IDecpos))

                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, RnullS(dw!le_rem))

                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, Rnulld(dw!le_cdt))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, RnullS(dw!le_flg))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, RnullS(dw!le_pc))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, RnullS(dw!pr_nm))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, RnullS(dw!ac_untyp))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, RnullS(dw!le_rc))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, rnull(dw!le_acid))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, rnull(dw!le_prid))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 15, rnull(dw!le_brid))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next

            ' Renumbers column 0 and refreshes LblTotal from the rows just written.
            Calc_Total()

            KtFlex1.Tag = ""
        Catch

            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Sums Adjamt over the bill rows and ticks Sel exactly where Adjamt is non-zero, so a Sel tick
    ''' the user sets by hand is overwritten. The balance is LblCol minus the new adjusted total,
    ''' both read back from label text with Val.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim amt As Double
            Dim i As Integer = 0
            Dim tot As Double = 0
            For Each rw As DataGridViewRow In ColGrid.Rows
                i += 1
                If rnull(rw.Cells("adjamt").Value) <> 0 Then
                    amt = rnull(rw.Cells("adjamt").Value)
                    tot += amt
                End If
                If rnull(rw.Cells("adjamt").Value) <> 0 Then rw.Cells("Sel").Value = True Else rw.Cells("Sel").Value = False
            Next
            LblAdj.Text = TransformN(tot, 13, m_IDecpos, True)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Resets KtFlex1 to 18 columns with one header row. Columns with zero width (7, 8 and 11 to
    ''' 17) stay hidden. Columns 9 and 10 show only when profit centres are on. FixedRows drops to 0
    ''' before Rows goes to 0 and returns to 1 only after Rows is 2, so the fixed-row count never
    ''' exceeds the row count.
    ''' </summary>
    Private Sub ClearFlex()
        With KtFlex1
            .CellFontSize = 10
            .FixedRows = 0
            .BackColorFixed = RGB(62, 122, 172)
            .Rows = 0
            .Clear()

            .Rows = 2
            .FixedRows = 1
            .Cols = 18


            .set_ColWidth(0, 500)
            .set_ColWidth(1, 1500)
            .set_ColWidth(2, 4000)
            .set_ColWidth(3, 1000)
            .set_ColWidth(4, 2200)
            .set_ColWidth(5, 1400)
            .set_ColWidth(6, 3500)
            .set_ColWidth(7, 0)
            .set_ColWidth(8, 0)
            If Not m_Sysc.Profitcentre Then
                .set_ColWidth(9, 0)
                .set_ColWidth(10, 0)
            Else
                .set_ColWidth(9, 800)
                .set_ColWidth(10, 2000)
            End If
            .set_ColWidth(11, 0)
            .set_ColWidth(12, 0)
            .set_ColWidth(13, 0)
            .set_ColWidth(14, 0)
            .set_ColWidth(15, 0)
            .set_ColWidth(16, 0)
            .set_ColWidth(17, 0)

            .set_TextMatrix(0, 0, "Sn")
            .set_TextMatrix(0, 1, "A/C Code")
            .set_TextMatrix(0, 2, "Description                 ")
            .set_TextMatrix(0, 3, "Branch")
            .set_TextMatrix(0, 4, "Ref.No.")
            .set_TextMatrix(0, 5, "Amount")
            .set_TextMatrix(0, 6, "Remark")
            .set_TextMatrix(0, 7, "Cl.Date")
            .set_TextMatrix(0, 8, "Flg")
            .set_TextMatrix(0, 9, "P.Centre")
            .set_TextMatrix(0, 10, "Name")
            .set_TextMatrix(0, 11, "untyp")
            .set_TextMatrix(0, 12, "rc")
            .set_TextMatrix(0, 13, "acid")
            .set_TextMatrix(0, 14, "prid")
            .set_TextMatrix(0, 15, "brid")
            .set_TextMatrix(0, 16, "cheqno")
            .set_TextMatrix(0, 17, "chedt")

            .set_ColAlignment(1, 1)
            .set_ColAlignment(2, 1)
            .set_ColAlignment(3, 1)
            .set_ColAlignment(4, 1)
            .set_ColAlignment(5, 0)
            .ValidChar = Valid_string
            ' Lists columns 0, 2 and 10: the serial number, the account description and the
            ' profit-centre name.
            .SkipCol = "00,02,10"
            .Refresh()
            .ColFormat(1, Flexsg.sgFormat.General, 15, 0)
            .ColFormat(3, Flexsg.sgFormat.General, 3, 0)
            .ColFormat(4, Flexsg.sgFormat.General, 25, 0)
            .ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
            .ColFormat(6, Flexsg.sgFormat.General, 100, 0)
            .ColFormat(9, Flexsg.sgFormat.General, 3, 0)

            ' On the freshly emptied grid this sets the total to zero and numbers the blank row 1.
            Calc_Total()
            .Row = 1
        End With
        KtFlex1.Tag = ""
    End Sub
    ''' <summary>
    ''' Adds column 5 for each data row whose account code in column 1 is not blank. A non-zero Len
    ''' counts as True. Every row, blank ones included, is numbered again in column 0. Rows with
    ''' codes holding 100 and 50, followed by the trailing blank row, give a total of 150 and
    ''' numbers 1, 2 and 3.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim amt As Double
            Dim i As Long
            Dim tot As Double = 0
            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) Then
                    amt = rnull(KtFlex1.get_TextMatrix(i, 5))
                    tot = tot + amt
                End If
                KtFlex1.set_TextMatrix(i, 0, i)
            Next
            LblTotal.Text = TransformN(tot, 12, m_IDecpos, True)
            KtFlex1.Tag = ""
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Prepares the form for a new voucher. Save follows the m_MRvRight right, the next voucher
    ''' number comes from the database, and the ledger rows and grid are emptied.
    ''' </summary>
    Public Sub ClearAll()
        Try
            CmdSave.Enabled = m_MRvRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            Txtvou.Text = RctDataFn.Get_MVou(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time the voucher box gets focus, the form is cleared and the next number becomes
    ''' LastVou, the highest number Txtvou_Validating will accept. A pending m_Gvouno is used once:
    ''' it becomes the voucher number, is reset to 0, and a TAB is sent so the number is validated
    ''' and loaded.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus

        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")

            End If
        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Moving to Exit or the header close button skips every check. A blank number or one above
    ''' LastVou keeps focus in the box, so only an existing voucher or the next new one can be
    ''' opened.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If

            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"

            RctDataFn.GetMRctVou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            ' An unknown number starts a new voucher with Editing off, so scatter leaves the
            ' header fields alone.
            If Not RctData.VouExists Then
                Editing = False

            Else
                ' When a branch code is set, a voucher from any other branch is refused.
                If Len(Trim(m_BranchCode)) Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' An m_Editvoucher of 0 lets existing vouchers be viewed but never saved.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else

                    CmdSave.Enabled = m_MRvRight
                End If

            End If

            scatter()
        Catch
            MsgBox(Err.Description)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' The date must lie inside both the accounting year and the entry window, otherwise focus
    ''' stays on the picker.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If

            ' With m_Backdays set, the allowed dates run from m_Backdays - 1 days before m_Date up
            ' to m_Date. For 3 back days and m_Date on the 10th, that is the 8th to the 10th.
            ' Formatting as yyyyMMdd makes the string comparison follow date order and ignore the
            ' time.
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' After each edit of an adjustment or discount cell, the adjusted total, the balance and the
    ''' Sel ticks are worked out again.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub


End Class
End Namespace
