' Runs the lookup, selection and reload actions of the DCReturn form. F3 on a code box opens a
' search dialog, and the Validating handlers check what was typed against the branch or rep
' masters. A valid main branch puts its id in txtBranch.Tag, which the part-number product search
' then uses to show stock for that branch. Pending notes are ticked in DgvPend by clicking and are
' copied into KtFlex1 by BtnPexit. ListHold rebuilds KtFlex1 from a held XML file. Both loaders
' clear the grid first and end by calling Calc_Total.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraCharts
Imports DevExpress.Charts
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
Imports Project1
Imports System.Linq

Namespace allaNia
Partial Public Class DCReturn
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Sysc.Partno picks one of two search layouts. At zero the search is by product name and shows
    ''' the company. Otherwise it is by part number and shows branch stock, cost and rack. Both
    ''' queries leave out products whose pm_inv is 3. ISNULL turns a null pm_inv into 0, so those
    ''' products are kept. The product search opens as a modal dialog tied to Pctrl.
    ''' </summary>
    Public Sub m_srchpromasBILL(ByVal Pctrl As Control)
        ' Col has seven slots. The name layout fills only Col(0) to Col(5) and passes 5, while the
        ' part-number layout fills all seven and passes 6.
        Dim str, Col(6) As String
        Dim sqlstr As String
        Dim search As New Search_FrmNew

        If Sysc.Partno = 0 Then
            sqlstr = "SELECT max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) where isnull(pm_inv,0)<>3 "

            ' The pipe-separated headers, padded to their display widths, must stay in the same
            ' order as the Col entries below.
            str = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "
            Col(0) = "pm_nm"
            Col(1) = "cm_nm"
            Col(2) = "pm_srt"
            Col(3) = "pm_mrp"
            Col(4) = "pm_mbcod"
            Col(5) = "pm_cod"

            search.RtnControl = Pctrl
            search.SearchData(sqlstr, "pm_nm", "pm_nm", Pctrl.Text, 5, str, Col, "D", "pm_cod", 0)
        Else

            ' The LEFT JOIN keeps products that have no stock row for the branch, and ISNULL shows
            ' their Stock as 0. The branch id comes from txtBranch.Tag, which txtBranch_Validating
            ' sets, and Val turns it into a number before it goes into the SQL.
            sqlstr = "SELECT max(pm_barcode) pm_barcode,max(pm_nm) pm_nm ,MAX(ISNULL(VST_QTY,0)) Stock,max(str(pm_srt,9,2)) pm_srt,max(str(pm_crt,9,2)) pm_crt,max(VBK_RACKNO) RACK, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN VIEWBRSTOCK ON (PM_ID=VST_PMID AND VST_BRID=" & Val(txtBranch.Tag) & ") where isnull(pm_inv,0)<>3 "

            str = "Part No                        |Name                                 |Stock            |Se.Rate   |C.Price     |Rack         |Code        "
            Col(0) = "pm_barcode"
            Col(1) = "pm_nm"
            Col(2) = "Stock"
            Col(3) = "pm_srt"
            Col(4) = "pm_crt"
            Col(5) = "RACK"
            Col(6) = "pm_cod"
            search.RtnControl = Pctrl
            ' Only the seven-column part-number layout stretches the dialog to the form's width.
            search.Width = Me.Width
            search.SearchData(sqlstr, "pm_barcode", "pm_barcode", Pctrl.Text, 6, str, Col, "D", "pm_cod", 0)
        End If
        ' ShowDialog blocks until the user closes the search.
        search.ShowDialog()
    End Sub
    Private Sub CmdCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCust.Click
        Get_Pending()

    End Sub
    ''' <summary>
    ''' Hides the copy panel and puts focus back on TxtCrCode.
    ''' </summary>
    Private Sub BtnCopyExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        TxtCrCode.Focus()
    End Sub
    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub

    ''' <summary>
    ''' Focus moving to Exit or CmdCust skips the check, so the user can leave without a valid rep.
    ''' An unknown code keeps focus. If the box is not blank, the rep search opens. A blank box
    ''' keeps focus without opening a search.
    ''' </summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If ActiveControl Is btnexit Or ActiveControl Is CmdCust Then
            Exit Sub
        End If
        Repdatafn.GetRepMas(TxtRc.Text, RepData)
        If Not RepData.CRM_EXIST Then
            e.Cancel = True

            If Not (Len(Trim(TxtRc.Text)) = 0) Then
                m_srchRepMas(TxtRc)
                ' The queued Tab runs after the search dialog closes. It moves focus on, so this
                ' handler runs again with the code that was picked.
                SendKeys.Send("{tab}")
            End If

        Else
            ' RepData is filled by GetRepMas above. Only a found rep updates the label.
            LblRc.Text = RepData.CRM_NM
        End If

    End Sub
    Private Sub txtBranch_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback

    End Sub
    ''' <summary>
    ''' The box is cleared before the search, so the branch list opens with no filter. Any error is
    ''' swallowed.
    ''' </summary>
    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                txtBranch.Text = ""
                m_SrchBranch(txtBranch, "")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' A blank or unknown branch code keeps focus here. If the lookup throws, the empty Catch lets
    ''' focus move on and keeps the previous label, Tag and m_Stockcheck.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try
            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If Not BRdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBranch.Text = BRdata.Brnm
            ' Brid goes into Tag because m_srchpromasBILL reads it to join stock for this branch.
            ' The same shared BRdata is overwritten by the cancel and copy branch checks, so the
            ' Tag keeps the main branch's id.
            txtBranch.Tag = BRdata.Brid
            m_Stockcheck = BRdata.StockCheck
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Unlike txtBranch, the current text is not cleared before the search opens.
    ''' </summary>
    Private Sub Txtcancbrcod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtcancbrcod.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then

                m_SrchBranch(Txtcancbrcod, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtCopybranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCopybranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtCopybranch, "")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Same checks as txtBranch_Validating, but only the label is filled. BRdata is overwritten and
    ''' neither the Tag nor m_Stockcheck is touched.
    ''' </summary>
    Private Sub Txtcancbrcod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtcancbrcod.Validating
        Try
            If Len(Trim(Txtcancbrcod.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(Txtcancbrcod.Text), BRdata, DbService1)
            If Not BRdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            Lblcancelbrcod.Text = BRdata.Brnm

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Same as the cancel branch check: it blocks on a blank or unknown code and sets only
    ''' LblCopyBranch.
    ''' </summary>
    Private Sub TxtCopybranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCopybranch.Validating
        Try
            If Len(Trim(TxtCopybranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(TxtCopybranch.Text), BRdata, DbService1)
            If Not BRdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblCopyBranch.Text = BRdata.Brnm
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Closes the pending panel and rebuilds KtFlex1 from every ticked note. Each detail line of a
    ''' ticked note becomes one grid row. TxtRc is set for each ticked row, so the last ticked
    ''' note's rep wins.
    ''' </summary>
    Private Sub BtnPexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPexit.Click


        FraPending.Visible = False

        Dim m_Count As Integer
        m_Count = 0



        Call ClearFlex()


        For i As Integer = 0 To DgvPend.Rows.Count - 1
            ' Sel is toggled by DgvPend_MouseClick. Only rows whose Sel cell is True are loaded.
            If DgvPend.Rows(i).Cells("Sel").Value = True Then
                TxtRc.Text = RnullS(DgvPend.Rows(i).Cells("RC").Value)
                ' GetDcPendingDetailforbilling refills the shared Dt with the lines of one note id
                ' before the inner loop reads it.
                Call RctDataFn.GetDcPendingDetailforbilling(Dt, rnull(DgvPend.Rows(i).Cells("Id").Value))

                For Each r As DataRow In Dt.Rows
                    m_Count = m_Count + 1

                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1

                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(r("SD_PC"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(r("PM_NM")) & " " & RnullS(r("PM_BARCODE"))
                    ' Stored quantities are divided by the bundle size, so SD_QTY 24 with SD_BUN
                    ' 12 shows 2. Column 5 does the same for free quantity, and column 28 keeps
                    ' another copy of the converted quantity.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = (rnull(r("SD_QTY")) / (rnull(r("SD_BUN"))))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = (rnull(r("SD_BUN")))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = (rnull(r("SD_FRQ")) / (rnull(r("SD_BUN"))))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(r("SD_SRT")), 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(r("SD_MRP")), 12, m_IDecpos)
                    ' The discount percent here, and the discount, tax and cess amounts in columns
                    ' 13, 14 and 22, start at zero. The hold loader instead fills them from the
                    ' file.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(0, 6, 2)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(r("PM_TPS")), 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(r("SD_AMT")), 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = (rnull(r("SD_STID")))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = rnull(r("PM_INV"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(0, 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(0, 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = ""
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(r("SD_LCOST")), 12, m_IDecpos)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = ""
                    ' Column 18 repeats the product code from column 1. Column 21 keeps the
                    ' unformatted rate beside the formatted copy in column 6.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = RnullS(r("SD_PC"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(r("PM_CESS"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(r("PM_CESS2"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = CStr(rnull(r("SD_SRT")))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = 0
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(r("PM_ID"))

                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = rnull(r("SD_UN"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = RnullS(r("SD_UOM"))
                    ' Column 27 holds the pending note id and column 29 holds the detail line id.
                    ' Together they tie each grid row back to its source line.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = rnull(DgvPend.Rows(i).Cells("Id").Value)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = (rnull(r("SD_QTY")) / (rnull(r("SD_BUN"))))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 29) = (rnull(r("SD_ID")))
                    KtFlex1.Rows = KtFlex1.Rows + 1


                Next
            End If
        Next

        ' The handler is called directly to refresh RepData and LblRc for the copied rep. Its
        ' Cancel result is thrown away. For an unknown but non-blank code it still opens the rep
        ' search.
        TxtRc_Validating(Me, New System.ComponentModel.CancelEventArgs())
        Call Calc_Total()
        KtFlex1.Focus()

    End Sub
    ''' <summary>
    ''' Opens the detail of the note on the current row. No tick is needed.
    ''' </summary>
    Private Sub DgvPend_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPend.CellDoubleClick
        Get_PendingdcDetail(rnull(DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Id").Value))
    End Sub
    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Close runs the closing events, then Dispose releases the form.
    ''' </summary>
    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Dragging the header moves the form. MouseDown stores the cursor's offset from the form's
    ''' top-left corner. For example, a cursor at 500,300 over a form at 400,250 stores 100,50.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The stored offset is kept while dragging. With the example offset of 100,50, moving the
    ''' cursor to 600,320 puts the form at 500,270.
    ''' </summary>
    Private Sub PnlAcMas_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' On a row with no product code in column 1, any move to another column is sent back to column
    ''' 1, so entry starts with the code.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
    End Sub

    ''' <summary>
    ''' Loads a held bill from the hold folder under the startup path, replacing the grid. An empty
    ''' selection exits before the grid is cleared.
    ''' </summary>
    Private Sub ListHold_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListHold.KeyDown

        ' The list is hidden and Hfil is read before the try, so an empty pick just closes the
        ' list and leaves the grid as it was.
        If e.KeyCode = Keys.Enter Then
            Dim Taxamount, Discamount, Tamt, Gros, Total As Double
            Dim _xmldoc As New Xml.XmlDocument
            ' With no resolver, Load does not fetch outside resources the file refers to.
            _xmldoc.XmlResolver = Nothing
            Hfil = ListHold.Text
            ListHold.Visible = False
            Try
                If Len(Trim(Hfil)) = 0 Then
                    Exit Sub
                End If

                ' The grid is cleared only after the file loads, so a missing or malformed file
                ' leaves the current rows and shows the error message.
                _xmldoc.Load(Application.StartupPath & "\hold\" & Hfil)
                Call ClearFlex()
                ' The path expects a DocumentElement root with Table children. This is the layout
                ' DataTable.WriteXml writes for a table named Table.
                Dim node As Xml.XmlNodeList = _xmldoc.DocumentElement.SelectNodes("/DocumentElement/Table")

                For Each nodeitem As Xml.XmlNode In node
                    Gros = 0
                    Tamt = 0
                    Qty = 0
                    Total = 0
                    Discamount = 0
                    Taxamount = 0
                    Stid = 0

                    TxtPc.Text = Trim(RnullS(nodeitem.SelectSingleNode("TRD_PC").InnerText))
                    ' Each code is checked against the product master, and a code that is not
                    ' found there is skipped. The name comes from the master, not from the file.
                    Call ProDataFn.GetProMas(TxtPc.Text, ProData)
                    If ProData.CPM_EXIST = True Then
                        ' The columns use the same positions as BtnPexit_Click. A Table element
                        ' missing any of these fields throws inside the loop. The rows added so
                        ' far stay and the message is shown.
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Trim(RnullS(nodeitem.SelectSingleNode("TRD_QTY").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(nodeitem.SelectSingleNode("TRD_BUN").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(RnullS(nodeitem.SelectSingleNode("TRD_FRQ").InnerText))
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(nodeitem.SelectSingleNode("TRD_SRT").InnerText), 12, m_IDecpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(nodeitem.SelectSingleNode("TRD_MRP").InnerText), 12, m_IDecpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(nodeitem.SelectSingleNode("TRD_DIS").InnerText), 6, 2)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(nodeitem.SelectSingleNode("TRD_TAX").InnerText), 12, m_IDecpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(nodeitem.SelectSingleNode("TRD_TOT").InnerText), 12, m_IDecpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = rnull(nodeitem.SelectSingleNode("TRD_STID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = rnull(nodeitem.SelectSingleNode("TRD_INV").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(rnull(nodeitem.SelectSingleNode("TRD_DISAMT").InnerText), 12, m_IDecpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(rnull(nodeitem.SelectSingleNode("TRD_TAXAMT").InnerText), 12, m_IDecpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = RnullS(nodeitem.SelectSingleNode("TRD_DEPT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(nodeitem.SelectSingleNode("TRD_NRT").InnerText), 12, m_IDecpos)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(nodeitem.SelectSingleNode("TRD_DES").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = TxtPc.Text
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(nodeitem.SelectSingleNode("TRD_CESS").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(nodeitem.SelectSingleNode("TRD_CESS2").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(nodeitem.SelectSingleNode("TRD_ART").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(nodeitem.SelectSingleNode("TRD_CESSAMT").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(nodeitem.SelectSingleNode("TRD_PMID").InnerText)
                        KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = RnullS(nodeitem.SelectSingleNode("TRD_UOM").InnerText)
                        KtFlex1.Rows = KtFlex1.Rows + 1
                    End If
                Next
                ' Totals are recalculated once, after all rows are in.
                Call Calc_Total()
                TxtCrCode.Focus()
            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Selecting all on focus means typing replaces the offer value. Leaving the box recalculates
    ''' the totals.
    ''' </summary>
    Private Sub lblOffer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOffer.GotFocus
        lblOffer.SelectAll()
    End Sub

    Private Sub lblOffer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOffer.LostFocus
        Call Calc_Total()
    End Sub

    Private Sub lblOffer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOffer.TextChanged

    End Sub

    Private Sub PanelAddLess_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' If the active form is not named Billing, Cancel is forced to False, so the form-level
    ''' validation does not hold focus.
    ''' </summary>
    Private Sub Billing_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        If System.Windows.Forms.Form.ActiveForm.Name <> "Billing" Then
            e.Cancel = False
        End If
    End Sub

    Private Sub TxtSod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmbBtyp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Reloads the copy formats into CmbCopyFormat and selects the first entry.
    ''' </summary>
    Private Sub CmbBtyp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Get_Rpt(CmbCopyFormat)
        CmbCopyFormat.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Re-enables the main panel that BtnSub_Click disabled and hides the sub frame.
    ''' </summary>
    Private Sub Btnsubexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsubexit.Click
        PanelMain.Enabled = True
        FraSub.Visible = False
        TxtCrCode.Focus()
    End Sub

    ''' <summary>
    ''' The main panel stays disabled while FraSub is open. Btnsubexit_Click is what enables it
    ''' again.
    ''' </summary>
    Private Sub BtnSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PanelMain.Enabled = False
        FraSub.Visible = True
        TxtSub.Text = ""
        Dgvsub.DataSource = Nothing
        TxtSub.Focus()
    End Sub
    ''' <summary>
    ''' Binding an empty table first clears the old results before the service call. The first table
    ''' returned is bound. Its columns must include PM_cod, PM_nm, brcod and PARTNO, or the header
    ''' setup below fails.
    ''' </summary>
    Private Sub TxtSub_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSub.Validating
        Dim DT As New DataTable
        Dim ds As New DataSet
        DT = New DataTable
        DT.Clear()
        Dgvsub.DataSource = DT
        ds = DbService1.fvGetSUBPRODUCTS(m_Constring, Trim(TxtSub.Text), "SERVICE_USER", "SERVICE_PASSWORD")
        DT = ds.Tables(0)
        Dgvsub.DataSource = DT
        Dgvsub.EnableHeadersVisualStyles = False

        Dgvsub.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgvsub.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With Dgvsub.Columns
            .Item("PM_cod").HeaderText = "Code"
            .Item("PM_nm").HeaderText = "Item"
            .Item("brcod").HeaderText = "Branch"
            .Item("PM_NM").Width = 500
            .Item("PARTNO").Width = 200

        End With
    End Sub

    Private Sub txtBranch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBranch.TextChanged

    End Sub

    ''' <summary>
    ''' The entered text goes into column 17 of the current row, the column the hold loader fills
    ''' from TRD_DES. InputBox returns an empty string on Cancel, which clears that column.
    ''' </summary>
    Private Sub BtnArabic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim str As String
        str = InputBox("Arabic DescriAption", "", "")
        KtFlex1.TextMatrix(KtFlex1.Row, 17) = str
    End Sub

    Private Sub PnlHeader_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlHeader.Paint

    End Sub

    Private Sub KtFlex1_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub

    Private Sub PanelMain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelMain.Paint

    End Sub

    ''' <summary>
    ''' A click anywhere in the grid flips Sel on the current row, which is the tick BtnPexit_Click
    ''' reads. With no current row the exception is swallowed.
    ''' </summary>
    Private Sub DgvPend_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvPend.MouseClick
        Try
            If DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Sel").Value = True Then
                DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Sel").Value = False
            Else
                DgvPend.Rows(DgvPend.CurrentRow.Index).Cells("Sel").Value = True
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtCrCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCrCode.TextChanged

    End Sub

End Class
End Namespace
