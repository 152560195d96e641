Namespace allaNia
''' <summary>
''' Currency master (File > Currency Master): code, name, exchange rate and decimal places of the
''' currencies that ClassAcmasFn.GetCurrency reads (fvGetCurrencyMas); saved by fbADDCURRENCY as a
''' one-row table, the way Brmas sends its branch.
''' </summary>
Public Class CurrencyMas
    ''' <summary>
    ''' Acdata is passed to GetCurrency on each check of the code, and the form then reads Cuexists,
    ''' Cunm, Curate and DECPOS from it.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn

    Private Sub CurrencyMas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub CurrencyMas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        ' A failed Validating on the focused control has already set e.Cancel before this handler
        ' runs, so resetting it lets the form close even while TxtCode holds a zero or blank code.
        e.Cancel = False
    End Sub

    Private Sub CurrencyMas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter on a button is left alone so that it presses the button instead of moving
            ' focus.
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            ' Enter acts like Tab, so leaving a field this way also raises its Validating event.
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub CurrencyMas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced before it reaches the focused text box.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub CurrencyMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The URL is set before any lookup, because TxtCode_Validating passes DbService1 to
        ' GetCurrency.
        DbService1.Url = m_URL
    End Sub

    ''' <summary>
    ''' TxtCode is not cleared here, so entering the code box wipes the other fields but keeps the
    ''' code being typed.
    ''' </summary>
    Public Sub ClearAll()
        Txtname.Text = ""
        TxtRate.Text = ""
        TxtDecpos.Text = ""
    End Sub

    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ' Returning to the code box discards any unsaved changes to the name, rate and decimal
        ' places.
        ClearAll()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchCURRENCY(TxtCode)
        End If
    End Sub

    Private Sub BtnSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSrch.Click
        M_SrchCURRENCY(TxtCode)
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' Moving to Close or Search skips the check, so an empty or bad code does not trap focus.
        If ActiveControl Is CmdClose Or ActiveControl Is BtnSrch Then Exit Sub
        ' Val reads only the leading number, so "12A" gives 12, while blank or non-numeric text
        ' gives 0 and keeps focus here.
        If Val(TxtCode.Text) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' The lookup uses the numeric value, so "007" and "7" find the same currency.
        AcdataFn.GetCurrency(Val(TxtCode.Text), Acdata, DbService1)
        ' For an unknown code the fields stay empty from GotFocus, and the user enters a new
        ' currency.
        If Acdata.Cuexists Then
            Txtname.Text = Acdata.Cunm
            ' Val turns the stored rate into a number, so a rate stored as 1.50 shows as 1.5.
            TxtRate.Text = Val(Acdata.Curate)
            TxtDecpos.Text = Acdata.DECPOS
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Only the code and name are required; a blank rate or decimal-places field is saved as 0.
        If Val(TxtCode.Text) = 0 Or Len(Trim(Txtname.Text)) = 0 Then
            MessageBox.Show(m_MsgCannotSave)
            Exit Sub
        End If
        Dim strWriter As New System.IO.StringWriter
        Dim dt As New DataTable
        dt.Columns.Add(New DataColumn("C_COD", GetType(System.String)))
        dt.Columns.Add(New DataColumn("C_NM", GetType(System.String)))
        dt.Columns.Add(New DataColumn("C_RATE", GetType(System.String)))
        dt.Columns.Add(New DataColumn("C_DECPOS", GetType(System.String)))
        ' The string columns hold the Val results as text, so a code typed "007" goes out as 7.
        dt.Rows.Add(Val(TxtCode.Text), Trim(Txtname.Text), Val(TxtRate.Text), Val(TxtDecpos.Text))
        ' WriteXml throws on an unnamed table, and this name becomes the element for the row in
        ' the XML.
        dt.TableName = "Table"
        ' No schema is written, so the receiver gets the four values only as text.
        dt.WriteXml(strWriter)
        DbService1.Url = m_URL
        ' After a false reply the form is still cleared, so the entry must be typed again.
        If Not DbService1.fbADDCURRENCY(strWriter.ToString, m_Constring) Then
            MessageBox.Show("not added")
        End If
        TxtCode.Text = ""
        ClearAll()
        TxtCode.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
