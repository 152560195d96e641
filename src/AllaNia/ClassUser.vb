Imports allaNia.DBService.DBService
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Namespace allaNia
''' <summary>
''' Holds one user's login values, rights strings and menu flags, with no methods of its own, so
''' every rule on these values lives in the code that fills and reads it. All members are public
''' read/write properties, so an XmlSerializer would write each of them.
''' </summary>
<Serializable()>
Public Class ClassUser
    Private mvarUsrName As String
    Private mvarUsrPwd As String
    Private mvarUsrMenurights As String
    Private mvarUsrEditrights As String

    Private mvarUsrBranch As String
    Private mvarUsrcancelrights As String
    Private mvarUsrCopyrights As String
    ''' <summary>
    ''' Int16, the same type as ClassSV.editdata.
    ''' </summary>
    Private mvarUsreditdata As Int16
    ''' <summary>
    ''' Kept apart from mvarUserrightsexists, so a user can be marked as existing while rights are
    ''' marked missing, or the reverse.
    ''' </summary>
    Private mvarUsrExists As Boolean
    ''' <summary>
    ''' Auto-implemented properties such as this one keep their own hidden backing field; the mvar
    ''' fields placed between them belong only to the expanded properties below.
    ''' </summary>
    Public Property Macdet() As String

    Public Property MenuItem() As String
    Private mvarMasUser As String
    Private mvarMasPwd As String
    ''' <summary>
    ''' Until set, the Boolean flags here read False and the Int32 properties read 0, so a fresh
    ''' instance has every flag off.
    ''' </summary>
    Public Property Menuexist() As Boolean
    Public Property Add() As Boolean
    Public Property Edit() As Boolean
    Public Property Delete() As Boolean
    Public Property View() As Boolean
    Private mvarMasCode As Int32
    Private mvarUsrTyp As Int32
    Private mvarUserrightsexists As Boolean

    ''' <summary>
    ''' Typed Int32 rather than Boolean; the class puts no bound on the values stored here or in
    ''' ShowCost.
    ''' </summary>
    Public Property EditVoucher() As Int32
    Public Property ShowCost() As Int32

    Public Property UsrRightsexists() As Boolean
        Get
            UsrRightsexists = mvarUserrightsexists
        End Get
        Set(value As Boolean)
            mvarUserrightsexists = value
        End Set
    End Property
    Public Property UsrTyp() As Int32
        Get
            UsrTyp = mvarUsrTyp
        End Get
        Set(value As Int32)
            mvarUsrTyp = value
        End Set
    End Property

    Public Property MasCode() As Int32
        Get
            MasCode = mvarMasCode
        End Get
        Set(value As Int32)
            mvarMasCode = value
        End Set
    End Property

    Public Property MasPwd() As String
        Get
            MasPwd = mvarMasPwd
        End Get
        Set(value As String)
            mvarMasPwd = value
        End Set
    End Property
    Public Property Masuser() As String
        Get
            Masuser = mvarMasUser
        End Get
        Set(value As String)
            mvarMasUser = value
        End Set
    End Property


    ''' <summary>
    ''' Like ClassSV.VouExists, this flag has no logic of its own and reads whatever its setter last
    ''' stored.
    ''' </summary>
    Public Property UsrExists() As Boolean
        Get
            UsrExists = mvarUsrExists
        End Get
        Set(value As Boolean)
            mvarUsrExists = value
        End Set
    End Property


    Public Property Usreditdata() As Int16
        Get
            Usreditdata = mvarUsreditdata
        End Get
        Set(value As Int16)
            mvarUsreditdata = value
        End Set
    End Property

    Public Property UsrCopyrights() As String
        Get
            UsrCopyrights = mvarUsrCopyrights
        End Get
        Set(value As String)
            mvarUsrCopyrights = value
        End Set
    End Property

    Public Property Usrcancelrights() As String
        Get
            Usrcancelrights = mvarUsrcancelrights
        End Get
        Set(value As String)
            mvarUsrcancelrights = value
        End Set
    End Property

    Public Property UsrBranch() As String
        Get
            UsrBranch = mvarUsrBranch
        End Get
        Set(value As String)
            mvarUsrBranch = value
        End Set
    End Property

    Public Property UsrEditrights() As String
        Get
            UsrEditrights = mvarUsrEditrights
        End Get
        Set(value As String)
            mvarUsrEditrights = value
        End Set
    End Property

    Public Property UsrMenurights() As String
        Get
            UsrMenurights = mvarUsrMenurights
        End Get
        Set(value As String)
            mvarUsrMenurights = value
        End Set
    End Property
    Public Property UsrPwd() As String
        Get
            UsrPwd = mvarUsrPwd
        End Get
        Set(value As String)
            mvarUsrPwd = value
        End Set
    End Property

    Public Property UsrName() As String
        Get
            UsrName = mvarUsrName
        End Get
        Set(value As String)
            mvarUsrName = value
        End Set
    End Property
End Class

End Namespace
