' Loads, edits and saves one branch record, keyed by the code box, on a Windows Forms screen. When
' focus leaves the code box, brdatafn.GetBrmas fills the shared brdata object. If the record
' exists, scatter copies it into the controls and editing becomes True; otherwise the controls are
' cleared for a new entry. On save, SetData copies every control back into brdata, serialises a
' one-row DataTable to XML in brdata.Xdet, and passes brdata to brdatafn.InsertdataXml. GetBrmas
' must run before scatter, and SetData must run before InsertdataXml, because all of them work
' through the same brdata instance.
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Data.SqlClient.SqlException
Imports System.Data.SqlClient

Namespace allaNia
Public Class Brmas
    ''' <summary>
    ''' Set only by txtcode_Validating: True when the typed code matched an existing record. SetData
    ''' turns it into Cbreditdata 1 or 0 for the save call.
    ''' </summary>
    Public editing As Boolean
    ''' <summary>
    ''' Created once per form and reused for every record, so each lookup, GetBunit call and SetData
    ''' overwrites its fields in place rather than starting from a fresh object.
    ''' </summary>
    Dim brdata As New ClassBranch
    ''' <summary>
    ''' Data helper that fills brdata (GetBrmas, GetBunit) and receives it back on save through
    ''' InsertdataXml.
    ''' </summary>
    Dim brdatafn As New ClassBranchFn
    Private Sub txtcashbill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txttfrGrn.KeyPress
        ' Only digits, '.' and backspace get through; every other key press is swallowed. The same rule is
        ' repeated for each numbering-series box below.
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))

    End Sub
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcredtbill.KeyPress
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))

    End Sub
    Private Sub txtperforma_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtperf.KeyPress
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))

    End Sub
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtinvbill.KeyPress
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))

    End Sub
    Private Sub txtcombill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txttfrbill.KeyPress
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))

    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgrv.KeyPress
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))

    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtdebt.KeyPress
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))

    End Sub
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcredit.KeyPress
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))

    End Sub
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSretNo.KeyPress
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))

    End Sub
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtadj.KeyPress
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))

    End Sub
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtprv.KeyPress
        e.Handled = Not ((Char.IsDigit(e.KeyChar)) Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back))
    End Sub
    ''' <summary>
    ''' Clears the code box first, because ClearAll resets every field except the code.
    ''' </summary>
    Private Sub BranchMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtcode.Text = ""
        ClearAll()
        txtcode.Focus()
    End Sub
    ''' <summary>
    ''' Resets every control except txtcode, so a typed code survives a clear and can still be
    ''' looked up. Setting SelectedIndex to 0 needs each combo to hold at least one item, or the
    ''' assignment throws. Both date pickers fall back to today.
    ''' </summary>
    Public Sub ClearAll()
        TxtPin.Text = ""
        TxtRegNo.Text = ""
        TxtState.Text = ""
        TxtDist.Text = ""
        TxtEmail.Text = ""
        CmbRshift.SelectedIndex = 0
        CmbShift.SelectedIndex = 0
        txtGSTN.Text = ""
        txtbformat.Text = ""
        TxtBank.Text = ""
        TxtTerms.Text = ""
        txtname.Text = ""
        txtADD3.Text = ""
        txtaddress1.Text = ""
        Txtaddress2.Text = ""
        txtadd4.Text = ""
        txtphone.Text = ""
        txttfrGrn.Text = ""
        txtcredtbill.Text = ""
        txtinvbill.Text = ""
        txtperf.Text = ""
        txtgrv.Text = ""
        txttfrbill.Text = ""
        txtdebt.Text = ""
        txtcredit.Text = ""
        txtSretNo.Text = ""
        txtadj.Text = ""
        txtprv.Text = ""
        txtprefx.Text = ""
        txtGSTN.Text = ""
        txtbformat.Text = ""
        txtdlb3.Text = ""
        TxtBunit.Text = ""
        CmbAutoskip.SelectedIndex = 0
        CmbSession.SelectedIndex = 0
        CmbAutoDate.SelectedIndex = 0
        Cmbcashier.SelectedIndex = 0
        ChkStore.Checked = False
        ChkBillPrint.Checked = False
        CmbPaytype.SelectedIndex = 0
        dtprundate.Value = Date.Today
        dtpclsdate.Value = Date.Today
    End Sub
    ''' <summary>
    ''' Returning to the code box wipes every other field, including unsaved edits, so each lookup
    ''' starts from blank controls.
    ''' </summary>
    Private Sub txtcode_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcode.GotFocus
        ClearAll()
    End Sub
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        ' Val reads only the leading number: "12abc" gives 12, while "" or "abc" gives 0. Blank
        ' and non-numeric units are therefore both rejected here, before SetData runs.
        If Val(TxtBunit.Text) = 0 Then
            MsgBox("Business Unit cannot be blank")
            TxtBunit.Focus()
            Exit Sub
        End If
        ' SetData returns False only for a blank name. In that case nothing is saved, and the
        ' controls stay filled so the user can correct them.
        If SetData() Then
            brdatafn.InsertdataXml(brdata)
        Else
            Exit Sub
        End If
        ' After a save, the form is reset so the next code can be entered.
        txtcode.Text = ""
        ClearAll()
        txtcode.Focus()
    End Sub
    ''' <summary>
    ''' Fills brdata and its XML even when it is about to return False. Only the return value tells
    ''' the caller whether the name was present.
    ''' </summary>
    Public Function SetData() As Boolean
        SetData = True
        If (Len(Trim(txtname.Text)) = 0) Then
            SetData = False
            MessageBox.Show("Name Cannot be blank")
        End If

        ' Receives the XML text that WriteXml produces below.
        Dim strWriter As New System.IO.StringWriter
        Dim dt As New DataTable
        dt = New DataTable

        dt.Clear()
        ' Rows.Add further down matches values to these columns by position, so this order and the
        ' argument order there must stay in step. Each column is a String, so numeric values such
        ' as Store and BrBunit are stored as their text. The column names become the element names
        ' in the XML.
        dt.Columns.Add(New DataColumn("CBR_COD", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_NM", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_AD1", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_AD2", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_AD3", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_AD4", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_PH", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_DCNO", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_CASH", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_SRETNO", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_EXPORT", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_QUOT", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_TFRNO", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_GRN", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_DBNT", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_CRNT", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_ADJNO", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_PRV", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_PREFIX", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_GSTN", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_STORE", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_BUNIT", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_RPT", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_TERMS", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_BANK", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_CURSHIFT", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_RDT", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_SESSION", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_SHIFT", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_LDT", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_AUTODATE", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_PRINTBILL", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_SKIPFIELDS", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_DEFTYP", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_CASHIER", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_PIN", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_REGNO", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_DIST", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_STATE", GetType(System.String)))
        dt.Columns.Add(New DataColumn("CBR_EMAIL", GetType(System.String)))

        ' Carries the lookup result to the save call as 1 (existing record) or 0 (new record).
        If editing = True Then
            brdata.Cbreditdata = 1
        Else
            brdata.Cbreditdata = 0
        End If
        brdata.Autoskip = CmbAutoskip.SelectedIndex
        brdata.Session = CmbSession.SelectedIndex
        ' The check box is stored as 1 or 0; scatter treats only 1 as checked.
        brdata.Store = IIf(ChkStore.Checked = True, 1, 0)
        brdata.Autodate = CmbAutoDate.SelectedIndex
        ' Both dates leave the form as yyyy-MM-dd text.
        brdata.RunningDate = Format(dtprundate.Value, "yyyy-MM-dd")
        brdata.ClosedDate = Format(dtpclsdate.Value, "yyyy-MM-dd")
        ' Takes the number from the shift combo's displayed text, for example "2" gives 2. Scatter
        ' restores it as index Currentshift - 1, so the round trip returns to the same item only
        ' while the item at index n reads n + 1.
        brdata.Currentshift = Val(CmbRshift.Text)
        brdata.ShiftEnabled = CmbShift.SelectedIndex
        brdata.BrTerms = Trim(TxtTerms.Text)
        brdata.BrBank = Trim(TxtBank.Text)
        brdata.CbrCODE = Trim(txtcode.Text)
        brdata.Cbrname = Trim(txtname.Text)
        brdata.Cbradd1 = Trim(txtaddress1.Text)
        brdata.Cbradd2 = Trim(Txtaddress2.Text)
        brdata.Cbradd3 = Trim(txtADD3.Text)
        brdata.Cbradd4 = Trim(txtadd4.Text)
        brdata.Cbrphone = Trim(txtphone.Text)
        ' The numbering counters pass through rnull before Trim, while the name, address and phone
        ' fields are only trimmed.
        brdata.CbrDcno = Trim(rnull(txttfrGrn.Text))
        brdata.Cbrcash = Trim(rnull(txtcredtbill.Text))
        brdata.CBrExport = Trim(rnull(txtinvbill.Text))
        brdata.Cbrper = Trim(rnull(txtperf.Text))
        brdata.CBrTfrno = Trim(rnull(txttfrbill.Text))
        brdata.Cbrgrn = Trim(rnull(txtgrv.Text))
        brdata.Cbrdbnt = Trim(rnull(txtdebt.Text))
        ' Btnsave has already ensured this is not zero.
        brdata.BrBunit = Val(TxtBunit.Text)
        brdata.Cbrcrnt = Trim(rnull(txtcredit.Text))
        brdata.CbrSretNo = Trim(rnull(txtSretNo.Text))
        brdata.Cbradjno = Trim(rnull(txtadj.Text))
        brdata.Cbrprv = Trim(rnull(txtprv.Text))
        brdata.Cbrprefix = Trim(txtprefx.Text)
        brdata.BrGstn = Trim(txtGSTN.Text)
        brdata.Billrpt = Trim(txtbformat.Text)
        brdata.Cbrdl3 = Trim(txtdlb3.Text)
        ' Stored as "Y" or "N"; scatter ticks the box only for an exact "Y".
        brdata.PrintBill = IIf(ChkBillPrint.Checked = True, "Y", "N")
        brdata.Defaulttype = CmbPaytype.SelectedIndex
        brdata.BRCASHIER = Cmbcashier.SelectedIndex
        brdata.BrPin = Trim(TxtPin.Text)
        brdata.BrRegno = Trim(TxtRegNo.Text)
        brdata.BrDist = Trim(TxtDist.Text)
        brdata.BrState = Trim(TxtState.Text)
        brdata.BrEmail = Trim(TxtEmail.Text)
        ' Values are placed by position. For example, the 21st argument, brdata.Store, lands in
        ' the 21st column, CBR_STORE, and the 22nd, brdata.BrBunit, lands in CBR_BUNIT.
        dt.Rows.Add(brdata.CbrCODE, _
        brdata.Cbrname, _
        brdata.Cbradd1, _
        brdata.Cbradd2, _
        brdata.Cbradd3, _
        brdata.Cbradd4, _
        brdata.Cbrphone, _
        brdata.CbrDcno, _
        brdata.Cbrcash, _
        brdata.CbrSretNo, _
        brdata.CBrExport, _
        brdata.Cbrper, _
        brdata.CBrTfrno, _
        brdata.Cbrgrn, _
        brdata.Cbrdbnt, _
        brdata.Cbrcrnt, _
        brdata.Cbradjno, _
        brdata.Cbrprv, _
        brdata.Cbrprefix, _
        brdata.BrGstn, _
        brdata.Store, _
        brdata.BrBunit, _
        brdata.Billrpt, _
        brdata.BrTerms, _
        brdata.BrBank, _
        brdata.Currentshift, _
        Format(brdata.RunningDate, "yyyy-MM-dd"), _
        brdata.Session, _
        brdata.ShiftEnabled, _
        Format(brdata.ClosedDate, "yyyy-MM-dd"), _
        brdata.Autodate, _
        brdata.PrintBill, _
        brdata.Autoskip, _
        brdata.Defaulttype, _
        brdata.BRCASHIER, _
        brdata.BrPin, _
        brdata.BrRegno, _
        brdata.BrDist, _
        brdata.BrState, _
        brdata.BrEmail)
        ' DataTable.WriteXml throws when the table has no name. The name also becomes the element
        ' that wraps the row in the XML.
        dt.TableName = "Table"


        dt.WriteXml(strWriter)

        ' Xdet holds the serialised row that travels with brdata to InsertdataXml.
        brdata.Xdet = strWriter.ToString

    End Function
    ''' <summary>
    ''' Reverse of SetData, run after GetBrmas has filled brdata. Combos are set straight from the
    ''' stored indexes, so a stored value outside a combo's range throws.
    ''' </summary>
    Public Sub scatter()
        If brdata.PrintBill = "Y" Then
            ChkBillPrint.Checked = True
        Else
            ChkBillPrint.Checked = False
        End If
        TxtPin.Text = brdata.BrPin
        TxtRegNo.Text = brdata.BrRegno
        TxtState.Text = brdata.BrState
        TxtDist.Text = brdata.BrDist
        TxtEmail.Text = brdata.BrEmail
        CmbPaytype.SelectedIndex = brdata.Defaulttype
        CmbAutoskip.SelectedIndex = brdata.Autoskip
        CmbAutoDate.SelectedIndex = brdata.Autodate
        Cmbcashier.SelectedIndex = brdata.BRCASHIER
        ChkStore.Checked = IIf(brdata.Store = 1, True, False)
        TxtTerms.Text = brdata.BrTerms
        TxtBank.Text = brdata.BrBank
        TxtBunit.Text = brdata.BrBunit
        ' Passing Nothing lets the business-unit lookup fill LblBunit without being able to cancel
        ' anything. It also calls GetBunit on the same brdata, before the lines below read it.
        TxtBunit_Validating(Me, Nothing)
        CmbSession.SelectedIndex = brdata.Session
        ' Text fields go through RnullS and numbering counters through rnull, matching how SetData
        ' treats them.
        txtcode.Text = RnullS(brdata.CbrCODE)
        txtname.Text = RnullS(brdata.Cbrname)
        txtaddress1.Text = RnullS(brdata.Cbradd1)
        Txtaddress2.Text = RnullS(brdata.Cbradd2)
        txtADD3.Text = RnullS(brdata.Cbradd3)
        txtadd4.Text = RnullS(brdata.Cbradd4)
        txtphone.Text = RnullS(brdata.Cbrphone)
        txttfrGrn.Text = rnull(brdata.CbrDcno)
        txtcredtbill.Text = rnull(brdata.Cbrcash)
        txtinvbill.Text = rnull(brdata.CBrExport)
        txtperf.Text = rnull(brdata.Cbrper)
        txttfrbill.Text = rnull(brdata.CBrTfrno)
        txtgrv.Text = rnull(brdata.Cbrgrn)
        txtdebt.Text = rnull(brdata.Cbrdbnt)
        txtcredit.Text = rnull(brdata.Cbrcrnt)
        txtSretNo.Text = rnull(brdata.CbrSretNo)
        txtadj.Text = rnull(brdata.Cbradjno)
        txtprv.Text = rnull(brdata.Cbrprv)
        txtprefx.Text = RnullS(brdata.Cbrprefix)
        txtGSTN.Text = RnullS(brdata.BrGstn)
        txtbformat.Text = RnullS(brdata.Billrpt)
        txtdlb3.Text = RnullS(brdata.Cbrdl3)
        CmbShift.SelectedIndex = brdata.ShiftEnabled
        ' A stored shift of 2 selects index 1, and a stored 0 falls back to index 0 instead of -1.
        CmbRshift.SelectedIndex = IIf(brdata.Currentshift <> 0, brdata.Currentshift - 1, 0)
        dtpclsdate.Value = brdata.ClosedDate
        dtprundate.Value = brdata.RunningDate
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the code box. An empty code cancels the move, so the user cannot
    ''' proceed without a code.
    ''' </summary>
    Private Sub txtcode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtcode.Validating
        If (Len(Trim(txtcode.Text)) = 0) Then
            e.Cancel = True
            Exit Sub
        Else
            ' Fills brdata in place; Cbrexist then decides between a new record and an edit.
            brdatafn.GetBrmas(Trim(txtcode.Text), brdata)
            If brdata.Cbrexist = False Then
                ' For an unknown code, the typed code is kept and every other field is cleared,
                ' ready for a new branch.
                ClearAll()
                editing = False
            Else
                scatter()
                editing = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Turning off AutoValidate stops the Validating handlers from firing on close. Without this,
    ''' an empty code box, whose Validating sets e.Cancel, could keep the form from closing.
    ''' </summary>
    Private Sub BranchMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub


    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F3 passes the code box to m_SrchBranch.
    ''' </summary>
    Private Sub txtcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcode.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call m_SrchBranch(txtcode, "")
        End If
    End Sub

    Private Sub txtcredtbill_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcredtbill.TextChanged

    End Sub


    ''' <summary>
    ''' F3 passes the business-unit box to m_SrchBUNIT.
    ''' </summary>
    Private Sub TxtBunit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBunit.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call m_SrchBUNIT(TxtBunit, "")
        End If
    End Sub

    Private Sub TxtBunit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBunit.TextChanged

    End Sub

    ''' <summary>
    ''' Looks the unit up through the shared brdata and shows its name in LblBunit.
    ''' </summary>
    Private Sub TxtBunit_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBunit.Validating
        brdatafn.GetBunit(Val(TxtBunit.Text), brdata)
        If brdata.BuExits Then
            LblBunit.Text = brdata.Bunm
        Else
            LblBunit.Text = ""
            ' An unknown unit keeps focus in the box during normal validation. When scatter calls
            ' this handler, e is Nothing and only the label is cleared.
            If e IsNot Nothing Then e.Cancel = True
        End If
    End Sub
End Class
End Namespace
