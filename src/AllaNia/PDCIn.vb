Imports System.Math

Namespace allaNia
''' <summary>
''' PDC In (PDC > PDC In, and PDCOutreg's Enter): post-dated cheques received. The header is the
''' PDC account of a bank (the PDC setting's search), debited; each grid line credits a party with
''' its cheque number, cheque date and amount. Saved as voucher type PI through ClassRctVouFn.
''' </summary>
Partial Public Class PDCIn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by a mouse press on PnlHeader and cleared on release. While it is set, MouseMove drags
    ''' the form.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' True once Txtvou_Validating has loaded an existing voucher. Scatter fills the header only
    ''' then, and CmdSave_Click sends an empty new voucher back to the number box only while it is
    ''' False.
    ''' </summary>
    Private Editing As Boolean

    Private Acdata As ClassAcmas = New ClassAcmas
    Private Brdata As ClassBrmas = New ClassBrmas
    Private BrdataFn As ClassBrmasFn = New ClassBrmasFn
    Private AcdataFn As ClassAcmasFn = New ClassAcmasFn
    ''' <summary>
    ''' Holds the loaded voucher between Txtvou_Validating and SaveData. Its VouExists decides
    ''' whether the save edits or adds, and ClearAll resets it to False.
    ''' </summary>
    Private RctData As ClassRctVou = New ClassRctVou
    Private RctDataFn As ClassRctVouFn = New ClassRctVouFn
    ''' <summary>
    ''' Line table shared by loading, scatter and saving: GetPDCINVou fills it for a voucher,
    ''' scatter copies it into the grid, and SaveData rebuilds it from the grid.
    ''' </summary>
    Dim SpDt As DataTable = New DataTable
    ''' <summary>
    ''' Highest voucher number the box accepts. Txtvou_Validating refuses any larger number, so only
    ''' stored vouchers or the next new one can be opened.
    ''' </summary>
    Private LastVou As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PDCIn_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub PDCIn_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The Validating handlers cancel on bad input; turning auto-validation off keeps a
            ' failing field from holding the form open.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PDCIn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter moves on like Tab, except on buttons and in the grid, which keep Enter for
                ' themselves.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is AxProject1.AxKtFlex Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PDCIn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon that reaches this handler is replaced with a null character.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub PDCIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Saving is allowed only when m_RvRight is set.
            CmdSave.Enabled = m_RvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' A user bound to a branch (m_BranchCode) gets it fixed: the box becomes
                ' read-only, shows the branch name and is skipped by Tab.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Called directly to show the branch name and store its id in TxtBc.Tag, which
            ' SaveData sends as Brid.
            TxtBc_Validating(Me, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the PDC setting's search on the code box.
                Call m_SrchPDCINSET(TxtCode, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving to Exit or the header close button skips the check, so the form can be left
            ' with a blank or wrong code.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' A blank or unknown code keeps focus here. A found one shows its name and stores its
            ' id in TxtCode.Tag, which SaveData sends as Acid.
            If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True : Exit Sub
            Else
                LblCabank.Text = Acdata.Acnm
                TxtCode.Tag = Acdata.Acid
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search on the branch box.
                Call m_SrchBranch(TxtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' Same rule as the code box: a blank or unknown branch holds focus, and a found one
            ' sets LblBc and TxtBc.Tag (sent as Brid).
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True : Exit Sub
            Else
                LblBc.Text = Brdata.Brnm
                TxtBc.Tag = Brdata.Brid
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Recomputed first so LblTotal matches the grid before the empty-voucher check below
            ' reads it.
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' A new voucher with a zero total and no code in the first line is not saved; focus
            ' just returns to the voucher number.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(RnullS(KtFlex1.TextMatrix(1, 1))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            ' The voucher date must lie between m_Backdays - 1 days before m_Date and m_Date
            ' itself. For m_Backdays = 3 that is m_Date and the two days before it. Both sides are
            ' compared as yyyyMMdd text, whose order matches date order, and 0 turns the check
            ' off.
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, ((m_Backdays - 1) * -1), m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            ' The form is cleared, which also fetches the next voucher number, only after a
            ' successful save.
            If Not SaveData() Then Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the result of AddPDCINVou. An early exit on a blank code, or an exception, returns
    ''' False and leaves the entry on screen.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim dt As String
        Dim edt As String
        Try
            Dim sw As New System.IO.StringWriter
            ' Rebuilt on every save with fifteen text columns in grid order (le_sn first, le_prid
            ' last), the same names scatter reads back.
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("le_sn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cod", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rn", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_chdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_amt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rem", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_cdt", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_flg", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_pc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("pr_nm", GetType(String)))
            SpDt.Columns.Add(New DataColumn("ac_untyp", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_rc", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_acid", GetType(String)))
            SpDt.Columns.Add(New DataColumn("le_prid", GetType(String)))

            ' Row 0 is the header. Each later row with a code in column 1 becomes one detail row,
            ' and its le_sn is the grid row number.
            For i As Integer = 1 To KtFlex1.Rows - 1
                ' A nonzero length converts to True, so rows with a blank code, such as the
                ' trailing entry row, are skipped.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) Then
                    ' The grid's dates are dd/MM/yyyy text; a blank one is the voucher date.
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 7)))) <> 0 Then
                        dt = Trim(KtFlex1.TextMatrix(i, 7))
                    Else
                        dt = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 4)))) <> 0 Then
                        edt = Trim(KtFlex1.TextMatrix(i, 4))
                    Else
                        edt = Format(dtpdt.Value, "yyyy-MM-dd")
                    End If
                    ' le_chdt takes the cheque date from column 4 and le_cdt the clearing date
                    ' from column 7, each falling back to the voucher date. The amount, account id
                    ' and party id pass through rnull; the other values pass through RnullS.
                    SpDt.Rows.Add(i, RnullS(KtFlex1.TextMatrix(i, 1)), RnullS(KtFlex1.TextMatrix(i, 2)), RnullS(KtFlex1.TextMatrix(i, 3)), edt, rnull(KtFlex1.TextMatrix(i, 5)), RnullS(KtFlex1.TextMatrix(i, 6)), dt, RnullS(KtFlex1.TextMatrix(i, 8)), RnullS(KtFlex1.TextMatrix(i, 9)), RnullS(KtFlex1.TextMatrix(i, 10)), RnullS(KtFlex1.TextMatrix(i, 11)), RnullS(KtFlex1.TextMatrix(i, 12)), rnull(KtFlex1.TextMatrix(i, 13)), rnull(KtFlex1.TextMatrix(i, 14)))
                End If
            Next
            ' The table name becomes the element name of each row in the XML written to sw, which
            ' is sent as RctData.Det.
            SpDt.TableName = "Table"
            SpDt.WriteXml(sw)

            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Function
            End If

            ' Totalled again so LeAmt matches the lines just serialised.
            Calc_Total()
            RctData.Accod = Trim(TxtCode.Text)
            RctData.Acid = Val(TxtCode.Tag)
            RctData.LeAmt = Val(LblTotal.Text)
            RctData.Remark = Trim(TxtRem.Text)
            ' An existing voucher is saved with editdata 1 and keeps its stored clearing date and
            ' flag. A new one gets editdata 0, the voucher date as its clearing date, and an empty
            ' flag.
            If RctData.VouExists = True Then
                RctData.editdata = 1
            Else
                RctData.editdata = 0
                RctData.LeCldt = Format(dtpdt.Value, "yyyy-MM-dd")
                RctData.Leflg = ""
            End If
            RctData.Brcod = Trim(TxtBc.Text)
            RctData.Brid = Val(TxtBc.Tag)
            RctData.Nar = Trim(TxtNar.Text)
            RctData.Ledt = Format(dtpdt.Value, "yyyy-MM-dd")
            ' The header's cheque number, cheque date, party code (Leopc) and party id (Opcid)
            ' come from the first grid line only. A blank first cheque date becomes the voucher
            ' date.
            RctData.Lern = Trim(RnullS(KtFlex1.TextMatrix(1, 3)))
            If Len(Trim(RnullS(KtFlex1.TextMatrix(1, 4)))) = 0 Then
                RctData.Lechdt = Format(dtpdt.Value, "yyyy-MM-dd")
            Else
                RctData.Lechdt = Trim(RnullS(KtFlex1.TextMatrix(1, 4)))
            End If
            RctData.Leopc = Trim(RnullS(KtFlex1.TextMatrix(1, 1)))
            RctData.Opcid = rnull(KtFlex1.TextMatrix(1, 13))
            ' Val of the box, so a non-numeric entry gives 0.
            RctData.Vouno = Val(Txtvou.Text)
            RctData.Det = sw.ToString()
            Return RctDataFn.AddPDCINVou(RctData, RctData.Det, DbService1)
        Catch ex As Exception
            ' Any failure while building or saving is shown, and the function then returns False.
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Shows RctData and SpDt after Txtvou_Validating has loaded them; for a new number only the
    ''' grid is rebuilt from SpDt.
    ''' </summary>
    Sub scatter()
        Try
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                ' Re-running both lookups refreshes the labels and the Tag ids that SaveData
                ' sends.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry window can be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ' ClearFlex leaves the header and one blank row. Each record is written into the last
            ' row and then a row is added, so the grid ends with one empty row for new lines.
            ClearFlex()
            For Each dr As DataRow In SpDt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(dr!le_sn)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(dr!le_cod)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(dr!ac_nm)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(dr!le_rn)
                ' Stored dates are turned back into the dd/MM/yyyy text that the grid and SaveData
                ' use.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Format(Rnulld(dr!le_chdt), "dd/MM/yyyy")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(dr!le_amt), 12, m_IDecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(dr!le_rem)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Format(Rnulld(dr!le_cdt), "dd/MM/yyyy")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = RnullS(dr!le_flg)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(dr!le_pc)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(dr!pr_nm)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(dr!ac_untyp)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(dr!le_rc)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = rnull(dr!le_acid)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(dr!le_prid)
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            ' A realised PDC (PDCReal) flags its voucher 'P'.
            If RctData.Leflg = "P" Then
                MsgBox("Pdc in this voucher is realised. You Cannot Edit the voucher", MsgBoxStyle.OkOnly)
                CmdSave.Enabled = False
            End If
            ' Also renumbers column 0 and sets LblTotal.
            Calc_Total()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the grid to a header row plus one empty row. Rows is set to 0 before Clear so no old
    ''' lines remain.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &H404040
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 15
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 3000
        KtFlex1.ColWidth(3) = 2500
        KtFlex1.ColWidth(4) = 1200
        KtFlex1.ColWidth(5) = 1400
        KtFlex1.ColWidth(6) = 2500
        ' Columns 7 to 14 have zero width: hidden from the user, but still holding the values
        ' SaveData sends.
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        KtFlex1.ColWidth(9) = 0
        KtFlex1.ColWidth(10) = 0
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "A/C Code"
        KtFlex1.TextMatrix(0, 2) = "Description                 "
        KtFlex1.TextMatrix(0, 3) = "Cheque.No."
        KtFlex1.TextMatrix(0, 4) = "Chq.Date"
        KtFlex1.TextMatrix(0, 5) = "Amount"
        KtFlex1.TextMatrix(0, 6) = "Remark"
        KtFlex1.TextMatrix(0, 7) = "Cl.Date"
        KtFlex1.TextMatrix(0, 8) = "Flg"
        KtFlex1.TextMatrix(0, 9) = "P.Centre"
        KtFlex1.TextMatrix(0, 10) = "Name"
        KtFlex1.TextMatrix(0, 11) = "untyp"
        KtFlex1.TextMatrix(0, 12) = "rc"
        KtFlex1.TextMatrix(0, 13) = "acid"
        KtFlex1.TextMatrix(0, 14) = "prid"
        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ColAlignment(3) = 1
        KtFlex1.ColAlignment(4) = 3
        KtFlex1.ColAlignment(5) = 3
        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        ' The code, cheque number and remark columns are general text, the cheque date uses
        ' dd/MM/yyyy, and the amount is numeric with m_IDecpos decimals.
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.dd_mm_yyyy)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 25)
        Calc_Total()
        KtFlex1.Row = 1
    End Sub

    ''' <summary>
    ''' Sums column 5 over rows that have a code: lines of 100 and 250.5 give 350.5, shown through
    ''' TransformN with m_IDecpos decimals. Every row, blank or not, is renumbered from 1 in column
    ''' 0.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim Tot As Double = 0
            For intr As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(intr, 1)))) <> 0 Then
                    Tot = Tot + rnull(KtFlex1.TextMatrix(intr, 5))
                End If
                KtFlex1.TextMatrix(intr, 0) = intr
            Next
            LblTotal.Text = TransformN(Tot, 12, m_IDecpos)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a new voucher: the next PI number from the service, VouExists reset so the next
    ''' save adds, and an empty grid.
    ''' </summary>
    Sub ClearAll()
        Try
            TxtNar.Text = ""
            TxtRem.Text = ""
            Txtvou.Text = RctDataFn.Get_PDCVou("PI", DbService1)
            RctData.VouExists = False
            SpDt.Clear()
            ClearFlex()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time the voucher box gains focus, the form is cleared and the next number shown. That
    ''' number becomes LastVou, the highest one the box accepts.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            ' A zero from the service is shown as 1.
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = 1
            End If
            LastVou = Val(Txtvou.Text)
            ' A voucher number left in m_Gvouno (by a register) opens that voucher once.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Txtvou_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' A number above LastVou is refused. A lower number loads the stored voucher, or
            ' starts a new one when none is found.
            If Val(Txtvou.Text) > LastVou Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"

            ' Fills RctData and SpDt for the number.
            RctDataFn.GetPDCINVou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If Not RctData.VouExists Then
                Editing = False
            Else
                ' A user bound to a branch cannot open another branch's voucher.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If (Trim(RctData.Brcod) <> Trim(m_BranchCode)) Then
                        MsgBox("This entry doesnot belongs to this branch", MsgBoxStyle.OkOnly)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
            End If
            scatter()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dtpdt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' The date must lie in both the accounting period and the entry window.
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs when a grid cell is validated: a change in the amount column updates the total, and a
    ''' code in column 1 is checked and completed.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(sender As Object, e As EventArgs) Handles KtFlex1.KtValidate
        If KtFlex1.Col = 5 Then
            Calc_Total()
        ElseIf KtFlex1.Col = 1 Then
            ' Typing a dot as the code ends line entry and moves to the narration.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                TxtNar.Focus()
                Exit Sub
            End If
            ' The header's PDC account cannot also be a line's party, so the cell is refused.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(TxtCode.Text) Then
                KtFlex1.Valid = False
            Else
                AcdataFn.GetAcmas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Acdata, DbService1)
                ' An unknown, nonblank code opens the account search seeded with the typed text.
                ' The chosen code is put in the cell, which stays invalid so it is checked again.
                ' A blank code gets neither.
                If Not Acdata.AcExists Then
                    If Not Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then
                        LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                        m_SrchAcmas(LblError, "")
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                        KtFlex1.Refresh()
                        LblError.Text = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                Else
                    ' A found account fills the description (name and Acpl), column 11 (AcUntyp)
                    ' and column 13 (account id). SaveData sends column 13 as le_acid and, for the
                    ' first line, as Opcid.
                    KtFlex1.TextMatrix(KtFlex1.Row, 2) = Acdata.Acnm & " " & Acdata.Acpl
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = Acdata.AcUntyp
                    KtFlex1.TextMatrix(KtFlex1.Row, 13) = Acdata.Acid
                End If
            End If
        End If
    End Sub

    Private Sub KtFlex1_RowColChange(sender As Object, e As EventArgs) Handles KtFlex1.RowColChange
        ' While a row has no code, the cursor is sent back to column 1, so the other fields cannot
        ' be filled first.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
    End Sub

    Private Sub KtFlex1_KeyDownEvent(sender As Object, e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        ' F3 in the code column searches accounts, using the cell's text as the seed. A chosen
        ' code is written to the cell and validated at once, as if typed.
        If e.keyCode = Keys.F3 And KtFlex1.Col = 1 Then
            LblError.Text = KtFlex1.CtlText
            ModuleSrch.m_SrchAcmas(LblError, "")
            KtFlex1.CtlText = LblError.Text
            KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
            KtFlex1.Refresh()
            If Len(Trim(LblError.Text)) <> 0 Then KtFlex1_KtValidate(Me, Nothing)
            LblError.Text = ""
        End If
    End Sub

    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        Me.Close()
    End Sub

    Private Sub PnlHeader_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' The cursor's offset from the form's corner is kept, so MouseMove places the form under
        ' the cursor at the same offset without a jump.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlHeader_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub PnlHeader_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
End Class
End Namespace
