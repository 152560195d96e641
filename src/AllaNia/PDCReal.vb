Imports System.Math

Namespace allaNia
''' <summary>
''' PDC Realisation (PDC > PDC Realisation): the post-dated cheques received (PDC In) or issued
''' (PDC Out) whose cheque dates fall in the period and that are not yet realised; the ticked ones
''' are realised on the date into the bank, which moves each from its PDC account to the bank.
''' </summary>
Partial Public Class PDCReal
    Inherits System.Windows.Forms.Form

    Private Acdata As ClassAcmas = New ClassAcmas
    Private AcdataFn As ClassAcmasFn = New ClassAcmasFn
    Private Brdata As ClassBrmas = New ClassBrmas
    Private BrdataFn As ClassBrmasFn = New ClassBrmasFn
    Dim PdcDt As DataTable = New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Save is enabled if the user has either of the two rights. The dates start at the accounting
    ''' start and today. TxtBc_Validating is called directly so that LblBc and TxtBc.Tag are filled
    ''' for the starting branch, so a save can work even if the user never enters the box.
    ''' </summary>
    Private Sub PDCReal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmdSave.Enabled = m_RvRight Or m_PvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            LblBank.Text = ""
            MskDtf.Value = m_Sysc.AcStartDate
            MskDtt.Value = Date.Today
            If Len(Trim(m_BranchCode)) <> 0 Then
                TxtBc.ReadOnly = True
                TxtBc.Text = m_BranchCode
                TxtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then TxtBc.Enabled = False
            TxtBc_Validating(Me, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus like Tab, but a Button or DataGridView keeps Enter for its own action.
    ''' </summary>
    Private Sub PDCReal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                Call m_SrchBranch(TxtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            ' Moving to the exit button skips the check, so the form can close with a blank or
            ' unknown code.
            If ActiveControl Is CmdExit Then Exit Sub
            ' An empty or unknown branch cancels validation and keeps focus in the box.
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True : Exit Sub
            Else
                LblBc.Text = Brdata.Brnm
                ' The branch id is kept in Tag, and CmdSave_Click reads it through Val.
                TxtBc.Tag = Brdata.Brid
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBank.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                Call m_SrchAcmas(TxtBank, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The bank account works the same way as the branch. Its id goes into TxtBank.Tag, and the
    ''' code goes to the save call.
    ''' </summary>
    Private Sub TxtBank_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBank.Validating
        Try
            If ActiveControl Is CmdExit Then Exit Sub
            If Len(Trim(TxtBank.Text)) = 0 Then e.Cancel = True : Exit Sub
            AcdataFn.GetAcmas(Trim(TxtBank.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True : Exit Sub
            Else
                LblBank.Text = Acdata.Acnm
                TxtBank.Tag = Acdata.Acid
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The cheques of the register (by cheque date) not yet realised, with a tick column.</summary>
    Private Sub Load_Details()
        Dim ids As DataSet
        Try
            DbService1.Url = m_URL
            ' The fourth argument 1 filters on cheque date for both registers. OptOut picks the
            ' Out register, and any other choice reads the In register.
            If OptOut.Checked Then
                ids = DbService1.fvGetRptPDCOUTREG(m_Constring, Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), 1, Trim(TxtBc.Text))
            Else
                ids = DbService1.fvGetRptPDCINREG(m_Constring, Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), 1, Trim(TxtBc.Text))
            End If
            ' Clone copies only the columns, so only the rows imported below appear. A row whose
            ' trimmed LE_FLG is "P" is left out and never offered again.
            PdcDt = ids.Tables(0).Clone()
            For Each r As DataRow In ids.Tables(0).Rows
                If Trim(RnullS(r("LE_FLG"))) <> "P" Then PdcDt.ImportRow(r)
            Next
            ' The tick column defaults to False, so each row starts unticked. Calc_Total and
            ' CmdSave_Click both test it for True.
            Dim Col As New DataColumn("Sel", GetType(Boolean))
            Col.DefaultValue = False
            PdcDt.Columns.Add(Col)
            DgvPdc.DataSource = PdcDt
            ' Every column is first hidden and made read-only. Then only the named ones are shown,
            ' and Sel is the only editable one. A field name missing from the result throws into
            ' the Catch below, which shows the message.
            With DgvPdc.Columns
                For Each c As DataGridViewColumn In DgvPdc.Columns
                    c.ReadOnly = True
                    c.Visible = False
                Next
                .Item("Sel").ReadOnly = False
                .Item("Sel").Visible = True
                .Item("Sel").Width = 50
                .Item("Sel").DisplayIndex = 0
                .Item("LE_DT").Visible = True
                .Item("LE_DT").HeaderText = "Date"
                .Item("LE_DT").DisplayIndex = 1
                .Item("LE_RN").Visible = True
                .Item("LE_RN").HeaderText = "Cheque.No."
                .Item("LE_RN").DisplayIndex = 2
                .Item("LE_CHDT").Visible = True
                .Item("LE_CHDT").HeaderText = "Cheque Date"
                .Item("LE_CHDT").DisplayIndex = 3
                .Item("PARTY").Visible = True
                .Item("PARTY").HeaderText = "Party"
                .Item("PARTY").Width = 250
                .Item("PARTY").DisplayIndex = 4
                .Item("BANK").Visible = True
                .Item("BANK").HeaderText = "Bank"
                .Item("BANK").Width = 200
                .Item("BANK").DisplayIndex = 5
                .Item("LE_AMT").Visible = True
                .Item("LE_AMT").HeaderText = "Amount"
                .Item("LE_AMT").DisplayIndex = 6
                .Item("LE_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ' For example, m_IDecpos of 2 gives "N2". Str adds a leading space that LTrim
                ' removes.
                .Item("LE_AMT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            End With
            ' A freshly loaded table has nothing ticked, so the total starts at zero.
            Calc_Total()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The total adds LE_AMT over ticked rows only. For example, ticks on 1000 and 250.5 give
    ''' 1250.5, which TransformN then formats.
    ''' </summary>
    Private Sub Calc_Total()
        Dim Tot As Double = 0
        For Each r As DataRow In PdcDt.Rows
            If r("Sel") = True Then Tot += rnull(r("LE_AMT"))
        Next
        LblTotal.Text = TransformN(Tot, 12, m_IDecpos)
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    ''' <summary>
    ''' With the commit below, this runs as soon as a box is ticked or cleared, so the total stays
    ''' current.
    ''' </summary>
    Private Sub DgvPdc_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPdc.CellValueChanged
        Calc_Total()
    End Sub

    ''' <summary>
    ''' A check box edit stays pending until the cell loses focus. Committing it at once makes
    ''' CellValueChanged fire immediately.
    ''' </summary>
    Private Sub DgvPdc_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DgvPdc.CurrentCellDirtyStateChanged
        If DgvPdc.IsCurrentCellDirty Then DgvPdc.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Both codes must be present, but only their text is checked here. The ids come from
            ' the Tags set during validation, and Val gives 0 if a Tag was never set.
            If Len(Trim(TxtBank.Text)) = 0 Then MessageBox.Show("Bank Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' The ticked cheques go as their ledger line ids.
            Dim Det As New DataTable
            Det.Columns.Add(New DataColumn("LE_ID", GetType(String)))
            For Each r As DataRow In PdcDt.Rows
                If r("Sel") = True Then Det.Rows.Add(RnullS(r("LE_ID")))
            Next
            ' With nothing ticked, the save does nothing and shows no message.
            If Det.Rows.Count = 0 Then Exit Sub
            Dim sw As New System.IO.StringWriter
            ' WriteXml needs a table name. "Table" becomes the element that wraps each LE_ID in
            ' the XML sent to the server.
            Det.TableName = "Table"
            Det.WriteXml(sw)
            Dim blnCheck As Boolean
            DbService1.Url = m_URL
            ' The realisation date goes as yyyy-MM-dd. The direction flag is 1 for Out and 0 for
            ' In.
            blnCheck = DbService1.fbAddPDCREAL(Trim(TxtBc.Text), Val(TxtBc.Tag), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(TxtBank.Text), Val(TxtBank.Tag), IIf(OptOut.Checked, 1, 0), sw.ToString(), m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            ' The list reloads whether or not the save succeeded, so cheques the server marked "P"
            ' drop out.
            Load_Details()
        Catch ex As Exception
            ' Err.Description holds the message of the exception caught here.
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
