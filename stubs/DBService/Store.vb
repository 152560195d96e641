' Stand-in for the DBService web service's SQL Server store: each "Initial Catalog" of the SQL Server
' connection strings that the client passes is a PostgreSQL database of the same name (lower case) on
' this machine (ALLANIA_PGHOST, default 127.0.0.1; ALLANIA_PGPORT, default 5433). The server and
' credentials in the client's string are accepted as given; the stand-in connects as ALLANIA_PGUSER
' (default allania).
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Npgsql
Imports NpgsqlTypes

Namespace allaNia.DBService
Public Module Store

    Private Function Setting(ByVal Name As String, ByVal DefaultValue As String) As String
        Dim V As String = Environment.GetEnvironmentVariable(Name)
        If String.IsNullOrEmpty(V) Then Return DefaultValue
        Return V
    End Function

    ''' <summary>The catalog named in a SQL Server connection string.</summary>
    Public Function CatalogOf(ByVal SqlConnStr As String) As String
        Dim B As New DbConnectionStringBuilder
        B.ConnectionString = SqlConnStr
        For Each K As String In New String() {"Initial Catalog", "Database"}
            If B.ContainsKey(K) AndAlso Trim(B(K).ToString()) <> "" Then Return Trim(B(K).ToString())
        Next
        Throw New ArgumentException("The connection string names no catalog")
    End Function

    Public Function Connect(ByVal SqlConnStr As String) As NpgsqlConnection
        Dim Cs As New NpgsqlConnectionStringBuilder
        Cs.Host = Setting("ALLANIA_PGHOST", "127.0.0.1")
        Cs.Port = CInt(Setting("ALLANIA_PGPORT", "5433"))
        Cs.Username = Setting("ALLANIA_PGUSER", "allania")
        Cs.Database = CatalogOf(SqlConnStr).ToLowerInvariant()
        Dim Cn As New NpgsqlConnection(Cs.ConnectionString)
        Cn.Open()
        Return Cn
    End Function

    ''' <summary>
    ''' Makes a command with its parameters given as name/value pairs. Strings go as untyped
    ''' values, so PostgreSQL takes the type of the column they meet (citext compares without case).
    ''' </summary>
    Public Function Command(ByVal Cn As NpgsqlConnection, ByVal Sql As String, ByVal Pars() As Object) As NpgsqlCommand
        Dim Cmd As New NpgsqlCommand(Sql, Cn)
        For i As Integer = 0 To Pars.Length - 2 Step 2
            Dim P As New NpgsqlParameter
            P.ParameterName = CStr(Pars(i))
            Dim V As Object = Pars(i + 1)
            If V Is Nothing Then
                P.Value = DBNull.Value
                P.NpgsqlDbType = NpgsqlDbType.Unknown
            ElseIf TypeOf V Is String Then
                P.Value = V
                P.NpgsqlDbType = NpgsqlDbType.Unknown
            Else
                P.Value = V
            End If
            Cmd.Parameters.Add(P)
        Next
        Return Cmd
    End Function

    ''' <summary>Runs a query on the catalog of SqlConnStr and returns its result sets as Table, Table1, ...</summary>
    Public Function GetDataSet(ByVal SqlConnStr As String, ByVal Sql As String, ByVal ParamArray Pars() As Object) As DataSet
        Using Cn As NpgsqlConnection = Connect(SqlConnStr)
            Return Fill(Cn, Sql, Sql, Pars)
        End Using
    End Function

    ''' <summary>
    ''' Fills a DataSet the way SqlDataAdapter does (tables Table, Table1, ...). PostgreSQL gives
    ''' unquoted names in lower case; a column keeps the spelling that CaseSource (the SQL as the
    ''' client or the method wrote it) gives it.
    ''' </summary>
    Public Function Fill(ByVal Cn As NpgsqlConnection, ByVal Sql As String, ByVal CaseSource As String, ByVal Pars() As Object) As DataSet
        Dim Ds As New DataSet
        Using Cmd As NpgsqlCommand = Command(Cn, Sql, Pars)
            Using Da As New NpgsqlDataAdapter(Cmd)
                Da.Fill(Ds)
            End Using
        End Using
        For Each Tb As DataTable In Ds.Tables
            For Each Col As DataColumn In Tb.Columns
                Dim M As Match = Regex.Match(CaseSource, "(?<![A-Za-z0-9_])" & Regex.Escape(Col.ColumnName) & "(?![A-Za-z0-9_])", RegexOptions.IgnoreCase)
                If M.Success AndAlso M.Value <> Col.ColumnName Then Col.ColumnName = M.Value
            Next
        Next
        Return Ds
    End Function

    ''' <summary>Runs a statement on the catalog of SqlConnStr and returns the rows it touched.</summary>
    Public Function Execute(ByVal SqlConnStr As String, ByVal Sql As String, ByVal ParamArray Pars() As Object) As Integer
        Using Cn As NpgsqlConnection = Connect(SqlConnStr)
            Using Cmd As NpgsqlCommand = Command(Cn, Sql, Pars)
                Return Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>The first column of the first row, or Nothing.</summary>
    Public Function Scalar(ByVal Cn As NpgsqlConnection, ByVal Sql As String, ByVal ParamArray Pars() As Object) As Object
        Using Cmd As NpgsqlCommand = Command(Cn, Sql, Pars)
            Dim V As Object = Cmd.ExecuteScalar()
            If V Is DBNull.Value Then Return Nothing
            Return V
        End Using
    End Function

    Public Function Run(ByVal Cn As NpgsqlConnection, ByVal Sql As String, ByVal ParamArray Pars() As Object) As Integer
        Using Cmd As NpgsqlCommand = Command(Cn, Sql, Pars)
            Return Cmd.ExecuteNonQuery()
        End Using
    End Function
End Module
End Namespace
