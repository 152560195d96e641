' Posts cash-sales closing figures for the date range between DtpFr and DtpTo. A confirmed click
' on CmdAdd, or a Timer1 tick, runs UpdateTrn. UpdateTrn fetches the closing data from
' ClassAcPostFn as XML and renames its root element. It then hands that XML, both dates and
' CmdAdd.Tag back to ClassAcPostFn to insert the posting. The Updata and UpdataFn instances are
' shared by every call on this form.
Imports System.Data.SqlClient
Imports System.IO
Namespace allaNia
Public Class AcPost
    Dim Updata As New ClassAcPost
    Dim UpdataFn As New ClassAcPostFn
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Turning off AutoValidate stops failed control validation from holding the form open when
        ' it closes.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Dim Reply As Integer = MsgBox("Do you want exit  ", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Reply = vbYes Then
                Me.Close()
            Else

            End If
        Else
        End If
    End Sub

    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows semicolons typed anywhere on the form by replacing them with a null character.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub SpRct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FraCus.Visible = True

        ' An empty Tag marks a run not started by the Add button; CmdAdd_Click sets it to "Y"
        ' before posting.
        CmdAdd.Tag = ""

        Dim ds As New DataSet
        m_Date = Date.Today
        Try

            ' This is a literal text match, so it only fires when the picker displays exactly in
            ' this day/month format.
            If (DtpFr.Text = "01/01/1900") Then
                DtpFr.Text = Date.Today
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine + "Cannot proceed further")

        End Try
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Close()
    End Sub

    Private Sub CmdAdd_Click(sender As Object, e As EventArgs) Handles CmdAdd.Click
        Dim Reply As MsgBoxResult
        Reply = MsgBox("Confirm", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2)
        If Reply = MsgBoxResult.Yes Then
            CmdAdd.Tag = "Y"
            UpdateTrn()
        End If
    End Sub
    Private Sub UpdateTrn()

        Dim ii As Integer
        Dim UpdateOk As Boolean = False
        ' Disabling the timer first means a tick triggers at most one posting until Timer1 is
        ' enabled again.
        Timer1.Enabled = False
        Dim sw As New StringWriter
        sw = New StringWriter

        Dim postval As String = ""
        Dim d As Date

        d = DtpFr.Value
        ' The from date goes to the fetch as yyyy-MM-dd, but every other date here is passed as
        ' yyyy/MM/dd.
        Updata.Pdt = Format(d, "yyyy-MM-dd")
        postval = UpdataFn.GetCASHSALESCLOSING(Updata.Pdt, Format(DtpTo.Value, "yyyy/MM/dd"))
        ' Renaming the DataSet root to DocumentElement gives the XML the root name
        ' InsertSalesPosting receives; the same renamed text is also kept on Updata.
        Updata.CashSalespost = Replace(postval, "NewDataSet", "DocumentElement")

        Dim SweppjStr As String = UpdataFn.InsertSalesPosting(Replace(postval, "NewDataSet", "DocumentElement"), Format(d, "yyyy/MM/dd"), CmdAdd.Tag, Format(DtpTo.Value, "yyyy/MM/dd"))


        ' Only the results "Over" and "0" count as success; anything else, including an empty
        ' string, reports "Not updated".
        If SweppjStr <> "Over" And SweppjStr <> "0" Then

            MsgBox("Not updated")
            Exit Sub
        Else

            MsgBox("OVER")


        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


        UpdateTrn()
    End Sub
    ''' <summary>
    ''' Replaces each listed punctuation character with a space and trims the ends, so "A&amp;B (X)"
    ''' becomes "A B  X", with inner spaces kept.
    ''' </summary>
    Public Function Ras(ByVal vData As String) As String
        Dim Rasname As String

        Rasname = Trim(Replace(Trim(vData), "&", " "))
        Rasname = Trim(Replace(Trim(Rasname), "(", " "))
        Rasname = Trim(Replace(Trim(Rasname), ")", " "))
        Rasname = Trim(Replace(Trim(Rasname), "-", " "))
        Rasname = Trim(Replace(Trim(Rasname), "%", " "))
        Rasname = Trim(Replace(Trim(Rasname), "@", " "))
        Rasname = Trim(Replace(Trim(Rasname), "#", " "))
        Rasname = Trim(Replace(Trim(Rasname), "$", " "))
        Rasname = Trim(Replace(Trim(Rasname), "^", " "))
        Rasname = Trim(Replace(Trim(Rasname), "+", " "))
        Rasname = Trim(Replace(Trim(Rasname), "=", " "))
        Rasname = Trim(Replace(Trim(Rasname), "{", " "))
        Rasname = Trim(Replace(Trim(Rasname), "}", " "))
        Rasname = Trim(Replace(Trim(Rasname), "'", " "))
        Rasname = Trim(Replace(Trim(Rasname), "[", " "))
        Rasname = Trim(Replace(Trim(Rasname), "]", " "))
        Rasname = Trim(Replace(Trim(Rasname), ":", " "))
        Rasname = Trim(Replace(Trim(Rasname), ";", " "))
        Rasname = Trim(Replace(Trim(Rasname), "*", " "))
        Rasname = Trim(Replace(Trim(Rasname), "`", " "))
        Rasname = Trim(Replace(Trim(Rasname), ".", " "))

        Return Rasname

    End Function

    Private Sub FraCus_Enter(sender As Object, e As EventArgs) Handles FraCus.Enter

    End Sub

    Private Sub DtpFr_ValueChanged(sender As Object, e As EventArgs) Handles DtpFr.ValueChanged

    End Sub
End Class
End Namespace
