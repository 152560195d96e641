' Saves a post-dated cheque outward voucher and manages the bill-wise adjustment panel attached to
' each voucher line. SaveData turns every coded row of GridView2 into an XML detail string, fills
' the shared RctData header from the form fields, and hands both to RctDataFn for storage through
' DbService1. Get_Bills opens a line's panel in ColGrid by merging bill rows stored earlier under
' tag "70" with the pending bills for that account and branch. Fill_BillBack writes the panel's
' adjusted rows back under the same voucher number and serial. ClearColgrid and ClearOutgrid
' prepare the empty bill tables that these steps fill.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Namespace allaNia
Partial Public Class BRPDCOUTXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns whatever RctDataFn.AddPDCOUTVouZENNOMEX returns. If the code or branch box is blank,
    ''' it exits with the default False. Any other error is rethrown.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim TdtSW As New IO.StringWriter
            Dim refdt As New DataTable
            Dim prefdtSW As New IO.StringWriter
            Dim fr As Integer = 0
            ' SpDt is rebuilt on every save, so the XML holds only the current grid. Every column
            ' is typed String, so amounts, ids and dates are carried as text.
            SpDt = New DataTable()
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_bc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_dramt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cramt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_brid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(String)))

            ' Rows with a blank AcCode are skipped, but le_sn keeps the grid position plus one, so
            ' serials can have gaps. For example, codes in rows 0 and 2 give serials 1 and 3. fr
            ' records the index of the first coded row.
            For i = 0 To GridView2.DataRowCount - 1
                If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode")))) <> 0 Then
                    If SpDt.Rows.Count = 0 Then fr = i
                    ' A missing ClDate falls back to the voucher date from dtpdt. The cheque
                    ' number and cheque date come from the header boxes and are the same on every
                    ' row.
                    SpDt.Rows.Add(i + 1, UCase(RnullS(GridView2.GetRowCellValue(i, "AcCode"))), RnullS(GridView2.GetRowCellValue(i, "Description")), UCase(RnullS(GridView2.GetRowCellValue(i, "Branch"))), RnullS(GridView2.GetRowCellValue(i, "RefNo")), rnull(GridView2.GetRowCellValue(i, "DrAmount")), rnull(GridView2.GetRowCellValue(i, "CrAmount")), RnullS(GridView2.GetRowCellValue(i, "Remark")), IIf(IsDBNull(GridView2.GetRowCellValue(i, "ClDate")), Format(dtpdt.Value, "yyyy-MM-dd"), Format(Rnulld(GridView2.GetRowCellValue(i, "ClDate")), "yyyy-MM-dd")), RnullS(GridView2.GetRowCellValue(i, "Flg")), RnullS(GridView2.GetRowCellValue(i, "PCentre")), RnullS(GridView2.GetRowCellValue(i, "Name")), RnullS(GridView2.GetRowCellValue(i, "Untyp")), RnullS(GridView2.GetRowCellValue(i, "Rc")), rnull(GridView2.GetRowCellValue(i, "Acid")), rnull(GridView2.GetRowCellValue(i, "Prid")), rnull(GridView2.GetRowCellValue(i, "Brid")), Trim(TxtChn.Text), Format(DtpChdt.Value, "yyyy-MM-dd"))
                End If

            Next

            ' Naming the table "Table" makes WriteXml emit one Table element per row. This XML is
            ' what is later passed on as RctData.Det.
            SpDt.TableName = "Table"
            SpDt.WriteXml(TdtSW)
            '''' end billwise detail
            Dim PdtSW As New IO.StringWriter
            'primary(master) tbale
            If Len(Trim(TxtCode.Text)) = 0 Then
                ' Both checks run after the detail XML is built. A blank code or branch shows a
                ' message and returns False without calling the database.
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Function
            End If

            ' Totals are recalculated first so that LblTotal is current before it is read.
            Call Calc_Total()
            RctData.Accod = UCase(Trim(TxtCode.Text))
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' A voucher that already exists is saved as an edit and leaves LeCldt and Leflg as
            ' they are in RctData. A new voucher takes the voucher date as its clearing date and
            ' an empty flag.
            If RctData.VouExists Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
            End If

            RctData.Brcod = UCase(Trim(TxtBc.Text))
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            ' The reference and opposite account are taken from the first grid row that has an
            ' account code.
            RctData.Lern = Trim(RnullS(GridView2.GetRowCellValue(fr, "RefNo")))
            ' When no grid row has a code, fr stays 0, so row 0 supplies these values.
            RctData.Leopc = Trim(RnullS(GridView2.GetRowCellValue(fr, "AcCode")))
            RctData.Opcid = rnull(GridView2.GetRowCellValue(fr, "Acid"))
            RctData.Lechdt = Format(DtpChdt.Value, "yyyy-MM-dd")
            RctData.Lechn = Trim(TxtChn.Text)
            ' Val turns a blank or non-numeric voucher box into 0.
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = TdtSW.ToString()
            RctData.Rc = Trim(TxtRc.Text)
            ' This later assignment decides the LeAmt that reaches the save call.
            RctData.LeAmt = Val(TxtAmt.Text)


            ' The detail XML is passed twice: inside RctData and as its own argument.
            Return RctDataFn.AddPDCOUTVouZENNOMEX(RctData, RctData.Det, DbService1)


        Catch
            ' Any error is passed back; the caller shows it and keeps the voucher on screen.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Replaces the stored bill rows for voucher Txtvou and serial slno under tag "70" with the
    ''' panel's current rows. Ids and branch codes for each bill are read from the row's own cells.
    ''' </summary>
    Private Sub Fill_BillBack(ByVal slno As Integer, ByVal Code As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            ''back billwise data to  godown
            ColGrid.Tag = "Y" ''to avoid row validation
            ' Deleting first means a line that is saved again does not pile up duplicate bill
            ' rows.
            RctDataFn.DelHashcol("70", Val(Txtvou.Text), slno, DbService1)
            For Each row As DataGridViewRow In ColGrid.Rows
                ' Only rows with a non-zero adjusted plus discount amount are stored. For example,
                ' 50 plus -50 sums to zero, so that row is skipped.
                If rnull(row.Cells("adjamt").Value) + rnull(row.Cells("disamt").Value) <> 0.0 Then
                    Try

                        ' Billdt is parsed back with the same dd/MM/yyyy pattern Get_Bills writes.
                        ' If one row fails to parse or save, its error is shown and the loop moves
                        ' on to the next row.
                        RctDataFn.AddMHashcolZENNOMEX("70", Val(Txtvou.Text), ComputerName(), slno, RnullS(row.Cells("billno").Value), DateTime.ParseExact(RnullS(row.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(row.Cells("adjamt").Value), rnull(row.Cells("disamt").Value), 0, 0, Code, RnullS(row.Cells("bc").Value), rnull(row.Cells("acid").Value), rnull(row.Cells("brid").Value), RnullS(row.Cells("avtyp").Value), rnull(row.Cells("avno").Value), CInt(rnull(row.Cells("asn").Value)), DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            Next
            ' The tag is reset here and also in the outer Catch, so row validation resumes on both
            ' paths.
            ColGrid.Tag = ""
        Catch
            ColGrid.Tag = ""
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Creates a new, empty RtcColDt with the bill columns that Get_Bills fills. Dates are stored
    ''' as text, and the Sel column is added later by Get_Bills.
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
            RtcColDt.Columns.Add(New DataColumn("bc", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Avno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Avtyp", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Asn", GetType(Double)))
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Loads the bill panel for one voucher line, shows it, and disables the main and save frames.
    ''' Errors are shown in a message, and the panel may be left partly filled.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim RctVouDt As New DataTable
            Try
                Esc = False
                ColGrid.Tag = "" ''to avoid row validation
                ' The line's serial, code, account id and branch id are kept in these control
                ' properties on the form.
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid

                Call ClearColgrid()
                RtcColDt.Clear()
                ''''for back old data
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "70", Pbilldt, DbService1)
                For Each row As DataRow In Pbilldt.Rows
                    If Trim(RnullS(row("hc_bno"))) <> "OAC" Then
                        ' The bill amount shown is the stored adjusted amount plus discount. For
                        ' example, 800 and 200 show as 1000.
                        RtcColDt.Rows.Add(RnullS(row("hc_bno")), Format(row("hc_bdt"), "dd/MM/yyyy"), rnull(row("hc_amt")) + rnull(row("hc_dis")), rnull(row("hc_amt")), rnull(row("hc_dis")), RnullS(row("hc_BC")), rnull(row("hc_acid")), rnull(row("hc_brid")), rnull(row("hc_avn")), RnullS(row("hc_avtyp")), rnull(row("hc_asn")))
                    End If
                Next

                ColGrid.DataSource = RtcColDt
                ' Pbilldt is then reused to hold the pending bills for the account code and
                ' branch.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "70", Pbilldt, DbService1)
                ' FILL NEW DATA
                For Each row As DataRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are ignored. A TTYP of 2 flips the sign, so 500
                    ' becomes -500.
                    If Math.Abs(rnull(row("AMOUNT"))) > 0.001 Then
                        Dim bramt As Double
                        bramt = rnull(row("AMOUNT"))
                        If rnull(row("TTYP")) = 2 Then bramt = bramt * -1
                        If Math.Abs(bramt) > 0.001 Then
                            For Each vr As DataGridViewRow In ColGrid.Rows
                                ' A bill already in the grid is matched on bill number and
                                ' formatted date, and only its amount is refreshed. GoTo NextBill
                                ' then skips the add below. An unmatched bill is added with zero
                                ' adjustment and discount, using this method's Acid and brid.
                                If Trim(RnullS(vr.Cells("Billno").Value)) = Trim(RnullS(row("billno"))) And Trim(RnullS(vr.Cells("Billdt").Value)) = Format(row("bdate"), "dd/MM/yyyy") Then
                                    vr.Cells("Billamt").Value = bramt
                                    GoTo NextBill
                                End If
                            Next
                            RtcColDt.Rows.Add(RnullS(row("billno")), Format(row("bdate"), "dd/MM/yyyy"), bramt, 0, 0, RnullS(row("le_bc")), Acid, brid, RnullS(row("le_vn")), RnullS(row("vtyp")), rnull(row("le_sn")))
                        End If
                    End If
NextBill:
                Next

                ' Sel is added after the rows are filled. Its False default gives every existing
                ' row an unticked box.
                Dim myckbox As New DataColumn("Sel")
                myckbox.DataType = Type.GetType("System.Boolean")
                myckbox.DefaultValue = False
                RtcColDt.Columns.Add(myckbox)

                ' The table is bound again so that ColGrid picks up the new Sel column before the
                ' columns are styled.
                ColGrid.DataSource = RtcColDt
                ColGrid.EnableHeadersVisualStyles = False
                ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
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
                    .Item("Billamt").Width = 110
                    .Item("Billamt").HeaderText = "Amount"
                    .Item("Billamt").DisplayIndex = 2
                    .Item("Billamt").ReadOnly = True
                    .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    ' Builds a numeric format such as N2 when m_IDecpos is 2. LTrim removes the
                    ' leading space that Str adds to positive numbers.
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
                    .Item("Disamt").Visible = False
                    .Item("bc").Width = 100
                    .Item("bc").HeaderText = "Branch"
                    .Item("bc").DisplayIndex = 5
                    .Item("bc").ReadOnly = True
                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                    .Item("Avno").Visible = False
                    .Item("Avtyp").Visible = False
                    .Item("Asn").Visible = False
                End With
                ' The panel stays in front while the main and save frames are disabled. The column
                ' total is calculated before focus moves to the grid.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Call Calc_Coltotal()
                ColGrid.Focus()
            Catch
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlike ClearColgrid, this clears the existing RtcOUtdt object instead of creating a new one.
    ''' It adds RefNo and Remark columns on top of the same bill columns. Any error is silently
    ''' ignored.
    ''' </summary>
    Private Sub ClearOutgrid()
        Try

            RtcOUtdt.Clear()
            RtcOUtdt.Columns.Add(New DataColumn("Billno", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Billdt", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Billamt", GetType(Double)))
            RtcOUtdt.Columns.Add(New DataColumn("Adjamt", GetType(Double)))
            RtcOUtdt.Columns.Add(New DataColumn("Disamt", GetType(Double)))
            RtcOUtdt.Columns.Add(New DataColumn("bc", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("brid", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Avno", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Avtyp", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Asn", GetType(Double)))
            RtcOUtdt.Columns.Add(New DataColumn("RefNo", GetType(String)))
            RtcOUtdt.Columns.Add(New DataColumn("Remark", GetType(String)))
        Catch
        End Try

    End Sub
End Class
End Namespace
