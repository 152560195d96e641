Imports allaNia.DBService
Imports System.Xml.Serialization
Imports System.IO
Namespace allaNia
Public Class ClassUserFn
    ''' <summary>
    ''' Shared web-service proxy. Each method that uses this field sets its Url to m_URL just before
    ''' the call. Methods that take their own Srv argument shadow this field and use the caller's
    ''' proxy instead.
    ''' </summary>
    Private Srv As New DBService.DBService
    Public Function AddMacid(ByVal Det As String) As Boolean
        Srv.Url = m_URL
        Return Srv.fbAddMacid(Det, m_Constring)
    End Function
    ''' <summary>
    ''' The table comes from the DataSet passed to fvGetmacid as its second argument, not from the
    ''' DataSet the call returns. If anything throws, a message box is shown and the caller's ByRef
    ''' table keeps whatever it held before.
    ''' </summary>
    Public Sub GetMacid(ByRef Dt As DataTable)
        Dim ds As New DataSet
        Dim Das As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetmacid(m_Constring, Das)
            Dt = Das.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Fills the Add, Edit, Delete and View flags for one module from the first row the privilege
    ''' service returns. If the service returns no rows, all four flags and Menuexist are cleared.
    ''' MenuItem is not touched in that case, so it keeps its earlier value.
    ''' </summary>
    Public Sub LoadPrivileges(ByVal UsrName As String, ByVal ModuleName As String, ByVal Type As String, ByRef Userdata As ClassUser)
        Dim ds As New DataSet

        ' A module name that is empty or only whitespace returns at once and leaves Userdata
        ' unchanged, so any flags from an earlier call stay in place.
        If Len(Trim(ModuleName)) = 0 Then
            Return
        Else
            ' Removes every ampersand before the lookup, so a name such as "&Sales" is looked up
            ' as "Sales".
            ModuleName = Replace(ModuleName, "&", "")
            Srv.Url = m_URL

            ds = Srv.fvGetUserPrevilage(m_Constring, UsrName, ModuleName, Type)
            If ds.Tables(0).Rows.Count > 0 Then
                Userdata.MenuItem = Trim(RnullS(ds.Tables(0).Rows(0).Item("ur_val")))
                Userdata.Menuexist = True
                ' A column counts as granted only when its value, after rnull, equals 1. Any other
                ' value, such as 0 or 2, gives False.
                Userdata.Add = IIf(rnull(ds.Tables(0).Rows(0).Item("ur_ADD")) = 1, True, False)
                Userdata.Edit = IIf(rnull(ds.Tables(0).Rows(0).Item("ur_EDIT")) = 1, True, False)
                Userdata.Delete = IIf(rnull(ds.Tables(0).Rows(0).Item("ur_DELETE")) = 1, True, False)
                Userdata.View = IIf(rnull(ds.Tables(0).Rows(0).Item("ur_DISP")) = 1, True, False)
            Else
                Userdata.Menuexist = False
                Userdata.Add = False
                Userdata.Edit = False
                Userdata.Delete = False
                Userdata.View = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Serializes the whole ClassUser object to an XML string with XmlSerializer and sends that
    ''' string to fbAddwebUser. The method returns nothing, so the caller learns of a failure only
    ''' through the message box.
    ''' </summary>
    Public Sub Insertdata(ByVal UserDataObj As ClassUser, ByVal Srv As DBService.DBService)

        Dim serializer As New XmlSerializer(GetType(ClassUser))
        Dim writer As New StringWriter()
        serializer.Serialize(writer, UserDataObj)
        ' Closing a StringWriter keeps its buffer, so writer.ToString() below still returns the
        ' serialized XML.
        writer.Close()
        Srv.Url = m_URL
        Dim Result As Boolean
        Result = Srv.fbAddwebUser(writer.ToString(), m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")

        If Result = False Then
            MessageBox.Show("not added")
            Return

        End If

    End Sub
    ''' <summary>
    ''' Works like Insertdata but sends the XML to fbUpdPwd. The whole object is serialized, not
    ''' just the password.
    ''' </summary>
    Public Sub ChangePwd(ByVal UserDataObj As ClassUser, ByVal Srv As DBService.DBService)
        Dim serializer As New XmlSerializer(GetType(ClassUser))
        Dim writer As New StringWriter()
        serializer.Serialize(writer, UserDataObj)
        writer.Close()
        Srv.Url = m_URL
        Dim Result As Boolean
        Result = Srv.fbUpdPwd(writer.ToString(), m_Constring)

        If Result = False Then
            MessageBox.Show("not added")
            Return

        End If
    End Sub
    ''' <summary>
    ''' Calls fbUpdPwd-style lookups on the caller's proxy without setting its Url here, so the
    ''' caller must have set it. Sets UsrRightsexists from whether any row came back and returns the
    ''' table, which may be empty. Returns Nothing after showing a message if the call or the table
    ''' access throws.
    ''' </summary>
    Public Function GetUserRights(ByRef UserName As String, ByVal Ucod As String, ByVal Umenu As String, ByVal Userdata As ClassUser, ByVal Srv As DBService.DBService) As DataTable
        Dim ds As New DataSet
        Try
            ds = Srv.fvGetUserRights(m_Constring, UserName, Umenu, Ucod)
            If ds.Tables(0).Rows.Count > 0 Then
                Userdata.UsrRightsexists = True
            Else
                Userdata.UsrRightsexists = False
            End If
            Return ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Sends a user, code and menu straight to fbAddUserRights on the caller's proxy, whose Url is
    ''' not set here. A False result shows "not added".
    ''' </summary>
    Public Sub InsertUserrights(ByVal Unm As String, ByVal Ucod As String, ByVal Umenu As String, ByVal Srv As DBService.DBService)
        Dim Result As Boolean
        Result = Srv.fbAddUserRights(Unm, Ucod, Umenu, m_Constring)
        If Result = False Then
            MessageBox.Show("not added")
            Return

        End If
    End Sub
    ''' <summary>
    ''' Note that the name argument is passed to the service first and the Xs string second, the
    ''' reverse of this method's own parameter order.
    ''' </summary>
    Public Sub InsertUserrightsall(ByVal Xs As String, ByVal URNM As String, ByVal Srv As DBService.DBService)
        Dim Result As Boolean
        Result = Srv.fbAddUserRightsall(URNM, Xs, m_Constring)
        If Result = False Then
            MessageBox.Show("not added")
            Return

        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the service result converts to 1 or -1 in absolute value. CInt(True)
    ''' is -1 in VB, so a Boolean True gives 1 after Math.Abs, while False (0) or any other number
    ''' gives False.
    ''' </summary>
    Public Function Deleterights(ByVal UserName As String, ByVal Srv As DBService.DBService) As Boolean
        Dim Result As Integer
        Result = Math.Abs(CInt(Srv.fbDeleteUserRights(m_Constring, UserName)))

        If Result = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Loads the web user's name, branch, edit rights, voucher editing, type and cost visibility
    ''' from the first returned row into Userdata. Unlike GetUser, an exception here sets UsrExists
    ''' to False before showing the message.
    ''' </summary>
    Public Sub GetWEBUser(ByRef UserName As String, ByVal Userdata As ClassUser, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            ds = Srv.fvGetWEBUser(m_Constring, UserName, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                Userdata.UsrName = Trim(RnullS(ds.Tables(0).Rows(0).Item("u_nm")))
                Userdata.UsrBranch = Trim(RnullS(ds.Tables(0).Rows(0).Item("u_BrCod")))
                Userdata.UsrEditrights = Trim(RnullS(ds.Tables(0).Rows(0).Item("u_Edit")))
                Userdata.EditVoucher = rnull(ds.Tables(0).Rows(0).Item("u_Editvoucher"))
                Userdata.UsrTyp = rnull(ds.Tables(0).Rows(0).Item("u_typ"))
                Userdata.ShowCost = rnull(ds.Tables(0).Rows(0).Item("u_showcost"))
                Userdata.UsrExists = True
                ' A user type of 0 gets edit rights "1" and EditVoucher 1 regardless of what the
                ' row stored. For example, a row with u_typ 0 and u_Edit "0" still ends with
                ' UsrEditrights "1".
                If Userdata.UsrTyp = 0 Then
                    Userdata.UsrEditrights = "1"
                    Userdata.EditVoucher = 1
                End If
                Userdata.ShowCost = rnull(ds.Tables(0).Rows(0).Item("u_showcost"))
            Else
                Userdata.UsrExists = False
            End If
        Catch ex As Exception
            Userdata.UsrExists = False
            MessageBox.Show(ex.Message & Environment.NewLine)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' The login is accepted only when the service returns exactly "Y". Any other string, including
    ''' "y" or "Y " with a trailing space, sets UsrExists to False. On an exception, UsrExists keeps
    ''' its previous value.
    ''' </summary>
    Public Sub GetUser(ByRef UserName As String, ByVal Pwd As String, ByRef Userdata As ClassUser, ByVal Srv As DBService.DBService)
        Dim h As String = ""
        Try
            h = Srv.fvGetUser(m_Constring, UserName, Pwd, "SERVICE_USER", "SERVICE_PASSWORD")
            If h = "Y" Then
                ' Only the trimmed user name is stored. No other user fields are loaded by this
                ' check.
                Userdata.UsrName = Trim(UserName)
                Userdata.UsrExists = True
            Else
                Userdata.UsrExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Uses m_UConstring rather than m_Constring, so this lookup runs against a different
    ''' connection string from the other methods in this class.
    ''' </summary>
    Public Sub GetMasUser(ByRef UserName As String, ByVal Pwd As String, ByRef Userdata As ClassUser, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            ds = Srv.fvGetMasUser(m_UConstring, UserName, Pwd)
            If ds.Tables(0).Rows.Count > 0 Then
                ' MasCode is copied from the row even when the OK column is not "Y". A rejected
                ' login can therefore still leave a code in Userdata.
                Userdata.MasCode = rnull(ds.Tables(0).Rows(0).Item("mu_cod"))
                If Not (Trim(RnullS(ds.Tables(0).Rows(0).Item("OK"))) = "Y") Then
                    Userdata.UsrExists = False
                Else
                    Userdata.UsrExists = True
                End If
            Else
                Userdata.UsrExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Uses a different pair of service credential strings from the other calls. The same 1 or -1
    ''' rule as in Deleterights decides the Boolean result.
    ''' </summary>
    Public Function DeleteData(ByVal UserName As String, ByVal Srv As DBService.DBService) As Boolean
        Dim Result As Integer
        Result = Math.Abs(CInt(Srv.fbDeleteUser(m_Constring, UserName, "SERVICE_USER_ALT", "SERVICE_PASSWORD_ALT")))

        If Result = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class

''' <summary>
''' Holds one user's identity, billing permissions and per-module flags. It is marked Serializable
''' and is sent to the service as XML by ClassUserMasFn. XmlSerializer writes only its public
''' read/write properties, not the private backing fields.
''' </summary>
<Serializable()> _
Public Class ClassUserMas
    Public Property MasCode As String
    Public Property EditVoucher As Integer
    Public Property Backdays As Integer
    ''' <summary>
    ''' Dim at class level in VB declares Private fields. These back the Usr* properties below.
    ''' </summary>
    Dim mvarUsrName, mvarUsrPwd, mvarUsrMenurights As String
    Dim mvarUsrEditrights, mvarUsrBranch, mvarUsrcancelrights As String
    Dim mvarUsrCopyrights As String
    Dim mvarUsreditdata As Short
    Dim mvarUsrExists As Boolean
    Dim mvarResstrictPerformaBilling As Boolean
    ''' <summary>
    ''' Free-form detail string. ADD_LEDLOCK sends it to the service alongside UsrName.
    ''' </summary>
    Public Property Xdet As String
    Private m_Edit As Boolean
    Private m_delete As Boolean
    Private m_add As Boolean
    Private m_view As Boolean
    Private m_user As String
    Private mvarmenuitems As String
    Private mvarMenuexits As Boolean
    Private MvarUsrtyp As Integer
    Private mvarMenutyp As String
    Private mvarCashbill, mvarCreditbill, mvarCardbill, mvarInsubill, mvarBranchbill, mvarPerbill As Boolean
    Private mvaredEditrate As Integer
    Private mvarMaxdis As Double
    Private mvarRepcode As String
    Private mvarVoidbill, mvarBillsearch, mvarPuapp As Boolean
    Private mvarShowCostofsale As Integer
    Public Property ShowCost As Integer
        Get
            Return mvarShowCostofsale
        End Get
        Set(ByVal value As Integer)
            mvarShowCostofsale = value
        End Set
    End Property
    Public Property PuApp As Boolean
        Get
            Return mvarPuapp
        End Get
        Set(ByVal value As Boolean)
            mvarPuapp = value
        End Set
    End Property
    Public Property Billsearch As Boolean
        Get
            Return mvarBillsearch
        End Get
        Set(ByVal value As Boolean)
            mvarBillsearch = value
        End Set
    End Property
    Public Property Voidbill As Boolean
        Get
            Return mvarVoidbill
        End Get
        Set(ByVal value As Boolean)
            mvarVoidbill = value
        End Set
    End Property
    Public Property Repcode As String
        Get
            Return mvarRepcode
        End Get
        Set(ByVal value As String)
            mvarRepcode = value
        End Set
    End Property
    Public Property Maxdis As Double
        Get
            Return mvarMaxdis
        End Get
        Set(ByVal value As Double)
            mvarMaxdis = value
        End Set
    End Property
    Public Property Editrate As Integer
        Get
            Return mvaredEditrate
        End Get
        Set(ByVal value As Integer)
            mvaredEditrate = value
        End Set
    End Property
    Public Property Perbill As Boolean
        Get
            Return mvarPerbill
        End Get
        Set(ByVal value As Boolean)
            mvarPerbill = value
        End Set
    End Property
    Public Property Branchbill As Boolean
        Get
            Return mvarBranchbill
        End Get
        Set(ByVal value As Boolean)
            mvarBranchbill = value
        End Set
    End Property
    Public Property Insubill As Boolean
        Get
            Return mvarInsubill
        End Get
        Set(ByVal value As Boolean)
            mvarInsubill = value
        End Set
    End Property
    Public Property CardBill As Boolean
        Get
            Return mvarCardbill
        End Get
        Set(ByVal value As Boolean)
            mvarCardbill = value
        End Set
    End Property
    Public Property Creditbill As Boolean
        Get
            Return mvarCreditbill
        End Get
        Set(ByVal value As Boolean)
            mvarCreditbill = value
        End Set
    End Property
    Public Property Cashbill As Boolean
        Get
            Return mvarCashbill
        End Get
        Set(ByVal value As Boolean)
            mvarCashbill = value
        End Set
    End Property
    Public Property Menutyp As String
        Get
            Return mvarMenutyp
        End Get
        Set(ByVal value As String)
            mvarMenutyp = value

        End Set
    End Property
    ''' <summary>
    ''' Only the casing differs from the UsrTyp name used on ClassUser. In ClassUserMasFn.GetUser it
    ''' is filled from the usr_typ column.
    ''' </summary>
    Public Property usrTyp As Integer
        Get
            Return MvarUsrtyp
        End Get
        Set(ByVal value As Integer)
            MvarUsrtyp = value
        End Set
    End Property
    ''' <summary>
    ''' Set True by LoadPrivileges when the privilege service returns at least one row for the
    ''' module, and False otherwise.
    ''' </summary>
    Public Property Menuexist As Boolean
        Get
            Return mvarMenuexits
        End Get
        Set(ByVal value As Boolean)
            mvarMenuexits = value
        End Set
    End Property
    Public Property Menuitem As String
        Get
            Return mvarmenuitems
        End Get
        Set(value As String)
            mvarmenuitems = value
        End Set
    End Property
    Public Property Add As Boolean
        Get
            Return m_add
        End Get
        Set(value As Boolean)
            m_add = value
        End Set
    End Property
    Public Property Edit As Boolean
        Get
            Return m_Edit
        End Get
        Set(value As Boolean)
            m_Edit = value
        End Set
    End Property
    Public Property delete As Boolean
        Get
            Return m_delete
        End Get
        Set(value As Boolean)
            m_delete = value
        End Set
    End Property
    Public Property View As Boolean
        Get
            Return m_view
        End Get
        Set(value As Boolean)
            m_view = value
        End Set
    End Property
    Public Property ResstrictPerformaBilling() As Boolean
        Get
            Return mvarResstrictPerformaBilling
        End Get
        Set(ByVal value As Boolean)
            mvarResstrictPerformaBilling = value
        End Set
    End Property
    ''' <summary>
    ''' Set by each lookup in ClassUserMasFn. It is the flag callers check after GetUser or
    ''' GetMasUser to know whether the user was found and accepted.
    ''' </summary>
    Public Property UsrExists() As Boolean
        Get
            Return mvarUsrExists
        End Get
        Set(ByVal value As Boolean)
            mvarUsrExists = value
        End Set
    End Property
    Public Property Usreditdata() As Short
        Get
            Return mvarUsreditdata
        End Get
        Set(ByVal value As Short)
            mvarUsreditdata = value
        End Set
    End Property
    Public Property UsrCopyrights() As String
        Get
            Return mvarUsrCopyrights
        End Get
        Set(ByVal value As String)
            mvarUsrCopyrights = value
        End Set
    End Property
    Public Property Usrcancelrights() As String
        Get
            Return mvarUsrcancelrights
        End Get
        Set(ByVal value As String)
            mvarUsrcancelrights = value
        End Set
    End Property
    Public Property UsrBranch() As String
        Get
            Return mvarUsrBranch
        End Get
        Set(ByVal value As String)
            mvarUsrBranch = value
        End Set
    End Property
    Public Property UsrEditrights() As String
        Get
            Return mvarUsrEditrights
        End Get
        Set(ByVal value As String)
            mvarUsrEditrights = value
        End Set
    End Property
    Public Property UsrMenurights() As String
        Get
            Return mvarUsrMenurights
        End Get
        Set(ByVal value As String)
            mvarUsrMenurights = value
        End Set
    End Property
    ''' <summary>
    ''' GetUser stores the value here after passing the stored column through CryptDe.
    ''' </summary>
    Public Property UsrPwd() As String
        Get
            Return mvarUsrPwd
        End Get
        Set(ByVal value As String)
            mvarUsrPwd = value
        End Set
    End Property
    Public Property UsrName() As String
        Get
            Return mvarUsrName
        End Get
        Set(ByVal value As String)
            mvarUsrName = value
        End Set
    End Property
End Class
''' <summary>
''' Service wrapper for ClassUserMas. Writes serialize the object to XML; reads fill a ClassUserMas
''' or hand back a DataTable.
''' </summary>
Public Class ClassUserMasFn

    Private Srv As New DBService.DBService
    ''' <summary>
    ''' A second proxy, used only by GetMasUser in this class, so its Url is set separately from
    ''' Srv.
    ''' </summary>
    Private WSrv As New DBService.DBService
    Private privileges(10) As String

    ''' <summary>
    ''' Serializes the object to XML and sends it to fbAddUser. Any failure is reported only as a
    ''' message box.
    ''' </summary>
    Public Sub Insertdata(ByVal UserDataObj As ClassUserMas)

        Dim serializer As New XmlSerializer(GetType(ClassUserMas))
        Dim writer As New StringWriter()
        serializer.Serialize(writer, UserDataObj)
        writer.Close()
        Srv.Url = m_URL
        Dim Result As Boolean
        Result = Srv.fbAddUser(writer.ToString(), m_Constring)

        If Result = False Then
            MessageBox.Show("not added")
            Return

        End If

    End Sub
    ''' <summary>
    ''' Sends the entire serialized object to fbUPDPWDNEW. The caller should have UsrName and UsrPwd
    ''' filled before calling.
    ''' </summary>
    Public Sub ChangePassword(ByVal UserDataObj As ClassUserMas)

        Dim serializer As New XmlSerializer(GetType(ClassUserMas))
        Dim writer As New StringWriter()
        serializer.Serialize(writer, UserDataObj)
        writer.Close()
        Srv.Url = m_URL
        Dim Result As Boolean
        Result = Srv.fbUPDPWDNEW(writer.ToString(), m_Constring)

        If Result = False Then
            MessageBox.Show("not updated")
            Return

        End If

    End Sub
    ''' <summary>
    ''' Sends the serialized object to fbAddUserrightsnew. Whatever rights fields are set on the
    ''' object at call time are what the service receives.
    ''' </summary>
    Public Sub Insertrights(ByVal UserDataObj As ClassUserMas)

        Dim serializer As New XmlSerializer(GetType(ClassUserMas))
        Dim writer As New StringWriter()
        serializer.Serialize(writer, UserDataObj)
        writer.Close()
        Srv.Url = m_URL
        Dim Result As Boolean
        Result = Srv.fbAddUserrightsnew(writer.ToString(), m_Constring)

        If Result = False Then
            MessageBox.Show("not added")
            Return

        End If

    End Sub
    ''' <summary>
    ''' Uses the WSrv field, setting its Url, rather than the Srv argument. The acceptance rule
    ''' matches ClassUserFn.GetMasUser: MasCode is copied first, and UsrExists is True only when OK
    ''' trims to "Y".
    ''' </summary>
    Public Sub GetMasUser(ByRef UserName As String, ByVal Pwd As String, ByRef Userdata As ClassUserMas, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            WSrv.Url = m_URL
            ds = WSrv.fvGetMasUser(m_UConstring, UserName, Pwd)
            If ds.Tables(0).Rows.Count > 0 Then
                Userdata.MasCode = rnull(ds.Tables(0).Rows(0).Item("mu_cod"))
                If Not (Trim(RnullS(ds.Tables(0).Rows(0).Item("OK"))) = "Y") Then
                    Userdata.UsrExists = False

                Else
                    Userdata.UsrExists = True
                End If
            Else
                Userdata.UsrExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' The service receives UsrName and Xdet as plain arguments. The XML produced below is not
    ''' passed to fbADD_LEDLOCK.
    ''' </summary>
    Public Sub ADD_LEDLOCK(ByVal ComSupDataObj As ClassUserMas)

        Dim serializer As New XmlSerializer(GetType(ClassUserMas))
        Dim writer As New StringWriter()
        Dim Bikds As New DataSet
        Dim Dtds As New DataSet
        Dim S, Sup As String
        S = ""
        Sup = ""
        serializer.Serialize(writer, ComSupDataObj)
        writer.Close()
        Srv.Url = m_URL
        Dim Result As Boolean
        Result = Srv.fbADD_LEDLOCK(m_Constring, ComSupDataObj.UsrName, ComSupDataObj.Xdet, "SERVICE_USER", "SERVICE_PASSWORD")

        If Result = False Then
            MessageBox.Show("not added")
            Return
        Else

        End If
    End Sub

    ''' <summary>
    ''' Like GetMacid, the table is taken from the DataSet passed as an argument to fvGetLEDLOCK. On
    ''' an exception the caller's ByRef table is left as it was.
    ''' </summary>
    Public Sub GetLedLock(ByRef Cucod As String, ByVal Cusdata As ClassUserMas, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Dim Das As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetLEDLOCK(m_Constring, Cucod, Das, "SERVICE_USER", "SERVICE_PASSWORD")
            Dt = Das.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Loads the first matching row into Userdata and records the row's dt value in the shared
    ''' m_logedinDate. If no row comes back, UsrExists is False.
    ''' </summary>
    Public Sub GetUser(ByRef UserName As String, ByVal Userdata As ClassUserMas)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetUsernew(m_Constring, UserName)
            If ds.Tables(0).Rows.Count > 0 Then
                Userdata.UsrName = Trim(RnullS(ds.Tables(0).Rows(0).Item("usr_sUsername")))
                Userdata.UsrBranch = Trim(RnullS(ds.Tables(0).Rows(0).Item("usr_sBrCode")))
                ' The stored password goes through CryptDe before it is kept on the object, so
                ' UsrPwd holds the result of that call, not the raw column.
                Userdata.UsrPwd = CryptDe(Trim(RnullS(ds.Tables(0).Rows(0).Item("usr_sPassword"))))
                Userdata.usrTyp = rnull(ds.Tables(0).Rows(0).Item("usr_typ"))
                Userdata.Editrate = rnull(ds.Tables(0).Rows(0).Item("usr_EditRATE"))
                Userdata.EditVoucher = rnull(ds.Tables(0).Rows(0).Item("usr_Editvoucher"))
                ' A failure reading usr_showcost, such as the column being absent from the result,
                ' is swallowed. ShowCost then keeps its previous value and loading continues.
                Try
                    Userdata.ShowCost = rnull(ds.Tables(0).Rows(0).Item("usr_showcost"))
                Catch ex As Exception
                End Try

                ' UsrExists is set True before dt and usr_backdays are read. If either of those
                ' reads throws, the outer Catch resets it to False, though the fields already
                ' copied stay filled.
                Userdata.UsrExists = True
                m_logedinDate = ds.Tables(0).Rows(0).Item("dt")
                Userdata.Backdays = rnull(ds.Tables(0).Rows(0).Item("usr_backdays"))
            Else
                Userdata.UsrExists = False
            End If
        Catch ex As Exception
            Userdata.UsrExists = False
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only for a service result of 1 or -1 after CInt and Math.Abs. Zero or any other
    ''' value gives False.
    ''' </summary>
    Public Function DeleteData(ByVal UserName As String) As Boolean
        Dim Result As Integer
        Srv.Url = m_URL
        Result = Math.Abs(CInt(Srv.fbDeleteUsernew(m_Constring, UserName)))

        If Result = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same privilege lookup and flag rules as ClassUserFn.LoadPrivileges, applied to a
    ''' ClassUserMas. A blank module name returns without changing Userdata, and no rows clears all
    ''' four flags and Menuexist.
    ''' </summary>
    Public Sub LoadPrivileges(ByVal UsrName As String, ByVal ModuleName As String, ByVal Type As String, ByRef Userdata As ClassUserMas)
        Dim ds As New DataSet

        If Len(Trim(ModuleName)) = 0 Then
            Return
        Else
            ModuleName = Replace(ModuleName, "&", "")
            Srv.Url = m_URL

            ds = Srv.fvGetUserPrevilage(m_Constring, UsrName, ModuleName, Type)
            If ds.Tables(0).Rows.Count > 0 Then
                Userdata.Menuitem = Trim(RnullS(ds.Tables(0).Rows(0).Item("ur_val")))
                Userdata.Menuexist = True
                Userdata.Add = IIf(rnull(ds.Tables(0).Rows(0).Item("ur_ADD")) = 1, True, False)
                Userdata.Edit = IIf(rnull(ds.Tables(0).Rows(0).Item("ur_EDIT")) = 1, True, False)
                Userdata.delete = IIf(rnull(ds.Tables(0).Rows(0).Item("ur_DELETE")) = 1, True, False)
                Userdata.View = IIf(rnull(ds.Tables(0).Rows(0).Item("ur_DISP")) = 1, True, False)
            Else
                Userdata.Menuexist = False
                Userdata.Add = False
                Userdata.Edit = False
                Userdata.delete = False
                Userdata.View = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns every privilege row for the user through the ByRef table. There is no Try here, so
    ''' service or table errors propagate to the caller instead of showing a message box.
    ''' </summary>
    Public Sub LoadPrivilegesALL(ByVal UsrName As String, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvGetUserPrevilageALL(m_Constring, UsrName)
        Dt = ds.Tables(0)
    End Sub
End Class
''' <summary>
''' Holds a status string and a data string as separate properties.
''' </summary>
Public Class EinvoiceResultModel
    Public Property Status As String

    Public Property Data As String
End Class

Public Class EInvoiceResultDataModel
    Public Property Data As String
End Class

''' <summary>
''' Holds a list of ErrorList entries in ErrorDetails.
''' </summary>
Public Class EInvoiceErrorResultModel
    Public Property ErrorDetails As List(Of ErrorList)
End Class
End Namespace
