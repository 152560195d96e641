' Maintains one record per tax percentage in a Windows form. The percentage box is the key: when
' it is left, TxdataFn loads the matching record into the shared Txdata object, and scatter copies
' its name and many account codes into text boxes and fills the name labels beside them. Each code
' box opens an account search on F3. On Validating, each code box fills its label through
' AcdataFn.GetAcmas, which writes into the shared Acdata buffer. Save runs SetData to gather the
' boxes back into Txdata before Insertdata, and Delete passes the percentage to
' TxdataFn.DeleteData. Privileges loaded at startup, together with Editing, decide which of Save
' and Delete are enabled.
Imports System.Windows.Forms.Control

Namespace allaNia
Public Class PtaxMaster
    ''' <summary>
    ''' Close raises FormClosing below, which turns off validation so leaving is never blocked by a
    ''' box that refuses to lose focus.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub txtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Runs on every close path, including the Exit button and the window's close box.
    ''' </summary>
    Private Sub frmTaxMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disabling AutoValidate stops Validating handlers from firing as the form shuts. This
        ' matters most for txtTaxPercentage_Validating, which sets e.Cancel when the user has no
        ' Add right and would otherwise keep focus trapped and the form open.
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        ' Clears any cancel left by earlier validation so the close always goes ahead.
        e.Cancel = False
    End Sub
    ''' <summary>
    ''' Makes Enter behave like Tab so data entry can move from box to box with the Enter key alone.
    ''' </summary>
    Private Sub PtaxMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Buttons and grids keep their own Enter handling: a focused button is still pressed
            ' by Enter, and a grid still moves between its own rows.
            If TypeOf Me.ActiveControl Is Button _
                    Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            ' SendKeys posts a Tab keystroke, so focus moves in tab order and the Validating
            ' handler of the box being left runs just as it would for a real Tab.
            SendKeys.Send("{tab}")
        End If
    End Sub
    ''' <summary>
    ''' Swallows semicolons typed anywhere on the form by replacing the character with a null char,
    ''' which text boxes do not insert.
    ''' </summary>
    Private Sub frmTaxMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ";" Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub
    ''' <summary>
    ''' Blanks every code box and every name label, leaving Txdata, Editing and the button states
    ''' untouched. Some labels are assigned more than once; the end result is the same either way.
    ''' It is called on entry to the percentage box, after Save and after Delete.
    ''' </summary>
    Public Sub ClearAll()
        Me.txtDesc.Text = ""
        Me.txtSalesCode.Text = ""
        Me.txtSalesRtnCode.Text = ""
        Me.txtSalesTaxCode.Text = ""
        Me.txtTaxPercentage.Text = ""
        Me.TxtSrstcod.Text = ""
        lblSales.Text = ""
        lblSalesRtn.Text = ""
        lblSalesTax.Text = ""
        LblSrstcod.Text = ""
        LblPraccod.Text = ""
        Lblprigstac.Text = ""
        LblPrtaxaccod.Text = ""
        LblPrtaxcgstac.Text = ""
        Lblprtaxigstac.Text = ""
        Lblprtaxigstac.Text = ""
        LblPrtaxcgstac.Text = ""
        TxtPuAccod.Text = ""
        LblPuaccod.Text = ""
        TxtPuTaxaccod.Text = ""
        lblPutaxaccod.Text = ""
        TxtPrAccod.Text = ""
        LblPraccod.Text = ""
        TxtPrtaxaccod.Text = ""
        LblPrtaxaccod.Text = ""
        lblptaxigstac.Text = ""
        LblPuaccod.Text = ""
        Lblpuigstac.Text = ""
        lblPutaxaccod.Text = ""
        LblPutxcgstac.Text = ""
        Lblsaigstac.Text = ""
        lblSales.Text = ""
        lblSalesRtn.Text = ""
        lblSalesTax.Text = ""
        Lblsataxcgstac.Text = ""
        Lblsatxigstac.Text = ""
        Lblsrigstac.Text = ""
        LblSrstcod.Text = ""
        Lblsrtaxigstac.Text = ""
        Lblsrttaxcgstac.Text = ""
        TxtSaIgstac.Text = ""
        TxtPUIgstac.Text = ""
        TxtSrIgstac.Text = ""
        TxtPrIgstac.Text = ""
        TxtPutxIgstac.Text = ""
        TxtSaTxIgstac.Text = ""
        TxtSrTxIgstac.Text = ""
        TxtPrTaxIgstac.Text = ""
        TxtSaTxCgstac.Text = ""
        TxtPuTxCgstac.Text = ""
        TxtSrTxCgstac.Text = ""
        TxtPrTxcgstac.Text = ""

    End Sub
    ''' <summary>
    ''' Copies the record currently held in Txdata into the boxes. It assumes
    ''' txtTaxPercentage_Validating has just filled Txdata through GetPTxMas. Several boxes are
    ''' written twice, and the later assignment is the one that stays.
    ''' </summary>
    Public Sub scatter()
        Me.txtDesc.Text = rnullS(Txdata.Txnm)
        Me.txtSalesCode.Text = rnullS(Txdata.Txsacod)
        Me.txtSalesRtnCode.Text = rnullS(Txdata.TxSrcod)
        Me.txtSalesTaxCode.Text = rnullS(Txdata.Sgstac)
        Me.txtTaxPercentage.Text = rnull(Txdata.Txper)
        Me.TxtSrstcod.Text = Trim(Txdata.SgstSrac)
        Me.TxtPuAccod.Text = Txdata.TxPucod
        Me.TxtPrAccod.Text = Txdata.TxPrcod
        Me.TxtPuTaxaccod.Text = Txdata.SgstPuac
        Me.TxtPrtaxaccod.Text = Txdata.SgstPrac
        Me.TxtPuAccod.Text = Txdata.TxPucod
        Me.TxtPrAccod.Text = Txdata.TxPrcod
        Me.TxtPuTaxaccod.Text = Txdata.SgstPuac
        Me.TxtPrtaxaccod.Text = Txdata.SgstPrac
        Me.TxtSaIgstac.Text = Txdata.IgstSaAc
        Me.TxtPUIgstac.Text = Txdata.IgstPUac
        Me.TxtSrIgstac.Text = Txdata.Igstsrac
        Me.TxtPrIgstac.Text = Txdata.IgstPrAC
        Me.TxtPutxIgstac.Text = Txdata.IgstPUStac
        Me.TxtSaTxIgstac.Text = Txdata.Igstac
        Me.TxtSrTxIgstac.Text = Txdata.IgstSrstac
        Me.TxtPrTaxIgstac.Text = Txdata.IgstPrStac
        Me.txtSalesTaxCode.Text = Txdata.Sgstac
        Me.TxtPuTaxaccod.Text = Txdata.SgstPuac
        Me.TxtSrstcod.Text = Txdata.SgstSrac
        Me.TxtPrtaxaccod.Text = Txdata.SgstPrac
        Me.TxtSaTxCgstac.Text = Txdata.Cgstac
        Me.TxtPuTxCgstac.Text = Txdata.CgstPUac
        Me.TxtSrTxCgstac.Text = Txdata.CgstSrac
        Me.TxtPrTxcgstac.Text = Txdata.CgstPrac
        ' Name lookups here cover eight of the code boxes; the remaining labels are filled only
        ' when their own box is validated. Every lookup overwrites the shared Acdata, so each
        ' AcExists test reads the result of the call just before it.
        AcdataFn.GetAcmas(txtSalesCode.Text, Acdata, DbService1)
        ' When a code is not found, the label is left as it was, which after the ClearAll on
        ' entering the percentage box means blank.
        If Acdata.AcExists Then
            lblSales.Text = rnullS(Acdata.Acnm)
        End If
        AcdataFn.GetAcmas(txtSalesRtnCode.Text, Acdata, DbService1)
        If Acdata.AcExists Then
            lblSalesRtn.Text = rnullS(Acdata.Acnm)
        End If
        AcdataFn.GetAcmas(txtSalesTaxCode.Text, Acdata, DbService1)
        If Acdata.AcExists Then
            lblSalesTax.Text = rnullS(Acdata.Acnm)
        End If
        AcdataFn.GetAcmas(TxtSrstcod.Text, Acdata, DbService1)
        If Acdata.AcExists Then
            LblSrstcod.Text = rnullS(Acdata.Acnm)
        End If
        AcdataFn.GetAcmas(TxtPuAccod.Text, Acdata, DbService1)
        If Acdata.AcExists Then
            LblPuaccod.Text = rnullS(Acdata.Acnm)
        End If
        AcdataFn.GetAcmas(TxtPrAccod.Text, Acdata, DbService1)
        If Acdata.AcExists Then
            LblPraccod.Text = rnullS(Acdata.Acnm)
        End If
        AcdataFn.GetAcmas(TxtPuTaxaccod.Text, Acdata, DbService1)
        If Acdata.AcExists Then
            lblPutaxaccod.Text = rnullS(Acdata.Acnm)
        End If
        AcdataFn.GetAcmas(TxtPrtaxaccod.Text, Acdata, DbService1)
        If Acdata.AcExists Then
            LblPrtaxaccod.Text = rnullS(Acdata.Acnm)
        End If
    End Sub
    ''' <summary>
    ''' Builds Txdata from the boxes and returns whether the record may be saved. Only a blank name
    ''' makes it False. Even then all fields are still copied, so Txdata always reflects the screen
    ''' after this call.
    ''' </summary>
    Public Function SetData() As Boolean
        SetData = True
        ' Trim first, so a name made only of spaces counts as blank. A MessageBox shows here, and
        ' cmdSave_Click then stops without clearing the form.
        If Len(Trim(Me.txtDesc.Text)) = 0 Then
            SetData = False
            MessageBox.Show("Name Cannot be blank")
        End If

        ' Passes the add-or-edit decision made in txtTaxPercentage_Validating down to the data
        ' layer: 1 marks an existing percentage being edited, 0 a new one.
        If Editing = True Then
            Txdata.Txeditdata = 1
        Else
            Txdata.Txeditdata = 0
        End If

        Txdata.Txnm = Trim(txtDesc.Text)
        ' Val reads the leading number and ignores the rest: "12.5" gives 12.5, "18%" gives 18,
        ' and an empty box gives 0.
        Txdata.Txper = Val(Me.txtTaxPercentage.Text)
        ' Codes are trimmed so stray spaces typed around an account code are not stored.
        Txdata.Txsacod = Trim(Me.txtSalesCode.Text)
        Txdata.TxSrcod = Trim(Me.txtSalesRtnCode.Text)
        Txdata.TxPucod = Trim(Me.TxtPuAccod.Text)
        Txdata.TxPrcod = Trim(Me.TxtPrAccod.Text)
        Txdata.IgstSaAc = Trim(Me.TxtSaIgstac.Text)
        Txdata.IgstPUac = Trim(Me.TxtPUIgstac.Text)
        Txdata.Igstsrac = Trim(Me.TxtSrIgstac.Text)
        Txdata.IgstPrAC = Trim(Me.TxtPrIgstac.Text)
        Txdata.IgstPUStac = Trim(Me.TxtPutxIgstac.Text)
        Txdata.Igstac = Trim(Me.TxtSaTxIgstac.Text)
        Txdata.IgstSrstac = Trim(Me.TxtSrTxIgstac.Text)
        Txdata.IgstPrStac = Trim(Me.TxtPrTaxIgstac.Text)
        Txdata.Sgstac = Trim(Me.txtSalesTaxCode.Text)
        Txdata.SgstPuac = Trim(Me.TxtPuTaxaccod.Text)
        Txdata.SgstSrac = Trim(Me.TxtSrstcod.Text)
        Txdata.SgstPrac = Trim(Me.TxtPrtaxaccod.Text)
        Txdata.Cgstac = Trim(Me.TxtSaTxCgstac.Text)
        Txdata.CgstPUac = Trim(Me.TxtPuTxCgstac.Text)
        Txdata.CgstSrac = Trim(Me.TxtSrTxCgstac.Text)
        Txdata.CgstPrac = Trim(Me.TxtPrTxcgstac.Text)

    End Function
    ''' <summary>
    ''' Save path: gather and check with SetData, write with Insertdata, then reset the form for the
    ''' next percentage.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' A False result means the name was blank. The exit in the Else branch leaves every box
        ' filled so the user can correct the entry.
        If SetData() Then
            ' The same call handles both new and edited records; the Txeditdata flag set in
            ' SetData tells them apart.
            TxdataFn.Insertdata(Txdata)
            ' For a new record, Txexists as it stands after Insertdata is checked. When it is True
            ' the form is left as typed and nothing is cleared.
            If Editing = False Then
                If Txdata.Txexists Then
                    MsgBox("Cannot add")
                    Exit Sub
                End If
            End If
        Else
            Exit Sub
        End If
        ' Clearing and then focusing the percentage box readies the form for the next entry.
        ' Focusing also raises txtTaxPercentage_GotFocus, which calls ClearAll again.
        ClearAll()
        Me.txtTaxPercentage.Focus()

    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' DefaultButton2 makes Cancel the default, so pressing Enter on the prompt does not
        ' delete. The prompt shows the percentage and name exactly as they stand in the boxes.
        If MsgBox(Me.txtTaxPercentage.Text & " Percentage " & Me.txtDesc.Text & " will be deleted", MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
            Txdata.Txper = Val(Me.txtTaxPercentage.Text)
            ' The record is chosen by the numeric value of the percentage box, so "5" and "5.0"
            ' name the same record. A True result is treated as a refusal because items still use
            ' this tax.
            If TxdataFn.DeleteData(Val(Me.txtTaxPercentage.Text)) Then
                MsgBox("Items Exists under this Tax ! Cannot Delete")
            End If
        End If
        ' Runs whether the user confirmed, cancelled or was refused, so the form is always reset
        ' after the Delete button.
        ClearAll()
        Me.txtTaxPercentage.Focus()
    End Sub
    ''' <summary>
    ''' Every code box's Validating handler follows this pattern. It looks the typed code up in the
    ''' account master and shows the name when found. An unknown or empty code is accepted without
    ''' cancelling, and the label keeps whatever it showed before.
    ''' </summary>
    Private Sub txtsalesCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSalesCode.Validating
        AcdataFn.GetAcmas(txtSalesCode.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.lblSales.Text = rnullS(Acdata.Acnm)
    End Sub
    ''' <summary>
    ''' Every code box's F3 handler follows this pattern. Pctrl records the box before m_SrchAcmas
    ''' is called with that box and an empty second argument.
    ''' </summary>
    Private Sub txtSalesRtnCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesRtnCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = txtSalesRtnCode
            m_SrchAcmas(txtSalesRtnCode, "")
        End If
    End Sub
    Private Sub txtSalesRtnCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSalesRtnCode.Validating
        AcdataFn.GetAcmas(txtSalesRtnCode.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.lblSalesRtn.Text = rnullS(Acdata.Acnm)
    End Sub
    Private Sub txtSalesTaxCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesTaxCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = txtSalesTaxCode
            m_SrchAcmas(txtSalesTaxCode, "")
        End If

    End Sub
    Private Sub txtSalesTaxCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSalesTaxCode.Validating
        AcdataFn.GetAcmas(txtSalesTaxCode.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.lblSalesTax.Text = rnullS(Acdata.Acnm)
    End Sub
    Private Sub txtSalesCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = txtSalesCode
            m_SrchAcmas(txtSalesCode, "")
        End If
    End Sub
    Private Sub txtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtSalesCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalesCode.TextChanged

    End Sub

    ''' <summary>
    ''' True when the percentage entered in txtTaxPercentage already has a record; it is set only in
    ''' txtTaxPercentage_Validating and read by SetData and cmdSave_Click.
    ''' </summary>
    Private Editing As Boolean
    ''' <summary>
    ''' One buffer shared by scatter and every Validating handler. Each GetAcmas call replaces its
    ''' contents, so its values are only meaningful right after the call that filled them.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    ''' <summary>
    ''' The record being shown or built. GetPTxMas fills it, scatter reads it, SetData overwrites
    ''' it, and Insertdata writes it.
    ''' </summary>
    Dim Txdata As New ClassPTxmas
    Dim TxdataFn As New ClassPTxMasFn
    ''' <summary>
    ''' Holds the Add, Edit, delete and View rights set up in PtaxMaster_Load. They decide which
    ''' buttons are enabled and whether a new percentage may be entered.
    ''' </summary>
    Dim Userdata As New ClassUserMas
    Dim Userdatafn As New ClassUserMasFn
    ''' <summary>
    ''' Written by each F3 handler just before the search call; nothing else on this form reads it.
    ''' </summary>
    Dim Pctrl As Control

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    ''' <summary>
    ''' Setting up here must happen before any lookup, because every GetAcmas call uses DbService1.
    ''' </summary>
    Private Sub PtaxMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Points the service at the address held in m_URL so every later GetAcmas call made with
        ' DbService1 reaches that address.
        DbService1.Url = m_URL

        ' A user type of 0 gets all four rights without a lookup. Any other type loads its rights
        ' for the entry named "Tax File" under "INVMST".
        If m_UserTyp = 0 Then

            Userdata.Add = True
            Userdata.Edit = True
            Userdata.delete = True
            Userdata.View = True

        Else
            Userdatafn.LoadPrivileges(m_LogedinUser, "Tax File", "INVMST", Userdata)

        End If
        ' Without the delete right the Delete button stays disabled for the life of the form,
        ' since nothing re-enables it.
        If Userdata.delete = False Then
            Me.cmdDelete.Enabled = False
        End If

        ' Save is disabled only when both Add and Edit are missing. With either right it stays
        ' enabled here, and txtTaxPercentage_Validating narrows it per record.
        If Userdata.Add = False And Userdata.Edit = False Then
            Me.cmdSave.Enabled = False

        End If

    End Sub

    Private Sub TxtSrstcod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSrstcod.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtSrstcod
            m_SrchAcmas(TxtSrstcod, "")
        End If
    End Sub

    Private Sub TxtSrstcod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSrstcod.TextChanged

    End Sub

    Private Sub TxtSrstcod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSrstcod.Validating
        AcdataFn.GetAcmas(TxtSrstcod.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.LblSrstcod.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtAdnlTaxPercentage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtAdnlTaxDesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Entering the key box always wipes the form, including any unsaved edits, so each visit
    ''' starts a fresh lookup.
    ''' </summary>
    Private Sub txtTaxPercentage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxPercentage.GotFocus

        ClearAll()
    End Sub

    ''' <summary>
    ''' F3 in the key box calls m_PtxSrch with this box; unlike the code boxes, Pctrl is not set
    ''' here.
    ''' </summary>
    Private Sub txtTaxPercentage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaxPercentage.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_PtxSrch(txtTaxPercentage)
        End If
    End Sub

    ''' <summary>
    ''' Decides between add and edit mode whenever the key box is left. Example: with a record for
    ''' 5, typing "5" loads it and sets Editing True. Typing "7" with no record and the Add right
    ''' leaves the form blank with Save enabled.
    ''' </summary>
    Private Sub txtTaxPercentage_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTaxPercentage.Validating
        ' Val means an empty box looks up percentage 0, and "12.5abc" looks up 12.5.
        TxdataFn.GetPTxMas(Val(txtTaxPercentage.Text), Txdata)

        If Not Txdata.Txexists Then
            ' A new percentage without the Add right cannot be left. Cancelling the Validating
            ' event keeps focus in this box, and FormClosing disables AutoValidate so the form can
            ' still be closed.
            If Userdata.Add = False Then
                e.Cancel = True
                Exit Sub
            Else
                Me.cmdSave.Enabled = True
                Editing = False
            End If
        Else
            ' Editing an existing percentage needs the Edit right; without it Save is disabled,
            ' though the loaded values are still shown.
            Me.cmdSave.Enabled = Userdata.Edit
            Editing = True
            ' Called last, after Editing is set, so the loaded record is copied into the boxes
            ' only for percentages that exist.
            scatter()
        End If
    End Sub

    Private Sub TxtPrAccod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrAccod.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtPrAccod
            m_SrchAcmas(TxtPrAccod, "")
        End If

    End Sub

    Private Sub TxtPrtaxaccod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrtaxaccod.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtPrtaxaccod
            m_SrchAcmas(TxtPrtaxaccod, "")
        End If

    End Sub

    Private Sub TxtPuAccod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPuAccod.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtPuAccod
            m_SrchAcmas(TxtPuAccod, "")
        End If


    End Sub

    Private Sub TxtPuTaxaccod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPuTaxaccod.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtPuTaxaccod
            m_SrchAcmas(TxtPuTaxaccod, "")
        End If
    End Sub

    ''' <summary>
    ''' Only a found code changes the label, so clearing this box keeps the previous name until
    ''' ClearAll runs.
    ''' </summary>
    Private Sub TxtPrAccod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPrAccod.Validating

        AcdataFn.GetAcmas(TxtPrAccod.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.LblPraccod.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub TxtPrtaxaccod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPrtaxaccod.Validating

        AcdataFn.GetAcmas(TxtPrtaxaccod.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.LblPrtaxaccod.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub TxtPuAccod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPuAccod.Validating


        AcdataFn.GetAcmas(TxtPuAccod.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.LblPuaccod.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub TxtPuTaxaccod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPuTaxaccod.Validating

        AcdataFn.GetAcmas(TxtPuTaxaccod.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.lblPutaxaccod.Text = rnullS(Acdata.Acnm)
    End Sub

    Private Sub txtTaxPercentage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPercentage.TextChanged

    End Sub

    Private Sub TxtPuAccod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPuAccod.TextChanged

    End Sub

    Private Sub TxtPuTaxaccod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPuTaxaccod.TextChanged

    End Sub

    Private Sub TxtPuTxCgstac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPuTxCgstac.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtPuTxCgstac
            m_SrchAcmas(TxtPuTxCgstac, "")
        End If


    End Sub

    Private Sub TxtPuTxCgstac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPuTxCgstac.TextChanged

    End Sub

    ''' <summary>
    ''' Updates LblPutxcgstac, one of the labels scatter never fills, so it shows a name only after
    ''' this box is validated.
    ''' </summary>
    Private Sub TxtPuTxCgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPuTxCgstac.Validating


        AcdataFn.GetAcmas(TxtPuTxCgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.LblPutxcgstac.Text = rnullS(Acdata.Acnm)
    End Sub

    Private Sub TxtPrTxcgstac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrTxcgstac.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtPrTxcgstac
            m_SrchAcmas(TxtPrTxcgstac, "")
        End If
    End Sub

    Private Sub TxtPrTxcgstac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrTxcgstac.TextChanged

    End Sub

    Private Sub TxtPrTxcgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPrTxcgstac.Validating


        AcdataFn.GetAcmas(TxtPrTxcgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.LblPrtaxcgstac.Text = rnullS(Acdata.Acnm)
    End Sub

    Private Sub TxtPrAccod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrAccod.TextChanged

    End Sub

    Private Sub txtSalesTaxCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalesTaxCode.TextChanged

    End Sub

    Private Sub txtSalesRtnCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalesRtnCode.TextChanged

    End Sub

    Private Sub TxtSaTxCgstac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSaTxCgstac.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtSaTxCgstac
            m_SrchAcmas(TxtSaTxCgstac, "")
        End If
    End Sub

    Private Sub TxtSaTxCgstac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSaTxCgstac.TextChanged

    End Sub

    Private Sub TxtSaTxCgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSaTxCgstac.Validating

        AcdataFn.GetAcmas(TxtSaTxCgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.Lblsataxcgstac.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub TxtSrTxCgstac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSrTxCgstac.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtSrTxCgstac
            m_SrchAcmas(TxtSrTxCgstac, "")
        End If
    End Sub

    Private Sub TxtSrTxCgstac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSrTxCgstac.TextChanged

    End Sub

    Private Sub TxtSrTxCgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSrTxCgstac.Validating


        AcdataFn.GetAcmas(TxtSrTxCgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.Lblsrttaxcgstac.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub TxtPUIgstac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPUIgstac.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtPUIgstac
            m_SrchAcmas(TxtPUIgstac, "")
        End If
    End Sub

    Private Sub TxtPUIgstac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPUIgstac.TextChanged

    End Sub

    ''' <summary>
    ''' Updates Lblpuigstac, which scatter does not fill, so the name appears only once this box is
    ''' left.
    ''' </summary>
    Private Sub TxtPUIgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPUIgstac.Validating


        AcdataFn.GetAcmas(TxtPUIgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.Lblpuigstac.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub TxtPutxIgstac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPutxIgstac.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtPutxIgstac
            m_SrchAcmas(TxtPutxIgstac, "")
        End If
    End Sub

    Private Sub TxtPutxIgstac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPutxIgstac.TextChanged

    End Sub

    Private Sub TxtPutxIgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPutxIgstac.Validating


        AcdataFn.GetAcmas(TxtPutxIgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.lblptaxigstac.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub TxtPrIgstac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrIgstac.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtPrIgstac
            m_SrchAcmas(TxtPrIgstac, "")
        End If
    End Sub

    Private Sub TxtPrIgstac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrIgstac.TextChanged

    End Sub

    Private Sub TxtPrIgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPrIgstac.Validating


        AcdataFn.GetAcmas(TxtPrIgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.Lblprigstac.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub TxtPrTaxIgstac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrTaxIgstac.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtPrTaxIgstac
            m_SrchAcmas(TxtPrTaxIgstac, "")
        End If
    End Sub

    Private Sub TxtPrTaxIgstac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrTaxIgstac.TextChanged

    End Sub

    Private Sub TxtPrTaxIgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPrTaxIgstac.Validating

        AcdataFn.GetAcmas(TxtPrTaxIgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.Lblprtaxigstac.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub TxtSaIgstac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSaIgstac.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtSaIgstac
            m_SrchAcmas(TxtSaIgstac, "")
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern: a found code replaces Lblsaigstac's text, and any other code
    ''' leaves it as it was.
    ''' </summary>
    Private Sub TxtSaIgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSaIgstac.Validating

        AcdataFn.GetAcmas(TxtSaIgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.Lblsaigstac.Text = rnullS(Acdata.Acnm)

    End Sub

    Private Sub TxtSaTxIgstac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSaTxIgstac.KeyDown
        If e.KeyCode = Keys.F3 Then
            Pctrl = TxtSaTxIgstac
            m_SrchAcmas(TxtSaTxIgstac, "")
        End If
    End Sub

    Private Sub TxtSaTxIgstac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSaTxIgstac.TextChanged

    End Sub

    Private Sub TxtSaTxIgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSaTxIgstac.Validating

        AcdataFn.GetAcmas(TxtSaTxIgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.Lblsatxigstac.Text = rnullS(Acdata.Acnm)
    End Sub

    Private Sub TxtSrIgstac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSrIgstac.TextChanged

    End Sub

    Private Sub TxtSrIgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSrIgstac.Validating

        AcdataFn.GetAcmas(TxtSrIgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.Lblsrigstac.Text = rnullS(Acdata.Acnm)

    End Sub

    ''' <summary>
    ''' Fills Lblsrtaxigstac, which only this handler and ClearAll touch, so on a loaded record it
    ''' stays blank until this box is validated.
    ''' </summary>
    Private Sub TxtSrTxIgstac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSrTxIgstac.Validating

        AcdataFn.GetAcmas(TxtSrTxIgstac.Text, Acdata, DbService1)
        If Not Acdata.AcExists Then
            Exit Sub
        End If
        Me.Lblsrtaxigstac.Text = rnullS(Acdata.Acnm)

    End Sub
End Class
End Namespace
