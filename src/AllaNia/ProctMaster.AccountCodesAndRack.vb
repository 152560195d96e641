' Handles events on a product master form: it starts new product codes, recomputes the margin from
' two rates, and checks account, tax, sub-category, barcode and supplier codes against lookups. It
' also opens side panels for rates, stock, sub-packs and racks, and lets the borderless window be
' dragged by its header. A failed check sets e.Cancel, which keeps focus in the field until a
' valid value is typed or picked with F3. The handlers share state: Txdata, Acdata, the Editing
' flag, the drag offsets and Rackdt. Rack rows must be loaded through BtnRack before BtnRackExit
' can send them back, since the grid's DataTable is built there.
Imports System.IO

Namespace allaNia
Partial Public Class ProctMaster
    Inherits System.Windows.Forms.Form

    '======================crtl+N ND F4
    Private Sub BtnNewcode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNewcode.Click
        ' The form is cleared first and the new-code flags are set after it. Editing is left
        ' False, so BtnRack does nothing for a product that has not been saved.
        clearall()

        'fORM INPUTS
        Newcode = True
        TxtCompany.Text = ""
        LblCompany.Text = ""
        TxtCompany.TabStop = True
        ' The code box is filled from GETNEWCODE, and focus then goes to the name so typing can
        ' start there.
        TxtCode.Text = prodatafn.GETNEWCODE()
        Editing = False
        TxtName.Focus()
    End Sub
    '============================================Button Backcolor change===========================================================pROdUCT
    ''==========================================================================================DeleteButton
    Private Sub btndelete_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelete.GotFocus
        ' Delete turns red on focus to stand out. Every other action button turns MidnightBlue,
        ' and each one goes back to SteelBlue when it loses focus.
        BtnDelete.BackColor = Color.Red
    End Sub
    Private Sub btndelete_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelete.LostFocus
        BtnDelete.BackColor = Color.SteelBlue
    End Sub
    Private Sub btnexit_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.GotFocus
        BtnExit.BackColor = Color.MidnightBlue
    End Sub
    Private Sub btnexit_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.LostFocus
        BtnExit.BackColor = Color.SteelBlue
    End Sub
    Private Sub BtnNewcode_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNewcode.GotFocus
        BtnNewcode.BackColor = Color.MidnightBlue
    End Sub
    Private Sub BtnNewcode_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNewcode.LostFocus
        BtnNewcode.BackColor = Color.SteelBlue
    End Sub
    Private Sub Btnsave_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.GotFocus
        BtnSave.BackColor = Color.MidnightBlue
    End Sub
    Private Sub Btnsave_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.LostFocus
        BtnSave.BackColor = Color.SteelBlue
    End Sub
    Private Sub BtnSclose_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSclose.GotFocus
        BtnSclose.BackColor = Color.MidnightBlue
    End Sub
    Private Sub BtnSclose_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSclose.LostFocus
        BtnSclose.BackColor = Color.SteelBlue
    End Sub
    Private Sub BtnSsave_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSsave.GotFocus
        BtnSsave.BackColor = Color.MidnightBlue
    End Sub
    Private Sub BtnSsave_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSsave.LostFocus
        BtnSsave.BackColor = Color.SteelBlue
    End Sub
    Private Sub btnstock_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles btnstock.GotFocus
        btnstock.BackColor = Color.MidnightBlue
    End Sub
    Private Sub btnstock_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles btnstock.LostFocus
        btnstock.BackColor = Color.SteelBlue
    End Sub
    Private Sub Txtnetrate_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txtnetrate.LostFocus
        ' Margin percent is (selling rate minus net rate) divided by the selling rate, times 100.
        ' A selling rate of zero is replaced by 1 to avoid dividing by zero. Example: srt 120 and
        ' netrate 90 give 30/120*100 = 25. With srt 0 and netrate 50 the result is (0-50)/1*100 =
        ' -5000.
        TxtMarg.Text = TransformN(((Val(Txtsrt.Text) - Val(Txtnetrate.Text)) / IIf(Val(Txtsrt.Text) = 0, 1, Val(Txtsrt.Text))) * 100, 10, 2, True, "")
    End Sub
    Private Sub TxtNetRate_TabIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Txtnetrate.TabIndexChanged

    End Sub

    Private Sub TxtNetRate_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Txtnetrate.TextChanged

    End Sub

    Private Sub Txtsrt_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txtsrt.LostFocus
        ' Uses the same formula as Txtnetrate_LostFocus, but only when a net rate is present.
        ' Otherwise srt 120 with netrate 0 would show 100.
        If Val(Txtnetrate.Text) <> 0 Then
            TxtMarg.Text = TransformN(((Val(Txtsrt.Text) - Val(Txtnetrate.Text)) / IIf(Val(Txtsrt.Text) = 0, 1, Val(Txtsrt.Text))) * 100, 10, 2, True, "")
        Else
            ' The integer 0 is converted to the text "0" by the implicit conversion.
            TxtMarg.Text = 0
        End If

    End Sub
    Private Sub TxtSrt_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Txtsrt.TextChanged

    End Sub
    Private Sub TxtPtax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPtax.Validating
        ' Val turns text that is not numeric into 0, so the lookup runs with 0. The result lands
        ' in the shared Txdata, which TxtStper_Validating also overwrites.
        TxdataFn.GetPTxMas(Val(TxtPtax.Text), Txdata)

        ' An unknown tax value cancels validation, so the user cannot leave the box until a valid
        ' value is entered.
        If Not Txdata.Txexists Then
            e.Cancel = True
            Exit Sub
        End If
        ' Defaults from the tax master fill only the boxes that are blank, so account codes the
        ' user has already typed are kept.
        If Trim(TxtPuaccod.Text) = "" Then TxtPuaccod.Text = Txdata.TxPucod
        If Trim(TxtPpraccod.Text) = "" Then TxtPpraccod.Text = Txdata.TxPrcod

        If Trim(TxtIgstPuac.Text) = "" Then TxtIgstPuac.Text = Txdata.IgstPUac
        If Trim(TxtIgstprac.Text) = "" Then TxtIgstprac.Text = Txdata.IgstPrAC

    End Sub

    Private Sub TxtStper_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtStper.Validating
        ' Same flow as TxtPtax_Validating, but it fills the sales-side account boxes instead of
        ' the purchase-side ones.
        TxdataFn.GetPTxMas(Val(TxtStper.Text), Txdata)

        If Not Txdata.Txexists Then
            e.Cancel = True
            Exit Sub
        End If

        If Trim(txtSalesCode.Text) = "" Then txtSalesCode.Text = Txdata.Txsacod
        If Trim(TxtSraccod.Text) = "" Then TxtSraccod.Text = Txdata.TxSrcod

        If Trim(TxtIgstsac.Text) = "" Then TxtIgstsac.Text = Txdata.IgstSaAc
        If Trim(TxtIgstsrac.Text) = "" Then TxtIgstsrac.Text = Txdata.Igstsrac

    End Sub
    Private Sub CmdRate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdRate.Click
        ' The rate frame opens with copies of the current srt and MRP values. CmdCclose only hides
        ' it and copies nothing back.
        FraRate.Visible = True
        TxtCsrt.Text = Txtsrt.Text
        TxtCMrp.Text = TxtMrp.Text
        TxtCsrt.Focus()
    End Sub

    Private Sub CmdCclose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdCclose.Click
        FraRate.Visible = False
    End Sub

    Private Sub CmdCok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdCok.Click

    End Sub
    Private Sub TxtSraccod_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtSraccod.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the account search for this box. The empty filter lets every account type
            ' be listed, unlike the supplier box.
            m_SrchAcmas(TxtSraccod, "")
        End If
    End Sub
    Private Sub TxtPpraccod_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtPpraccod.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtPpraccod, "")
        End If
    End Sub

    Private Sub TxtPuaccod_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtPuaccod.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtPuaccod, "")
        End If
    End Sub
    Private Sub txtSalesCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSalesCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(txtSalesCode, "")
        End If
    End Sub
    Private Sub TxtPpraccod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPpraccod.Validating
        Try
            ' The account lookup fills the shared Acdata. When the account exists its name goes to
            ' the label beside the box. Otherwise validation is cancelled and the previous label
            ' text stays. An exception from the lookup is caught, leaves e.Cancel unset, and lets
            ' focus move on.
            Acdatafn.GetAcmas(TxtPpraccod.Text, Acdata, DbService1)
            If Acdata.AcExists Then
                LblPraccod.Text = Acdata.Acnm
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub TxtPuaccod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPuaccod.Validating
        Try
            Acdatafn.GetAcmas(TxtPuaccod.Text, Acdata, DbService1)
            If Acdata.AcExists Then
                LblPuaacod.Text = Acdata.Acnm
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try


    End Sub
    Private Sub txtSalesCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSalesCode.Validating
        Try
            Acdatafn.GetAcmas(txtSalesCode.Text, Acdata, DbService1)
            If Acdata.AcExists Then
                lblSales.Text = Acdata.Acnm
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub TxtSraccod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSraccod.Validating
        Try
            Acdatafn.GetAcmas(TxtSraccod.Text, Acdata, DbService1)
            If Acdata.AcExists Then
                LblSraccod.Text = Acdata.Acnm
            Else
                e.Cancel = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    '=================================================================
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        ' Stores the cursor's offset from the form's top-left corner in screen coordinates.
        ' Example: form Left 100 and cursor X 150 give mousex 50.
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            ' Moves the form so the stored offset stays the same. Continuing the example, a cursor
            ' at X 300 puts Left at 250.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        ' Clearing drag stops MouseMove from repositioning the form after the button is released.
        drag = False
    End Sub
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
    Private Sub BtnMx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnMx.Click
        ' Restores the window to normal size rather than maximizing it.
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub BtnSclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSclose.Click
        ' Closing the stock panel re-enables the save frame that was disabled while the panel was
        ' open, then returns focus to Save.
        AlpnlStock.Visible = False
        FraSave.Enabled = True
        BtnSave.Focus()
    End Sub


    Private Sub BtnSsave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSsave.Click
        AlpnlStock.Visible = False
        FraSave.Enabled = True

        ' Each grid row whose ST_ID is zero is skipped. Every other row is written back through
        ' EditStomas under the trimmed product code, using its godown, rates, tax, flag and
        ' barcode cells.
        For Each dtrow As DataGridViewRow In dgvstock.Rows
            If rnull(dtrow.Cells("ST_ID").Value) <> 0 Then

                prodatafn.EditStomas(Trim(TxtCode.Text), rnull(dtrow.Cells("st_id").Value), _
                                     Trim(RnullS(dtrow.Cells("st_god").Value)), _
                                     rnull(dtrow.Cells("st_srt").Value), rnull(dtrow.Cells("st_mrp").Value), _
                                     rnull(dtrow.Cells("st_tps").Value), rnull(dtrow.Cells("st_ptax").Value), _
                                     RnullS(dtrow.Cells("st_flg").Value), Trim(RnullS(dtrow.Cells("st_mbarcode").Value)), _
                                     rnull(dtrow.Cells("st_crt").Value), rnull(dtrow.Cells("st_wrt").Value))
            End If
        Next
        BtnSave.Focus()
    End Sub

    Private Sub BtnArabicName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnArabicName.Click
        ' Fills the local-language name from the English name, using the language setting in
        ' Sysc.SyLL.
        TxtLLnm.Text = ToArabic(TxtName.Text, Sysc.SyLL)
    End Sub

    Private Sub txtSalesCode_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSalesCode.TextChanged

    End Sub

    Private Sub TxtIgstsac_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtIgstsac.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtIgstsac, "")
        End If
    End Sub

    Private Sub TxtIgstsac_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtIgstsac.TextChanged

    End Sub

    Private Sub TxtIgstPuac_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtIgstPuac.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtIgstPuac, "")
        End If
    End Sub

    Private Sub TxtIgstPuac_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtIgstPuac.TextChanged

    End Sub

    Private Sub TxtIgstsrac_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtIgstsrac.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtIgstsrac, "")
        End If
    End Sub

    Private Sub TxtIgstprac_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtIgstprac.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtIgstprac, "")
        End If
    End Sub
    Private Sub TxtIgstprac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtIgstprac.Validating
        Try
            Acdatafn.GetAcmas(TxtIgstprac.Text, Acdata, DbService1)
            If Acdata.AcExists Then
                Lbligstprac.Text = Acdata.Acnm
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtIgstPuac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtIgstPuac.Validating
        Try
            Acdatafn.GetAcmas(TxtIgstPuac.Text, Acdata, DbService1)
            If Acdata.AcExists Then
                Lbligstpuac.Text = Acdata.Acnm
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try


    End Sub
    Private Sub TxtIgstsac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtIgstsac.Validating
        Try
            Acdatafn.GetAcmas(TxtIgstsac.Text, Acdata, DbService1)
            If Acdata.AcExists Then
                lbligstsac.Text = Acdata.Acnm
            Else
                e.Cancel = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtIgstsrac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtIgstsrac.Validating
        Try
            Acdatafn.GetAcmas(TxtIgstsrac.Text, Acdata, DbService1)
            If Acdata.AcExists Then
                Lbligstsrac.Text = Acdata.Acnm
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try


    End Sub

    Private Sub TxtCode_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCode.TextChanged


    End Sub


    Private Sub BtnAddclose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddclose.Click
        PnlSub.Visible = False
        FraSave.Enabled = True

    End Sub


    ''' <summary>
    ''' Opens the sub-pack panel and disables the save frame until BtnAddclose re-enables it, so the
    ''' product cannot be saved while the panel is open.
    ''' </summary>
    Private Sub BtnSub_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSub.Click
        PnlSub.Visible = True
        FraSave.Enabled = False
        DgvPack.Focus()
    End Sub

    Private Sub TxtSubcat_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtSubcat.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the sub-category search, which writes the chosen code into the box.
            m_srchproSUBcat(TxtSubcat)
        End If
    End Sub

    Private Sub TxtSubcat_RegionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSubcat.RegionChanged

    End Sub

    Private Sub TxtSubcat_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSubcat.TextChanged

    End Sub

    Private Sub TxtSubcat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSubcat.Validating
        ' A blank sub-category is accepted, and the existing Tag and label are left unchanged.
        If Trim(TxtSubcat.Text) = "" Then
            Exit Sub
        End If
        ' When found, the name goes to the label and the id is stored in the box's Tag for later
        ' use.
        ProcatdataFn.GetProsubCatMas(Trim(TxtSubcat.Text), Bdt, Procatdata)
        If Procatdata.CSCEXISTS Then
            LblSubcat.Text = Procatdata.CSC_NM
            TxtSubcat.Tag = Procatdata.CSC_ID
        Else
            ' When not found, the search dialog opens. If it leaves a code in the box, a Tab is
            ' queued. Validation is still cancelled now, and the queued Tab then runs validation
            ' again on the picked code. Tag is reset to 0 so an old id is not kept.
            m_srchproSUBcat(TxtSubcat)
            If Len(Trim(TxtSubcat.Text)) <> 0 Then SendKeys.Send("{tab}")
            TxtSubcat.Tag = 0
            e.Cancel = True

        End If

    End Sub


    Private Sub Panel6_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panel6.Paint

    End Sub

    Private Sub PnlSub_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PnlSub.Paint

    End Sub

    Private Sub BtnRackClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRackClose.Click
        PnlRack.Visible = False
        PnlMain.Enabled = True
        BtnRack.Focus()
    End Sub
    Private Sub BtnRack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRack.Click
        ' Racks can only be opened while Editing is True, which BtnNewcode_Click sets to False.
        If Editing = False Then Exit Sub
        PnlRack.BringToFront()
        ' The main panel is disabled so only the rack grid takes input while it is shown.
        PnlMain.Enabled = False
        PnlRack.Visible = True

        'fill DgvRAck
        Dim ds As New DataSet
        Dim dt As New DataTable

        ' Rackdt is rebuilt on every open, so changes in the grid that were never sent are lost.
        ' All five columns are strings, so the numeric ids are stored as text.
        Rackdt = New DataTable
        Rackdt.Clear()

        Rackdt.Columns.Add(New DataColumn("CBK_BRCOD", GetType(String)))
        Rackdt.Columns.Add(New DataColumn("CBK_BRID", GetType(String)))
        Rackdt.Columns.Add(New DataColumn("CBK_BRNM", GetType(String)))
        Rackdt.Columns.Add(New DataColumn("CBK_RACKNO", GetType(String)))
        Rackdt.Columns.Add(New DataColumn("CBK_ID", GetType(String)))

        ' Fetches rack rows for the trimmed product code and the current branch. The branch code,
        ' id, name, rack number and rack id columns are copied into the CBK_ columns in that
        ' order.
        ds = DbService1.GetRack(m_Constring, Trim(TxtCode.Text), m_BranchCode, "")

        dt = ds.Tables(0)
        For Each dRow As DataRow In dt.Rows
            Rackdt.Rows.Add(RnullS(dRow!BR_COD), rnull(dRow!BR_ID), RnullS(dRow!BR_NM), _
                           RnullS(dRow!BK_RACKNO), rnull(dRow!BK_ID))
        Next
        DgvRack.DataSource = Rackdt
        DgvRack.EnableHeadersVisualStyles = False
        DgvRack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        For Each x As DataGridViewColumn In DgvRack.Columns
            ' Sorting is turned off for every column, so the grid keeps the order of rows as
            ' loaded.
            x.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        With DgvRack.Columns
            .Item("CBK_RACKNO").Width = 200
            .Item("CBK_RACKNO").HeaderText = "Rack No."
            .Item("CBK_BRCOD").HeaderText = "Branch Code"
            .Item("CBK_BRNM").HeaderText = "Branch Name"

            ' The ids are hidden and the branch columns are read-only, which leaves the rack
            ' number as the only cell meant to be edited.
            .Item("CBK_BRID").Visible = False
            .Item("CBK_ID").Visible = False

            .Item("CBK_BRCOD").ReadOnly = True
            .Item("CBK_BRNM").ReadOnly = True

            ' Rack numbers are limited to 25 characters as they are typed.
            DirectCast(DgvRack.Columns("CBK_RACKNO"), DataGridViewTextBoxColumn).MaxInputLength = 25

        End With
        DgvRack.Focus()

    End Sub
    Private Sub BtnRackExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRackExit.Click
        Dim dt As New DataTable
        Dim s As New StringWriter
        ' The grid's DataSource must be the Rackdt bound in BtnRack_Click. The new DataTable
        ' created above is replaced at once.
        dt = DgvRack.DataSource
        dt.TableName = "Table"
        ' With the table named "Table", WriteXml writes each rack row as a Table element holding
        ' the CBK_ columns. That XML text is what UPDATE_RACK receives.
        dt.WriteXml(s)
        ' Sends the rack XML with the logged-in user, the trimmed product code and the numeric
        ' value of TxtCode.Tag.
        DbService1.UPDATE_RACK(s.ToString, m_LogedinUser, Trim(TxtCode.Text), Val(TxtCode.Tag), m_Constring, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        PnlRack.Visible = False
        PnlMain.Enabled = True
        BtnSave.Focus()
    End Sub

    Private Sub PnlRack_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PnlRack.Paint

    End Sub

    Private Sub Txtbarcode_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Txtbarcode.TextChanged

    End Sub
    Private Sub Txtbarcode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtbarcode.Validating
        ' When focus has moved to Button5, which closes the form, validation is skipped so a bad
        ' barcode does not block closing.
        If ActiveControl Is Button5 Then Exit Sub
        If Trim(Txtbarcode.Text) = "" Then Exit Sub
        ' The barcode is stored in upper case, so the later comparisons use the same case.
        Txtbarcode.Text = UCase(Txtbarcode.Text)

        Dim procod As String = ""
        ' Only the first 25 characters of the lookup result are kept, trimmed and upper-cased.
        procod = UCase(Trim(Mid(prodatafn.GetBarcode(Trim(Txtbarcode.Text), Stid, "", ""), 1, 25)))
        ' A result equal to the typed barcode, or equal to this product's own code, is accepted.
        ' Any other result counts as a duplicate. Example: barcode ABC123 returning P0001 while
        ' TxtCode holds P0002 shows the message and cancels validation.
        If procod <> Trim(Txtbarcode.Text) Then
            If Trim(procod) <> Trim(TxtCode.Text) Then
                MsgBox("Duplicate Barcode.  Given for Product Code " & procod)
                e.Cancel = True
            End If
        End If

    End Sub

#Region "Supplier"
    Private Sub TxtSup_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtSup.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' The supplier search lists only accounts whose AC_UNTYP is SC.
            m_SrchAcmas(TxtSup, "AC_UNTYP='SC'")
        End If
    End Sub

    Private Sub TxtSup_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSup.TextChanged

    End Sub

    Private Sub TxtSup_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSup.Validating
        ' A blank supplier is accepted without a lookup.
        If Trim(TxtSup.Text) = "" Then Exit Sub

        Acdatafn.GetAcmas(TxtSup.Text, Acdata, DbService1)
        If Acdata.AcExists Then
            ' The account must exist and have AcUntyp of SC. This repeats the F3 filter for codes
            ' that are typed in by hand. On failure validation is cancelled and Lblsup keeps its
            ' old text.
            If Acdata.AcUntyp <> "SC" Then
                e.Cancel = True
                Exit Sub
            End If
            Lblsup.Text = Acdata.Acnm
        Else
            e.Cancel = True
            Exit Sub
        End If

    End Sub

#End Region
End Class
End Namespace
