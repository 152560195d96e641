' Stands in for DevExpress (DevExpress.XtraSplashScreen.SplashScreenManager), which can't be had here: a small
' "please wait" window shown while the program works, closed when it is done.
Namespace DevExpress.XtraSplashScreen

    Public Class SplashScreenManager

        Private Shared s_Form As Form
        Private Shared s_Caption As Label
        Private Shared s_Description As Label

        Public Shared Sub ShowDefaultWaitForm()
            ShowDefaultWaitForm("Please Wait", "Loading ...")
        End Sub

        Public Shared Sub ShowDefaultWaitForm(caption As String)
            ShowDefaultWaitForm(caption, "Loading ...")
        End Sub

        ''' <summary>Shows the wait window with a caption and a description, and paints it at once.</summary>
        Public Shared Sub ShowDefaultWaitForm(caption As String, description As String)
            If s_Form Is Nothing OrElse s_Form.IsDisposed Then
                s_Form = New Form With {.FormBorderStyle = FormBorderStyle.FixedSingle, .ControlBox = False, .ShowInTaskbar = False,
                    .StartPosition = FormStartPosition.CenterScreen, .Size = New Size(300, 90), .TopMost = True, .Text = "", .Name = "WaitForm"}
                s_Caption = New Label With {.Dock = DockStyle.Top, .Height = 28, .TextAlign = ContentAlignment.MiddleCenter,
                    .Font = New Font(Control.DefaultFont, FontStyle.Bold), .Name = "Caption"}
                s_Description = New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Name = "Description"}
                s_Form.Controls.Add(s_Description)
                s_Form.Controls.Add(s_Caption)
            End If
            s_Caption.Text = If(caption, "")
            s_Description.Text = If(description, "")
            s_Form.Show()
            s_Form.Update()
        End Sub

        Public Shared Sub CloseDefaultWaitForm()
            If s_Form IsNot Nothing Then
                s_Form.Close()
                s_Form.Dispose()
                s_Form = Nothing
            End If
        End Sub

        ''' <summary>Closes the wait window if one is shown (the program shows no other splash screen).</summary>
        Public Shared Sub CloseDefaultSplashScreen()
            CloseDefaultWaitForm()
        End Sub

    End Class

End Namespace
