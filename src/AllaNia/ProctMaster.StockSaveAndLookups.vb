' Shows a product's stock records in a grid and maintains the product master record on the same
' form. LoadDgvStock reads the stock rows for the code in TxtCode, works out two percentages for
' each row and binds the result as text to dgvstock. The save button checks the required codes and
' then adds the product. The company, group and subgroup boxes each check their code against its
' master on Validating, and F3 in any of them opens that master's search. Delete asks for
' confirmation first, and losing focus on the margin box fills in a missing net or retail rate.
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing.Imaging
Namespace allaNia
Partial Public Class ProctMaster
    Inherits System.Windows.Forms.Form

    Sub LoadDgvStock()
        ' Every column is String because each value is already turned into text by TransformN or
        ' RnullS before it is added, so the grid shows the text exactly as built here.
        Dim dt As New DataTable
        dt.Columns.Add(New DataColumn("st_id", GetType(String)))
        dt.Columns.Add(New DataColumn("st_god", GetType(String)))
        dt.Columns.Add(New DataColumn("st_qty", GetType(String)))
        dt.Columns.Add(New DataColumn("st_prt", GetType(String)))
        dt.Columns.Add(New DataColumn("st_nrt", GetType(String)))
        dt.Columns.Add(New DataColumn("st_srt", GetType(String)))
        dt.Columns.Add(New DataColumn("st_crt", GetType(String)))
        dt.Columns.Add(New DataColumn("st_wrt", GetType(String)))
        dt.Columns.Add(New DataColumn("st_mrp", GetType(String)))
        dt.Columns.Add(New DataColumn("st_cdis", GetType(String)))
        dt.Columns.Add(New DataColumn("st_mar", GetType(String)))
        dt.Columns.Add(New DataColumn("st_tps", GetType(String)))
        dt.Columns.Add(New DataColumn("st_ptax", GetType(String)))
        dt.Columns.Add(New DataColumn("st_fq", GetType(String)))
        dt.Columns.Add(New DataColumn("st_repl", GetType(String)))
        dt.Columns.Add(New DataColumn("st_Rqty", GetType(String)))
        dt.Columns.Add(New DataColumn("st_rn", GetType(String)))
        dt.Columns.Add(New DataColumn("st_bdt", GetType(String)))
        dt.Columns.Add(New DataColumn("st_dt", GetType(String)))
        dt.Columns.Add(New DataColumn("st_sup", GetType(String)))
        dt.Columns.Add(New DataColumn("su_nm", GetType(String)))
        dt.Columns.Add(New DataColumn("st_flg", GetType(String)))
        dt.Columns.Add(New DataColumn("st_sho", GetType(String)))
        dt.Columns.Add(New DataColumn("st_barcode", GetType(String)))
        dt.Columns.Add(New DataColumn("st_mbarcode", GetType(String)))
        ' This column is filled from ST_VN in the stock row, not from a field of the same name.
        dt.Columns.Add(New DataColumn("GRN", GetType(String)))

        Dim marg As Double
        Dim cdis As Double
        ' DtStock is filled for the code currently in TxtCode, and the grid's table is rebuilt
        ' from scratch on every call.
        stodatafn.GetStoMas(TxtCode.Text, stodata, DtStock)
        For Each dr As DataRow In DtStock.Rows
            ' Margin is (MRP minus retail rate) divided by MRP, times 100, so MRP 100 with retail
            ' rate 80 gives 20. A zero MRP takes the Else branch, because Double division by zero
            ' would give Infinity or NaN rather than raise an error.
            If rNull(dr("st_mrp")) <> 0 Then
                marg = ((rNull(dr("st_mrp")) - rNull(dr("st_SRT"))) / rNull(dr("st_MRP"))) * 100
            Else
                marg = 0
            End If
            If rNull(dr("st_nrt")) <> 0 Then
                ' This percentage is (retail rate minus net rate) divided by net rate, times 100,
                ' so net 50 with retail 60 gives 20. A zero net rate gives 0 by the same guard.
                cdis = ((rNull(dr("st_SRT")) - rNull(dr("st_Nrt"))) / rNull(dr("st_Nrt"))) * 100
            Else
                cdis = 0
            End If

            ' Values are matched to columns by position, so the argument order must follow the
            ' Columns.Add order above. Quantities are passed to TransformN with 13 and m_Iqtypos,
            ' rates with 10 and m_IDecpos, and percentages with 6 and 2.
            dt.Rows.Add(rNull(dr("ST_id")), RnullS(dr("ST_god")), TransformN(rNull(dr("ST_qty")), 13, m_Iqtypos),
                        TransformN(rNull(dr("ST_prt")), 10, m_IDecpos),
                        TransformN(rNull(dr("ST_nrt")), 10, m_IDecpos), TransformN(rNull(dr("ST_srt")), 10, m_IDecpos),
                         TransformN(rNull(dr("ST_crt")), 10, m_IDecpos), TransformN(rNull(dr("ST_wrt")), 10, m_IDecpos),
                           TransformN(rNull(dr("ST_mrp")), 10, m_IDecpos),
                        TransformN(marg, 6, 2), TransformN(cdis, 6, 2), TransformN(rNull(dr("ST_tps")), 6, 2),
                        TransformN(rNull(dr("ST_ptax")), 6, 2), TransformN(rNull(dr("ST_fq")), 13, m_Iqtypos), TransformN(rNull(dr("ST_repl")), 13, m_Iqtypos),
          TransformN(rNull(dr("ST_rQTY")), 13, m_Iqtypos), RnullS(dr("ST_rn")), RnullS(dr("ST_bdt")),
          RnullS(dr("ST_dt")), RnullS(dr("ST_SUP")), RnullS(dr("SU_NM")), RnullS(dr("ST_flg")),
         TransformN(rNull(dr("ST_sho")), 13, m_Iqtypos), RnullS(dr("ST_BARCODE")), RnullS(dr("ST_MBARCODE")),
         RnullS(dr("ST_VN")))
        Next
        ' Binding creates the grid's columns with the DataTable's column names, and the With block
        ' below finds them by those names, so the names here and above must agree.
        dgvstock.DataSource = dt
        ' Header visual styles must be off, or the DarkBlue and White header colours set on the
        ' next lines are not used.
        dgvstock.EnableHeadersVisualStyles = False
        dgvstock.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkBlue
        dgvstock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        dgvstock.DefaultCellStyle.ForeColor = Color.Black
        With dgvstock.Columns
            .Item("st_id").Width = 70
            .Item("st_id").HeaderText = "Id"
            .Item("st_id").DisplayIndex() = 0
            ' The id stays in the bound data but is hidden from view.
            .Item("st_id").Visible = False

            .Item("st_god").Width = 40
            .Item("st_god").HeaderText = "G"
            .Item("st_god").DisplayIndex() = 1
            ' The cast works because the grid creates a text box column for a String data column.
            ' MaxInputLength caps typed edits at 2 characters.
            CType(dgvstock.Columns("st_god"), DataGridViewTextBoxColumn).MaxInputLength = 2
            .Item("st_god").Visible = False
            .Item("st_qty").Width = 100
            .Item("st_qty").HeaderText = "Qty"
            .Item("st_qty").ReadOnly = True
            .Item("st_qty").DisplayIndex() = 2

            .Item("st_qty").ReadOnly = True
            ' Str puts a leading space before a non-negative number, so Trim is needed to build a
            ' format such as "N3" when m_Iqtypos is 3.
            .Item("st_qty").DefaultCellStyle.Format = "N" + Trim(Str(m_Iqtypos))
            .Item("st_qty").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_qty").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight

            .Item("st_prt").Width = 70
            .Item("st_prt").HeaderText = "By.Rate"
            .Item("st_prt").ReadOnly = True
            .Item("st_prt").DisplayIndex() = 3
            .Item("st_prt").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_prt").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_prt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

            .Item("st_nrt").Width = 70
            .Item("st_nrt").HeaderText = "Net Rate"
            .Item("st_nrt").ReadOnly = True
            .Item("st_nrt").DisplayIndex() = 5
            .Item("st_nrt").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_nrt").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_nrt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))


            ' Unlike the quantity, purchase and net rate columns, this one and the next three
            ' rates are not set ReadOnly, so the user can edit them in the grid.
            .Item("st_srt").Width = 70
            .Item("st_srt").HeaderText = "Ret.Rate"
            .Item("st_srt").DisplayIndex() = 6
            .Item("st_srt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
            .Item("st_srt").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_srt").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight

            .Item("st_crt").Width = 70
            .Item("st_crt").HeaderText = "Con.Rate"
            .Item("st_crt").DisplayIndex() = 7
            .Item("st_crt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
            .Item("st_crt").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_crt").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight

            .Item("st_wrt").Width = 70
            .Item("st_wrt").HeaderText = "Wh.Rate"
            .Item("st_wrt").DisplayIndex() = 8
            .Item("st_wrt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
            .Item("st_wrt").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_wrt").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight

            .Item("st_mrp").Width = 70
            .Item("st_mrp").HeaderText = "M.R.P"
            .Item("st_mrp").DisplayIndex() = 9
            .Item("st_mrp").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
            .Item("st_mrp").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_mrp").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight


            .Item("st_cdis").Width = 60
            .Item("st_cdis").HeaderText = "C.Dis"
            .Item("st_cdis").ReadOnly = True
            .Item("st_cdis").DisplayIndex() = 10
            .Item("st_cdis").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_cdis").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight

            .Item("st_mar").Width = 60
            .Item("st_mar").HeaderText = "Mar%"
            .Item("st_mar").ReadOnly = True
            .Item("st_mar").DisplayIndex() = 11
            .Item("st_mar").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_mar").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight

            ' The tax percentage columns are also left editable.
            .Item("st_tps").Width = 60
            .Item("st_tps").HeaderText = "Gst%"
            .Item("st_tps").DisplayIndex() = 12
            .Item("st_tps").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_tps").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight

            .Item("st_ptax").Width = 60
            .Item("st_ptax").HeaderText = "P-Tax%"
            .Item("st_ptax").DisplayIndex() = 11
            .Item("st_ptax").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_ptax").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight

            .Item("st_fq").Width = 60
            .Item("st_fq").HeaderText = "Free"
            .Item("st_fq").ReadOnly = True
            .Item("st_fq").DisplayIndex() = 13
            .Item("st_fq").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_fq").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight


            .Item("st_repl").Width = 60
            .Item("st_repl").HeaderText = "Repl"
            .Item("st_repl").ReadOnly = True
            .Item("st_repl").DisplayIndex() = 14
            .Item("st_repl").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_repl").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight


            .Item("st_Rqty").Width = 100
            .Item("st_Rqty").HeaderText = "Rcvd.Qty"
            .Item("st_Rqty").ReadOnly = True
            .Item("st_Rqty").DisplayIndex() = 15

            .Item("st_Rqty").ReadOnly = True
            .Item("st_Rqty").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_Rqty").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight

            .Item("st_rn").Width = 100
            .Item("st_rn").HeaderText = "Bill NO"
            .Item("st_rn").ReadOnly = True
            .Item("st_rn").DisplayIndex() = 16

            .Item("st_bdt").Width = 75
            .Item("st_bdt").HeaderText = "Bill Date"
            .Item("st_bdt").ReadOnly = True
            .Item("st_bdt").DisplayIndex() = 17

            .Item("st_dt").Width = 75
            .Item("st_dt").HeaderText = "Inw Date"
            .Item("st_dt").ReadOnly = True
            .Item("st_dt").DisplayIndex() = 18

            .Item("st_sup").Width = 60
            .Item("st_sup").HeaderText = "Supp"
            .Item("st_sup").ReadOnly = True
            .Item("st_sup").DisplayIndex() = 19

            .Item("su_nm").Width = 150
            .Item("su_nm").HeaderText = "Supplier"
            .Item("su_nm").ReadOnly = True
            .Item("su_nm").DisplayIndex() = 20

            ' The flag column is left editable.
            .Item("st_flg").Width = 40
            .Item("st_flg").HeaderText = "H"
            .Item("st_flg").DisplayIndex() = 21

            .Item("st_sho").Width = 60
            .Item("st_sho").HeaderText = "Short"
            .Item("st_sho").ReadOnly = True
            .Item("st_sho").DisplayIndex() = 22
            .Item("st_sho").HeaderCell.Style.Alignment() = DataGridViewContentAlignment.BottomRight
            .Item("st_sho").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.BottomRight

            .Item("st_barcode").Width = 80
            .Item("st_barcode").HeaderText = "Bar Code"
            .Item("st_barcode").ReadOnly = True
            .Item("st_barcode").DisplayIndex() = 23
            .Item("st_mbarcode").Width = 100
            .Item("st_mbarcode").HeaderText = "Com.Bar Code"
            .Item("st_mbarcode").DisplayIndex() = 24
            ' The second barcode is editable and limited to 25 typed characters.
            CType(dgvstock.Columns("st_mbarcode"), DataGridViewTextBoxColumn).MaxInputLength = 25
            .Item("GRN").DisplayIndex() = 25
            .Item("GRN").ReadOnly = True
        End With
        ' Focus is put on the grid so the user can move straight through the rows after loading.
        dgvstock.Focus()
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order, and the first empty field stops the save. Its message is shown
    ''' and focus goes to that box.
    ''' </summary>
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' In a single-line If, every statement after Then, joined by colons, runs only when the
        ' condition holds, so Exit Sub is skipped when the field has text.
        If Len(Trim(TxtCompany.Text)) = 0 Then MsgBox("Invalid Company Code") : TxtCompany.Focus() : Exit Sub
        If Len(Trim(Txtgeneric.Text)) = 0 Then MsgBox("Invalid Group  Code") : Txtgeneric.Focus() : Exit Sub
        ' A supplier code is required only when Sysc.SupMust is 1, and otherwise it may be blank.
        If (Len(Trim(TxtSup.Text)) = 0) And (Sysc.SupMust = 1) Then MsgBox("Supplier code not entered") : TxtSup.Focus() : Exit Sub
        If Len(Trim(Txtcategory.Text)) = 0 Then MsgBox("Invalid Subgroup Code") : Txtcategory.Focus() : Exit Sub
        If Len(Trim(txtSalesCode.Text)) = 0 Then MsgBox("iNVALID Sales A/c Code") : txtSalesCode.Focus() : Exit Sub
        If Len(Trim(TxtSraccod.Text)) = 0 Then MsgBox("iNVALID Sales ReturnA/c Code") : TxtSraccod.Focus() : Exit Sub
        If Len(Trim(TxtPuaccod.Text)) = 0 Then MsgBox("iNVALID Purchase A/c Code") : TxtPuaccod.Focus() : Exit Sub
        If Len(Trim(TxtPpraccod.Text)) = 0 Then MsgBox("iNVALID Purchase Return A/c Code") : TxtPpraccod.Focus() : Exit Sub
        ' The four IGST account codes are required only when Sysc.Tax is 2.
        If Sysc.Tax = 2 Then
            If Len(Trim(TxtIgstsac.Text)) = 0 Then MsgBox("iNVALID IGST Sales A/c Code") : TxtIgstsac.Focus() : Exit Sub
            If Len(Trim(TxtIgstprac.Text)) = 0 Then MsgBox("iNVALID IGST Purchase Return A/c Code") : TxtIgstprac.Focus() : Exit Sub

            If Len(Trim(TxtIgstPuac.Text)) = 0 Then MsgBox("iNVALID Igst Purchase A/c Code") : TxtIgstPuac.Focus() : Exit Sub
            If Len(Trim(TxtIgstsrac.Text)) = 0 Then MsgBox("iNVALID Igst Sales Return A/c Code") : TxtIgstsrac.Focus() : Exit Sub
        End If
        ' The button is disabled before saving so a second click cannot add the product twice.
        ' It is turned back on only when SetData refuses the entries.
        BtnSave.Enabled = False
        ' The record is added only if SetData succeeds. Only then is the form cleared and a new
        ' code fetched.
        If SetData() Then
            ' prodata is added as SetData left it after returning True.
            prodatafn.AddProMas(prodata)
            clearall()
            Newcode = False
            TxtCode.Text = Trim(prodatafn.GETNEWCODE())
            TxtCode.Focus()
        Else
            BtnSave.Enabled = True
        End If
    End Sub
    Private Sub txtcompany_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCompany.KeyDown
        ' F3 opens the company search for this box, whatever its current text.
        If e.KeyCode = Keys.F3 Then m_SrchCommas(TxtCompany)
    End Sub
    Private Sub txtcompany_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCompany.Validating
        ' Validation is skipped when focus is going to BtnExit or BtnNewcode, so the user can
        ' leave the form or ask for a new code while the company code is still invalid. The ?.
        ' gives Nothing, and so False, when there is no active control.
        If Me.ActiveControl?.Name = "BtnExit" Or Me.ActiveControl?.Name = "BtnNewcode" Then Exit Sub
        ' compdata is filled for the trimmed code, and ccm_exist says whether it was found.
        compdatafn.GetComMas(Trim(TxtCompany.Text), compdata)
        If Not compdata.ccm_exist Then
            ' On a miss the search opens, and e.Cancel keeps focus in the box. If the search
            ' leaves text, the queued Tab is handled after this handler returns, so focus tries to
            ' move again and Validating runs a second time on the chosen code.
            m_SrchCommas(TxtCompany)
            If Len(Trim(TxtCompany.Text)) <> 0 Then SendKeys.Send("{tab}")
            e.Cancel = True
        Else
            ' The label shows the company name, and the Tag keeps the company id next to the typed
            ' code.
            LblCompany.Text = compdata.ccm_nm
            TxtCompany.Tag = compdata.Cmid
        End If
    End Sub
    Private Sub txtgeneric_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Txtgeneric.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchgenmas(Txtgeneric)
    End Sub
    Private Sub txtgeneric_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtgeneric.Validating
        ' The same skip rule as the company box, but controls are compared by reference here
        ' instead of by name.
        If ActiveControl Is BtnExit Or ActiveControl Is BtnNewcode Then Exit Sub
        gendatafn.GetGenMas(Trim(Txtgeneric.Text), gendata)
        If Not gendata.cge_exist Then
            m_srchgenmas(Txtgeneric)
            ' Len returns an Integer that VB turns into a Boolean, so any nonzero length, for
            ' example 2 for "AB", counts as True.
            If Len(Trim(Txtgeneric.Text)) Then SendKeys.Send("{tab}")
            e.Cancel = True
        Else
            LblGeneric.Text = gendata.cge_nm
            Txtgeneric.Tag = gendata.cge_id
        End If
    End Sub
    Private Sub txtcategory_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Txtcategory.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchprocat(Txtcategory)
    End Sub
    Private Sub txtcategory_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtcategory.Validating
        If Me.ActiveControl?.Name = "BtnExit" Or Me.ActiveControl?.Name = "BtnNewcode" Then Exit Sub
        ProcatdataFn.GetProCatMas(Trim(Txtcategory.Text), Procatdata)
        ' Subgroup lookup follows the same pattern. A miss opens the search and cancels the focus
        ' change, and a hit stores the name in the label and Sgid in the Tag.
        If Not Procatdata.cCAT_exist Then
            m_srchprocat(Txtcategory)
            If Len(Trim(Txtcategory.Text)) Then SendKeys.Send("{TAB}")
            e.Cancel = True
        Else
            Lblcategory.Text = Procatdata.cCAT_nm
            Txtcategory.Tag = Procatdata.Sgid
        End If
    End Sub
    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        ' DefaultButton2 makes Cancel the default, so pressing Enter on the prompt does not
        ' delete.
        If MsgBox("Code " & TxtCode.Text & " Product Name " & TxtName.Text & " will be deleted", MsgBoxStyle.OkCancel + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2) = vbOK Then
            prodata.cpm_cod = Trim(TxtCode.Text)
            ' A True result from DltProdMas is reported as existing transactions. The method then
            ' exits with the form unchanged, and the code and fields are cleared only when the
            ' result is False.
            If prodatafn.DltProdMas(Trim(TxtCode.Text)) Then MsgBox("Transaction Exists ! Cannot Delete") : Exit Sub
            TxtCode.Text = "" : clearall()
            TxtCode.Focus()
        End If
    End Sub
    Private Sub TxtMarg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMarg.LostFocus
        ' The net rate is filled only when it is zero: retail rate minus the margin percent of it.
        ' A retail rate of 200 with margin 10 gives 180.
        If Val(Txtnetrate.Text) = 0 Then Txtnetrate.Text = TransformN(Val(Txtsrt.Text) - (Val(Txtsrt.Text) * Val(TxtMarg.Text) / 100), 10, m_IDecpos)
        ' The retail rate is filled only when it is zero, by working backwards from the net rate:
        ' net 180 with margin 10 gives 180 / 90 * 100 = 200. Because the net rate is filled first,
        ' this line changes nothing when both rates start at zero.
        If Val(Txtsrt.Text) = 0 Then Txtsrt.Text = TransformN(Val(Txtnetrate.Text) / (100 - Val(TxtMarg.Text)) * 100, 10, m_IDecpos)
        ' The retail rate is always rewritten with 2 decimals here, not with m_IDecpos.
        Txtsrt.Text = TransformN(Val(Txtsrt.Text), 10, 2)
        ' The margin entered is stored in Prm.
        Prm = Val(TxtMarg.Text)
    End Sub
    Private Sub txtmrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMrp.TextChanged
        ' The label copies the MRP box on every keystroke, so it always shows the current text.
        LblMrp.Text = TxtMrp.Text
    End Sub
End Class
End Namespace
