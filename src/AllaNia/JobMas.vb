Imports System.IO
Imports allaNia.DBService.DBService
Namespace allaNia
''' <summary>
''' Job-master entry form. Add creates the next job number for the branch, and Edit lets the user
''' pick an existing job. The user then fills in party, rep, job product, quantity and rate. Save
''' turns these fields into a one-row XML table and passes it to JOBDataFn.AddjobmaS. Each field's
''' Validating handler looks up the code and fills the caption label and the Tag id that Setdata
''' later reads back.
''' </summary>
Public Class JobMas
    Dim Lastcol As Integer, Stid As Double, sSrchFlg As String
    ''' <summary>
    ''' Editing becomes True only when TxtJobNo validation finds an existing job. It decides whether
    ''' Scatter fills the form and whether AddjobmaS gets mode 1 (True) or 0 (False).
    ''' </summary>
    Dim Editing As Boolean, M_SpRDt As New DataTable, SpDt As New DataTable,
        AcDt As New DataTable, Repdata As New ClassSalesMan,
        RepdataFn As New ClassSalesManFn, JOBData As New Classjobmas, JOBDataFn As New ClassJobmasFn
    Dim Proediting As Boolean, BRdata As New ClassBrmas, BRdataFn As New ClassBrmasFn,
        Cusdata As New ClassAcmas, Cusdatafn As New ClassAcmasFn, Prodata As New ClassProduct,
        Prodatafn As New ClassProductFn, Dt As New DataTable
    Dim Qtyvalidate As Boolean, Codevalidate As Boolean, Tstock As Double, TUstock As Double, Srv As New allaNia.DBService.DBService
    Dim Pc As String

#Region "Methods"
    ''' <summary>
    ''' Fills the form from the loaded JOBData, but only when Editing. The validating handlers are
    ''' then called directly so that their lookups restore the caption labels and Tag ids. Each call
    ''' gets a fresh CancelEventArgs, so any cancel they set has no effect here.
    ''' </summary>
    Private Sub Scatter()
        If Editing = True Then
            With JOBData
                TxtCucod.Text = JOBData.CJM_ACCOD
                DtpFr.Value = JOBData.CJM_DT
                TxtDes.Text = JOBData.CJM_DES
                TxtDet.Text = JOBData.CJM_DES2
                TxtRc.Text = JOBData.CJM_RMCOD
                TxtLpo.Text = JOBData.CJM_LPO
                TxtJobCod.Text = JOBData.CJM_PMCOD
                DtpLpoDt.Value = JOBData.CJM_LPODT
                Txtqty.Text = JOBData.CJM_QTY
                ' An empty rep code is kept away from TxtRc_Validating, because a failed lookup
                ' there opens the rep search popup.
                If Len(Trim(TxtRc.Text)) <> 0 Then TxtRc_Validating(Me, New System.ComponentModel.CancelEventArgs())
                TxtCucod_Validating(Me, New System.ComponentModel.CancelEventArgs())
                TxtJobCod_Validating(Me, New System.ComponentModel.CancelEventArgs())
                ' The rate is formatted through TransformN with width 12 and m_IDecpos, then
                ' trimmed of surrounding spaces.
                TxtRate.Text = Trim(TransformN(JOBData.CJM_RATE, 12, m_IDecpos, True))
                ' A non-empty CJM_FLG locks the loaded job against saving. ClearAll is what turns
                ' Save back on for the next entry.
                If JOBData.CJM_FLG <> "" Then
                    BtnSave.Enabled = False
                Else
                    BtnSave.Enabled = True
                End If
            End With
        End If

        Dim i As Integer = 0
        For Each Row As DataRow In Dt.Rows
            i = i + 1

        Next

    End Sub
    Private Sub ClearItems()
        TxtJobNo.Text = ""
        LblParty.Text = ""
        TxtCucod.Text = ""
    End Sub
    ''' <summary>
    ''' Mode 1 updates and 0 adds, following Editing. The trimmed branch code and job number are
    ''' passed along with the XML built by Setdata.
    ''' </summary>
    Private Sub SaveData()
        If Setdata() = True Then JOBDataFn.AddjobmaS(JOBData.CJM_XDET, IIf(Editing = True, 1, 0), Trim(txtBranch.Text), Trim(TxtJobNo.Text))
    End Sub
    ''' <summary>
    ''' Rebuilds SpDt each time with exactly one row and all columns typed String. Rows.Add assigns
    ''' values by position, so the argument order must match the column order above. Both dates are
    ''' read again from the pickers in the same yyyy-MM-dd format that Setdata stores.
    ''' </summary>
    Private Sub SetGrid()
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("CJM_NO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_DT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_ACCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_ACID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_RMCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_RMID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_DES2", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_LPO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_LPODT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_DES", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_QTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_BRCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_BRID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_USR", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_PMCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_RATE", GetType(String)))
        SpDt.Rows.Add(JOBData.CJM_NO,
                      Format(DtpFr.Value, "yyyy-MM-dd"),
                      JOBData.CJM_ACCOD,
                      JOBData.CJM_ACID, JOBData.CJM_RMCOD, JOBData.CJM_RMID,
                                      JOBData.CJM_DES2, JOBData.CJM_LPO, Format(DtpLpoDt.Value, "yyyy-MM-dd"),
                                      JOBData.CJM_DES, JOBData.CJM_QTY,
                                      JOBData.CJM_BRCOD, JOBData.CJM_BRID, JOBData.CJM_USR, JOBData.CJM_PMCOD, JOBData.CJM_RATE)
    End Sub
    ''' <summary>
    ''' Copies the form into JOBData and must run before SetGrid, which reads those fields. Val
    ''' turns blank or non-numeric text into 0 and stops at the first non-numeric character. For
    ''' example, qty "12abc" gives 12 and "" gives 0. The ids come from the Tag values set by the
    ''' validating handlers.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim stringWriter As New StringWriter
        With JOBData
            .CJM_ACCOD = TxtCucod.Text
            .CJM_ACID = Val(TxtCucod.Tag)
            .CJM_BRCOD = Trim(txtBranch.Text)
            .CJM_BRID = Val(txtBranch.Tag)
            .CJM_DES = Trim(TxtDes.Text)
            .CJM_DES2 = Trim(TxtDet.Text)
            .CJM_DT = Format(DtpFr.Value, "yyyy-MM-dd")
            .CJM_LPO = Trim(TxtLpo.Text)
            .CJM_LPODT = Format(DtpLpoDt.Value, "yyyy-MM-dd")
            .CJM_NO = Trim(TxtJobNo.Text)
            .CJM_QTY = Val(Txtqty.Text)
            .CJM_RMCOD = Trim(TxtRc.Text)
            .CJM_RMID = Val(TxtRc.Tag)
            .CJM_USR = m_LogedinUser
            .CJM_PMCOD = Trim(TxtJobCod.Text)
            .CJM_RATE = Val(TxtRate.Text)

        End With
        SetGrid()
        ' DataTable.WriteXml refuses a table with no name. SetGrid creates an unnamed table, so
        ' the name must be set here, and each row is written as a "Table" element.
        SpDt.TableName = "Table"
        SpDt.WriteXml(stringWriter)
        JOBData.CJM_XDET = stringWriter.ToString
        Return True
    End Function
    ''' <summary>
    ''' Resets the entry fields: both dates go to the login date and the job code to the system
    ''' default. TxtJobNo and the branch are left as they are, so a generated job number survives
    ''' the reset.
    ''' </summary>
    Private Sub ClearAll()
        TxtCucod.Text = ""
        TxtDes.Text = ""
        TxtDet.Text = ""
        TxtLpo.Text = ""
        Txtqty.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        LblParty.Text = ""
        Txtqty.Text = ""
        TxtRate.Text = ""
        DtpFr.Value = m_logedinDate
        DtpLpoDt.Value = m_logedinDate
        TxtJobCod.Text = m_Sysc.JobCod
        SpDt.Clear()
        BtnSave.Enabled = True
    End Sub
#End Region

#Region "Form Events"
    Private Sub JobMas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Normal
    End Sub
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With AutoValidate off, closing the form no longer runs Validating handlers, so a field
        ' that cancels validation cannot block the close.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    ''' <summary>
    ''' Escape asks before closing. Enter acts like Tab, except on buttons and grids, where Enter
    ''' keeps its normal action.
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", vbDefaultButton2 + vbQuestion + vbYesNo) = vbYes Then
                Me.Close()
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Every ';' typed anywhere on the form is swallowed by replacing it with a null character.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub
    ''' <summary>
    ''' With branch accounting on and a fixed m_BranchCode, the branch field is locked to that code.
    ''' Otherwise the branch stays editable unless a user branch is set.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        If m_Sysc.BranchAccounting = True Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            If (Len(Trim(m_BranchCode)) <> 0) Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False
            End If
            If (Len(Trim(m_UserBranch)) <> 0) Then
                txtBranch.Enabled = False
            End If
        Else
            txtBranch.Text = m_DefaultBranch
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        End If
        ' Called with no event args. On success it runs BtnAdd_Click, so the form opens with the
        ' branch's next job number.
        txtBranch_Validating(Me, Nothing)
        ClearAll()
    End Sub

#End Region

#Region "Branch"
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
    ''' An empty branch code, or one that does not exist, keeps focus in the field. A valid branch
    ''' stores Brid in Tag, updates m_Stockcheck and starts a new job. Changing the branch therefore
    ''' discards the current entry and generates a number for the new branch.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try
            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBranch.Text = BRdata.Brnm
            txtBranch.Tag = BRdata.Brid
            m_Stockcheck = BRdata.StockCheck
            BtnAdd_Click(Me, e)
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Checks run in this order: quantity, party, description, branch. A qty of "0" or "abc" gives
    ''' Val 0 and is rejected. After saving, the form resets and BtnAdd_Click prepares the next job
    ''' number.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Val(Txtqty.Text) = 0 Then
            MsgBox("Qty not entered")
            Txtqty.Focus()
            Exit Sub
        End If
        If Len(Trim(TxtCucod.Text)) = 0 Then
            MsgBox("Party Not Entered")
            TxtCucod.Focus()
            Exit Sub
        End If
        If Len(Trim(TxtDes.Text)) = 0 Then
            MsgBox("Description Not Entered")
            TxtDes.Focus()
            Exit Sub
        End If
        If Len(Trim(txtBranch.Text)) = 0 Then
            MsgBox("Branch Code Not Entered")
            txtBranch.Focus()
            Exit Sub
        End If

        SaveData()
        ClearAll()
        TxtJobNo.Enabled = True
        BtnAdd_Click(Me, e)
        TxtJobNo.Focus()

    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Entering the job number field blanks the other fields, so Scatter or a new entry always
    ''' starts from an empty form.
    ''' </summary>
    Private Sub TxtJobNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtJobNo.GotFocus
        ClearAll()
    End Sub
    Private Sub TxtFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtJobNo.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchJOBMAS(TxtJobNo, "")
            SendKeys.Send("{tab}")
        End If

    End Sub
    ''' <summary>
    ''' The lookup is skipped when focus moves to Add, Edit, Exit or the branch field, so those can
    ''' act without it. When no job is found, the typed number stays and is treated as a new job.
    ''' </summary>
    Private Sub TxtFrom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtJobNo.Validating
        If ActiveControl Is BtnAdd Or ActiveControl Is BtnEdit Or ActiveControl Is BtnExit Or ActiveControl Is txtBranch Then Exit Sub
        JOBDataFn.GetJobmas(Trim(TxtJobNo.Text), Trim(txtBranch.Text), JOBData)

        If JOBData.JmExists = False Then
            Editing = False
        Else
            Editing = True
            Scatter()

        End If

    End Sub
    Private Sub TxtFrom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtJobNo.TextChanged

    End Sub

    ''' <summary>
    ''' Reads BR_JOBNO and br_prefix for the branch and builds "J-" + prefix + (stored number + 1).
    ''' For example, prefix "A" and a stored 41 give "J-A42". Str puts a leading space before
    ''' positive numbers, which Trim removes. Edit is brought to the front, so it is the button the
    ''' user sees next.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        ClearAll()
        BtnEdit.BringToFront()
        Dim Ds As New DataSet
        Srv.Url = m_URL
        Dim Qrystring As String = "SELECT BR_JOBNO,br_prefix FROM BRMAS WITH (NOLOCK) WHERE BR_COD='" & Replace(Trim(txtBranch.Text), "'", "''") & "'"
        Ds = Srv.fvGetAQUERY(m_Constring, Qrystring, "YOUR_SERVICE_USER", "YOUR_SERVICE_KEY")
        TxtJobNo.Text = "J-" & Trim(RnullS(Ds.Tables(0).Rows(0).Item("br_prefix"))) & Trim(Str(rnull(Ds.Tables(0).Rows(0).Item("br_JOBNO")) + 1))
        Editing = False
    End Sub

#Region "Repmas"
    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)
    End Sub
    ''' <summary>
    ''' An unknown rep code keeps focus here and opens the search. If the search fills in a code,
    ''' the queued Tab leaves the field, which runs validation again on the new code.
    ''' </summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If ActiveControl Is BtnExit Then Exit Sub
        RepdataFn.GetRepMas(TxtRc.Text, Repdata)
        If Repdata.CRM_EXIST = False Then
            e.Cancel = True
            m_srchRepMas(TxtRc)
            If Not Len(Trim(TxtRc.Text)) = 0 Then SendKeys.Send("{tab}")

        Else
            LblRc.Text = Repdata.CRM_NM
            TxtRc.Tag = Repdata.CRM_ID
        End If
    End Sub
#End Region

#Region "Acmas"
    Private Sub TxtCucod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCucod.GotFocus

    End Sub
    Private Sub TxtCucod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCucod.KeyDown
        ' The search is limited to the same unit types that TxtCucod_Validating accepts.
        If e.KeyCode = Keys.F3 Then m_SrchAcmas(TxtCucod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
    End Sub

    ''' <summary>
    ''' Accepts only existing accounts with Actyp "1" and unit type CA, BA or SD. The account's Adrc
    ''' fills the rep code only when that field is empty, so a rep already chosen is kept.
    ''' </summary>
    Private Sub TxtCucod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCucod.Validating
        If ActiveControl Is BtnExit Then Exit Sub
        Cusdatafn.GetAcmas(TxtCucod.Text, Cusdata, DbService1)
        If Cusdata.AcExists = True Then
            If Cusdata.Actyp <> "1" Then
                e.Cancel = True
                Exit Sub
            End If
            If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
                e.Cancel = True
                Exit Sub
            End If
            LblParty.Text = Cusdata.Acnm
            TxtCucod.Tag = Cusdata.Acid
            If Trim(TxtRc.Text) = "" Then TxtRc.Text = Cusdata.Adrc

        Else
            e.Cancel = True
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Brings Add back to the front and clears the job number, so the user types an existing job or
    ''' picks one with F3.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BtnAdd.BringToFront()
        TxtJobNo.Text = ""
        ClearAll()
        TxtJobNo.Enabled = True
        TxtJobNo.Focus()

    End Sub

#Region "JobCode"
    Private Sub TxtJobCod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtJobCod.KeyDown
        ' Only products whose pm_inv is 3 are offered; a null pm_inv counts as 0.
        If e.KeyCode = Keys.F3 Then m_srchpromas(TxtJobCod, "isnull(pm_inv,0)=3")
    End Sub

    Private Sub TxtJobCod_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtJobCod.TextChanged

    End Sub


    ''' <summary>
    ''' The typed code is first replaced by the result of GetBarcode, and that result is what gets
    ''' looked up. Any exception, or a product that does not exist, keeps focus here. The product
    ''' name fills the description only when the description is blank.
    ''' </summary>
    Private Sub TxtJobCod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtJobCod.Validating
        Try
            If ActiveControl Is BtnExit Then Exit Sub
            TxtJobCod.Text = Prodatafn.GetBarcode(Trim(TxtJobCod.Text), 0, m_BranchCode, "")
            Prodatafn.GetProMas(TxtJobCod.Text, Prodata)
            If Prodata.CPM_EXIST = True Then
                If Trim(TxtDes.Text) = "" Then TxtDes.Text = Prodata.CPM_NM
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            e.Cancel = True
        End Try

    End Sub
#End Region
    Private Sub TxtDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDet.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.T Then
            ' Ctrl+T builds the detail from the description through ToArabic with m_Sysc.SyLL.
            ' Commas are changed to ';' before the call and changed back afterwards.
            TxtDet.Text = Replace(ToArabic(Replace(TxtDes.Text, ",", ";"), m_Sysc.SyLL), ";", ",")
        End If
    End Sub

    Private Sub Txtqty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtqty.TextChanged
        ' Amount is qty × rate and is recalculated when either field changes. For example, 3 and
        ' 12.5 give 37.5, formatted by TransformN. Text that is blank or non-numeric counts as 0.
        LblAmount.Text = TransformN(Val(Txtqty.Text) * Val(TxtRate.Text), 12, m_IDecpos, True)
    End Sub

    Private Sub TxtRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRate.TextChanged
        LblAmount.Text = TransformN(Val(Txtqty.Text) * Val(TxtRate.Text), 12, m_IDecpos, True)
    End Sub

    Private Sub TxtDet_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDet.TextChanged

    End Sub
End Class
End Namespace
