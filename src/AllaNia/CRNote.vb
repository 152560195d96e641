' Drives a voucher entry form with a header account that must be of type "1", a branch, a date, a
' grid of ledger lines with amounts, and an optional panel for matching the total against
' outstanding bills. Entering a voucher number either loads an existing voucher or starts the next
' new one through RctDataFn. scatter then rebuilds the line grid from SpDt and keeps one blank row
' at its end. Keyboard handlers steer Enter, Tab and F3 searches through the grid so a line is
' typed as code, then amount, then remark. Saving serialises the bound grid table to XML and
' passes it with the header fields to AddOCRVou, while the bill panel writes its adjustments
' separately through DelHashcol and AddHashcol when it closes.
Namespace allaNia
Public Class CRNote
    ''' <summary>
    ''' Index of the last column the Enter handling stops at, set by scatter: 4 when profit centres
    ''' are off and 7 when they are on. The Enter and CellEndEdit handlers send Home after it.
    ''' </summary>
    Dim LastCol As Integer
    ''' <summary>
    ''' Grid row whose amount CheckColtotal overwrites with the adjusted total when the bill
    ''' adjustments exceed the collection.
    ''' </summary>
    Dim Billrow As Integer
    Dim Crow As Integer
    Dim Ccol As Integer
    ''' <summary>
    ''' Set when Escape closes the bill panel, so ColGrid_LostFocus writes the adjustments back even
    ''' while ColGrid is still the active control; Get_Bills resets it on each opening.
    ''' </summary>
    Dim Esc As Boolean
    ''' <summary>
    ''' "A" while the code column is in edit, "P" for the profit centre column, empty otherwise. It
    ''' is set in EditingControlShowing and cleared by CellKeyDown after one F3 search.
    ''' </summary>
    Dim sSrchFlg As String
    ''' <summary>
    ''' True when the typed voucher number already exists. scatter then copies the saved header into
    ''' the controls, and BtnPrint uses it to tell an empty new voucher from one worth saving.
    ''' </summary>
    Dim Editing As Boolean
    Dim Acdata As New ClassAcmas
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim AcdataFn As New ClassAcmasFn
    Dim RctData As New ClassPRVou
    Dim RctDataFn As New ClassPRVouFn
    Dim Profitdata As New ClassPrmas
    Dim ProfitDataFn As New ClassPrmasFn
    ''' <summary>
    ''' Detail rows returned by GetOCRVou for the current voucher; scatter copies them into Acdt.
    ''' </summary>
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    ''' <summary>
    ''' Reused by both queries in Get_Bills, first for the saved adjustments and then for the
    ''' outstanding bills, so its contents after Get_Bills are those of the second query.
    ''' </summary>
    Dim Pbilldt As New DataTable
    ''' <summary>
    ''' Table behind ColGrid, one row per bill: number, date, amount, adjusted amount, discount and
    ''' the source voucher keys, plus the Sel checkbox column that Get_Bills adds.
    ''' </summary>
    Dim RtcColDt As New DataTable
   
    ''' <summary>
    ''' Table the line grid is bound to after scatter. Its last row is kept blank so there is always
    ''' a row to type into, and CellBeginEdit adds the next one.
    ''' </summary>
    Dim Acdt As New DataTable
    ''' <summary>
    ''' Next new voucher number as fetched by ClearAll. TxtVou_Validating refuses any number above
    ''' it.
    ''' </summary>
    Dim LastVou As Double
    ''' <summary>
    ''' Holds the grid's bound table while SaveData serialises it.
    ''' </summary>
    Dim M_VehRDt As New DataTable      ' vechileTable
    Private m_EditingRow As Integer
    Private m_EditCol As Integer
    Public Shared i As Integer
    ''' <summary>
    ''' F3 opens the account search filtered to ac_typ '1', the same type txtcode_Validating
    ''' demands, and returns the choice into txtcode.
    ''' </summary>
    Private Sub txtcode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtcode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchAcmas(txtcode, "ac_typ='1'")
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Validation is switched off before closing so a Validating handler that cancels, such as the
    ''' one on an empty code, cannot keep the form open.
    ''' </summary>
    Private Sub RctVou_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Enter acts as Tab on ordinary fields. Buttons and grids keep Enter for their own action, and
    ''' the grid's Enter movement is handled in DgvVehicle_KeyDown and CellEndEdit.
    ''' </summary>
    Private Sub RctVou_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then
                    Exit Sub
                End If
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Semicolons typed anywhere on the form are dropped by replacing the character with a null
    ''' char.
    ''' </summary>
    Private Sub RctVou_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    ''' <summary>
    ''' Accepts the header account only if it exists and its type is "1". On success the name goes
    ''' to LblCabank and the account's AcUntyp to LblCabank.Tag, which CmdAdjust tests for "SD"
    ''' before it opens the bill panel.
    ''' </summary>
    Private Sub txtcode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtcode.Validating
        Try
            Dim arr As Object

            ' An empty code never passes, so focus stays here until an account is entered.
            If Len(Trim(txtcode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' Moving to the date picker is let through without a lookup.
            If ActiveControl Is Dtpdt Then Exit Sub

            ' An autocomplete entry arrives as text with the code after a bar; only the piece
            ' after the first bar is kept, so "Cash|101" becomes "101".
            If InStr(txtcode.Text, "|") > 0 Then
                arr = Split(txtcode.Text, "|")
                txtcode.Text = arr(1)
            End If
          
            AcdataFn.GetAcmas(Trim(txtcode.Text), Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True
                Exit Sub
            End If
            If Not Acdata.Actyp = "1" Then 'Cash Or Bank Accounts
                e.Cancel = True
                Exit Sub
            End If
            LblCabank.Text = Acdata.Acnm
            LblCabank.Tag = Acdata.AcUntyp

        Catch
            ' Any lookup error also holds focus on the code.
            e.Cancel = True
        End Try
    End Sub

    Private Sub txtgroup_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The branch code must exist in the branch master, and its name is then shown in LblBc. Errors
    ''' from the lookup are swallowed, which leaves focus free to move.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Exit Sub
            Else
                LblBc.Text = Brdata.Brnm
               
            End If
        Catch

        End Try
    End Sub
  
    ''' <summary>
    ''' Serialises the grid's bound table, fills RctData from the header controls, then passes both
    ''' to AddOCRVou and returns its result. Exit Function on a blank code returns False, which both
    ''' callers treat as a failed save; exceptions are rethrown to the caller's handler.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim str As New System.IO.StringWriter
        Dim writer As New System.IO.StringWriter
        Try
            ' The table is renamed "Table" before WriteXml, so the XML element names do not depend
            ' on which table the grid happens to be bound to.
            M_VehRDt = DgvVehicle.DataSource
            M_VehRDt.TableName = "Table"
            M_VehRDt.WriteXml(str)

            If Len(Trim(txtcode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If
            ' The total is recomputed first so LeAmt matches the grid even if the last edit did
            ' not run Calc_Total.
            Call Calc_Total()
            RctData.Accod = Trim(txtcode.Text)
            RctData.LeAmt = Val(LblTotal.Text)


            ' RctData still holds what GetOCRVou loaded in TxtVou_Validating. editdata 1 updates
            ' that voucher. editdata 0 inserts a new one and sets the fields only a new voucher
            ' gets, with the voucher date also used as LeCldt.
            If RctData.VouExists Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(Dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
                RctData.Rc = ""
            End If
            RctData.Brcod = Trim(txtBc.Text)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(Dtpdt.Value, "yyyy-MM-dd")
            RctData.Remark = Trim(txtRem.Text)
            RctData.LeChn = Trim(TxtChn.Text)
            RctData.Lern = Trim(TxtDrNo.Text)
            RctData.Leopc = Trim(RnullS(DgvVehicle.Item(1, 0).Value))
            RctData.Vouno = Val(TxtVou.Text)
            ' Det carries the XML written above, and the same text is also passed as the second
            ' argument.
            RctData.Det = str.ToString


            Return RctDataFn.AddOCRVou(RctData, RctData.Det, Me.DbService1)


        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Checks the code, the branch and the back-dated range, then saves. After a save the form is
    ''' cleared and focus returns to the voucher number, whose GotFocus clears again and fetches the
    ''' next number.
    ''' </summary>
    Private Sub CmdSave_Click_1(sender As System.Object, e As System.EventArgs) Handles CmdSave.Click
        Try

            If Len(Trim(txtcode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If
            If Len(Trim(txtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' With m_Backdays = 3 and m_Date on day 10, the lower bound is m_Date minus 2 days, so
            ' days 8 to 10 are accepted. yyyyMMdd strings compare in date order, so a string
            ' comparison is enough, and zero disables the check.
            If m_Backdays <> 0 Then
                If Format(Dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, CDbl((m_Backdays - 1) * -1), m_Date), "yyyyMMdd") Or Format(Dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
           
            If Not SaveData() Then Exit Sub
            Call ClearAll()
            TxtVou.Focus()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Copies a loaded voucher's header into the controls when Editing, then rebuilds Acdt from
    ''' SpDt and lays out the line grid. Column positions matter because other handlers address the
    ''' grid by index: 1 code, 2 name, 3 amount, 7 profit centre, 8 its name, 9 the account's
    ''' AcUntyp.
    ''' </summary>
    Public Sub scatter()
        Try
            If Editing Then
                txtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtDrNo.Text = Trim(RnullS(RctData.Lern))
                txtRem.Text = RctData.Remark
                TxtChn.Text = RctData.LeChn
                txtcode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                ' The account is read again so LblCabank.Tag holds its AcUntyp, which CmdAdjust
                ' tests.
                AcdataFn.GetAcmas(txtcode.Text, Acdata, DbService1)
                LblCabank.Tag = Acdata.AcUntyp
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    txtBc.Visible = True
                End If

                Dtpdt.Value = RctData.Ledt
            End If

            ' Every column is a string, so amounts are stored already formatted by TransformN;
            ' Calc_Total and SaveData read these strings back.
            Acdt = New DataTable
            Acdt.Clear()
            Acdt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            Acdt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_amt", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_cdt", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            Acdt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            Acdt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            Acdt.Columns.Add(New DataColumn("le_rc", GetType(String)))

            ' le_cdt is copied as it stands, and the other columns pass through RnullS or rnull.
            For Each dr As DataRow In SpDt.Rows
                Acdt.Rows.Add(rnull(dr.Item("le_sn")), RnullS(dr.Item("le_cod")), RnullS(dr.Item("ac_nm")), TransformN(rnull(dr.Item("le_amt")), 12, m_IDecpos, True),
                 RnullS(dr.Item("le_rem")), dr.Item("le_cdt"), RnullS(dr.Item("le_flg")), RnullS(dr.Item("le_pc")), RnullS(dr.Item("pr_nm")),
                   RnullS(dr.Item("ac_untyp")), RnullS(dr.Item("le_rc")))
            Next
            ' Under Mono the grid's own new row loses the first line typed into it (entering it adds a blank
            ' row and moves the cursor down), so the table keeps a blank last row instead.
            Acdt.Rows.Add() : Acdt.DefaultView.AllowNew = False

            DgvVehicle.DataSource = Acdt
            DgvVehicle.EnableHeadersVisualStyles = False
            DgvVehicle.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvVehicle.ColumnHeadersDefaultCellStyle.ForeColor = Color.White


            ' SortMode False keeps rows in entry order, so the serial numbers Calc_Total writes
            ' stay in sequence.
            With DgvVehicle.Columns
                .Item("le_sn").Width = 30
                .Item("le_sn").HeaderText = "Sn"
                .Item("le_sn").DisplayIndex = 0
                .Item("le_sn").ReadOnly = True
                .Item("le_sn").SortMode = False
                ' Typed codes are capped at 15 characters. The column is widened to 500 only while
                ' editing, in EditingControlShowing, and set back to 100 in CellValidating.
                CType(DgvVehicle.Columns("le_cod"), DataGridViewTextBoxColumn).MaxInputLength = 15
                .Item("le_cod").Width = 100
                .Item("le_cod").HeaderText = "Code"
                .Item("le_cod").DisplayIndex = 1
                .Item("le_cod").SortMode = False


                .Item("ac_nm").Width = 200
                .Item("ac_nm").HeaderText = "Description"
                .Item("ac_nm").ReadOnly = True
                .Item("ac_nm").DisplayIndex = 2
                .Item("ac_nm").SortMode = False

                .Item("le_amt").Width = 100
                .Item("le_amt").HeaderText = "Dr.Amount"
                .Item("le_amt").DisplayIndex = 3
                .Item("le_amt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("le_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The format string is "N" plus the decimal places, for example N2 for m_IDecpos =
                ' 2; Str adds a leading space, which LTrim removes.
                .Item("le_amt").DefaultCellStyle.Format = "N" + (Microsoft.VisualBasic.LTrim(Str(m_IDecpos)))
                .Item("le_amt").SortMode = False

                CType(DgvVehicle.Columns("le_rem"), DataGridViewTextBoxColumn).MaxInputLength = 100
                .Item("le_rem").Width = 250
                .Item("le_rem").HeaderText = "Remark"
                .Item("le_rem").DisplayIndex = 4
                .Item("le_rem").SortMode = False

                .Item("le_cdt").Width = 70
                .Item("le_cdt").HeaderText = "Cl.Date"
                .Item("le_cdt").DisplayIndex = 5
                .Item("le_cdt").Visible = False

                .Item("le_flg").Width = 10
                .Item("le_flg").HeaderText = "Flg"
                .Item("le_flg").DisplayIndex = 6
                .Item("le_flg").Visible = False

                .Item("le_pc").Width = 40
                .Item("le_pc").HeaderText = "PC"
                .Item("le_pc").DisplayIndex = 7

                CType(DgvVehicle.Columns("le_pc"), DataGridViewTextBoxColumn).MaxInputLength = 3

                ' LastCol becomes the remark column (4) when profit centres are off, and the
                ' profit centre code column (7) when they are on.
                If Not m_Sysc.Profitcentre Then
                    .Item("le_pc").Visible = False
                    .Item("ac_nm").Width = 350
                    LastCol = 4
                Else
                    LblTotal.Left = 345
                    lblseqno.Left = 280
                    LastCol = 7  'Is pc Visible
                End If
                .Item("le_pc").SortMode = False


                .Item("pr_nm").Width = 125
                .Item("pr_nm").HeaderText = "Profit Centre"
                .Item("pr_nm").DisplayIndex = 8
                .Item("pr_nm").ReadOnly = True
                If Not m_Sysc.Profitcentre Then .Item("pr_nm").Visible = False
                .Item("pr_nm").SortMode = False

                .Item("ac_untyp").Width = 40
                .Item("ac_untyp").HeaderText = "Untyp"
                .Item("ac_untyp").DisplayIndex = 9
                .Item("ac_untyp").Visible = False

                .Item("le_rc").DisplayIndex = 10
                .Item("le_rc").Visible = False

            End With
            ' Runs once so the serial numbers and the total match the freshly loaded rows.
            Call Calc_Total()
            DgvVehicle.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers every row from 1 and sums le_amt over the rows with a non-blank code, so an amount
    ''' typed on a row without a code is ignored. Example: codes A=100, blank=50 and B=25 give a
    ''' total of 125 and serials 1, 2, 3. The result goes into LblTotal, which SaveData and
    ''' CmdAdjust read back.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim rowindex As Integer = 0, tot_amt As Double = 0, amt As Double

            For Each Row As DataGridViewRow In DgvVehicle.Rows
                rowindex = rowindex + 1

                If Len(Trim(RnullS(Row.Cells("le_cod").Value))) <> 0 Then
                    amt = rnull(Row.Cells("le_amt").Value)
                    tot_amt = tot_amt + amt
                End If
                Row.Cells("le_sn").Value = rowindex

            Next

            LblTotal.Text = TransformN(tot_amt, 12, m_IDecpos, True)
            DgvVehicle.Tag = ""

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets the narration fields and fetches the next voucher number into TxtVou; the header
    ''' account, branch and date are kept. The grid is rebound to the emptied SpDt, so scatter must
    ''' run before lines are entered again.
    ''' </summary>
    Public Sub ClearAll()
        Try
            TxtNar.Text = ""
            txtRem.Text = ""
            TxtDrNo.Text = ""
            TxtChn.Text = ""
            TxtVou.Text = RctDataFn.Get_OCRVou(DbService1)

            SpDt.Clear()
            DgvVehicle.DataSource = SpDt
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Gives RtcColDt a fresh schema for the bill panel. The Sel column is not part of it;
    ''' Get_Bills adds that column after the rows are filled.
    ''' </summary>
    Private Sub ClearColgrid()
        Try

            RtcColDt = New DataTable
            RtcColDt.Clear()
            RtcColDt.Columns.Add(New DataColumn("Billno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billdt", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Adjamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Disamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Avno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Avtyp", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Asn", GetType(Double)))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Builds the bill panel for one line and holds the user in it by disabling the main and save
    ''' frames. Rows come from two queries, the saved adjustments for this voucher and serial and
    ''' then the outstanding bills for the account and branch, merged on bill number and date.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String)

        Dim ColDt As New DataTable
        Try
            Dim Aamt As Double
            ' Esc is cleared so this opening is written back only after its own Escape or loss of
            ' focus.
            Esc = False
            ColGrid.Tag = ""
            ' The serial and code are parked on Lblslno so ColGrid_LostFocus can pass them to
            ' Fill_BillBack.
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            RtcColDt.Clear()
            Call ClearColgrid()
            RctDataFn.GetHashcolgrid(Val(TxtVou.Text), Slno, "OC", Pbilldt, DbService1)
            For Each dr As DataRow In Pbilldt.Rows
                ' A saved adjustment starts with both amount and adjusted amount equal to the
                ' saved hc_amt; rows with bill number "OAC" are left out.
                If Trim(RnullS(dr.Item("hc_bno"))) <> "OAC" Then
                    RtcColDt.Rows.Add(RnullS(dr.Item("hc_bno")), Format(dr.Item("hc_bdt"), "dd/MM/yyyy"), rnull(dr.Item("hc_amt")), rnull(dr.Item("hc_amt")),
                                      rnull(dr.Item("hc_dis")), rnull(dr.Item("hc_avn")), RnullS(dr.Item("hc_avtyp")), rnull(dr.Item("hc_asn")))
                End If
            Next
            ColGrid.DataSource = RtcColDt

            RctDataFn.GetOCRPbillshow(Val(TxtVou.Text), Code, Bc, "OC", Pbilldt, DbService1)
            For Each dr As DataRow In Pbilldt.Rows
                ' Outstanding amounts below 0.001 are skipped, and TTYP 2 flips the sign. A bill
                ' already listed from the saved adjustments gets the outstanding amount added to
                ' its Billamt, so 40 saved and 60 outstanding show as 100 with 40 adjusted; a new
                ' bill is added with 0 adjusted.
                If Math.Abs(rnull(dr.Item("AMOUNT"))) > 0.001 Then
                    Aamt = rnull(dr.Item("AMOUNT"))
                    If rnull(dr.Item("TTYP")) = 2 Then Aamt *= -1
                    If Math.Abs(Aamt) > 0.001 Then
                        For Each row1 As DataGridViewRow In ColGrid.Rows
                            ' Bill dates are compared as dd/MM/yyyy text, the same format used
                            ' when the rows are added.
                            If Trim(RnullS(row1.Cells("Billno").Value)) = Trim(RnullS(dr.Item("billno"))) And Trim(RnullS(row1.Cells("Billdt").Value)) = Format(dr.Item("bdate"), "dd/MM/yyyy") Then
                                row1.Cells("Billamt").Value = rnull(row1.Cells("Billamt").Value) + Aamt
                                ' The GoTo skips the Add below once a matching row has been
                                ' updated.
                                GoTo Nextrec
                            End If
                        Next
                        RtcColDt.Rows.Add(RnullS(dr.Item("billno")), Format(dr.Item("bdate"), "dd/MM/yyyy"), Aamt, 0, 0, RnullS(dr.Item("le_vn")), RnullS(dr.Item("vtyp")), rnull(dr.Item("le_sn")))
                    End If
                End If
Nextrec:
            Next

            ' Sel is added after filling, which makes it column index 8, the index that
            ' ColGrid_CellMouseClick and ColGrid_KeyDown test; binding again below shows the new
            ' column.
            Dim CreditCell As New DataColumn("Sel")
            CreditCell.DataType = Type.GetType("System.Boolean")
            CreditCell.DefaultValue = False
            RtcColDt.Columns.Add(CreditCell)

            ColGrid.DataSource = RtcColDt
            ColGrid.EnableHeadersVisualStyles = False
            ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
            ColGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

            With ColGrid.Columns

                .Item("Billno").Width = 100
                .Item("Billno").HeaderText = "Bill No."
                .Item("Billno").DisplayIndex = 0
                .Item("Billno").ReadOnly = True

                .Item("Billdt").Width = 100
                .Item("Billdt").HeaderText = "Date"
                .Item("Billdt").DisplayIndex = 1
                .Item("Billdt").ReadOnly = True

                .Item("Billamt").Width = 100
                .Item("Billamt").HeaderText = "Amount"
                .Item("Billamt").DisplayIndex = 2
                .Item("Billamt").ReadOnly = True
                .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Billamt").DefaultCellStyle.Format = "N" + (Microsoft.VisualBasic.LTrim(Str(m_IDecpos)))

                .Item("Adjamt").Width = 100
                .Item("Adjamt").HeaderText = "Adj.Amount"
                .Item("Adjamt").DisplayIndex = 3
                .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Adjamt").DefaultCellStyle.Format = "N" + (Microsoft.VisualBasic.LTrim(Str(m_IDecpos)))

                .Item("Disamt").Width = 100
                .Item("Disamt").HeaderText = "Discount"
                .Item("Disamt").DisplayIndex = 4
                .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("Disamt").DefaultCellStyle.Format = "N" + (Microsoft.VisualBasic.LTrim(Str(m_IDecpos)))
                .Item("Disamt").Visible = False

                .Item("Avno").Visible = False
                .Item("Avtyp").Visible = False
                .Item("Asn").Visible = False
                .Item("sel").Width = 50

            End With
            ' The main and save frames stay disabled until the panel closes through Escape or loss
            ' of focus.
            FraCol.Visible = True
            Framain.Enabled = False
            FraSave.Enabled = False
            Call Calc_Coltotal()
            ColGrid.Focus()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Sums the adjusted amounts, ticks Sel on exactly the rows with a non-zero adjustment and
    ''' shows the balance left of the collection. Example: LblCol 500 with adjustments of 200 and
    ''' 150 gives LblAdj 350 and LblBal 150. A negative balance means more was adjusted than
    ''' collected, and CheckColtotal handles that case.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim rowindex As Integer = 0, tot_amt As Double = 0, amt As Double

            For Each Row As DataGridViewRow In ColGrid.Rows
                rowindex = rowindex + 1

                If rnull(Row.Cells("adjamt").Value) <> 0 Then
                    amt = rnull(Row.Cells("adjamt").Value)
                    tot_amt = tot_amt + amt
                End If

                ' Sel follows Adjamt here, so a handler that changes Adjamt only needs to call
                ' this method to update the ticks.
                If rnull(Row.Cells("adjamt").Value) <> 0 Then
                    Row.Cells("Sel").Value = True
                Else
                    Row.Cells("Sel").Value = False
                End If
                
            Next

            LblAdj.Text = TransformN(tot_amt, 13, m_IDecpos, True)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True)
        Catch
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the user's save right and the service URL, then sets up the branch. With branch
    ''' accounting the branch fields are shown and locked to the user's branch when one is set;
    ''' otherwise the default branch is filled in.
    ''' </summary>
    Private Sub RctVou_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try


            CmdSave.Enabled = m_OcrRight
            DbService1.Url = m_URL
            LblBc.Text = ""
            txtcode.Text = ""
            LblCabank.Text = ""
            FraCol.BringToFront()
            If m_Sysc.BranchAccounting Then 'user branch
                LblBc.Visible = True
                txtBc.Visible = True
                lblbr.Visible = True
                If Len(Trim(m_BranchCode)) <> 0 Then 'user branch
                    txtBc.ReadOnly = True
                    txtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    txtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
            Else 'HO
                txtBc.Text = m_DefaultBranch
            End If
            ' Account codes autocomplete from DataCollection, the same source given to the grid's
            ' code editor.
            txtcode.AutoCompleteMode = AutoCompleteMode.Suggest
            txtcode.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtcode.AutoCompleteCustomSource = DataCollection

            ' RtcColDt gets its schema before any bill panel is opened.
            Call ClearColgrid()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Each time the voucher number is entered, the form is cleared and TxtVou receives the next
    ''' new number, which is remembered in LastVou. A pending m_Gvouno replaces that number once and
    ''' is then set to 0, and the Tab leaves the box so Validating loads it.
    ''' </summary>
    Private Sub TxtVou_GotFocus(sender As System.Object, e As System.EventArgs) Handles TxtVou.GotFocus
        Try
            Call ClearAll()
      
            ' A next number of zero is shown as 1.
            If Val(TxtVou.Text) = 0 Then TxtVou.Text = 1
            LastVou = Val(TxtVou.Text)
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                TxtVou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Loads the typed voucher into RctData and SpDt, sets Editing, and then lets scatter show the
    ''' result. Numbers above LastVou are refused: with LastVou 25, typing 30 holds focus, 25 starts
    ''' a new voucher and 12 opens an existing one.
    ''' </summary>
    Private Sub TxtVou_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtVou.Validating
        Try
            ' Leaving for the exit button skips loading so the form can close.
            If Me.ActiveControl?.Name = "cmdExit" Then Exit Sub
            If Len(Trim(TxtVou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(TxtVou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(TxtVou.Text) = 0 Then TxtVou.Text = "1"
            RctDataFn.GetOCRVou(Val(TxtVou.Text), RctData, SpDt, DbService1)
            If Not RctData.VouExists Then
                Editing = False
            Else
                ' A user tied to a branch cannot open another branch's voucher.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
            End If
            Call scatter()
        Catch
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' The date must lie within the accounting year and, when m_Backdays is set, within the same
    ''' back-dated window that CmdSave checks.
    ''' </summary>
    Private Sub Dtpdt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Dtpdt.Validating
        Try
            If Dtpdt.Value < m_Sysc.AcStartDate Or Dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                If Format(Dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, CDbl((m_Backdays - 1) * -1), m_Date), "yyyyMMdd") Or Format(Dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

  
    Private Sub DgvVehicle_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.CellEndEdit
        ' With On Error Resume Next a failing statement is skipped and the rest of the handler
        ' still runs, so the navigation below happens even if formatting fails.
        On Error Resume Next
        ' The commit writes the typed text back: a code picked with its name ("name|code") keeps
        ' only the code, as CellValidating checked it.
        If e.ColumnIndex = 1 AndAlso InStr(RnullS(DgvVehicle.Item(1, e.RowIndex).Value), "|") > 0 Then DgvVehicle.Item(1, e.RowIndex).Value = Split(RnullS(DgvVehicle.Item(1, e.RowIndex).Value), "|")(1)
        ' Amounts typed in column 3 are rewritten through TransformN with m_IDecpos decimals
        ' before the total is taken.
        If DgvVehicle.CurrentCell.ColumnIndex = 3 Then DgvVehicle.Item(3, e.RowIndex).Value = TransformN(rnull(DgvVehicle.Item(3, e.RowIndex).Value), 12, m_IDecpos, True)
        ' The total follows each line as it is entered: Mono's grid raises no RowValidating.
        Call Calc_Total()
        ' Enter commits the edit and moves down. Tab followed by Up therefore moves one cell right
        ' on the same row. After a code the line's amount is next: the Enter that commits a code
        ' picked from the search does not move down, so the amount cell is made current once the
        ' Enter is done.
        If e.ColumnIndex >= 2 And e.ColumnIndex < LastCol Then
            SendKeys.Send("{TAB}")
            SendKeys.Send("{UP}")
        ElseIf e.ColumnIndex = LastCol Then
            SendKeys.Send("{home}")
        ElseIf e.ColumnIndex = 1 Then
            ' A lone "." goes to the narration instead (TxtNar.Focus() in CellValidating does not take under Mono).
            BeginInvoke(New MethodInvoker(Sub()
                                              ' The delayed check runs after the key has been
                                              ' handled, and stops if focus has left the grid or
                                              ' the row no longer exists.
                                              If ActiveControl IsNot DgvVehicle OrElse e.RowIndex >= DgvVehicle.RowCount Then Exit Sub
                                              If Trim(RnullS(DgvVehicle.Item(1, e.RowIndex).Value)) = "." Then TxtNar.Focus() Else DgvVehicle.CurrentCell = DgvVehicle.Item(3, e.RowIndex)
                                          End Sub))
        End If
    End Sub

    ''' <summary>Typing into the blank last row gives the grid the next blank row, which Enter moves down to.</summary>
    Private Sub DgvVehicle_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvVehicle.CellBeginEdit
        If e.RowIndex = Acdt.Rows.Count - 1 Then Acdt.Rows.Add()
    End Sub

    ''' <summary>
    ''' Read-only cells such as the serial, the name and the profit centre name are passed over with
    ''' a Tab, unless the last key was Left. DgvVehicle_KeyDown flags that key in TxtVou.Tag, so
    ''' moving left does not bounce back to the right, and the flag is cleared on every cell entry.
    ''' </summary>
    Private Sub DgvVehicle_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.CellEnter
        Try
            If DgvVehicle.CurrentCell.ReadOnly = True Then
                If TxtVou.Tag <> "Y" Then SendKeys.Send("{Tab}")
            End If
            TxtVou.Tag = ""

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the message left by CellValidating or DataError when the cell is left.
    ''' </summary>
    Private Sub DgvVehicle_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.CellLeave
        Try
            ErrMsg.SetError(LblError, "")
            LblError.Text = ""
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Checks a typed code or profit centre before the grid accepts it. An unknown value opens the
    ''' matching search, with LblError carrying the text in and the choice back out. The choice is
    ''' written into the cell and Enter is sent to commit it, while this validation is cancelled so
    ''' the cell stays in edit.
    ''' </summary>
    Private Sub DgvVehicle_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvVehicle.CellValidating
        Try
            ' The grid takes the focus from its editor before the editor is removed: Mono would hand it
            ' to the voucher number on the way back, whose Validating reloads the note under the edit.
            If ActiveControl Is DgvVehicle.EditingControl AndAlso ActiveControl IsNot Nothing Then DgvVehicle.Focus()
            Dim Acode As String
            Dim arr As Object
            LblError.Text = ""

            ' Column 5 is the hidden le_cdt, and a non-zero value there on a line without a code
            ' is refused.
            If e.ColumnIndex = 5 Then
                If Len(Trim(RnullS(DgvVehicle.Item(1, e.RowIndex).Value))) = 0 And rnull(e.FormattedValue) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 7 Then
                ' A blank profit centre is allowed.
                If Len(Trim(e.FormattedValue)) = 0 Then Exit Sub
                ProfitDataFn.Get_Profit(Trim(RnullS(e.FormattedValue)), Profitdata, DbService1)
                If Not Profitdata.PrExists Then
                    If Len(Trim(e.FormattedValue)) <> 0 Then
                        LblError.Text = e.FormattedValue
                        m_SrchPROFIT(LblError)
                        DgvVehicle.Item(7, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                        DgvVehicle.RefreshEdit()
                        If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                        LblError.Text = ""
                    End If
                    e.Cancel = True
                    Exit Sub
                Else
                    ErrMsg.Clear()
                    ' A profit centre that is found puts its name into column 8.
                    DgvVehicle.Item(8, e.RowIndex).Value = Profitdata.Prnm
                End If
                Exit Sub
            End If

            If e.ColumnIndex = 1 Then 'Code
                ' The code column was widened to 500 for editing and is narrowed back here.
                DgvVehicle.Columns.Item("le_cod").Width = 100
                'If user is not leaving from Ledger Name control
                If ActiveControl Is Me.Dtpdt Then Exit Sub
                Acode = RnullS(e.FormattedValue)
                If InStr(Acode, "|") > 0 Then
                    arr = Split(Acode, "|")
                    Acode = arr(1)
                End If
              
                If Trim(Acode) = "." Then
                    Me.TxtNar.Focus()
                    Exit Sub
                End If

                If Len(Trim(Acode)) = 0 Then ' Record No Is Deleted
                    Exit Sub
                End If
                ' A line cannot post to the header account itself.
                If Trim(Acode) = Trim(txtcode.Text) Then
                    LblError.Text = "Duplicate Code"
                    e.Cancel = True
                    Exit Sub
                End If
                AcdataFn.GetAcmas(RnullS(Acode), Acdata, DbService1)
                If Not Acdata.AcExists Then 'Incorrect Account Code
                    If Len(Trim(Acode)) <> 0 Then
                        LblError.Text = Acode
                        m_SrchAcmas(LblError, "")
                        DgvVehicle.Item(1, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                        DgvVehicle.RefreshEdit()
                        If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                        LblError.Text = ""
                    End If
                    e.Cancel = True
                    Exit Sub
                Else
                    ErrMsg.Clear()
                    ' On success the cell keeps only the code part, and the account name and
                    ' AcUntyp go to columns 2 and 9.
                    DgvVehicle.Item(1, e.RowIndex).Value = Acode
                    DgvVehicle.Item(2, e.RowIndex).Value = Acdata.Acnm
                    DgvVehicle.Item(9, e.RowIndex).Value = Acdata.AcUntyp
                End If
            End If


        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Bad input for a bound column is refused with a message under LblError instead of the grid's
    ''' own error dialog.
    ''' </summary>
    Private Sub DgvVehicle_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvVehicle.DataError
        Try
            ErrMsg.SetError(LblError, "")
            LblError.Text = ""
            ErrMsg.SetError(LblError, "Invalid Data Entered")
            LblError.Text = "Invalid Data Entered"
            e.Cancel = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the total in step wherever the grid does raise RowValidating; CellEndEdit covers the
    ''' case where it does not.
    ''' </summary>
    Private Sub DgvVehicle_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvVehicle.RowValidating
        Call Calc_Total()
    End Sub

    ''' <summary>
    ''' Handles keys at grid level. Left sets the flag that CellEnter reads, F3 opens the search for
    ''' the current code or profit centre cell, and Enter moves the cursor the same way CellEndEdit
    ''' does. The Up sent after Tab or Right undoes the grid's own move down, but only when a row
    ''' below exists.
    ''' </summary>
    Private Sub DgvVehicle_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvVehicle.KeyDown

        If e.KeyCode = Keys.Escape Then Exit Sub
        Try
            If DgvVehicle.CurrentCell.ColumnIndex = 1 Then

                If e.KeyCode = Keys.Escape Then
                    Exit Sub
                End If
            End If

            If e.KeyCode = Keys.Left Then
                TxtVou.Tag = "Y"
            End If

            If e.KeyCode = Keys.F3 Then
                If DgvVehicle.CurrentCell.ColumnIndex = 1 Then
                    LblError.Text = RnullS((DgvVehicle.Item(1, DgvVehicle.CurrentRow.Index).Value))
                    m_SrchAcmas(LblError, "")
                    DgvVehicle.Item(1, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                ElseIf DgvVehicle.CurrentCell.ColumnIndex = 7 Then
                    LblError.Text = RnullS((DgvVehicle.Item(7, DgvVehicle.CurrentRow.Index).Value))
                    m_SrchPROFIT(LblError)
                    DgvVehicle.Item(7, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                    If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                End If
                Exit Sub
            End If

            If e.KeyCode = Keys.Enter Then
                If DgvVehicle.CurrentCell.ColumnIndex = 1 Or DgvVehicle.CurrentCell.ColumnIndex = 7 Then
                    If DgvVehicle.CurrentRow.Index + 1 < DgvVehicle.Rows.Count Then SendKeys.Send("{UP}")
                    SendKeys.Send("{RIGHT}")
                    Exit Sub
                ElseIf DgvVehicle.CurrentCell.ColumnIndex > 2 And DgvVehicle.CurrentCell.ColumnIndex < LastCol Then
                    SendKeys.Send("{TAB}")
                    If DgvVehicle.CurrentRow.Index + 1 < DgvVehicle.Rows.Count Then SendKeys.Send("{UP}")
                ElseIf DgvVehicle.CurrentCell.ColumnIndex = LastCol Then
                    SendKeys.Send("{HOME}")
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Handles F3 while a cell's text box is in edit. sSrchFlg chooses the account or the profit
    ''' centre search, the choice is written to both the cell and the text box, and Tab moves on.
    ''' The flag is cleared afterwards, so a second F3 in the same edit does nothing until the
    ''' editor is shown again.
    ''' </summary>
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        If e.KeyCode = Keys.Escape Then Exit Sub
        Try
            If e.KeyCode = Keys.F3 Then
                If sSrchFlg = "A" Then
                    LblError.Text = sender.text
                    m_SrchAcmas(LblError, "")
                    DgvVehicle.Item(1, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                    sender.text = LblError.Text
                    SendKeys.Send("{Tab}")
                    LblError.Text = ""
                ElseIf sSrchFlg = "P" Then
                    LblError.Text = sender.text
                    m_SrchPROFIT(LblError)
                    DgvVehicle.Item(7, DgvVehicle.CurrentRow.Index).Value = LblError.Text
                    sender.text = LblError.Text
                    SendKeys.Send("{Tab}")
                    LblError.Text = ""
                End If
                sSrchFlg = ""

            End If
        Catch
        End Try
    End Sub

    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)


    End Sub

    ''' <summary>
    ''' One editing text box serves many cells, so autocomplete is switched on for the code column
    ''' and off again for the others. Handlers are removed before they are added, so each one stays
    ''' attached once however often the editor is shown.
    ''' </summary>
    Private Sub DgvVehicle_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvVehicle.EditingControlShowing
        Try
            If DgvVehicle.CurrentCell.ColumnIndex = 1 Then
                DgvVehicle.Columns.Item("le_cod").Width = 500
                Dim tt As TextBox = TryCast(e.Control, TextBox)
                If tt IsNot Nothing Then
                    tt.AutoCompleteMode = AutoCompleteMode.Suggest
                    tt.AutoCompleteSource = AutoCompleteSource.CustomSource
                    tt.AutoCompleteCustomSource = DataCollection
                End If
            Else
                Dim tt As TextBox = TryCast(e.Control, TextBox)
                If tt IsNot Nothing Then
                    tt.AutoCompleteMode = AutoCompleteMode.None
                    tt.AutoCompleteSource = AutoCompleteSource.None
                    tt.AutoCompleteCustomSource = Nothing
                End If

            End If


            ' Remembers the cell being edited. sSrchFlg is reset here and set again below only for
            ' the code and profit centre columns.
            m_EditingRow = DgvVehicle.CurrentRow.Index
            m_EditCol = DgvVehicle.CurrentCell.ColumnIndex
            sSrchFlg = ""

            If DgvVehicle.CurrentCell.ColumnIndex = 1 AndAlso TypeOf e.Control Is TextBox Then
                sSrchFlg = "A"
                RemoveHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                AddHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                RemoveHandler DirectCast(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
                AddHandler DirectCast(e.Control, TextBox).KeyDown, AddressOf CellKeyDown

            End If
            If DgvVehicle.CurrentCell.ColumnIndex = 0 AndAlso TypeOf e.Control Is TextBox Then
                RemoveHandler DirectCast(e.Control, TextBox).GotFocus, AddressOf SkipSlno
                AddHandler DirectCast(e.Control, TextBox).GotFocus, AddressOf SkipSlno
            End If
            If DgvVehicle.CurrentCell.ColumnIndex = 7 AndAlso TypeOf e.Control Is TextBox Then
                sSrchFlg = "P"
                RemoveHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                AddHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf CellKeyPress
                RemoveHandler DirectCast(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
                AddHandler DirectCast(e.Control, TextBox).KeyDown, AddressOf CellKeyDown
            End If
        Catch
        End Try
    End Sub

    Private Sub SkipSlno(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub DgvVehicle_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DgvVehicle.RowsAdded
        Try

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the serial into column 0 as a row is entered, so a freshly added blank row shows its
    ''' number before Calc_Total runs.
    ''' </summary>
    Private Sub DgvVehicle_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVehicle.RowEnter
        Try
            DgvVehicle.Item(0, e.RowIndex).Value = e.RowIndex + 1
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Opens the bill panel only when outstanding bills are enabled and the header account's
    ''' AcUntyp is "SD". LblCol takes the voucher total, which the adjustments are balanced against,
    ''' and the panel works on serial 1.
    ''' </summary>
    Private Sub CmdAdjust_Click(sender As System.Object, e As System.EventArgs) Handles CmdAdjust.Click
        If m_Sysc.Boutstanding And LblCabank.Tag = "SD" Then
            LblCol.Text = TransformN(Val(LblTotal.Text), 13, m_IDecpos, True)
            Call Get_Bills(1, Trim(txtcode.Text), Trim(txtBc.Text))
        Else

        End If

    End Sub

    ''' <summary>
    ''' Every committed edit in the bill grid refreshes the adjusted total and the Sel ticks.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Call Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Clicking the Sel cell toggles the whole bill: ticking copies its full amount into Adjamt,
    ''' and unticking sets Adjamt to 0. Header clicks (row -1) are ignored.
    ''' </summary>
    Private Sub ColGrid_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ColGrid.CellMouseClick
        If e.ColumnIndex = 8 AndAlso e.RowIndex >= 0 Then
            If ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True Then
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = 0
                ColGrid.Rows(e.RowIndex).Cells("Sel").Value = False
            Else
                ColGrid.Rows(e.RowIndex).Cells("Sel").Value = True
                ColGrid.Rows(e.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(e.RowIndex).Cells("BillAmt").Value
            End If
            ColGrid.RefreshEdit()
            Call Calc_Coltotal()
        End If
    End Sub

    ''' <summary>
    ''' An adjustment plus its discount may not exceed the bill amount in absolute terms. With a
    ''' bill of 100 and a discount of 10, 90 is accepted and 95 is refused, while a zero sum always
    ''' passes. The check is skipped while Fill_BillBack holds ColGrid.Tag at "Y".
    ''' </summary>
    Private Sub ColGrid_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                If Math.Abs(rnull(ColGrid.Item(2, e.RowIndex).Value)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) And Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
               
            End If

        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Space on the Sel column toggles only Adjamt, and Calc_Coltotal then sets Sel from it. F12 in
    ''' the adjusted column fills in the full bill amount. Escape closes the panel through
    ''' CheckColtotal and moves on to the narration.
    ''' </summary>
    Private Sub ColGrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ColGrid.RefreshEdit()
                    Call Calc_Coltotal()
                    Exit Sub
                End If
               
            End If
            
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = ColGrid.Item(2, ColGrid.CurrentRow.Index).Value
                    Call Calc_Coltotal()
                End If
                Exit Sub
            End If
           
            If e.KeyCode = Keys.Escape Then
                Esc = True
                If CheckColtotal() Then
                    Framain.Enabled = True
                    FraSave.Enabled = True
                    FraCol.Visible = False
                    TxtNar.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' When more has been adjusted than collected (negative balance), the adjusted total is written
    ''' into the amount of line Billrow so the voucher matches the bills. Both branches return True,
    ''' and only an exception inside leaves the result False.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then

                DgvVehicle.Rows(Billrow).Cells.Item("le_amt").Value = TransformN(Val(LblAdj.Text), 12, m_IDecpos, True)
                CheckColtotal = True
                Exit Function
            Else
                CheckColtotal = True
            End If
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Writes the adjustments back and closes the panel once focus has really left ColGrid or
    ''' Escape was pressed. Lblslno and LblCabank.Tag supply the serial, the code and the last
    ''' argument, all set when the panel opened.
    ''' </summary>
    Private Sub ColGrid_LostFocus(sender As Object, e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If Esc Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() Then
                    Call Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(LblCabank.Tag))
                    FraCol.Visible = False
                    Framain.Enabled = True
                    FraSave.Enabled = True
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Recomputes the totals as each bill row is left, except while Fill_BillBack is writing.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Replaces the saved adjustments for this voucher and serial: DelHashcol removes them, then
    ''' each bill with a non-zero adjusted plus discount amount is added again. Meanwhile
    ''' ColGrid.Tag "Y" silences the ColGrid handlers that test it, and the tag is reset on both the
    ''' normal and the error path.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double)
        Try
            ColGrid.Tag = "Y"
            RctDataFn.DelHashcol("OC", Val(TxtVou.Text), slno, DbService1)
            For Each Row1 As DataGridViewRow In ColGrid.Rows
                If rnull(Row1.Cells("adjamt").Value) + rnull(Row1.Cells("disamt").Value) <> 0 Then
                    Try
                        ' The date text is parsed back with the same dd/MM/yyyy pattern Get_Bills
                        ' formatted it with, under the invariant culture so the machine's locale
                        ' has no effect. A failure on one bill is reported, and the loop continues
                        ' with the next.
                        RctDataFn.AddHashcol("OC", Val(TxtVou.Text), ComputerName(), slno, RnullS(Row1.Cells("billno").Value),
                                        Date.ParseExact(Trim(RnullS(Row1.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture), rnull(Row1.Cells("adjamt").Value), rnull(Row1.Cells("disamt").Value), 0, 0,
                                        Code, RnullS(Row1.Cells("avtyp").Value), rnull(Row1.Cells("avno").Value), rnull(Row1.Cells("asn").Value), Acid, Val(txtBc.Tag), Me.DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ColGrid.Tag = ""
        Catch
            ColGrid.Tag = ""
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the voucher under the same checks as CmdSave, then shows OCR.rpt from the Reports
    ''' folder under the start-up path, fed with the header table for this voucher number. A new
    ''' voucher with no total and no first code just returns focus to the voucher number.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        Try
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(DgvVehicle.Item(1, 0).Value))) = 0 Then
                TxtVou.Focus()
                Exit Sub
            End If

            If Len(Trim(txtcode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If
            If Len(Trim(txtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                If Format(Dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, CDbl((m_Backdays - 1) * -1), m_Date), "yyyyMMdd") Or Format(Dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            If Not SaveData() Then Exit Sub
            Dim Objrptviewer As New Rpt_Viewer
            Dim ObjReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim dt_HD As New DataTable
            Dim dt_Det As New DataTable
            Dim Adjdt As New DataTable

            dt_HD = RctDataFn.GetRPToCrVou(Val(TxtVou.Text), Me.DbService1)
            dt_Det = RctDataFn.GetRPTOCRVouAdj(Val(TxtVou.Text), Me.DbService1)
            ObjReport.Load(Application.StartupPath & "\Reports\OCR.rpt")
            ObjReport.SetDataSource(dt_HD)
            Objrptviewer.CrptV.ReportSource = ObjReport
            Objrptviewer.Show()

            ' Clearing happens after the viewer is shown; the report was given its own data table
            ' above.
            Call ClearAll()
            TxtVou.Focus()

        Catch
            MsgBox(Err.Description)

        End Try
    End Sub

    Private Sub txtcode_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtcode.TextChanged


    End Sub


    Private Sub TxtVou_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtVou.TextChanged

    End Sub
End Class
End Namespace
