' Stand-in for the DBService web service: reads the write payloads the client sends as text, the
' XmlSerializer output of its data classes (<ClassX><Prop>value</Prop>...</ClassX>).
Imports System.Globalization
Imports System.Xml

Namespace allaNia.DBService
Public Class XmlData
    Private Root As XmlElement

    Public Sub New(ByVal Xml As String)
        Dim Doc As New XmlDocument
        Doc.LoadXml(Xml)
        Root = Doc.DocumentElement
    End Sub

    ''' <summary>The element's text (names compared without case), or "" when it is absent.</summary>
    Public Function Text(ByVal Name As String) As String
        For Each N As XmlNode In Root.ChildNodes
            If TypeOf N Is XmlElement AndAlso String.Equals(N.LocalName, Name, StringComparison.OrdinalIgnoreCase) Then
                Return Trim(N.InnerText)
            End If
        Next
        Return ""
    End Function

    Public Function Num(ByVal Name As String) As Double
        Dim V As Double
        If Double.TryParse(Text(Name), NumberStyles.Float, CultureInfo.InvariantCulture, V) Then Return V
        Return 0
    End Function

    Public Function Int(ByVal Name As String) As Integer
        Return CInt(Math.Round(Num(Name)))
    End Function

    ''' <summary>1 for a true Boolean (or a non-zero number), else 0.</summary>
    Public Function Flag(ByVal Name As String) As Integer
        Dim T As String = Text(Name).ToLowerInvariant()
        If T = "true" Then Return 1
        If T = "false" OrElse T = "" Then Return 0
        Return If(Num(Name) <> 0, 1, 0)
    End Function
End Class
End Namespace
