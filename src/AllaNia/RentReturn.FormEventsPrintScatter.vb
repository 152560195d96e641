' Loads a rental order by its number, shows its header fields and item lines, recomputes the
' rental amount from rate, quantity and duration, and on print saves the order and shows its bill
' in a Crystal Reports viewer. Load points DbService1 at m_URL, sets up the branch controls and
' clears the form. Leaving txtorderno with a known number fills Rentdata, sets Editing and calls
' Scatter, which fills the grid and then calls Calc_Total. BtnPrint_Click, also reached by F1 when
' the net is nonzero, recomputes totals and checks the entries, then calls Setdata, UPDRental and
' View_Bill. A separate panel lists the documents attached to an order chosen in DgvPending, using
' GETDocument and then ScatterDoc.
Imports System.Data

Imports System.Data.SqlClient


Imports System.Drawing

Namespace allaNia
Partial Public Class RentReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escape closes the form and F1 prints only when LblNet reads nonzero. Enter acts as Tab
    ''' except on a button or a grid, which keep Enter for their own action, since a queued Tab
    ''' would move focus away first.
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F1 Then
            ' Val reads the leading number of the label text, so a blank label gives 0 and F1 does
            ' nothing.
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, e)
            End If

        End If
    End Sub
    Private Sub QtyPlus()

    End Sub
    Private Sub QtyMinus()


    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The URL must be set before GET_SETTINGS, because that call and every later service call
        ' go through DbService1.
        DbService1.Url = m_URL

        syscFn.GET_SETTINGS(Sysc, DbService1)
        NoPort = False

        NoPoleDisp = False
        NoPort = True

        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        ' With branch accounting on, a fixed m_BranchCode locks the field to that branch and loads
        ' its name and stock-check flag, and a user branch disables the field. Otherwise the
        ' default branch is used and its label is hidden.
        If m_Sysc.BranchAccounting Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True


            ' Len used as a condition is True for any nonzero length, so this block runs whenever
            ' the trimmed code is not empty.
            If Len(Trim(m_BranchCode)) Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False
            End If



            If Len(Trim(m_UserBranch)) Then
                txtBranch.Enabled = False


            End If
        Else
            LblBranch.Visible = False
            txtBranch.Text = m_DefaultBranch
        End If


        BtnCancel.Enabled = False
        If Sysc.Tax = 0 Then


        End If
        ' The form and grid are reset only after the settings and branch are in place.
        ClearAll()
        ClearFlex()
    End Sub

    Public Sub PoleDisplay(ByVal PolText As String, ByVal PolVal As Double)
    End Sub

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    Function mWritePD(ByVal mdata As String, ByVal mlength As Long) As Long

    End Function
    Function mWritePD80(ByVal mdataArr As Byte) As Long

    End Function
    Function mPdState() As Long

    End Function
    Function mOpenUSBpd() As Long

    End Function
    Function mCloseUSBpd() As Long

    End Function
#Enable Warning BC42105
    ''' <summary>
    ''' For each grid row from 1 that has an item code in column 1, the line amount is column 3
    ''' times column 5 times the duration. A blank, zero or non-numeric duration counts as 1. The
    ''' amount goes to column 7 and the row number to column 0. Lbltot gets the sum less discounts,
    ''' and LblNet also subtracts TxtAdvance and is rounded to m_IDecpos places. Example: 2 × 150
    ''' with duration 3 gives 900, and an advance of 200 leaves a net of 700.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim i As Integer
            Dim TotQty As Double
            Dim TotTax As Double
            Dim TotDis As Double
            Dim Tottot As Double
            Dim weigh As Double
            Dim Kgs As Double = 0
            Dim Tot As Double = 0
            Dim Tot2 As Double = 0
            Dim Tot3 As Double = 0
            Dim Net As Double = 0
            Dim Dis1 As Double = 0
            Dim Qty As Double = 0, Free As Double
            TotQty = 0
            Tottot = 0
            TotTax = 0
            Kgs = 0
            Tot = 0
            Tot2 = 0
            Tot3 = 0
            TotDis = 0
            Net = 0
            Dis1 = 0

            For i = 1 To KtFlex1.Rows - 1
                weigh = 0
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) Then
                    Qty = rnull(KtFlex1.TextMatrix(i, 5))
                    ' IIf evaluates both branches. Val returns 0 for text it cannot read, so such
                    ' a duration falls back to 1 instead of zeroing the line.
                    Net = rnull(KtFlex1.TextMatrix(i, 3)) * Qty * IIf(Val(TxtDuration.Text) = 0, 1, Val(TxtDuration.Text))
                    Tot2 += weigh
                    TotDis += Dis1
                    TotTax += Tot3
                    Tottot += Net
                    ' Row numbers are rewritten on every pass, so they follow the current grid
                    ' order.
                    KtFlex1.TextMatrix(i, 0) = i
                    KtFlex1.TextMatrix(i, 7) = Trim(TransformN(Net, 12, m_IDecpos, True, ""))

                End If
            Next
            Lbltot.Text = TransformN(Tottot - TotDis, 12, m_IDecpos, True, "")
            LblNet.Text = TransformN(Math.Round(Tottot - TotDis - Val(TxtAdvance.Text), m_IDecpos), 12, m_IDecpos, True, "")
            KtFlex1.tag = ""

        Catch ex As Exception
            ' Both labels are set only at the end, so a failure partway leaves them holding the
            ' last completed result.
            Return
        End Try
    End Sub

    ''' <summary>
    ''' A zero total sends focus to the grid without saving. Totals are recomputed before the other
    ''' checks so that LblNet reflects the current grid and advance.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        If Val(Lbltot.Text) = 0 Then
            KtFlex1.Focus()
            Return
        End If
        Call Calc_Total()
        If Len(Trim(TxtLoc.Text)) = 0 Then
            MsgBox("Location Not Entered")
            TxtLoc.Focus()
            Exit Sub
        End If
        If Len(Trim(TxtMob.Text)) = 0 Then
            MsgBox("Mobile No. Not Entered")
            TxtMob.Focus()
            Exit Sub
        End If

        ' When editing, a nonzero CRH_FLG marks the order as already returned, and saving is
        ' refused.
        If Editing Then
            If Rentdata.CRH_FLG <> 0 Then
                MsgBox("This is already Returned Cannot Save ")
                Exit Sub
            End If
        End If
        ' The account code is required only when a net balance remains. And is not short-circuit,
        ' so both sides are evaluated.
        If Val(Me.LblNet.Text) <> 0 And Len(Trim(Me.TxtAccod.Text)) = 0 Then
            MsgBox("A/C Code not entered")
            Me.TxtAccod.Focus()
            Exit Sub

        End If

        ' Setdata must return True before anything is saved. UPDRental takes the location id from
        ' TxtLoc.Tag, which is set by location validation or by Scatter. Refocusing txtorderno
        ' raises its GotFocus, which clears the form for the next order.
        If Setdata() Then
            Call RentdataFn.UPDRental(Rentdata, Rentdata.CRH_ORDDET, Trim(txtBranch.Text), Rentdata.CRH_ID, Trim(txtorderno.Text), Rentdata.CRH_VN, Val(TxtLoc.Tag), 1, DbService1)
            Call View_Bill(Rentdata.CRH_BILLNO, Trim(txtBranch.Text), "O")
            txtorderno.Text = ""
            txtorderno.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub TxtMob_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMob.ForeColorChanged


    End Sub

    ''' <summary>
    ''' F3 opens the account search on the mobile field. Rental type index 0 limits it to the listed
    ''' ac_untyp values, and any other type filters on ac_typ.
    ''' </summary>
    Private Sub TxtCrCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMob.KeyDown
        If e.KeyCode = Keys.F3 Then
            If CmbRtyp.SelectedIndex = 0 Then
                m_SrchAcmas(Me.TxtMob, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
            Else
                m_SrchAcmas(Me.TxtMob, "ac_typ='1'")
            End If
        End If
    End Sub

    Private Sub TxtCrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtMob.Validating

    End Sub

    ''' <summary>
    ''' Recomputes the net whenever the advance changes, using the total already shown in Lbltot,
    ''' with no rounding before formatting.
    ''' </summary>
    Private Sub LblDis_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAdvance.TextChanged
        LblNet.Text = TransformN(Val(Lbltot.Text) - Val(Me.TxtAdvance.Text), 12, m_IDecpos, True, "")
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows rent.rpt from the Reports folder under the startup path, passing Opt and Hd as the cpy
    ''' and HD parameters. On Error Resume Next makes every failing step continue to the next one.
    ''' </summary>
    Private Sub View_TFRBill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        On Error Resume Next
        Dim frm As New Rpt_Viewer()
        Dim MyRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dtRpt As New DataTable, dtD As New DataTable
        Dim dt1 As New DataTable
        MyRpt.Load(Application.StartupPath & "\Reports\rent.rpt")

        MyRpt.SetDataSource(dtRpt)
        MyRpt.SetParameterValue("cpy", Trim(Opt))
        MyRpt.SetParameterValue("HD", Trim(Hd))
        frm.CrptV.ReportSource = MyRpt
        frm.Show()
    End Sub

    ''' <summary>
    ''' Fetches the bill rows for the bill number and branch, binds them to rentBILL.rpt, passes the
    ''' firm name and opens the viewer without blocking. Because errors resume, a missing report
    ''' file or a failed fetch can still lead to an empty viewer opening.
    ''' </summary>
    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Opt As String)
        On Error Resume Next
        Dim frm As New Rpt_Viewer()
        Dim MyRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dtRpt As New DataTable, dtD As New DataTable
        Dim dt1 As New DataTable
        dtRpt = RentdataFn.RPT_RENTBILL(Billno, Brcod, DbService1)

        MyRpt.Load(Application.StartupPath & "\Reports\rentBILL.rpt")

        MyRpt.SetDataSource(dtRpt)
        MyRpt.SetParameterValue("FIRM", Trim(m_sFirm))
        frm.CrptV.ReportSource = MyRpt
        frm.Show()

    End Sub
    ''' <summary>
    ''' Lists the BILL*.RPT files by name only, removing the folder prefix by its length. Example:
    ''' with startup path C:\App the prefix C:\App\Reports\ is 15 characters, so
    ''' C:\App\Reports\BILL1.RPT (24 characters) gives Mid from position 16 for 9 characters, which
    ''' is BILL1.RPT. GetFiles throws if the folder does not exist.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox)
        Dim files As String()
        files = System.IO.Directory.GetFiles(Application.StartupPath & "\Reports", "BILL*.RPT")
        Ctl.Items.Clear()
        For Each foundFile In files
            If System.IO.File.Exists(foundFile) Then
                Dim L As Integer
                Dim Ls As Integer
                L = Len(foundFile)
                Ls = Len(Application.StartupPath & "\Reports\")

                Ctl.Items.Add(Strings.Mid(foundFile, Ls + 1, L - Ls))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Removes the prefix in the same way as Get_Rpt, but for the .xml files in the hold folder.
    ''' </summary>
    Private Sub Get_hold(ByRef Ctl As ListBox)
        Dim files As String()
        files = System.IO.Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")
        Ctl.Items.Clear()
        For Each foundFile In files
            If System.IO.File.Exists(foundFile) Then
                Dim L As Integer
                Dim Ls As Integer
                L = Len(foundFile)
                Ls = Len(Application.StartupPath & "\hold\")

                Ctl.Items.Add(Strings.Mid(foundFile, Ls + 1, L - Ls))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the product search query with sale rate and MRP formatted by SQL str(...,9,2). It
    ''' pairs the column headings in selText with the result columns in ColNames and opens the modal
    ''' search with Pctrl as the return control and its current text as the starting value.
    ''' </summary>
    Public Sub m_srchpromasBILL(ByVal Pctrl As Control)
        Dim selText As String
        Dim ColNames(6) As String
        Dim SqrchFrm As Search_FrmNew

        Dim mSearch As String = "SELECT max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod" & _
            " FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) "
        selText = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "
        ColNames(0) = "pm_nm"
        ColNames(1) = "cm_nm"
        ColNames(2) = "pm_srt"
        ColNames(3) = "pm_mrp"
        ColNames(4) = "pm_mbcod"
        ColNames(5) = "pm_cod"


        SqrchFrm = New Search_FrmNew
        SqrchFrm.RtnControl = Pctrl
        SqrchFrm.SearchData(mSearch, "pm_nm", "pm_nm", Pctrl.Text, 5, selText, ColNames, "D", "pm_cod", 0)
        SqrchFrm.ShowDialog()
    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtLoc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchLocation(Me.TxtLoc)
        End If
    End Sub

    ''' <summary>
    ''' Validation is skipped when focus is heading to exit or close, so the form can still be left
    ''' with a bad location. An unknown code cancels the move, and a non-empty one also opens the
    ''' search and queues a Tab. A known code sets the name label and stores LocId in Tag for
    ''' saving.
    ''' </summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtLoc.Validating
        If ActiveControl Is btnexit Or ActiveControl Is BtnHeaderClose Then Exit Sub

        Locdatafn.GetLOCATION(Me.TxtLoc.Text, Locdata)
        If Not Locdata.Locexist Then
            e.Cancel = True
            If Len(Trim(TxtLoc.Text)) Then
                m_srchLocation(Me.TxtLoc)
                System.Windows.Forms.SendKeys.Send("{tab}")
            End If
        Else
            LblLoc.Text = Locdata.Locnm
            TxtLoc.Tag = Locdata.LocId

        End If

    End Sub

    Private Sub txtBranch_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback

    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown


        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBranch, "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty or unknown branch cancels validation, so focus stays in the field. A valid branch
    ''' refreshes its name and the stock-check flag. Exceptions are swallowed, so a failed lookup
    ''' lets focus leave.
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
            m_Stockcheck = BRdata.StockCheck
        Catch ex As Exception


        End Try

    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner so that dragging the header
    ''' keeps that offset. Example: cursor X 500 with Left 300 gives mousex 200, and moving to 520
    ''' sets Left to 320.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' On a row with no item code the current column is forced back to 1, so the other cells are
    ''' reached only after a code is entered.
    ''' </summary>
    Private Sub KtFlex1_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange


        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
            KtFlex1.Col = 1
        End If
        LblPack1.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 16)))
        ' Column 16 (SPACK) holds the pack text. "NIL" is shown in red and anything else in green.
        If Trim(LblPack1.Text) = "NIL" Then LblPack1.ForeColor = Color.Red Else LblPack1.ForeColor = Color.Green


    End Sub

    ''' <summary>
    ''' Entering the order field clears the form, so any unsaved changes are dropped when focus
    ''' returns there.
    ''' </summary>
    Private Sub txtorderno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtorderno.GotFocus
        ClearAll()
    End Sub

    ''' <summary>
    ''' When Editing, copies the Rentdata header into the controls, maps the type to a duration unit
    ''' and loads the branch name, account code and id. It then reloads the grid from GetRentDet and
    ''' recomputes totals. Any exception is shown in a message box.
    ''' </summary>
    Private Sub Scatter()
        Try
            Dim row As DataRow
            If Editing Then
                With Rentdata
                    TxtAdvance.Text = .CRH_ADV
                    txtBranch.Text = .CRH_BRCOD
                    DtpBdt.Value = .CRH_DT

                    TxtName.Text = .CRH_NAME
                    TxtMob.Text = .CRH_MOB
                    TxtShip1.Text = .CRH_AD1
                    TxtShip2.Text = .CRH_AD2
                    TxtShip3.Text = .CRH_AD3
                    txtorderno.Tag = .CRH_ID
                    TxtDuration.Text = .CRH_DURATION
                    TxtLoc.Text = .CRH_LOCCOD
                    TxtLoc.Tag = .CRH_LOCID
                    LblLoc.Text = .CRH_LOCNM
                    ' Index 0 means hours, 1 means days and any other value months. A CRH_TYP
                    ' outside the combo's range throws, and the Catch below reports it.
                    CmbRtyp.SelectedIndex = .CRH_TYP
                    If CmbRtyp.SelectedIndex = 0 Then
                        LblDuration.Text = "Hour(s)"
                    ElseIf CmbRtyp.SelectedIndex = 1 Then
                        LblDuration.Text = "Day(s)"
                    Else
                        LblDuration.Text = "Month(s)"
                    End If
                    BRdataFn.GetBrmas(txtBranch.Text, BRdata, Me.DbService1)
                    LblBranch.Text = BRdata.Brnm
                    LblBranch.Tag = BRdata.BrAcCode
                    txtBranch.Tag = BRdata.Brid


                End With

            End If
            ClearFlex()
            Dim Ds As New DataSet
            Ds = RentdataFn.GetRentDet(Rentdata.CRH_ID, Trim(txtBranch.Text), Me.DbService1)
            Dt.Clear()
            ' Dt is replaced by the fetched table. Only its rows are used below.
            Dt = Ds.Tables(0)
            For Each row In Dt.Rows
                ' Each detail row is written into the grid's last row, and Rows then grows by one,
                ' so a blank row stays at the end for new entry. Columns 1 and 12 both hold the
                ' item code, and 9 and 10 start at 0.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(row("RD_PMCOD"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(row("PM_NM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = CStr(rnull(row("RD_QTY")))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(row("PM_UOM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(TransformN(rnull(row("RD_RATE")), 10, m_IDecpos, True, ""))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = CStr(rnull(row("RD_STID")))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = CStr(0)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = CStr(0)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(row("RD_PMCOD"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = CStr(rnull(row("RD_PMID")))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = CStr(rnull(row("PM_UN")))
                ' Example: with 2 grid rows and three detail rows, rows 1 to 3 are filled and Rows
                ' ends at 5, leaving row 4 blank.
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Call Calc_Total()

            KtFlex1.tag = ""


        Catch ex As Exception
            MsgBox(Err.Description)
        End Try


    End Sub


    ''' <summary>
    ''' The lookup is skipped when focus goes to exit, close, pending or copy. It uses the current
    ''' branch text, so the branch must be set first. A found order turns on Editing and is
    ''' scattered, and an empty or unknown number cancels and keeps focus here.
    ''' </summary>
    Private Sub txtorderno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtorderno.Validating

        If ActiveControl Is btnexit Or ActiveControl Is BtnHeaderClose Or ActiveControl Is BtnPending Or ActiveControl Is BtnCopy Then Exit Sub

        If Len(Trim(txtorderno.Text)) Then

            RentdataFn.GetRenthead(Trim(txtorderno.Text), txtBranch.Text, Rentdata, DbService1)

            If Rentdata.CRH_EXIST Then
                Editing = True
                Call Scatter()
            Else
                e.Cancel = True

            End If
        Else
            e.Cancel = True

        End If
    End Sub

    Private Sub KtFlex1_KeyUpEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent


    End Sub
    ''' <summary>
    ''' Adds two hidden string columns to DocDt. It removes any View or Browse button columns left
    ''' from an earlier call, ignoring the error when they are absent, so they are not duplicated.
    ''' It then binds DocDt, lays out the columns, appends the View button column and writes View
    ''' into the cell at column index 6 of each row.
    ''' </summary>
    Private Sub ScatterDoc()
        Dgv.EnableHeadersVisualStyles = False
        Dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DocDt.Columns.Add(New DataColumn("DT_BROWSE", GetType(String)))
        DocDt.Columns.Add(New DataColumn("DT_BROWSEFILE", GetType(String)))
        Try
            Dgv.Columns.Remove("DT_CMDVIEW")
        Catch ex As Exception

        End Try

        Try
            Dgv.Columns.Remove("DT_CMDBROWSE")
        Catch ex As Exception

        End Try

        Dgv.DataSource = DocDt
        With Dgv.Columns
            .Item("DT_SLNO").Width = 30
            .Item("DT_SLNO").HeaderText = "Sn"
            .Item("DT_SLNO").DisplayIndex = 0
            .Item("DT_SLNO").ReadOnly = True
            CType(Dgv.Columns("DT_DES"), DataGridViewTextBoxColumn).MaxInputLength = 50
            .Item("DT_DES").Width = 200
            .Item("DT_DES").HeaderText = "Document Name"
            .Item("DT_DT").Width = 80
            .Item("DT_DT").HeaderText = "Date"
            .Item("DT_DT").DisplayIndex = 2
            .Item("DT_DT").DefaultCellStyle.Format = "dd/MM/yyyy"
            CType(Dgv.Columns("DT_DT"), DataGridViewTextBoxColumn).MaxInputLength = 10
            .Item("DT_DT").Visible = False
            .Item("DT_FILENAME").Width = 80
            .Item("DT_FILENAME").HeaderText = "filename"
            .Item("DT_FILENAME").DisplayIndex = 3
            .Item("DT_FILENAME").Visible = False
            .Item("DT_BROWSE").DisplayIndex = 4
            .Item("DT_BROWSE").Visible = False
            .Item("DT_BROWSEFILE").DisplayIndex = 5
            .Item("DT_BROWSEFILE").Visible = False
            Dim cellViewBtn As New DataGridViewButtonColumn()
            Dim cellbrowsebtn As New DataGridViewButtonColumn()

            Dgv.Columns.Add(cellViewBtn)
            cellViewBtn.Name = "DT_CMDVIEW"
            cellViewBtn.HeaderText = "View"
            cellViewBtn.Width = 50
            cellViewBtn.ToolTipText = "Double Click to View Document"
            cellViewBtn.DefaultCellStyle.BackColor = Color.SteelBlue
        End With
        Dgv.Tag = ""
        For I As Integer = 0 To Dgv.Rows.Count - 1
            Dgv.Item(6, I).Value = "View"
        Next

    End Sub

    ''' <summary>
    ''' Requires a current row in DgvPending, since its RH_NO value picks the order whose documents
    ''' are fetched. The pending panel is disabled while the document panel is shown on top. DocDt
    ''' is replaced by the fetched table before ScatterDoc formats it.
    ''' </summary>
    Private Sub GETDocument()

        PnlPending.Enabled = False
        Dim Ds As New DataSet
        PnlDoc.Visible = True
        PnlDoc.BringToFront()
        DocDt.Clear()
        Ds = DbService1.fvGetRentDocuTrn(Trim(RnullS(DgvPending.Rows(DgvPending.CurrentRow.Index).Cells("RH_NO").Value)), m_Constring)
        DocDt = Ds.Tables(0)


        ScatterDoc()
        Dgv.Focus()
    End Sub


End Class
End Namespace
