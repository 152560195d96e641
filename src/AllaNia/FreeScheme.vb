' A Windows Forms screen for entering and saving offer (free scheme) records, each with a name, an
' offer type, a link type, a date range and an amount, discount or product with quantity. Choosing
' a suggested offer name runs txtname_Validating, which fetches that record into Fdata, and
' Scatter then copies its fields into the controls. Saving reverses this: SetData copies the
' controls into Fdata, Btnsave_Click hands Fdata to Insertdata, then refreshes the name
' suggestions and clears the form. Fdata and Prodata are form-level objects that every lookup,
' load and save reuses.
Namespace allaNia
Public Class FreeScheme
    Dim Editing As Boolean
    ''' <summary>
    ''' Filled by GetProMas; only CPM_EXIST and CPM_NM are read here, to show the product name
    ''' beside the code.
    ''' </summary>
    Dim Prodata As New ClassProduct
    Dim Prodatafn As New ClassProductFn
    Dim sSrchFlg As String
    ''' <summary>
    ''' Holds the offer most recently looked up or about to be saved, so Scatter, SetData and the
    ''' save share one object.
    ''' </summary>
    Dim Fdata As New ClassFreeScheme
    Dim FdataFn As New ClassFreeSchemeFn

    Private Sub CompanyMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default, so a second Escape or Enter does not close the
            ' form.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab to move through the fields, except on buttons and grids, where
            ' Enter keeps its usual action.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub GenericMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        getOfferMasData(DataCollectionOffer)
        txtname.AutoCompleteMode = AutoCompleteMode.Suggest
        txtname.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' The offer-name list is refilled just above; txtpmcod takes DataCollectionPro as it
        ' stands, and this method does not refill it.
        txtname.AutoCompleteCustomSource = DataCollectionOffer
        txtpmcod.AutoCompleteMode = AutoCompleteMode.Suggest
        txtpmcod.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtpmcod.AutoCompleteCustomSource = DataCollectionPro
        ' Setting index 0 raises cmbOtyp_SelectedIndexChanged, which shows the amount panel.
        CmbLInk.SelectedIndex = 0
        cmbOtyp.SelectedIndex = 0
        ClearAll()
    End Sub
    ''' <summary>
    ''' The date pickers and txtname.Tag are left as they are.
    ''' </summary>
    Sub ClearAll()
        LblPmcod.Text = ""
        txtpmcod.Text = ""
        txtname.Text = ""
        cmbOtyp.SelectedIndex = 0
        TxtAmt.Text = ""
        TxtDisper.Text = ""
        TxtQty.Text = ""
        CmbLInk.SelectedIndex = 0
    End Sub
    Private Sub Scatter()
        ' Type and link are stored as combo indexes, so they map straight back; this also switches
        ' the visible panel.
        cmbOtyp.SelectedIndex = Fdata.OMTyp
        CmbLInk.SelectedIndex = Fdata.OmPtyp
        DtpDtf.Value = Fdata.OmDtf
        DtpDtt.Value = Fdata.OmDtt
        TxtAmt.Text = Fdata.OmAmt
        TxtDisper.Text = Fdata.Omdis
        txtpmcod.Text = Fdata.OmPmcod
        TxtQty.Text = Fdata.OmQty
        Prodatafn.GetProMas(txtpmcod.Text, Prodata)
        ' If the product is not found, the label is cleared.
        If Prodata.CPM_EXIST Then
            LblPmcod.Text = Prodata.CPM_NM
        Else
            LblPmcod.Text = ""
        End If
    End Sub
    Function SetData() As Boolean
        ' A blank offer name sets this to False, so Save does not call Insertdata.
        SetData = True
        If Trim(txtname.Text) = "" Then
            SetData = False
            MessageBox.Show("Name Cannot be blank")
            Exit Function
        End If
        ' The Tag holds the text after the bar in a chosen suggestion, so "Summer|12" gives Omid
        ' 12; a name typed without a bar leaves the Tag blank, which Val turns into 0.
        Fdata.Omid = Val(txtname.Tag)
        ' Dates are stored as yyyy-MM-dd strings.
        Fdata.OmDtf = Format(DtpDtf.Value, "yyyy-MM-dd")
        Fdata.OmDtt = Format(DtpDtt.Value, "yyyy-MM-dd")
        ' Val reads leading digits and gives 0 for blank or non-numeric text, so "12abc" becomes
        ' 12 and "abc" becomes 0.
        Fdata.OmQty = Val(TxtQty.Text)
        Fdata.Omname = Trim(txtname.Text)
        Fdata.OMTyp = cmbOtyp.SelectedIndex
        Fdata.OmPtyp = CmbLInk.SelectedIndex
        Fdata.OmPmcod = Trim(txtpmcod.Text)
        Fdata.OmAmt = Val(TxtAmt.Text)
        Fdata.Omdis = Val(TxtDisper.Text)
    End Function
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If SetData() Then
            FdataFn.Insertdata(Fdata)
        Else
            txtname.Focus()
            Exit Sub
        End If
        ' The offer names are reloaded after a save so the new name appears among the suggestions.
        getOfferMasData(DataCollectionOffer)
        txtname.AutoCompleteCustomSource = DataCollectionOffer
        ClearAll()
        txtname.Focus()
    End Sub
    Private Sub CompanyMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Turning off auto-validation lets the form close even while a field such as txtpmcod
        ' would cancel its Validating event.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    Private Sub CompanyMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced with a null character, so it never reaches the control.
        If e.KeyChar = ";" Then : e.KeyChar = ControlChars.NullChar : End If
    End Sub
    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub Btnsave_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnsave.GotFocus
        BtnSave.BackColor = Color.MidnightBlue
    End Sub
    Private Sub Btnsave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnsave.LostFocus
        BtnSave.BackColor = Color.SteelBlue
    End Sub
    Private Sub txtcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TxtFreecode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim d As New Rpt_Viewer
        Dim myReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Dt As New DataTable
        FdataFn.GetRpt(Dt)
        ' The report file is read from the Reports folder under the startup path, and it must
        ' define the FIRMNM, FIRMADD and hdg parameters set below.
        myReport.Load(Application.StartupPath & "\Reports\OFFERLIST.rpt")
        myReport.SetDataSource(Dt)
        myReport.SetParameterValue("FIRMNM", m_sFirm)
        myReport.SetParameterValue("FIRMADD", m_sFirmAdd)
        myReport.SetParameterValue("hdg", "Offere Products List on " & Format(Date.Today, "dd-MM-yyyy"))
        d.CrptV.ReportSource = myReport
        d.Show()
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub lblgeneric_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPmcod.Click

    End Sub

    Private Sub cmbOtyp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOtyp.SelectedIndexChanged
        ' Index 0 shows the amount panel, index 1 the discount panel, and any other index the
        ' product panel.
        If cmbOtyp.SelectedIndex = 0 Then
            PanelAmt.Visible = True
            PanelPro.Visible = False
            PanelDis.Visible = False
        ElseIf cmbOtyp.SelectedIndex = 1 Then
            PanelAmt.Visible = False
            PanelPro.Visible = False
            PanelDis.Visible = True
        Else
            PanelAmt.Visible = False
            PanelPro.Visible = True
            PanelDis.Visible = False
        End If
    End Sub

    Private Sub txtpmcod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpmcod.GotFocus
        txtpmcod.Width = 500
    End Sub
    Private Sub txtpmcod_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpmcod.LostFocus
        txtpmcod.Width = 100
    End Sub
    Private Sub txtpmcod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtpmcod.Validating
        ' Any runtime error in this handler is skipped and execution continues with the next
        ' statement.
        On Error Resume Next
        ' Moving to the type combo or the close button skips the check, so the user is not trapped
        ' by an unknown code.
        If ActiveControl Is cmbOtyp Or ActiveControl Is BtnClose Then Exit Sub
        If InStr(txtpmcod.Text, "|") > 0 Then
            Dim arr = Split(txtpmcod.Text, "|")
            ' A suggestion such as "Soap|P001" keeps only the text after the first bar, here P001.
            txtpmcod.Text = arr(1)
        End If
        ' The code is passed through GetBarcode with the default branch, and its result replaces
        ' the text before the product lookup.
        txtpmcod.Text = Prodatafn.GetBarcode(Trim(txtpmcod.Text), 0, m_DefaultBranch, "")
        Prodatafn.GetProMas(txtpmcod.Text, Prodata)
        If Not Prodata.CPM_EXIST Then
            ' Cancelling keeps focus in the box until the code matches a product.
            e.Cancel = True
            Exit Sub
        Else
            LblPmcod.Text = Prodata.CPM_NM
        End If
    End Sub
    Private Sub txtname_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtname.Validating
        On Error Resume Next
        If ActiveControl Is BtnClose Then Exit Sub
        ' Clearing the Tag stops an id from an earlier offer carrying over to a newly typed name.
        txtname.Tag = ""
        If InStr(txtname.Text, "|") > 0 Then
            Dim arr = Split(txtname.Text, "|")
            txtname.Tag = arr(1)
            ' "Summer|12" leaves the text "Summer" and the Tag "12".
            txtname.Text = arr(0)
        End If
        FdataFn.GetFREESCHEME(Val(txtname.Tag), Fdata)
        ' If no offer is found, the controls keep whatever the user typed.
        If Fdata.EXIST Then
            Scatter()
        End If
    End Sub
    Private Sub txtname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtname.TextChanged

    End Sub

End Class
End Namespace
