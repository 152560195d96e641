' Stand-in for the DBService web service: the web methods of the users (UserMas, ChangePswd), their
' menu rights and ledger locks, and the machines of MACTBL (Macid).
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

    ''' <summary>One rights row of a user for one menu entry (UserMas.scatter reads the report entries so).</summary>
    Public Function fvGetUserPrevilage(ByVal sConnStr As String, ByVal sName As String, ByVal Modu As String, ByVal Type As String) As DataSet
        Return GetDataSet(sConnStr, "select ur_val, ur_ADD, ur_EDIT, ur_DELETE, ur_DISP from userrights " &
            "where ur_usr = @name and ur_val = @val and ur_typ = @typ", "name", Trim(sName), "val", Trim(Modu), "typ", Trim(Type))
    End Function

    ''' <summary>
    ''' Adds a user, or (when the name exists) updates it, from a serialised ClassUserMas; the
    ''' password comes as CryptEn wrote it. UserMas writes every checked right after this call,
    ''' so the rights an existing user had go here.
    ''' </summary>
    Public Function fbAddUser(ByVal Ts As String, ByVal sc As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            If X.Text("UsrName") = "" Then Return False
            Dim Pars() As Object = {"name", X.Text("UsrName"), "pwd", X.Text("UsrPwd"), "typ", X.Int("usrTyp"), "br", X.Text("UsrBranch"),
                "back", X.Int("Backdays"), "rate", X.Int("Editrate"), "vou", X.Int("EditVoucher"), "cost", X.Int("ShowCost")}
            Using Cn As NpgsqlConnection = Connect(sc)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If Run(Cn, "update tbluser set usr_spassword = @pwd, usr_typ = @typ, usr_sbrcode = @br, usr_backdays = @back, " &
                            "usr_editrate = @rate, usr_editvoucher = @vou, usr_showcost = @cost where usr_susername = @name", Pars) = 0 Then
                        Run(Cn, "insert into tbluser (usr_scode, usr_susername, usr_spassword, usr_typ, usr_sbrcode, usr_backdays, usr_editrate, " &
                            "usr_editvoucher, usr_showcost) select cast(coalesce(max(cast(usr_scode as int)), 0) + 1 as text), @name, @pwd, @typ, " &
                            "@br, @back, @rate, @vou, @cost from tbluser where usr_scode ~ '^[0-9]+$'", Pars)
                    Else
                        Run(Cn, "delete from userrights where ur_usr = @name", "name", X.Text("UsrName"))
                    End If
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddUser: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Deletes the user with its rights and ledger locks; True when there was one.</summary>
    Public Function fbDeleteUsernew(ByVal sConnStr As String, ByVal sName As String) As Boolean
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                Run(Cn, "delete from ledlock where ll_usr = @name", "name", Trim(sName))
                Dim N As Integer = Run(Cn, "delete from tbluser where usr_susername = @name", "name", Trim(sName))
                Tr.Commit()
                Return N > 0
            End Using
        End Using
    End Function

    ''' <summary>A new password (as CryptEn wrote it) for the user of a serialised ClassUserMas (ChangePswd).</summary>
    Public Function fbUPDPWDNEW(ByVal Ts As String, ByVal sc As String) As Boolean
        Dim X As New XmlData(Ts)
        Return Execute(sc, "update tbluser set usr_spassword = @pwd where usr_susername = @name",
            "pwd", X.Text("UsrPwd"), "name", X.Text("UsrName")) > 0
    End Function

    ''' <summary>
    ''' The accounts locked for a user (UserMas's grid): LL_ACCOD, AC_NM, LL_ACID in RsDet, the
    ''' same table as the result.
    ''' </summary>
    Public Function fvGetLEDLOCK(ByVal sCons As String, ByVal sCode As String, ByRef RsDet As DataSet, ByVal wusr As String, ByVal wpwd As String) As DataSet
        RsDet = GetDataSet(sCons, "select LL_ACCOD, AC_NM, LL_ACID from ledlock left join acmas on AC_ID = LL_ACID " &
            "where LL_USR = @usr order by LL_SN", "usr", Trim(sCode))
        Return RsDet
    End Function

    ''' <summary>
    ''' Replaces a user's locked accounts with the rows of UserMas's grid (DataTable.WriteXml of
    ''' LL_ACCOD, AC_NM, LL_ACID); rows without a known account code are left out.
    ''' </summary>
    Public Function fbADD_LEDLOCK(ByVal sCons As String, ByVal Code As String, ByVal xmlstring As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
        Try
            Dim Doc As New XmlDocument
            Doc.LoadXml(xmlstring)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "delete from ledlock where ll_usr = @usr", "usr", Trim(Code))
                    Dim Sn As Integer = 0
                    For Each Row As XmlNode In Doc.DocumentElement.ChildNodes
                        If Not TypeOf Row Is XmlElement OrElse Row.Item("LL_ACCOD") Is Nothing Then Continue For
                        Dim Accod As String = Trim(Row.Item("LL_ACCOD").InnerText)
                        If Accod = "" Then Continue For
                        Sn += 1
                        Run(Cn, "insert into ledlock (ll_usr, ll_sn, ll_accod, ll_acid) select @usr, @sn, ac_cod, ac_id from acmas where ac_cod = @cod",
                            "usr", Trim(Code), "sn", Sn, "cod", Accod)
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbADD_LEDLOCK: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>How many locks the user has on the account of that code (LedgerNew and SCHNEW show nothing above 0).</summary>
    Public Function CheckLocked(ByVal sCons As String, ByVal sCode As String, ByVal Usr As String) As Double
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return CDbl(Scalar(Cn, "select count(*) from ledlock where ll_usr = @usr and ll_accod = @cod", "usr", Trim(Usr), "cod", Trim(sCode)))
        End Using
    End Function

    ''' <summary>The machines of MACTBL (Macid's grid): M_ID in RsDet, the same table as the result.</summary>
    Public Function fvGetmacid(ByVal sCons As String, ByRef RsDet As DataSet) As DataSet
        RsDet = GetDataSet(sCons, "select M_ID from mactbl order by m_id")
        Return RsDet
    End Function

    ''' <summary>
    ''' Makes MACTBL hold the machines of Macid's grid (DataTable.WriteXml of M_ID): new ones are
    ''' added, those no longer listed go, the rest keep their logout time.
    ''' </summary>
    Public Function fbAddMacid(ByVal Ts As String, ByVal sCons As String) As Boolean
        Try
            Dim Doc As New XmlDocument
            Doc.LoadXml(Ts)
            Dim Ids As New List(Of String)
            For Each Row As XmlNode In Doc.DocumentElement.ChildNodes
                If TypeOf Row Is XmlElement AndAlso Row.Item("M_ID") IsNot Nothing AndAlso Trim(Row.Item("M_ID").InnerText) <> "" Then
                    Ids.Add(Trim(Row.Item("M_ID").InnerText))
                End If
            Next
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "delete from mactbl where not (cast(m_id as text) = any (@ids))", "ids", Ids.ToArray())
                    For Each Id As String In Ids
                        Run(Cn, "insert into mactbl (m_id) values (@id) on conflict (m_id) do nothing", "id", Id)
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddMacid: " & ex.Message)
            Return False
        End Try
    End Function
End Class
End Namespace
