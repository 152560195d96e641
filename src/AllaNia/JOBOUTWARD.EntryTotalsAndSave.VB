Imports System.Windows.Forms
Imports allaNia.DBService
Imports System.IO
Imports System
Imports System.Drawing.Printing

Namespace allaNia
Partial Public Class JOBOUTWARD
    Inherits System.Windows.Forms.Form

    Private Sub ClearFlex()
        Try
            KtFlex1.CellFontSize = 9
            KtFlex1.BackColorFixed = 11303486
            KtFlex1.FixedRows = 0
            KtFlex1.Rows = 0
            KtFlex1.Clear()
            KtFlex1.Rows = 2
            KtFlex1.FixedRows = 1
            KtFlex1.Cols = 10
            KtFlex1.ColWidth(0) = 500
            KtFlex1.ColWidth(1) = 1500
            KtFlex1.ColWidth(2) = 5300
            KtFlex1.ColWidth(3) = 1500
            KtFlex1.ColWidth(4) = 1200
            KtFlex1.ColWidth(5) = 1500
            KtFlex1.ColWidth(6) = 0
            KtFlex1.ColWidth(7) = 0
            KtFlex1.ColWidth(8) = 0
            KtFlex1.ColWidth(9) = 1500


            KtFlex1.TextMatrix(0, 0) = "Sn"
            KtFlex1.TextMatrix(0, 1) = "Code"
            KtFlex1.TextMatrix(0, 2) = "Product"
            KtFlex1.TextMatrix(0, 3) = "Qty"
            KtFlex1.TextMatrix(0, 4) = "Rate"
            KtFlex1.TextMatrix(0, 5) = "Amount"
            KtFlex1.TextMatrix(0, 6) = "PMID"
            KtFlex1.TextMatrix(0, 7) = "OLD CODE"
            KtFlex1.TextMatrix(0, 8) = "STID"
            KtFlex1.TextMatrix(0, 9) = "PURITY"


            KtFlex1.ColAlignment(1) = 0
            KtFlex1.ColAlignment(6) = 0
            KtFlex1.ValidChar = Valid_string
            KtFlex1.SkipCol = "00,02,05"
            KtFlex1.Refresh()
            KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
            KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            KtFlex1.ColFormat(4, Flexsg.sgFormat.Numeric, 7, m_IDecpos)
            KtFlex1.Row = 1
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Scatter()
        Try
            If Editing Or BtnEdit.Tag = "Y" Then
                With RctData
                    DtpBdt.Value = .Trhbilldt
                    txtSupCode.Text = (.Trhsucod)
                    AcdataFn.GetAcmas(txtSupCode.Text, Acdata, DbService1)
                    txtSupCode.Tag = Acdata.Acid
                    txtBranch.Text = .Trhbc
                    LblBranch.Text = RctData.TrhBrnm
                    lblSuplier.Text = RctData.TrhSupnm

                    BrdataFn.GetBrmas(txtBranch.Text, Brdata, DbService1)
                    LblBranch.Tag = Brdata.BrAcCode
                    txtBranch.Tag = Brdata.Brid
                End With
            End If

            ClearFlex()
            Dim Dr As DataRow
            For Each Dr In Dt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(Dr("JOD_SNO"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(Dr("JOD_PMCOD"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(Dr("PM_NM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = TransformN(rnull(Dr("JOD_QTY")), 10, m_Iqtypos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Trim(TransformN(rnull(Dr("JOD_RATE")), 12, m_IDecpos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(TransformN(rnull(Dr("JOD_QTY")) * rnull(Dr("JOD_RATE")), 12, m_Iqtypos, True))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = rnull(Dr("JOD_PMID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = RnullS(Dr("JOD_PMCOD"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = rnull(Dr("JOD_STID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = rnull(Dr("JOD_PURITY"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub ClearItems()
        On Error Resume Next
    End Sub
    Private Sub SaveData()
        Try
            KtFlex1.Tag = "Y"
            Calc_Total()
            If Setdata() = False Then Exit Sub
            RctdataFn.InsertJobOUTWARD(RctData)
        Catch ex As Exception
            MsgBox("Savedata " & Err.Description)
        End Try
    End Sub
    Private Function Setdata() As Boolean
        Dim SpStringWriter As New System.IO.StringWriter
        Dim JDETWRITER As New System.IO.StringWriter
        Dim i As Integer
        Try
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("JOD_SNO", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JOD_PMCOD", GetType(String)))
            SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JOD_QTY", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JOD_RATE", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JOD_TOT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JOD_PMID", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JOD_STID", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JOD_PURITY", GetType(String)))


            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                    SpDt.Rows.Add(i, RnullS(KtFlex1.TextMatrix(i, 1)), RnullS(KtFlex1.TextMatrix(i, 2)), rnull(KtFlex1.TextMatrix(i, 3)), rnull(KtFlex1.TextMatrix(i, 4)), rnull(KtFlex1.TextMatrix(i, 5)), rnull(KtFlex1.TextMatrix(i, 6)), rnull(KtFlex1.TextMatrix(i, 8)), rnull(KtFlex1.TextMatrix(i, 9)))
                End If
            Next i

            SpDt.TableName = "Table"
            SpDt.WriteXml(SpStringWriter)

            With RctData
                .Trhbilldt = DtpBdt.Value
                .Trhsucod = txtSupCode.Text
                .Trhbc = txtBranch.Text
                .Trhvn = txtVouNo.Text
                .Tdet = SpStringWriter.ToString
                .TrhFri = 0
                .TrhTot = Val(LblTot.Text)

            End With
            Return True
        Catch ex As Exception
            MsgBox("Setdata " & Err.Description)
        End Try
    End Function
    Private Sub ClearAll()
        On Error Resume Next
        BtnEdit.Tag = ""
        TxtEdno.Text = ""
        LblTin.Text = ""
        Nogroup = False
        NewProd = False

        DtpBdt.Value = Now
        txtSupCode.Text = ""
        lblSuplier.Text = ""
        LblTot.Text = ""
        LblQty.Text = ""


        txtVouNo.Text = RctdataFn.GetJobOutwardVouno(Trim(txtBranch.Text))
    End Sub
    Private Sub MarCheck()
        On Error Resume Next
        Dim TmpMarVal As Double
        TmpMarVal = rnull(ProData.CPM_PRT) / IIf(rnull(ProData.CPM_SRT) > 0, rnull(ProData.CPM_SRT), 1) * 100
        If TmpMarVal <> 0 And TmpMarVal > 0 Then
            MessageBox.Show("Check Margin Changed ")
            Exit Sub
        End If

    End Sub
    Private Sub txtVouNo_GotFocus(sender As Object, e As System.EventArgs) Handles txtVouNo.GotFocus
        On Error Resume Next
        ClearAll()
        Call ClearItems()
        If Val(txtVouNo.Text) = 0 Then txtVouNo.Text = 1

    End Sub
    Private Sub txtVouNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtVouNo.Validating
        On Error Resume Next
        If Len(Trim(txtVouNo.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        If Val(txtVouNo.Text) = 0 Then
            txtVouNo.Text = "1"
        End If
        RctdataFn.GetTJobOutward(Val(txtVouNo.Text), Trim(txtBranch.Text), RctData, Dt)

        If Not (RctData.TrhExists) Then
            Editing = False
        Else
            Editing = True
            If (Len(Trim(m_BranchCode)) <> 0) Then
                If (Trim(m_BranchCode)) <> Trim(RctData.Trhbc) Then
                    MessageBox.Show("This voucher does not belongs to Default Branch")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        End If
        Call Scatter()
    End Sub
    Private Sub JOBOUTWARD_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub SpRct_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    Private Sub SpRct_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Escape Then
            If FraStock.Visible Then Exit Sub
            If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                If KtFlex1.Rows > 2 Then SaveData()
                Me.Close()
            Else : Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf (Me.ActiveControl) Is Button Or TypeOf (Me.ActiveControl) Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If

    End Sub
    Private Sub SpRct_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        On Error Resume Next
        If e.KeyChar = ";" Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub SpRct_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim DbSvc As New DBService.DBService
        On Error Resume Next
        Akdumfirst = True
        DbSvc.Url = m_URL
        DbService1.Url = m_URL
        txtBranch.Text = m_DefaultBranch
        TxtCopybranch.Text = m_DefaultBranch
        TxtEditbranch.Text = m_DefaultBranch

        If Not m_Sysc.BranchAccounting Then
            txtBranch.Text = m_DefaultBranch
            txtBranch.Visible = False
            LblBranch.Visible = False
            LblBranchCap.Visible = False
            Lblcopybranchcaption.Visible = False
            TxtCopybranch.Visible = False
            LblCopyBranch.Visible = False
            TxtEditbranch.Visible = False
            LblEditBranchcaption.Visible = False
            LblEditbranch.Visible = False
        Else
            Lblcopybranchcaption.Visible = True
            TxtCopybranch.Visible = True
            LblCopyBranch.Visible = True
            TxtEditbranch.Visible = True
            LblEditBranchcaption.Visible = True
            LblEditbranch.Visible = True
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
                TxtEditbranch.Enabled = False
                TxtCopybranch.Enabled = False
            End If
        End If


        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            txtBranch.TabStop = False
            txtBranch.ReadOnly = True
        End If


        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
        If Brdata.BrExists Then
            LblBranch.Text = Brdata.Brnm
            LblBranch.Tag = Brdata.BrAcCode
            txtBranch.Tag = Brdata.Brid
        End If

        syscFn.GET_SETTINGS(Sysc, DbService1)
        ClearFlex()
        ClearAll()

        UserdataFn.GetUser(Trim(m_LogedinUser), Userdata)
        If Userdata.Editrate = "1" Then
            BtnUpdate.Enabled = True
        Else
            BtnUpdate.Enabled = False
        End If
    End Sub
    Private Sub DtpBdt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DtpBdt.Validating
        Dim Fdt As String
        Dim ToDt As String
        On Error Resume Next
        Fdt = Format(m_Date, "yyyy-MM-dd").ToString
        ToDt = Format(DtpBdt.Value, "yyyy-MM-dd").ToString
    End Sub

    Private Sub txtBranch_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBranch, "")

    End Sub
    Private Sub txtBranch_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        On Error Resume Next
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
        If Not Brdata.BrExists Then
            e.Cancel = True
            Exit Sub
        Else
            LblBranch.Text = Brdata.Brnm
            LblBranch.Tag = Brdata.BrAcCode
            txtBranch.Tag = Brdata.Brid
        End If
    End Sub
    Private Sub txtSupCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSupCode.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F3 Then m_SrchAcmas(txtSupCode, "(ac_typ='1')")
    End Sub
    Private Sub txtSupCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSupCode.Validating
        On Error Resume Next

        If DtpBdt.Focused Then Exit Sub
        If BtnCopy.Focused Or btnexit.Focused Or BtnHeaderClose.Focused Then Exit Sub

        AcdataFn.GetAcmas(txtSupCode.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            e.Cancel = True
            Exit Sub
        End If
        If Not Acdata.Actyp = "1" Then
            e.Cancel = True
            Exit Sub
        End If
        lblSuplier.Text = RnullS(Acdata.Acnm)
        txtSupCode.Tag = Acdata.Acid
        LblTin.Text = Acdata.Adstno

    End Sub
    Private Sub Calc_Total()
        Dim TmpAmt As Double
        Dim i As Integer
        Dim TmpTax As Double
        Dim Total As Double, TotalQty As Double, Grandtotal As Double
        Total = 0
        TotalQty = 0
        Grandtotal = 0
        Sgstamt = 0
        Cgstamt = 0
        Igstamt = 0
        Cess = 0
        Cess2 = 0
        Sgstamt = 0
        Cgstamt = 0
        Igstamt = 0
        Cess = 0
        Cess2 = 0
        Total = 0
        Grandtotal = 0
        Total = 0
        For i = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                TmpAmt = rnull(KtFlex1.TextMatrix(i, 4)) * rnull(KtFlex1.TextMatrix(i, 3))
                KtFlex1.TextMatrix(i, 5) = Trim(TransformN((TmpAmt), 12, m_IDecpos, True))
                TotalQty = TotalQty + rnull(KtFlex1.TextMatrix(i, 3))
                TmpTax = 0
                Grandtotal = Grandtotal + TmpAmt
                KtFlex1.TextMatrix(i, 0) = i
            End If
        Next i


        LblTot.Text = TransformN(Grandtotal, 12, m_IDecpos, True)
        LblQty.Text = TransformN(TotalQty, 12, m_Iqtypos, True)

        KtFlex1.Tag = ""
    End Sub
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles Btnsave.Click
        Dim I As Integer
        Try
            If Len(Trim(txtSupCode.Text)) = 0 Then
                MessageBox.Show("Supplier code not entered")
                txtSupCode.Focus()
                Exit Sub
            End If
            For I = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    If rnull(KtFlex1.TextMatrix(I, 8)) = 0 Then
                        MsgBox("No stock selected for item" & " " & RnullS(KtFlex1.TextMatrix(I, 2)))
                        KtFlex1.Focus()
                        Exit Sub
                    End If
                End If
            Next I
            Call SaveData()

            If RctData.Trhvn <> 0 Then
                Call ClearAll()
                Call ClearFlex()
                txtVouNo.Focus()
            End If
        Catch ex As Exception
            MsgBox("btnsave " & Err.Description)
        End Try
        Exit Sub
    End Sub
    Private Sub cmdUpdate_Click(sender As System.Object, e As System.EventArgs) Handles BtnUpdate.Click
        On Error Resume Next
        Dim SecDt As New DataTable
        Dim I As Integer
        If MsgBox("Confirm Y/N", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        For I = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                If rnull(KtFlex1.TextMatrix(I, 8)) = 0 Then
                    MsgBox("No stock selected for item" & " " & RnullS(KtFlex1.TextMatrix(I, 2)))
                    KtFlex1.Focus()
                    Exit Sub
                End If
            End If
        Next I
        If Len(Trim(txtSupCode.Text)) = 0 Then
            MessageBox.Show("Supplier code not entered")
            txtSupCode.Focus()
            Exit Sub
        End If

        Call SaveData()
        If RctData.Trhvn = 0 Then
            Exit Sub
        End If

        LblGrn.Text = RctdataFn.UpdateJOBOUTWARD(RctData, Format(DtpBdt.Value, "yyyy-MM-dd"), IIf(BtnEdit.Tag = "Y", Trim(TxtEdno.Text), ""))
        If Mid(LblGrn.Text, 5) <> "Error" Then

            Call View_Bill(LblGrn.Text, txtBranch.Text, "O")

        End If
        Call ClearAll()
        Call ClearFlex()
        txtVouNo.Focus()
    End Sub

    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Opt As String)
        On Error Resume Next
        Dim RptView As New Rpt_Viewer
        Dim Reportdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dtcheck1 As DataTable
        Dim dtcheck2 As DataTable
        Dim Dtcheck3 As DataTable
        dtcheck1 = New DataTable
        dtcheck2 = New DataTable
        Dtcheck3 = New DataTable
        dtcheck1 = BilldataFn.RPT_OUTWARD(Billno, Brcod)
        Reportdoc.Load(Application.StartupPath & "\Reports\JOBOUTWARD.RPT")
        Reportdoc.SetDataSource(dtcheck1)
        Reportdoc.SetParameterValue("FIRM", Trim(m_sFirm))
        RptView.CrptV.ReportSource = Reportdoc
        RptView.Show()
    End Sub
    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
    Private Sub TxtPc_GotFocus(sender As Object, e As System.EventArgs) Handles TxtPc.GotFocus

    End Sub
    Private Sub TxtPc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtPc.KeyDown

    End Sub
    Private Sub TxtPc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPc.KeyPress
        On Error Resume Next
        If e.KeyChar = "'" Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub TxtPc_LostFocus(sender As Object, e As System.EventArgs) Handles TxtPc.LostFocus
        On Error Resume Next
        If Codevalidate = True Then Codevalidate = False
    End Sub
End Class
End Namespace
