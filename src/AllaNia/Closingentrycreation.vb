' A form that creates closing entries for a chosen date through the DbService1 web service. CmdYok
' calls SetValues, which asks for two confirmations and checks that the opening stock, closing
' stock and P & L codes are set in m_Sysc. It then optionally posts closing stock values for all
' branches before asking the service to build the closing entries. The branch and group pickers
' fill list views with names and codes, and CmdGok joins the checked group codes into
' ListGrpString.
Imports System.IO
Imports DevExpress.XtraSplashScreen
Namespace allaNia
Public Class Closingentrycreation
    Dim Dt As New DataTable

    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Grdata As New ClassGrmas
    Dim GrDataFn As New ClassGrmasFn
    Dim ListGrpString As String
    Dim FromDatabase As String

    Private Sub cmdClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Closingentrycreation_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub frmLogin_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Semicolons typed while the form handles the keystroke are dropped by replacing the
        ' character with a null char.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub frmLogin_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim ds As New DataSet

        ListGrpString = ""

        DbService1.Url = m_URL

        ' The service address comes from the shared m_URL, and any exception while assigning it is
        ' reported without closing the form.
        Try
            DbService1.Url = m_URL
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine & "Cannot proceed further")
        End Try
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs)

        Me.Close()
    End Sub
    Private Sub SetValues()
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim sw = New StringWriter

        ' Both prompts default to No, so nothing runs unless the user picks Yes twice.
        If MsgBox("Are You Sure", vbYesNo + vbDefaultButton2) <> vbYes Then Exit Sub
        If MsgBox("Confirm", vbYesNo + vbDefaultButton2) <> vbYes Then Exit Sub


        ' Each required code is checked after trimming, so a value of only spaces counts as
        ' missing, and the run stops before the wait form appears.
        If Trim(m_Sysc.OpCode) = "" Then MsgBox("Opening Stock code not given in Settings") : Exit Sub
        If Trim(m_Sysc.ClCode) = "" Then MsgBox("Closing Stock code not given in Settings") : Exit Sub
        If Trim(m_Sysc.PnlCode) = "" Then MsgBox("P & L code not given in Settings") : Exit Sub

        Dim serviceReturn As String
        SplashScreenManager.ShowDefaultWaitForm("Closing Entry Creation", "Please wait..")
        Try

            DbService1.Url = m_URL
            ' When ClstkCal is 1, stock positions for all branches as of the chosen date are read
            ' through the inventory connection. They are serialized to XML and posted through the
            ' main connection before closing runs. These two calls format the date as yyyy-MM-dd,
            ' while Closingcreation receives yyyy/MM/dd.
            If m_Sysc.ClstkCal = 1 Then
                ds = New DataSet
                dt = New DataTable
                sw = New StringWriter

                ds = DbService1.fvGetSTOCKPOSTALLBRANCHES(m_InvConstring, Format(MskDtt.Value, "yyyy-MM-dd"))
                dt = ds.Tables(0)
                ' WriteXml needs a table name, and each row is written as an element with this
                ' name.
                dt.TableName = "Table"
                dt.WriteXml(sw)
                DbService1.fbAdd_CLVALall(sw.ToString, Format(MskDtt.Value, "yyyy-MM-dd"), m_Constring)
            End If
            serviceReturn = DbService1.Closingcreation(m_Constring, Format(MskDtt.Value, "yyyy/MM/dd"), "SERVICE_USER", "SERVICE_PASSWORD")
        Catch ex As Exception
            SplashScreenManager.CloseDefaultWaitForm()
            MsgBox(ex.Message)
            Exit Sub
        End Try

        SplashScreenManager.CloseDefaultWaitForm()

        ' Success is signalled only by the string "1", and any other return text is shown as-is
        ' with the form left open.
        If serviceReturn <> "1" Then
            MsgBox(serviceReturn)
            Exit Sub
        End If

        MsgBox("Over")
        Me.Close()

    End Sub

    Private Sub CmdYok_Click(sender As Object, e As EventArgs) Handles CmdYok.Click
        SetValues()
    End Sub


    Private Sub DgvYear_DoubleClick(sender As Object, e As EventArgs)
        ' A double-click runs the same confirmed closing routine as the OK button.
        SetValues()

    End Sub

    Private Sub DgvYear_KeyDown(sender As Object, e As KeyEventArgs)
        ' Pressing Enter also runs the confirmed closing routine.
        If e.KeyCode = Keys.Enter Then SetValues()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub DgvYear_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub DgvVehicle_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub Lblbr_Click(sender As Object, e As EventArgs)
        Dim BrDt As New DataTable

        ' Every branch is listed with its name in the first column and its code as a subitem, and
        ' then the selection frame is shown.
        BrdataFn.GetBranchall(BrDt)
        ListCom.View = View.Details
        ListCom.GridLines = True
        ListCom.Items.Clear()
        For Each dtr As DataRow In BrDt.Rows
            With ListCom.Items.Add(RnullS(dtr.Item("BR_NM")))
                .SubItems.Add(RnullS(dtr.Item("BR_COD")))
            End With
        Next

        FraSel.Visible = True
        ListCom.Focus()
    End Sub

    Private Sub ChkSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSel.CheckedChanged

        ' The caption is set inside the loop, so with an empty list it keeps its old text.
        For i = 0 To ListCom.Items.Count - 1
            If ChkSel.Checked = True Then
                ListCom.Items(i).Checked = True
                ChkSel.Text = "Deselect All"
            Else
                ListCom.Items(i).Checked = False
                ChkSel.Text = "Select All"

            End If
        Next

    End Sub

    Private Sub BtnGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim GrDt As New DataTable

        GrDt.Clear()
        ' Groups are listed the same way as branches, with the name first and the code in subitem
        ' 1.
        GrDataFn.GetGroupall(GrDt)
        ListGrp.View = View.Details
        ListGrp.GridLines = True
        ListGrp.Items.Clear()
        For Each dtr As DataRow In GrDt.Rows
            With ListGrp.Items.Add(RnullS(dtr.Item("GR_NM")))
                .SubItems.Add(RnullS(dtr.Item("GR_COD")))
            End With
        Next

        Fragroup.Visible = True
        ListGrp.Focus()
    End Sub

    Private Sub ChkGsel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkGsel.CheckedChanged
        ' The check state of every group item follows the box, and the caption switches only when
        ' at least one item exists.
        For i = 0 To ListGrp.Items.Count - 1
            If ChkGsel.Checked = True Then
                ListGrp.Items(i).Checked = True
                ChkGsel.Text = "Deselect All"
            Else
                ListGrp.Items(i).Checked = False
                ChkGsel.Text = "Select All"
            End If
        Next

    End Sub

    Private Sub CmdGok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGok.Click
        ' Checked group codes are joined with commas, so codes 01 and 05 give "01,05". The length
        ' test stops a leading comma, and if nothing is checked the string stays empty.
        ListGrpString = ""
        For i = 0 To ListGrp.Items.Count - 1
            If ListGrp.Items(i).Checked = True Then
                If Len(Trim(ListGrpString)) <> 0 Then ListGrpString = ListGrpString & ","
                ListGrpString = ListGrpString & RnullS(ListGrp.Items(i).SubItems(1).Text)
            End If
        Next
        MskDtt.Focus()

    End Sub

    Private Sub CmdClose_Click_1(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
