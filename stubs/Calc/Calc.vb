' Stands in for the Windows calculator (Calc.exe), which Mainform's Help > Contents starts with
' Shell and which isn't here: a plain calculator window with the digits, the four operations,
' equals and clear, worked by mouse or keyboard.
Namespace Calc

    Public Class CalcForm
        Inherits Form

        Private ReadOnly Display As New TextBox With {.ReadOnly = True, .TextAlign = HorizontalAlignment.Right, .Text = "0", .Location = New Point(8, 8), .Width = 200, .TabStop = False}
        Private Acc As Double
        Private Pending As String = ""
        Private Fresh As Boolean = True

        Public Shared Sub Main()
            Application.EnableVisualStyles()
            Application.Run(New CalcForm())
        End Sub

        Public Sub New()
            Text = "Calculator"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            KeyPreview = True
            ClientSize = New Size(216, 212)
            Controls.Add(Display)
            Dim keys() As String = {"7", "8", "9", "/", "4", "5", "6", "*", "1", "2", "3", "-", "0", ".", "=", "+"}
            For i = 0 To keys.Length - 1
                Dim b As New Button With {.Text = keys(i), .Size = New Size(48, 32), .Location = New Point(8 + (i Mod 4) * 50, 40 + (i \ 4) * 34), .TabStop = False}
                AddHandler b.Click, Sub(s, e) Press(CType(s, Button).Text)
                Controls.Add(b)
            Next
            Dim c As New Button With {.Text = "C", .Size = New Size(200, 28), .Location = New Point(8, 176), .TabStop = False}
            AddHandler c.Click, Sub(s, e) Press("C")
            Controls.Add(c)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Select Case e.KeyChar
                Case "0"c To "9"c, "."c, "+"c, "-"c, "*"c, "/"c, "="c : Press(e.KeyChar)
                Case ChrW(13) : Press("=")
                Case ChrW(27), "c"c, "C"c : Press("C")
            End Select
            e.Handled = True
        End Sub

        ''' <summary>One key: a digit or point extends the number shown, an operation works out the
        ''' pending one and waits for the next number, = shows the result, C clears.</summary>
        Public Sub Press(ByVal key As String)
            Select Case key
                Case "C"
                    Acc = 0 : Pending = "" : Display.Text = "0" : Fresh = True
                Case "+", "-", "*", "/", "="
                    Dim x = Double.Parse(Display.Text, Globalization.CultureInfo.InvariantCulture)
                    Select Case Pending
                        Case "+" : Acc += x
                        Case "-" : Acc -= x
                        Case "*" : Acc *= x
                        Case "/" : Acc = If(x = 0, Double.NaN, Acc / x)
                        Case Else : Acc = x
                    End Select
                    Display.Text = If(Double.IsNaN(Acc), "Cannot divide by zero", Acc.ToString("R", Globalization.CultureInfo.InvariantCulture))
                    If Double.IsNaN(Acc) Then Acc = 0
                    Pending = If(key = "=", "", key)
                    Fresh = True
                Case Else
                    If Fresh Then Display.Text = "0" : Fresh = False
                    If key = "." AndAlso Display.Text.Contains(".") Then Exit Sub
                    Display.Text = If(Display.Text = "0" AndAlso key <> ".", key, Display.Text & key)
            End Select
        End Sub
    End Class
End Namespace
