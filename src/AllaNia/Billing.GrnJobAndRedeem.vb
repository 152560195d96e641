' Fills the billing grid KtFlex1 from several sources and runs the currency, notes and
' points-redemption panels of the Billing form. The GRN button loads stock rows from the database.
' The job and assembly buttons open a selection dialog and then RecallJob reads HOLD\jobcall.xml.
' The indent button recalls an indent through a web service. Each loader writes into the grid's
' last row, appends a fresh blank row and finishes with Calc_Total. Along the way the loaders
' overwrite shared form fields such as Dt, Stid, TxtPc, ProData and TUstock.
Option Strict Off
Option Explicit On
Imports System.Xml
Namespace allaNia
Partial Public Class Billing
    Inherits System.Windows.Forms.Form

#Region "Form Events"
    ''' <summary>
    ''' Asks for a GRN number, clears the grid, and reads stock rows of that number and branch that
    ''' have positive quantity, joined to the product master. It adds one grid row per item holding
    ''' at least one whole pack.
    ''' </summary>
    Private Sub BtnGrn_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles BtnGrn.Click
        Dim Ds As DataSet = New DataSet

        Dim Rno As Integer
        Dim Gno, Rct As String

        Dim Grn, cess As Double

        Dim SqlCMd As String

        Dim Dbk As DBService.DBService = New DBService.DBService
        Rno = 0
        Rct = ""
        Gno = ""
        Gno = InputBox("Enter Grn No. ")
        ' InputBox returns an empty string on Cancel, so a cancelled or blank entry leaves the
        ' grid as it was.
        If Not Len(Trim(Gno)) = 0 Then
            Call ClearFlex()
            Dbk.Url = m_URL
            ' Replace doubles apostrophes so typed text stays inside the SQL string literals.
            ' ORDER BY ST_ID keeps rows in stock-entry order.
            SqlCMd = "select ST_COD,ST_QTY,PM_UN,ST_NRT,ST_SRT,PM_NM," _
            & "PM_TPS,PM_NM,ST_MRP,ST_ID,PM_ID,PM_INV,PM_CESS,PM_CESS2,PM_UOM,PM_BARCODE " _
            & "FROM STOMAS WITH (NOLOCK),PROMAS WITH (NOLOCK) " _
                & "WHERE ISNULL(ST_QTY,0)>0 AND ST_PMID=PM_ID AND ST_VN='" & Replace(Trim(Gno), "'", "''") & "' AND ST_BRCOD='" & Replace(Trim(txtBranch.Text), "'", "''") & "' " _
                & "ORDER BY ST_ID"
            Ds = Dbk.fvGetAQUERY(m_InvConstring, SqlCMd, "Galnerel_Kluster", "<db-service-password>")
            Dt = Ds.Tables(0)
            With Dt
                For Each Dr As DataRow In .Rows
                    cess = 0
                    'Calculate Grn Quantities
                    Grn = Int(rnull(Dr("ST_QTY")) / rnull(Dr("PM_UN")))
                    ' Grn is the pack count: ST_QTY divided by units per pack PM_UN, truncated by
                    ' Int. For example, 25 units with PM_UN 12 gives 2, while 5 units gives 0 and
                    ' the row is skipped.
                    If Grn > 0 Then
                        TxtPc.Text = Trim(RnullS(Dr("st_cod")))
                        Rno = Rno + 1
                        ' Column 3 holds the pack count, 4 the units per pack, 25 the raw unit
                        ' quantity and 32 the pack count again. Columns 1 and 18 both carry the
                        ' product code.
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, Rno)
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, TxtPc.Text)
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(Dr("PM_NM")) & " " & RnullS(Dr("PM_BARCODE")))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, Trim(TransformN(Grn, 10, Decpos)))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 4, rnull(Dr("PM_UN")))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, Val(0))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, Trim(TransformN(rnull(Dr("st_srt")), 10, Decpos)))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, Trim(TransformN(rnull(Dr("st_mrp")), 10, Decpos)))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, Trim(TransformN(rnull(Dr("pm_tps")), 6, 2)))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, rnull(Dr("st_ID")))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, rnull(Dr("PM_INV")))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 16, Trim(TransformN(rnull(Dr("ST_NRT")), 10, Decpos)))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 18, TxtPc.Text)
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 19, Trim(TransformN(rnull(Dr("PM_CESS")), 10, Decpos)))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 20, Trim(TransformN(rnull(Dr("PM_CESS2")), 10, Decpos)))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 21, Trim(TransformN(rnull(Dr("st_srt")), 10, Decpos)))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 23, rnull(Dr("PM_ID")))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 24, rnull(Dr("PM_UN")))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 25, rnull(Dr("st_QTY")))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 26, RnullS(Dr("PM_UOM")))
                        KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 32, Grn)
                        ' Stid ends up holding the stock id of the last row added.
                        Stid = rnull(Dr("ST_ID"))

                        ' Adding the blank row after filling keeps Rows - 1 as the next write
                        ' target.
                        KtFlex1.Rows = KtFlex1.Rows + 1
                    End If
                Next

            End With

            ' Totals are recomputed once, after every row is in.
            Call Calc_Total()
            KtFlex1.Focus()
        End If
    End Sub

    Private Sub Label14_Click(eventSender As Object, eventArgs As EventArgs) Handles Label14.Click

    End Sub
    ''' <summary>
    ''' For each Table node in the saved XML, looks up the product by TRD_PC and appends a row only
    ''' when the product exists. The row mixes XML values (quantity, pack, selling rate,
    ''' description, DC id, job id) with product master fields. Nodes with unknown codes add
    ''' nothing.
    ''' </summary>
    Private Sub RecallJob()

        ' No file means the dialog was closed without Ok, and nothing is recalled. Any other
        ' failure, such as a missing XML node, ends the load with a message. Rows already added
        ' stay in the grid, and the totals are recalculated.
        Try


            Dim doc As XmlDocument = New XmlDocument()
            Dim Qty, Disc, advice, d, cess As Double
            If Not IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\" & "HOLD" & "\" & "jobcall.xml") Then Exit Sub
            doc.Load(System.Windows.Forms.Application.StartupPath & "\" & "HOLD" & "\" & "jobcall.xml")
            Dim nodes As XmlNodeList = doc.DocumentElement.SelectNodes("/DocumentElement/Table")

            For Each node As XmlNode In nodes
                Disc = 0
                advice = 0
                Qty = 0
                d = 0
                ' Stid is reset for every node, so a job row carries no stock id.
                Stid = 0

                TxtPc.Text = Trim(RnullS(node.SelectSingleNode("TRD_PC").InnerText))
                ProDataFn.GetProMas(TxtPc.Text, ProData)
                If ProData.CPM_EXIST Then
                    Dim tot As Double
                    Dim tot1 As Double
                    tot = 0
                    tot1 = 0
                    'CALCULATE DC AVG COST FOR QUANTITY
                    RctDataFn.GetDcPendingDetailforbilling(Dt, rnull(node.SelectSingleNode("TRD_DCSHID").InnerText))
                    ' tot1 totals the landed cost of the pending DC lines as sd_lcost / sd_un *
                    ' sd_qty. For example, lcost 120 on a pack of 12 with qty 30 adds 300. The
                    ' shared Dt table is overwritten by this lookup.
                    For Each dr As DataRow In Dt.Rows
                        tot = tot + rnull(dr!sd_amt)
                        tot1 = tot1 + ((rnull(dr!sd_lcost) / rnull(dr!sd_un)) * rnull(dr!sd_qty))
                    Next

                    With Me.KtFlex1
                        ' The serial number is the row's position in the grid, so numbering
                        ' continues after rows already present.
                        .set_TextMatrix(.Rows - 1, 0, .Rows - 1)
                        .set_TextMatrix(.Rows - 1, 1, TxtPc.Text)
                        .set_TextMatrix(.Rows - 1, 2, ProData.CPM_NM)
                        .set_TextMatrix(.Rows - 1, 3, Trim(RnullS(node.SelectSingleNode("TRD_QTY").InnerText)))
                        .set_TextMatrix(.Rows - 1, 4, rnull(node.SelectSingleNode("TRD_BUN").InnerText))
                        .set_TextMatrix(.Rows - 1, 5, "")
                        .set_TextMatrix(.Rows - 1, 6, Trim(TransformN(rnull(node.SelectSingleNode("TRD_SRT").InnerText), 12, Decpos)))
                        .set_TextMatrix(.Rows - 1, 7, "")
                        .set_TextMatrix(.Rows - 1, 8, "")
                        .set_TextMatrix(.Rows - 1, 9, ProData.Cpm_Tps)
                        .set_TextMatrix(.Rows - 1, 10, "")
                        .set_TextMatrix(.Rows - 1, 11, Val(0))
                        .set_TextMatrix(.Rows - 1, 12, rnull(node.SelectSingleNode("TRD_INV").InnerText))
                        .set_TextMatrix(.Rows - 1, 13, "")
                        .set_TextMatrix(.Rows - 1, 14, "")
                        .set_TextMatrix(.Rows - 1, 15, ProData.Cpm_Dept)
                        ' Column 16 gets the average cost per unit of TRD_QTY: tot1 / TRD_QTY,
                        ' with a zero quantity replaced by 1. For example, tot1 300 over quantity
                        ' 30 gives 10.
                        .set_TextMatrix(.Rows - 1, 16, TransformN(tot1 / IIf(rnull(node.SelectSingleNode("TRD_QTY").InnerText) = 0, 1, rnull(node.SelectSingleNode("TRD_QTY").InnerText)), 12, Decpos))

                        .set_TextMatrix(.Rows - 1, 17, RnullS(node.SelectSingleNode("TRD_DES").InnerText))
                        .set_TextMatrix(.Rows - 1, 18, TxtPc.Text)
                        .set_TextMatrix(.Rows - 1, 19, ProData.Cess)
                        .set_TextMatrix(.Rows - 1, 20, ProData.Cess2)
                        .set_TextMatrix(.Rows - 1, 21, ProData.CPM_SRT)
                        .set_TextMatrix(.Rows - 1, 22, Val(0))
                        .set_TextMatrix(.Rows - 1, 23, ProData.CPM_ID)
                        .set_TextMatrix(.Rows - 1, 24, ProData.CPM_UN)

                        .set_TextMatrix(.Rows - 1, 26, ProData.CPM_UNP)
                        .set_TextMatrix(.Rows - 1, 27, rnull(node.SelectSingleNode("TRD_DCSHID").InnerText))

                        .set_TextMatrix(.Rows - 1, 28, Val(0))

                        .set_TextMatrix(.Rows - 1, 29, rnull(node.SelectSingleNode("TRD_JOBID").InnerText))
                        .Rows = .Rows + 1
                    End With
                End If
            Next
            ' The catch block also calls Calc_Total, so rows added before a failure are still
            ' totalled.
            Call Calc_Total()
        Catch ex As Exception
            MsgBox(ex.Message)
            Call Calc_Total()
        End Try
    End Sub
    ''' <summary>
    ''' Hands branch and customer code to JobSelect, shows it modally, then loads whatever RecallJob
    ''' finds. ChkIss is ticked afterwards whether or not a row was added.
    ''' </summary>
    Private Sub BtnJob_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles BtnJob.Click
        JobSelect.TxtBrcod.Text = Trim(txtBranch.Text)
        JobSelect.TxtCode.Text = Trim(TxtCrCode.Text)
        JobSelect.ShowDialog()
        Call RecallJob()
        ChkIss.Checked = True
        KtFlex1.Focus()
    End Sub

    ''' <summary>
    ''' Same flow as the job button, through Assemb. It also passes the login date and TxtRc before
    ''' the dialog opens.
    ''' </summary>
    Private Sub BtnAssembly_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles BtnAssembly.Click
        Dim Disc, advice, Qty, Exp, d, mrp As Double

        Dim sqlcmd As String

        Dim doc As XmlDocument = New XmlDocument()
        Dim Dkr As DBService.DBService = New DBService.DBService


        d = 0
        Exp = 0
        mrp = 0
        Disc = 0
        Qty = 0


        Assemb.txtBranch.Text = Trim(txtBranch.Text)
        Assemb.TxtCucod.Text = Trim(TxtCrCode.Text)
        Assemb.DtpFr.Value = m_logedinDate
        Assemb.TxtRc.Text = TxtRc.Text
        Assemb.ShowDialog()

        Call RecallJob()

        KtFlex1.Focus()
        ChkIss.Checked = True
    End Sub
    ''' <summary>
    ''' Closing the notes panel re-enables the main panel that BtnNotes_Click disabled, and returns
    ''' focus to the notes button.
    ''' </summary>
    Private Sub BtnNotesClose_Click(eventSender As Object, eventArgs As EventArgs) Handles BtnNotesClose.Click
        Me.PanelNotes.Visible = False
        Me.PanelMain.Enabled = True
        BtnNotes.Focus()
    End Sub

    ''' <summary>
    ''' Disables the main panel while notes are open, so only the notes panel takes input.
    ''' </summary>
    Private Sub BtnNotes_Click(eventSender As Object, eventArgs As EventArgs) Handles BtnNotes.Click
        Me.PanelMain.Enabled = False
        Me.PanelNotes.BringToFront()
        Me.PanelNotes.Visible = True
        Me.TxtNotes.Focus()
    End Sub

    ''' <summary>
    ''' Ticking export shows the currency panel, sets Export and resets the payment type to its
    ''' first entry. Unticking hides the panel and clears the flag.
    ''' </summary>
    Private Sub ChkExport_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles ChkExport.CheckedChanged
        If ChkExport.Checked = True Then
            Me.PnlCurrency.Visible = True
            Export = True
            CmbPaytype.SelectedIndex = 0
        Else

            Me.PnlCurrency.Visible = False
            Export = False
        End If
    End Sub

    Private Sub ChkExport_Click(eventSender As Object, eventArgs As EventArgs) Handles ChkExport.Click
        If ChkExport.Checked = True Then
            Me.PnlCurrency.Visible = True
            Export = True
        Else
            Me.PnlCurrency.Visible = False
            Export = False
        End If
    End Sub

    ''' <summary>
    ''' F3 in the currency code box opens the currency search for that box.
    ''' </summary>
    Private Sub TxtCurcod_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtCurcod.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        'SEARCH CURRENCY
        If KeyCode = System.Windows.Forms.Keys.F3 Then
            M_SrchCURRENCY(TxtCurcod)
        End If
    End Sub

    ''' <summary>
    ''' An unknown currency code cancels validation, keeping focus in the box. A known code sets
    ''' Decpos to the currency's decimal places, which the GRN and job loaders use when formatting
    ''' rates.
    ''' </summary>
    Private Sub TxtCurcod_Validating1(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles TxtCurcod.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        'GET CURRENCY MASTER DETAILS
        AcdataFn.GetCurrency(Val(TxtCurcod.Text), Acdata, DbService1)

        If Acdata.Cuexists Then
            LblCurrency.Text = Acdata.Cunm
            Decpos = Acdata.DECPOS
            ' Tag holds the last accepted code. The rate is reloaded from the master only when the
            ' code changed or the rate is empty or zero, so a hand-typed rate survives
            ' revalidation of the same code.
            If Val(TxtCurcod.Text) <> Val(TxtCurcod.Tag) Or Val(TxtCurrate.Text) = 0 Then
                TxtCurrate.Text = Acdata.Curate
            End If

            ' A zero rate from the master falls back to 1.
            If Val(TxtCurrate.Text) = 0 Then
                TxtCurrate.Text = "1"
            End If
            TxtCurcod.Tag = TxtCurcod.Text
        Else
            Cancel = True
        End If
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Prompts for an indent number, disables the button and form during the service call, and
    ''' appends one row per indent line. The grid is not cleared first, and Sno restarts serials at
    ''' 1 for these rows.
    ''' </summary>
    Private Sub BtnIndent_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles BtnIndent.Click
        Dim Ds As DataSet = New DataSet
        Dim Sno As Integer
        Dim Ino As String
        Dim Stock, Qty, resqty As Double


        Dim ds1 As DataSet = New DataSet


        Sno = 0
        Ino = ""

        Ino = InputBox("Enter Indent No. ")
        Try

        If 1 = 1 Then


            BtnIndent.Enabled = False
            ' The form stays disabled until one of the two paths below re-enables it.
            Srv.Url = m_URL
            Me.Enabled = False
            ds1 = Srv.fvGetrecallIndent(m_InvConstring, Trim(Ino), Trim(TxtCrCode.Text), Trim(txtBranch.Text))

            Dt = ds1.Tables(0)

            For Each Dr As DataRow In Dt.Rows

                ProDataFn.GetProMas(Trim(RnullS(Dr("id_pmcod"))), ProData)

                TxtPc.Text = Trim(RnullS(Dr("id_pmcod")))
                If 1 = 1 Then
                    Sno = Sno + 1
                    Qty = rnull(Dr("ID_QTY"))
                    resqty = 0
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, Sno)
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, ProData.CPM_COD)
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, ProData.CPM_NM)
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, Trim(TransformN(Qty, 10, 0)))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 4, ProData.CPM_UN)
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, Val(0))


                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, ProData.CPM_NRT)
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, ProData.CPM_MRP)
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, Val(0))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, Val(0))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, Trim(TransformN(Val(0), 12, m_IDecpos)))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, Val(0))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, ProData.CPm_Inv)
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, Val(0))

                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, Val(0))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 15, Val(0))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 16, ProData.CPM_NRT)

                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 17, "")
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 18, ProData.CPM_COD)

                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 21, ProData.CPM_NRT)


                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 23, ProData.CPM_ID)

                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 24, ProData.CPM_UN)
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 32, rnull(Dr("id_stock")))
                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 33, rnull(Dr("id_indent")))

                    Dim ItemDt As DataTable = New DataTable
                    TxtPc.Text = ProData.CPM_COD


                    TUstock = 0
                    ' Column 32 first receives id_stock and is then replaced by TUstock. TUstock
                    ' sums ST_QTY over non-expired stock rows: rows expiring on or before m_Date
                    ' are skipped. Dates formatting as 1900-01-01 or 1899-12-31 count as no
                    ' expiry.
                    BilldataFn.GetStockshow(TxtPc.Text, 1, ItemDt, 0, Trim(txtBranch.Text))
                    For Each dr4 As DataRow In ItemDt.Rows
                        ' yyyy-MM-dd strings compare in date order. For example, batches of 10
                        ' with no expiry, 5 expired yesterday and 3 expiring next month give 13.
                        If Not Format(Rnulld(dr4.Item("ST_EXP")), "yyyy-MM-dd") = "1900-01-01" And Not Format(Rnulld(dr4.Item("ST_EXP")), "yyyy-MM-dd") = "1899-12-31" Then
                            If Format(dr4.Item("st_exp"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then

                                Continue For
                            End If
                        End If
                        TUstock = TUstock + rnull(dr4.Item("ST_QTY"))
                    Next

                    KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 32, TUstock)
                    ' TUstock is cleared after use, since it is a shared field.
                    TUstock = 0

                    Stid = 0
                    KtFlex1.Rows = KtFlex1.Rows + 1
                End If
            Next

            Call Calc_Total()
        End If

        ' The form is re-enabled on both the success and exception paths.
        Me.Enabled = True
        MsgBox("Over")
        Catch ex As Exception
            Me.Enabled = True
            MsgBox(ex.Message)
        End Try

        ' The button is re-enabled after either path, since the catch block does not leave the
        ' method.
        BtnIndent.Enabled = True
        KtFlex1.Focus()
    End Sub

#End Region

    Private Sub TxtRc_TextChanged(sender As Object, e As EventArgs) Handles TxtRc.TextChanged

    End Sub

    Private Sub PnlRedeem_Paint(sender As Object, e As PaintEventArgs) Handles PnlRedeem.Paint

    End Sub

    Private Sub TxtinpRedeemAmt_TextChanged(sender As Object, e As EventArgs) Handles TxtinpRedeemAmt.TextChanged

    End Sub

    ''' <summary>
    ''' Closing clears the redeem inputs. Tag "Y" marks an opening from the payment flow; only then
    ''' is the tag cleared and focus moved to cash paid.
    ''' </summary>
    Private Sub BtnRedeemClose_Click(sender As Object, e As EventArgs) Handles BtnRedeemClose.Click
        TxtinpRedeemAmt.Text = ""
        LblbalPoints.Text = ""
        Lblredeemed.Text = ""
        PnlRedeem.Visible = False
        If BtnRedeem.Tag = "Y" Then
            BtnRedeem.Tag = ""
            TxtCashPaid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' An amount above the points balance keeps the panel open with focus on the input. Otherwise,
    ''' when Tag is "Y", the balance to pay drops by the amount. For example, 500 minus 120 gives
    ''' 380, formatted to m_IDecpos. Val of empty text is 0, so an empty amount deducts nothing.
    ''' </summary>
    Private Sub BtnRedeemOk_Click(sender As Object, e As EventArgs) Handles BtnRedeemOk.Click

        If Val(TxtinpRedeemAmt.Text) > Val(LblbalPoints.Text) Then
            TxtinpRedeemAmt.Focus()
        Else
            PnlRedeem.Visible = False
            If BtnRedeem.Tag = "Y" Then
                BtnRedeem.Tag = ""
                LblBalancetopay.Text = TransformN(Val(LblBalancetopay.Text) - Val(TxtinpRedeemAmt.Text), 10, m_IDecpos)
                TxtCashPaid.Focus()
            End If

        End If

    End Sub


End Class
End Namespace
