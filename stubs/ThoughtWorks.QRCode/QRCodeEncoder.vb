' Stands in for the ThoughtWorks QR code library (ThoughtWorks.QRCode.Codec.QRCodeEncoder), which
' isn't served. The forms set the mode, scale, version and error correction and call Encode(text)
' for the bitmap printed on e-invoices; the encoding itself is handed to the QRCoder package and
' the modules are drawn here, QRCodeScale pixels to a module, black on white.
Imports QRCoder

Namespace ThoughtWorks.QRCode.Codec

    Public Class QRCodeEncoder

        Public Enum ENCODE_MODE
            ALPHA_NUMERIC
            NUMERIC
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            L
            M
            Q
            H
        End Enum

        ''' <summary>The data mode asked for; QRCoder picks the mode the text needs.</summary>
        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        ''' <summary>Pixels per module.</summary>
        Public Property QRCodeScale As Integer = 4
        ''' <summary>QR version 1-40; 0 picks the smallest that holds the text.</summary>
        Public Property QRCodeVersion As Integer = 7
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M

        ''' <summary>The QR code of the text as a bitmap.</summary>
        Public Function Encode(ByVal content As String) As Bitmap
            Dim level As QRCodeGenerator.ECCLevel
            Select Case QRCodeErrorCorrect
                Case ERROR_CORRECTION.L : level = QRCodeGenerator.ECCLevel.L
                Case ERROR_CORRECTION.Q : level = QRCodeGenerator.ECCLevel.Q
                Case ERROR_CORRECTION.H : level = QRCodeGenerator.ECCLevel.H
                Case Else : level = QRCodeGenerator.ECCLevel.M
            End Select
            Dim version As Integer = If(QRCodeVersion <= 0, -1, QRCodeVersion)
            Using generator As New QRCodeGenerator()
                Using data As QRCodeData = generator.CreateQrCode(If(content, ""), level, False, False, QRCodeGenerator.EciMode.Default, version)
                    Dim matrix As List(Of BitArray) = data.ModuleMatrix
                    Dim scale As Integer = Math.Max(1, QRCodeScale)
                    Dim size As Integer = matrix.Count
                    Dim bmp As New Bitmap(size * scale, size * scale)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        For y As Integer = 0 To size - 1
                            For x As Integer = 0 To size - 1
                                If matrix(y)(x) Then g.FillRectangle(Brushes.Black, x * scale, y * scale, scale, scale)
                            Next
                        Next
                    End Using
                    Return bmp
                End Using
            End Using
        End Function
    End Class

End Namespace
