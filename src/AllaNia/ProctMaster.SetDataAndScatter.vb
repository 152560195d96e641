' Moves one product record between the form's controls and the shared prodata object, in both
' directions. SetData copies the controls into prodata and also writes the same values as a
' one-row table into an XML string kept in prodata.Xdet. scatter does the reverse, filling the
' controls and their description labels and then splitting the product's total stock over three
' pack sizes. clearall resets the controls for a fresh entry. The TxtCode Validating handler loads
' prodata by code and either leaves the form empty for a new product (Editing False) or scatters
' the found one (Editing True); SetData later turns that flag into CPM_EDIT.
Imports System.ComponentModel

Namespace allaNia
Partial Public Class ProctMaster
    Inherits Form

    ''' <summary>
    ''' Returns False only for a blank name, but it does not stop there: prodata and Xdet are still
    ''' filled, so callers must check the result before saving.
    ''' </summary>
    Public Function SetData() As Boolean
        SetData = True
        If Len(Trim(TxtName.Text)) = 0 Then SetData = False : MessageBox.Show("Name Cannot be blank")
        ' Columns are filled by position from the Rows.Add call below, so a column added, removed
        ' or moved here needs the same change in that argument list; every column is String, so
        ' numeric fields are stored as text.
        Dim dt As New DataTable
        dt = New DataTable
        dt.Clear()
        dt.Columns.Add(New DataColumn("CPM_COD", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_NM", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_LLNM", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_CC", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_UN", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_STL", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_PRT", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_SRT", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_CRT", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_WRT", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_RCK", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_SAACCOD", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_SRACCOD", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_PUACCOD", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_PRACCOD", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_IGSTSAC", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_IGSTSRAC", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_IGSTPUAC", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_IGSTPRAC", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_PTAX", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_TPS", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_IG", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_HSN", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_P1", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_Q1", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_P2", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_Q2", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_UOM", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_NRT", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_BARCODE", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_INV", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_OQTY", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_TFRL", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_TFRQ", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_MRP", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_SG", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_KGS", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_PAC", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_RM", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_DEPT", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_SUBCAT", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_QTYPROMPT", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_CMID", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_GRID", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_SGID", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_SUBCATID", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_INACTIVE", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_SUP", GetType(String)))
        dt.Columns.Add(New DataColumn("CPM_COUNTRY", GetType(String)))
        Dim GetDetDat As New DataTable
        ' Receives the XML written by dt.WriteXml; its text becomes prodata.Xdet.
        Dim SR As New IO.StringWriter
        GetDetDat = DgvPack.DataSource
        ' Editing is set by txtcode_Validating: True after an existing code was scattered, False
        ' for a code not found.
        If Editing = True Then
            prodata.CPM_EDIT = 1
        Else
            prodata.CPM_EDIT = 0
        End If
        ' The four option buttons map to 0 to 3; scatter maps back with the same numbers, so both
        ' places must change together. If none is checked, CPm_Inv keeps its earlier value.
        If OptStock.Checked = True Then prodata.CPm_Inv = 0
        If OptNonInv.Checked = True Then prodata.CPm_Inv = 1
        If OptCombo.Checked = True Then prodata.CPm_Inv = 2
        If OptJob.Checked = True Then prodata.CPm_Inv = 3
        prodata.pm_subcat = Trim(TxtSubcat.Text)
        ' The id comes from the box's Tag, not its text; Val gives 0 when the tag does not start
        ' with a number.
        prodata.pm_subcatid = Val(TxtSubcat.Tag)
        ' Prosub is always set to this fixed empty table, whatever the form shows.
        prodata.Prosub = "<NewDataSet><Table></Table></NewDataSet>"
        prodata.LLNM = Trim(TxtLLnm.Text)
        prodata.CPM_IGSTSAC = Trim(TxtIgstsac.Text)
        prodata.CPM_IGSTSRAC = Trim(TxtIgstsrac.Text)
        prodata.CPM_IGSTPUAC = Trim(TxtIgstPuac.Text)
        prodata.CPM_IGSTPRAC = Trim(TxtIgstprac.Text)
        prodata.Saaccod = Trim(txtSalesCode.Text)
        prodata.Puaccod = Trim(TxtPuaccod.Text)
        prodata.Praccod = Trim(TxtPpraccod.Text)
        prodata.Sraccod = Trim(TxtSraccod.Text)
        prodata.Cpm_Pac = Trim(TxtPac.Text)
        prodata.CPM_COD = Trim(TxtCode.Text)
        prodata.Cpm_Dept = Trim(CmbDept.Text)
        prodata.CPM_NM = Trim(TxtName.Text)
        prodata.CPM_CC = Trim(TxtCompany.Text)
        prodata.Cpm_Hsn = Trim(TxtHsn.Text)
        ' Blank, "0" or non-numeric text gives 1, so "abc" stores 1 and "12" stores 12; what this
        ' form saves is never 0.
        prodata.CPM_UN = IIf(Val(txtsalespack.Text) = 0, 1, Val(txtsalespack.Text))
        prodata.CPM_STL = Trim(rnull(TxtOrderlevel.Text))
        prodata.CPM_PRT = Trim(rnull(TxtByRate.Text))
        prodata.CPM_MRP = Trim(rnull(TxtMrp.Text))
        prodata.CPM_SRT = Trim(rnull(Txtsrt.Text))
        prodata.Cpm_Wrt = Trim(rnull(Txtwrt.Text))
        prodata.Cpm_Crt = Trim(rnull(Txtcrt.Text))
        prodata.CPM_RCK = Trim(txtrackno.Text)
        prodata.CPM_IG = Trim(Txtgeneric.Text)
        ' Val reads leading digits only, so "12 pcs" gives 12 and "pcs" gives 0.
        prodata.CPM_Q1 = Val(txtqty1.Text)
        prodata.CPM_Q2 = Val(TxtQty2.Text)
        prodata.CPM_BARCODE = Trim(Txtbarcode.Text)
        prodata.CPM_CAT = Trim(Txtcategory.Text)
        ' Only the first four characters of the trimmed text are kept, e.g. "CARTON" becomes
        ' "CART"; CPM_UNP below keeps five, giving "CARTO".
        prodata.CPM_P1 = Mid(Trim(CmbPacak2.Text), 1, 4)
        prodata.CPM_P2 = Mid(Trim(CmbPack3.Text), 1, 4)
        prodata.CPM_UNP = Mid(Trim(CmbSpac1.Text), 1, 5)
        prodata.CPM_NRT = Val(Txtnetrate.Text)
        prodata.Cpm_Ptax = Val(TxtPtax.Text)
        prodata.Cpm_Tps = Val(TxtStper.Text)
        prodata.Cpm_Oqty = Val(TxtOqty.Text)
        ' These two are always stored as zero from this form.
        prodata.Cpm_Tfrl = 0
        prodata.Cpm_Tfrq = 0
        prodata.CPM_WEIGHT = Val(TxtWeight.Text)
        prodata.Cpm_Rm = Val(TxtMarg.Text)
        ' Check boxes are stored as 1 or 0; scatter reads them back the same way.
        prodata.Cpm_qtyprompt = IIf(ChkQty.Checked = True, 1, 0)
        ' Ids are read from the Tag of each lookup box, not from its text, so they are 0 when the
        ' tag is empty.
        prodata.PmCmid = Val(TxtCompany.Tag)
        prodata.Pmgrid = Val(Txtgeneric.Tag)
        prodata.PmSgid = Val(Txtcategory.Tag)
        prodata.CPM_SUP = Trim(TxtSup.Text)
        prodata.Inactive = IIf(ChkInactive.Checked = True, 1, 0)

        prodata.Cpm_Country = Trim(CmbCountry.Text)

        ' Several columns take a field of another name: CPM_UOM gets CPM_UNP, CPM_SG gets CPM_CAT,
        ' CPM_KGS gets CPM_WEIGHT, CPM_CMID gets PmCmid, CPM_GRID gets Pmgrid, CPM_SGID gets
        ' PmSgid and CPM_INACTIVE gets Inactive.
        dt.Rows.Add(Trim(TxtCode.Text), prodata.CPM_NM, prodata.LLNM, prodata.CPM_CC, prodata.CPM_UN, prodata.CPM_STL, prodata.CPM_PRT, prodata.CPM_SRT, prodata.Cpm_Crt, prodata.Cpm_Wrt, prodata.CPM_RCK,
                    prodata.Saaccod, prodata.Sraccod, prodata.Puaccod, prodata.Praccod, prodata.CPM_IGSTSAC, prodata.CPM_IGSTSRAC, prodata.CPM_IGSTPUAC, prodata.CPM_IGSTPRAC, prodata.Cpm_Ptax,
                    prodata.Cpm_Tps, prodata.CPM_IG, prodata.Cpm_Hsn, prodata.CPM_P1, prodata.CPM_Q1, prodata.CPM_P2, prodata.CPM_Q2, prodata.CPM_UNP, prodata.CPM_NRT, prodata.CPM_BARCODE,
                    prodata.CPm_Inv, prodata.Cpm_Oqty, prodata.Cpm_Tfrl, prodata.Cpm_Tfrq, prodata.CPM_MRP, prodata.CPM_CAT, prodata.CPM_WEIGHT, prodata.Cpm_Pac, prodata.Cpm_Rm, prodata.Cpm_Dept,
                    prodata.pm_subcat, prodata.Cpm_qtyprompt, prodata.PmCmid, prodata.Pmgrid, prodata.PmSgid, prodata.pm_subcatid, prodata.Inactive, prodata.CPM_SUP, prodata.Cpm_Country
                    )
        ' Each row is written as an element named "Table", with one child element per column.
        dt.TableName = "Table"
        dt.WriteXml(SR)
        prodata.Xdet = SR.ToString


    End Function
    ''' <summary>
    ''' Puts the form back to entry defaults. Setting SelectedIndex to 0 on CmbCountry and CmbSpac1
    ''' throws if their lists are empty. The code box keeps its text; only its ReadOnly flag is
    ''' reset.
    ''' </summary>
    Public Sub clearall()
        CmbCountry.SelectedIndex = 0
        TxtSup.Text = ""
        Lblsup.Text = ""
        ChkInactive.Checked = False
        TxtSubcat.Text = ""
        LblSubcat.Text = ""
        TxtSubcat.Tag = 0
        TxtLLnm.Text = ""
        TxtIgstsac.Text = ""
        lbligstsac.Text = ""
        TxtIgstsrac.Text = ""
        Lbligstsrac.Text = ""
        TxtIgstPuac.Text = ""
        Lbligstpuac.Text = ""
        TxtIgstprac.Text = ""
        Lbligstprac.Text = ""
        txtSalesCode.Text = ""
        TxtSraccod.Text = ""
        TxtPuaccod.Text = ""
        TxtPpraccod.Text = ""
        lblSales.Text = ""
        LblPuaacod.Text = ""
        LblPraccod.Text = ""
        LblSraccod.Text = ""
        ' Prm holds the margin loaded by scatter; it is zeroed at the end with the other fields.
        Newcode = False
        TxtPac.Text = ""
        TxtCode.ReadOnly = False

        TxtOqty.Text = ""
        TxtPtax.Text = ""
        TxtStper.Text = ""
        OptStock.Checked = True
        TxtMarg.Text = ""
        Lblcategory.Text = ""
        LblGeneric.Text = ""
        LblMrp.Text = ""
        LblStock1.Text = ""
        LblStock2.Text = ""
        LblStock3.Text = ""
        TxtName.Text = ""
        ChkQty.Checked = False
        ' Matches the default of 1 that SetData stores for CPM_UN.
        txtsalespack.Text = 1
        TxtOrderlevel.Text = ""
        TxtByRate.Text = ""
        TxtMrp.Text = ""

        txtrackno.Text = ""
        Txtgeneric.Text = ""
        txtqty1.Text = ""
        TxtQty2.Text = ""

        Txtbarcode.Text = ""
        Txtcategory.Text = ""

        CmbPacak2.Text = ""
        CmbPack3.Text = ""
        CmbSpac1.SelectedIndex = 0
        Txtnetrate.Text = ""

        TxtRate2.Text = ""
        TxtRate3.Text = ""

        Txtcrt.Text = ""
        Txtwrt.Text = ""

        TxtOqty.Text = ""

        TxtMrp.Text = ""


        TxtWeight.Text = ""

        Txtsrt.Text = ""
        TxtHsn.Text = ""
        CmbDept.Text = ""
        Prm = 0

    End Sub
    ''' <summary>
    ''' Needs prodata already loaded, as GetProMas does in txtcode_Validating. Plain values are
    ''' copied first, then the lookup handlers run on the codes just set, then stock is split.
    ''' </summary>
    Public Sub scatter()
        ChkQty.Checked = IIf(rnull(prodata.Cpm_qtyprompt) = 1, True, False)
        TxtCode.Tag = prodata.CPM_ID
        TxtName.Text = RnullS(prodata.CPM_NM)
        TxtPac.Text = prodata.Cpm_Pac
        TxtCompany.Text = RnullS(prodata.CPM_CC)
        txtsalespack.Text = rnull(prodata.CPM_UN)
        TxtOrderlevel.Text = rnull(prodata.CPM_STL)
        CmbCountry.Text = prodata.Cpm_Country

        ' All rates pass m_IDecpos in the third argument, while the quantity fields below pass 0
        ' there and the tax fields pass 2.
        TxtByRate.Text = TransformN(rnull(prodata.CPM_PRT), 10, m_IDecpos, True)
        TxtMrp.Text = TransformN(rnull(prodata.CPM_MRP), 10, m_IDecpos, True)
        Txtcrt.Text = TransformN(rnull(prodata.Cpm_Crt), 10, m_IDecpos, True)
        Txtwrt.Text = TransformN(rnull(prodata.Cpm_Wrt), 10, m_IDecpos, True)
        Txtsrt.Text = TransformN(rnull(prodata.CPM_SRT), 10, m_IDecpos, True)

        txtrackno.Text = RnullS(prodata.CPM_RCK)

        txtSalesCode.Text = Trim(prodata.Saaccod)
        TxtSraccod.Text = Trim(prodata.Sraccod)
        TxtPuaccod.Text = Trim(prodata.Puaccod)
        TxtPpraccod.Text = Trim(prodata.Praccod)

        Txtgeneric.Text = RnullS(prodata.CPM_IG)

        TxtIgstsac.Text = prodata.CPM_IGSTSAC
        TxtIgstsrac.Text = prodata.CPM_IGSTSRAC
        TxtIgstPuac.Text = prodata.CPM_IGSTPUAC
        TxtIgstprac.Text = prodata.CPM_IGSTPRAC

        TxtSubcat.Text = prodata.pm_subcat
        ' Restoring the tag lets SetData read back the stored subcategory id through
        ' Val(TxtSubcat.Tag).
        TxtSubcat.Tag = prodata.pm_subcatid


        txtqty1.Text = TransformN(rnull(prodata.CPM_Q1), 10, 0, True)
        TxtQty2.Text = TransformN(rnull(prodata.CPM_Q2), 10, 0, True)

        Txtbarcode.Text = RnullS(prodata.CPM_BARCODE)
        Txtcategory.Text = RnullS(prodata.CPM_CAT)
        TxtHsn.Text = RnullS(prodata.Cpm_Hsn)
        CmbPacak2.Text = RnullS(prodata.CPM_P1)
        CmbPack3.Text = RnullS(prodata.CPM_P2)
        CmbSpac1.Text = RnullS(prodata.CPM_UNP)
        CmbDept.Text = RnullS(prodata.Cpm_Dept)

        TxtLLnm.Text = prodata.LLNM
        Txtnetrate.Text = TransformN(RnullS(prodata.CPM_NRT), 10, m_IDecpos, True)
        TxtPtax.Text = TransformN(rnull(prodata.Cpm_Ptax), 6, 2, True)
        TxtStper.Text = TransformN(rnull(prodata.Cpm_Tps), 6, 2, True)
        TxtOqty.Text = TransformN(rnull(prodata.Cpm_Oqty), 10, 0, True)


        TxtWeight.Text = RnullS(prodata.CPM_WEIGHT)
        ' A stored value outside 0 to 3 leaves the option buttons as they were.
        If rnull(prodata.CPm_Inv) = 0 Then OptStock.Checked = True
        If rnull(prodata.CPm_Inv) = 1 Then OptNonInv.Checked = True
        If rnull(prodata.CPm_Inv) = 2 Then OptCombo.Checked = True
        If rnull(prodata.CPm_Inv) = 3 Then OptJob.Checked = True
        TxtMarg.Text = TransformN(prodata.Cpm_Rm, 10, 2, False, "")
        ' Prm keeps the loaded margin; clearall sets it back to 0.
        Prm = rnull(prodata.Cpm_Rm)
        TxtSup.Text = prodata.CPM_SUP
        ChkInactive.Checked = IIf(prodata.Inactive = 1, True, False)

        ' The supplier label is looked up only when a supplier code is present; otherwise it keeps
        ' its earlier text.
        If Not Trim(TxtSup.Text) = "" Then Acdatafn.GetAcmas(Trim(TxtSup.Text), Acdata, DbService1) : Lblsup.Text = Acdata.Acnm


        ' These handlers are called directly, only so they fill their labels from the codes just
        ' loaded (an unknown code sets Cancel on arguments of their own).
        txtcompany_Validating(Me, New CancelEventArgs())
        txtcategory_Validating(Me, New CancelEventArgs())
        txtgeneric_Validating(Me, New CancelEventArgs())
        TxtSubcat_Validating(Me, New CancelEventArgs())

        ' LblMrp shows the formatted Txtsrt text, not the MRP field.
        LblMrp.Text = Txtsrt.Text

        ' Fills stodata for this code; Cst_Tstqty is the total split over the three pack sizes
        ' below.
        stodatafn.GetTotStoQtyoneproduct(Trim(TxtCode.Text), "", stodata)
        Dim stock As Double
        Dim stock1 As Double
        Dim stock2 As Double
        stock = 0
        stock1 = 0
        stock2 = 0
        TxtRate2.Text = ""
        TxtRate3.Text = ""
        TxtRate2.Visible = True
        ' The largest of CPM_UN, Q1 and Q2 takes the whole count first, and each remainder is
        ' passed to the next size. The three tests use strict greater-than, so at most one block
        ' runs; when two sizes tie for largest, none runs and all counts stay 0. Example with
        ' CPM_UN 12, Q1 6, Q2 0 and total 30: if ConInt(30/12) yields 2, then 30 - 24 = 6 and 6/6
        ' gives stock1 1.
        If prodata.CPM_UN > prodata.CPM_Q1 And prodata.CPM_UN > prodata.CPM_Q2 Then
            stock = ConInt(stodata.Cst_Tstqty / prodata.CPM_UN)
            ' The larger of Q1 and Q2 is filled before the smaller, so the order of the two blocks
            ' follows the pack sizes.
            If (prodata.CPM_Q1 > prodata.CPM_Q2) Then
                stock1 = stock * prodata.CPM_UN
                stock1 = stodata.Cst_Tstqty - stock1
                stock1 = ConInt(stock1 / prodata.CPM_Q1)
                If Not prodata.CPM_Q2 = 0 Then
                    stock2 = stock * prodata.CPM_UN
                    stock2 = stock2 + (stock1 * prodata.CPM_Q1)
                    stock2 = stodata.Cst_Tstqty - stock2
                    stock2 = ConInt(stock2 / prodata.CPM_Q2)
                End If
            Else
                ' Here Q2 is at least Q1, so Q2 is worked out before Q1, and Q1 subtracts what Q2
                ' already took.
                If Not prodata.CPM_Q2 = 0 Then
                    stock2 = stock * prodata.CPM_UN
                    stock2 = stodata.Cst_Tstqty - stock2
                    stock2 = ConInt(stock2 / prodata.CPM_Q2)
                End If
                If Not prodata.CPM_Q1 = 0 Then
                    stock1 = stock * prodata.CPM_UN
                    stock1 = stock1 + (stock2 * prodata.CPM_Q2)
                    stock1 = stodata.Cst_Tstqty - stock1
                    stock1 = ConInt(stock1 / prodata.CPM_Q1)
                End If
            End If
        End If
        ' Same split, with Q1 as the largest pack taking its count first.
        If prodata.CPM_Q1 > prodata.CPM_UN And prodata.CPM_Q1 > prodata.CPM_Q2 Then
            stock1 = ConInt(stodata.Cst_Tstqty / prodata.CPM_Q1)
            If (prodata.CPM_UN > prodata.CPM_Q2) Then
                stock = stock1 * prodata.CPM_Q1
                stock = stodata.Cst_Tstqty - stock
                stock = ConInt(stock / prodata.CPM_UN)
                If Not prodata.CPM_Q2 = 0 Then
                    stock2 = stock * prodata.CPM_UN
                    stock2 = stock2 + (stock1 * prodata.CPM_Q1)
                    stock2 = stodata.Cst_Tstqty - stock2
                    stock2 = ConInt(stock2 / prodata.CPM_Q2)
                End If

            Else
                If Not prodata.CPM_Q2 = 0 Then
                    stock2 = stock1 * prodata.CPM_Q1
                    stock2 = stodata.Cst_Tstqty - stock2
                    stock2 = ConInt(stock2 / prodata.CPM_Q2)
                End If
                ' This block runs when Q2 is at least CPM_UN; the zero test keeps it from dividing
                ' by a 0 pack size.
                If Not prodata.CPM_UN = 0 Then
                    stock = stock2 * prodata.CPM_Q2
                    stock = stock + (stock1 * prodata.CPM_Q1)
                    stock = stodata.Cst_Tstqty - stock
                    stock = ConInt(stock / prodata.CPM_UN)
                End If

            End If

        End If
        ' Same split, with Q2 as the largest pack taking its count first.
        If prodata.CPM_Q2 > prodata.CPM_UN And prodata.CPM_Q2 > prodata.CPM_Q1 Then
            stock2 = ConInt(stodata.Cst_Tstqty / prodata.CPM_Q2)
            If (prodata.CPM_UN > prodata.CPM_Q1) Then
                stock = stock2 * prodata.CPM_Q2
                stock = stodata.Cst_Tstqty - stock
                stock = ConInt(stock / prodata.CPM_UN)
                If Not prodata.CPM_Q1 = 0 Then
                    stock1 = stock * prodata.CPM_UN
                    stock1 = stock1 + (stock2 * prodata.CPM_Q2)
                    stock1 = stodata.Cst_Tstqty - stock1
                    stock1 = ConInt(stock1 / prodata.CPM_Q1)
                End If
            Else
                ' Q1 is at least CPM_UN here, so Q1 is filled before CPM_UN takes the last
                ' remainder.
                If Not prodata.CPM_Q1 = 0 Then
                    stock1 = stock2 * prodata.CPM_Q2
                    stock1 = stodata.Cst_Tstqty - stock1
                    stock1 = ConInt(stock1 / prodata.CPM_Q1)
                End If
                If Not prodata.CPM_UN = 0 Then
                    stock = stock2 * prodata.CPM_Q2
                    stock = stock + (stock1 * prodata.CPM_Q1)
                    stock = stodata.Cst_Tstqty - stock
                    stock = ConInt(stock / prodata.CPM_UN)
                End If
            End If
        End If
        TxtRate3.Visible = True
        ' The labels show the counts in CPM_UN, Q1, Q2 order, whichever block produced them.
        LblStock1.Text = Trim(TransformN(stock, 7, 0, True))
        LblStock2.Text = Trim(TransformN(stock1, 7, 0, True))
        LblStock3.Text = Trim(TransformN(stock2, 7, 0, True))
    End Sub

    ''' <summary>
    ''' Loads the product for the typed code when the code box loses focus; cancelling keeps focus
    ''' in the box.
    ''' </summary>
    Private Sub txtcode_Validating(sender As Object, e As CancelEventArgs) Handles TxtCode.Validating
        Dim tstp As String = ""
        ' Moving to the exit, new-code or Button5 control skips every check, so the user can leave
        ' without a valid code.
        If ActiveControl Is BtnExit Or ActiveControl Is BtnNewcode Or ActiveControl Is Button5 Then Exit Sub
        If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
        ' The typed text is replaced by what GetBarcode returns for it, cut to 15 characters,
        ' before the product lookup.
        TxtCode.Text = Trim(Mid(prodatafn.GetBarcode(Trim(TxtCode.Text), Stid, "", tstp), 1, 15))
        prodatafn.GetProMas(Trim(TxtCode.Text), prodata)
        If prodata.CPM_EXIST = False Then

            ' With Partno 1, a new code must sort between "P1" and "P99999999999999" as text: "P5"
            ' passes, while "PA" (since "A" sorts after "9") and "Q1" are refused.
            If m_Sysc.Partno = 1 Then
                If Trim(TxtCode.Text) < "P1" Or Trim(TxtCode.Text) > "P99999999999999" Then e.Cancel = True : Exit Sub
            End If
            ' Without add rights the user cannot leave the box holding an unknown code.
            If Userdata.Add = False Then e.Cancel = True : Exit Sub
            ' A new code leaves the other fields untouched; scatter is not called.
            Editing = False
            Exit Sub
        Else
            ' Without edit rights the record is still shown, but both save buttons are disabled.
            If Userdata.Edit = False Then
                BtnSave.Enabled = False
                BtnSsave.Enabled = False
            End If
            ' scatter runs before Editing is set, and SetData reads Editing to set CPM_EDIT.
            scatter()
            Editing = True

        End If

    End Sub


    Private Sub txtcode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown

        ' F3 passes the code box to m_srchpromas with an empty second argument.
        If e.KeyCode = Keys.F3 Then
            m_srchpromas(TxtCode, "")
        End If
    End Sub

End Class
End Namespace
