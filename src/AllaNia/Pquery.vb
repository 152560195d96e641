' A product lookup form. The user enters a code or barcode in txtcode, which finds the product
' master, and scatter copies the product's packs, rates, taxes, stock levels and the names of its
' company, category and generic into the display fields. Clearall runs both when txtcode gains
' focus and before each successful scatter, so no value from the previous product stays on screen.
' Stock on hand for the current branch is split across the product's three pack sizes, largest
' pack first. Search walks DgvRpt for the text in SeaString and moves the current cell to the
' first match.
Namespace allaNia
Partial Public Class Pquery
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView2 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents DbService1 As DBService.DBService
    Friend WithEvents LblPack As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents FraSub As System.Windows.Forms.GroupBox
    Friend WithEvents Btnsubexit As System.Windows.Forms.Button
    Friend WithEvents Dgvsub As System.Windows.Forms.DataGridView
    Friend WithEvents BtnBrstock As System.Windows.Forms.Button
    Friend WithEvents PnlBrstock As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtnBrstockexit As System.Windows.Forms.Button
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridBrstock As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView1 As DevExpress.XtraGrid.Views.Card.CardView

    ''' <summary>
    ''' Each record object is paired with the function object that fills it. Both are created once
    ''' and reused for every lookup on this form.
    ''' </summary>
    Dim Procatdata As New ClassProcat
    Dim ProcatdataFn As New ClassProcatFn
    Dim prodata As New ClassProduct
    Dim prodatafn As New ClassProductFn
    Dim compdata As New ClassCompany
    Dim compdatafn As New ClassCompanyFn
    Dim gendata As New ClassGeneric
    Dim gendatafn As New ClassGenericFn
    Private stodata As New ClassStock
    Private stodatafn As New ClassStockFn
    ''' <summary>
    ''' Passed to GetBarcode on every validation of txtcode.
    ''' </summary>
    Dim Stid As Double
    ''' <summary>
    ''' Search matches this text anywhere in a cell's text, ignoring case.
    ''' </summary>
    Dim SeaString As String
    Sub Clearall()

        LblPack.Text = ""
        TxtPtax.Text = ""
        TxtStax.Text = ""
        TxtMarg.Text = ""
        lblcategory.Text = ""
        lblgeneric.Text = ""
        LblMrp.Text = ""
        LblStock1.Text = ""
        LblStock2.Text = ""
        LblStock3.Text = ""
        LblProduct.Text = ""
        ' The sales pack resets to 1, not to blank like the other fields.
        txtsalespack.Text = 1
        txtorderlevel.Text = ""
        txtbyrate.Text = ""
        txtmrp.Text = ""
        cmbsch.SelectedIndex = 0
        txtqty1.Text = ""
        txtqty2.Text = ""
        txtbarcode.Text = ""
        CmbPacak2.Text = ""
        CmbPack3.Text = ""
        CmbSpac1.SelectedIndex = 0
        TxtInvRate.Text = ""
        TxtRate2.Text = ""
        TxtRate3.Text = ""
        TxtMinlev.Text = ""
        TxtMaxlevel.Text = ""
        txtmrp.Text = ""
        lblcompany.Text = ""


        ' Both grids are unbound, so rows from an earlier query do not stay visible.
        DgvRpt.DataSource = Nothing
        GridControl1.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' Starts at row R and scans row by row, left to right. A caller can pass the row after the
    ''' last hit to step through further matches.
    ''' </summary>
    Private Sub Search(ByVal R As Integer)

        Try
            Dim IsFind As Integer = 0
            For i As Integer = R To DgvRpt.Rows.Count - 1
                ' Only columns 0 to 6 are scanned, and a match in a hidden column is ignored.
                For j As Integer = 0 To 6
                    If (RnullS(DgvRpt(j, i).Value).ToString.ToUpper.Contains(SeaString.ToUpper) And DgvRpt(j, i).Visible = True) Then
                        DgvRpt.Rows(i).Cells(j).Selected = True
                        ' DoEvents lets the selection repaint before CurrentCell moves, and
                        ' setting CurrentCell scrolls the grid to the found cell.
                        Application.DoEvents()
                        DgvRpt.CurrentCell = DgvRpt.Rows(i).Cells(j)
                        IsFind = 1

                    End If
                    If IsFind = 1 Then
                        Exit For
                    End If
                Next
                ' Both loops stop at the first match, so at most one cell is selected per call.
                If IsFind = 1 Then
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Expects prodata to be loaded already by GetProMas. It fills every display field from it,
    ''' then works out the margin, the related names and the pack-wise stock.
    ''' </summary>
    Sub scatter()

        LblPack.Text = prodata.Cpm_Pac
        LblProduct.Text = RnullS(prodata.CPM_NM)
        txtorderlevel.Text = rnull(prodata.CPM_STL)
        txtbyrate.Text = TransformN(rnull(prodata.CPM_PRT), 10, m_IDecpos, True, "")
        txtmrp.Text = TransformN(rnull(prodata.CPM_SRT), 10, m_IDecpos, True, "")
        cmbsch.SelectedIndex = rnull(prodata.CPM_SCH)
        txtqty1.Text = TransformN(rnull(prodata.CPM_Q1), 10, 0, True, "")
        txtqty2.Text = TransformN(rnull(prodata.CPM_Q2), 10, 0, True, "")
        txtbarcode.Text = RnullS(prodata.CPM_BARCODE)
        TxtInvRate.Text = TransformN(RnullS(prodata.CPM_NRT), 10, m_IDecpos, True, "")
        TxtCrt.Text = TransformN(RnullS(prodata.Cpm_Crt), 10, m_IDecpos, True, "")
        CmbPacak2.Text = RnullS(prodata.CPM_P1)
        CmbPack3.Text = RnullS(prodata.CPM_P2)


        TxtStax.Text = TransformN(prodata.Cpm_Tps, 6, 2, True, "")
        TxtPtax.Text = TransformN(prodata.Cpm_Ptax, 6, 2, True, "")

        CmbSpac1.Text = RnullS(prodata.CPM_UNP)

        txtsalespack.Text = rnull(prodata.CPM_UN)
        txtsalespack.Tag = rnull(prodata.CPM_UN)

        TxtRate2.Text = TransformN(rnull(prodata.CPM_R1), 10, m_IDecpos, True, "")
        TxtRate3.Text = TransformN(rnull(prodata.CPM_R2), 10, m_IDecpos, True, "")
        TxtMinlev.Text = TransformN(rnull(prodata.CPM_MINL), 10, 0, True, "")
        TxtMaxlevel.Text = TransformN(rnull(prodata.CPM_MAXL), 10, 0, True, "")
        ' The margin is computed from the formatted text, as a share of the sale rate. For
        ' example, a rate of 100 and a buying rate of 80 give 20. The check against 0 avoids
        ' dividing by zero.
        If Val(txtmrp.Text) > 0 Then
            TxtMarg.Text = TransformN(((Val(txtmrp.Text) - Val(txtbyrate.Text)) / Val(txtmrp.Text)) * 100, 10, m_IDecpos, False, "")
        End If
        ' Each name is written only when its lookup reports the record exists. Otherwise the label
        ' keeps the blank that Clearall set.
        compdatafn.GetComMas(prodata.CPM_CC, compdata)
        If compdata.CCM_EXIST Then
            lblcompany.Text = compdata.CCM_NM
        End If

        ProcatdataFn.GetProCatMas(prodata.CPM_CAT, Procatdata)
        If Procatdata.cCAT_exist Then
            lblcategory.Text = Procatdata.cCAT_nm
        End If

        gendatafn.GetGenMas(prodata.CPM_IG, gendata)
        If gendata.cge_exist Then
            lblgeneric.Text = gendata.cge_nm
        End If
        LblMrp.Text = txtmrp.Text

        ' Fetches the product's total stock for m_BranchCode into stodata.Cst_Tstqty.
        stodatafn.GetTotStoQtyoneproduct(Trim(txtcode.Text), m_BranchCode, stodata)
        Dim c1, C2, C3 As Double
        c1 = 0
        C2 = 0
        C3 = 0
        ' Whichever of CPM_UN, CPM_Q1 and CPM_Q2 is strictly largest takes whole packs first, and
        ' the leftover goes to the next size, then the smallest. For example, with UN 10, Q1 5 and
        ' Q2 1, this block runs: c1 comes from the total divided by 10, C2 from the remainder
        ' divided by 5, and C3 from what remains divided by 1. If two sizes tie for largest, none
        ' of the three blocks runs and all counts stay 0.
        If prodata.CPM_UN > prodata.CPM_Q1 And prodata.CPM_UN > prodata.CPM_Q2 Then
            c1 = ConInt(stodata.Cst_Tstqty / prodata.CPM_UN)
            If prodata.CPM_Q1 > prodata.CPM_Q2 Then
                C2 = c1 * prodata.CPM_UN
                C2 = stodata.Cst_Tstqty - C2
                C2 = ConInt(C2 / prodata.CPM_Q1)
                If prodata.CPM_Q2 <> 0 Then
                    C3 = c1 * prodata.CPM_UN
                    C3 += C2 * prodata.CPM_Q1
                    C3 = stodata.Cst_Tstqty - C3
                    C3 = ConInt(C3 / prodata.CPM_Q2)
                End If
            Else
                If prodata.CPM_Q2 <> 0 Then
                    C3 = c1 * prodata.CPM_UN
                    C3 = stodata.Cst_Tstqty - C3
                    C3 = ConInt(C3 / prodata.CPM_Q2)

                End If
                If prodata.CPM_Q1 <> 0 Then
                    C2 = c1 * prodata.CPM_UN
                    C2 += C3 * prodata.CPM_Q2
                    C2 = stodata.Cst_Tstqty - C2
                    C2 = ConInt(C2 / prodata.CPM_Q1)
                End If

            End If
        End If

        ' The same split when Q1 is the largest pack, so C2 is computed first.
        If prodata.CPM_Q1 > prodata.CPM_UN And prodata.CPM_Q1 > prodata.CPM_Q2 Then
            C2 = ConInt(stodata.Cst_Tstqty / prodata.CPM_Q1)
            If prodata.CPM_UN > prodata.CPM_Q2 Then
                c1 = C2 * prodata.CPM_Q1
                c1 = stodata.Cst_Tstqty - c1
                c1 = ConInt(c1 / prodata.CPM_UN)
                If prodata.CPM_Q2 <> 0 Then
                    C3 = c1 * prodata.CPM_UN
                    C3 += C2 * prodata.CPM_Q1
                    C3 = stodata.Cst_Tstqty - C3
                    C3 = ConInt(C3 / prodata.CPM_Q2)
                End If
            Else
                If prodata.CPM_Q2 <> 0 Then
                    C3 = C2 * prodata.CPM_Q1
                    C3 = stodata.Cst_Tstqty - C3
                    C3 = ConInt(C3 / prodata.CPM_Q2)

                End If
                If prodata.CPM_UN <> 0 Then
                    c1 = C3 * prodata.CPM_Q2
                    c1 += C2 * prodata.CPM_Q1
                    c1 = stodata.Cst_Tstqty - c1
                    c1 = ConInt(c1 / prodata.CPM_UN)
                End If
            End If
        End If
        ' The same split when Q2 is the largest pack, so C3 is computed first.
        If prodata.CPM_Q2 > prodata.CPM_UN And prodata.CPM_Q2 > prodata.CPM_Q1 Then
            C3 = ConInt(stodata.Cst_Tstqty / prodata.CPM_Q2)
            If prodata.CPM_UN > prodata.CPM_Q1 Then
                c1 = C3 * prodata.CPM_Q2
                c1 = stodata.Cst_Tstqty - c1
                c1 = ConInt(c1 / prodata.CPM_UN)
                If prodata.CPM_Q1 <> 0 Then
                    C2 = c1 * prodata.CPM_UN
                    C2 += C3 * prodata.CPM_Q2
                    C2 = stodata.Cst_Tstqty - C2
                    C2 = ConInt(C2 / prodata.CPM_Q1)
                End If
            Else
                If prodata.CPM_Q1 <> 0 Then
                    C2 = C3 * prodata.CPM_Q2
                    C2 = stodata.Cst_Tstqty - C2
                    C2 = ConInt(C2 / prodata.CPM_Q1)

                End If
                If prodata.CPM_UN <> 0 Then
                    c1 = C3 * prodata.CPM_Q2
                    c1 += C2 * prodata.CPM_Q1
                    c1 = stodata.Cst_Tstqty - c1
                    c1 = ConInt(c1 / prodata.CPM_UN)
                End If

            End If
        End If

        LblStock1.Text = Trim(TransformN(c1, 7, 0, True, ""))
        LblStock2.Text = Trim(TransformN(C2, 7, 0, True, ""))
        LblStock3.Text = Trim(TransformN(C3, 7, 0, True, ""))

        ' These two lines replace the rates set earlier from CPM_R1 and CPM_R2. Each is the sale
        ' rate per CPM_UN scaled to the other pack size. For example, a rate of 100 for 10 units
        ' gives 50 for a pack of 5.
        TxtRate2.Text = TransformN(prodata.CPM_SRT / prodata.CPM_UN * prodata.CPM_Q1, 10, m_IDecpos, True, "")
        TxtRate3.Text = TransformN(prodata.CPM_SRT / prodata.CPM_UN * prodata.CPM_Q2, 10, m_IDecpos, True, "")
    End Sub
    Private Sub txtcode_GotFocus(sender As Object, e As EventArgs) Handles txtcode.GotFocus
        Clearall()

    End Sub

    Private Sub txtcode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtcode.Validating
        ' Lets the exit button take focus without requiring a code first.
        If ActiveControl Is btnexit Then Exit Sub
        ' Cancelling keeps focus in txtcode until something is entered.
        If Len(Trim(txtcode.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        ' The result of the barcode lookup replaces the typed text before the product master is
        ' read.
        txtcode.Text = prodatafn.GetBarcode(Trim(txtcode.Text), Stid, "", "")

        prodatafn.GetProMas(Trim(txtcode.Text), prodata)

        ' For an unknown code, the search opens on txtcode. If it leaves a code there, an Enter
        ' keystroke is posted while validation stays cancelled.
        If prodata.CPM_EXIST = False Then
            m_srchpromas(txtcode, "")
            If Len(Trim(txtcode.Text)) <> 0 Then
                SendKeys.Send("{enter}")
            End If
            e.Cancel = True

            Exit Sub
        End If
        ' Clears first because scatter only writes the related names when their lookups succeed.
        Clearall()
        scatter()

    End Sub

    Private Sub txtcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtcode.KeyDown
        ' F3 opens the product search at any time, without waiting for validation.
        If (e.KeyCode = Keys.F3) Then
            m_srchpromas(txtcode, "")
        End If

    End Sub
    Private Sub SalesJournal_Activated(sender As Object, e As EventArgs)

        ' Returns the form to normal size when it is activated.
        Me.WindowState = FormWindowState.Normal
    End Sub
End Class
End Namespace
