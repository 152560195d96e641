' Stand-in for the DBService web service: the web methods of the users' menu rights.
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>Every rights row of one user (Mainform.DisplayMenu, UserMas).</summary>
    Public Function fvGetUserPrevilageALL(ByVal sConnStr As String, ByVal sName As String) As DataSet
        Return GetDataSet(sConnStr, "select ur_typ, ur_val, ur_add, ur_edit, ur_delete, ur_disp from userrights " &
            "where ur_usr = @name order by ur_typ, ur_val", "name", Trim(sName))
    End Function

    ''' <summary>
    ''' Writes one rights row from a serialised ClassUserMas: user UsrName, menu Menutyp, entry
    ''' Menuitem, and the Add/Edit/delete/View flags. A row for the same entry is replaced.
    ''' </summary>
    Public Function fbAddUserrightsnew(ByVal Ts As String, ByVal sc As String) As Boolean
        Dim X As New XmlData(Ts)
        Try
        Using Cn As NpgsqlConnection = Connect(sc)
            Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                Run(Cn, "delete from userrights where ur_usr = @usr and ur_typ = @typ and ur_val = @val",
                    "usr", X.Text("UsrName"), "typ", X.Text("Menutyp"), "val", X.Text("Menuitem"))
                Run(Cn, "insert into userrights (ur_usr, ur_typ, ur_val, ur_add, ur_edit, ur_delete, ur_disp) " &
                    "values (@usr, @typ, @val, @add, @edit, @delete, @disp)",
                    "usr", X.Text("UsrName"), "typ", X.Text("Menutyp"), "val", X.Text("Menuitem"),
                    "add", X.Flag("Add"), "edit", X.Flag("Edit"), "delete", X.Flag("delete"), "disp", X.Flag("View"))
                Tr.Commit()
            End Using
        End Using
        Catch ex As Exception
            Console.Error.WriteLine("fbAddUserrightsnew: " & ex.Message)
            Return False
        End Try
        Return True
    End Function
End Class
End Namespace
