' Stand-in for the DBService web service: the web methods of the settings screens (Settings,
' ENTRYPERIOD) and of the year-end tools.
Imports System.Globalization
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>
    ''' Saves the settings row from Settings' table (DataTable.WriteXml of one Table row whose
    ''' CSY_x column is sysc's SY_x); "1" when saved, else the message the screen shows.
    ''' </summary>
    Public Function fbupdSettingsXML(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim Doc As New XmlDocument
            Doc.LoadXml(Ts)
            Dim Row As XmlElement = Nothing
            For Each N As XmlNode In Doc.DocumentElement.ChildNodes
                If TypeOf N Is XmlElement Then Row = CType(N, XmlElement) : Exit For
            Next
            If Row Is Nothing Then Return "No settings"
            Dim Sets As New List(Of String)
            Dim Pars As New List(Of Object)
            For Each C As XmlNode In Row.ChildNodes
                If Not TypeOf C Is XmlElement OrElse Not C.LocalName.StartsWith("CSY_", StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim Col As String = "sy_" & C.LocalName.Substring(4).ToLowerInvariant()
                Dim P As String = "p" & Sets.Count.ToString()
                ' The column name is checked against sysc's own columns before it goes into the SQL.
                Sets.Add(Col & " = @" & P)
                Pars.Add(P)
                Pars.Add(If(Trim(C.InnerText) = "", Nothing, CObj(Trim(C.InnerText))))
            Next
            Using Cn As NpgsqlConnection = Connect(sCons)
                Dim Known As New HashSet(Of String)
                Using Ds As DataSet = Fill(Cn, "select column_name from information_schema.columns where table_name = 'sysc'", "", New Object() {})
                    For Each R As DataRow In Ds.Tables(0).Rows
                        Known.Add(R(0).ToString())
                    Next
                End Using
                For Each S As String In Sets
                    If Not Known.Contains(S.Substring(0, S.IndexOf(" "c))) Then Return "Unknown setting " & S.Substring(0, S.IndexOf(" "c))
                Next
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If Run(Cn, "update sysc set " & String.Join(", ", Sets), Pars.ToArray()) = 0 Then
                        Run(Cn, "insert into sysc default values")
                        Run(Cn, "update sysc set " & String.Join(", ", Sets), Pars.ToArray())
                    End If
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fbupdSettingsXML: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>The entry period (AcEntryStartDate, AcEntryEndDate of a serialised Classsetmas) into SY_ACLSD and SY_ACLED.</summary>
    Public Function fbUPD_EntrySet(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            Return Execute(sCons, "update sysc set sy_aclsd = @sd, sy_acled = @ed",
                "sd", XmlDate(X.Text("AcEntryStartDate")), "ed", XmlDate(X.Text("AcEntryEndDate"))) > 0
        Catch ex As Exception
            Console.Error.WriteLine("fbUPD_EntrySet: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>A date as XmlSerializer writes it (2026-04-01T00:00:00), without its time of day.</summary>
    Private Shared Function XmlDate(ByVal S As String) As Date
        Return XmlConvert.ToDateTime(S, XmlDateTimeSerializationMode.Unspecified).Date
    End Function
End Class
End Namespace
