' Holds one product record as a serializable bag of values. Every property either wraps a private
' field with a plain Get/Set pair or is auto-implemented, and no member validates, converts or
' computes anything. Callers fill the object by setting properties and read the same values back;
' the only state is the fields themselves, so the order of property calls never matters. Several
' properties are named unlike the field they wrap (CEDIT reads PD_EDIT, CPM_GRCODE reads
' PM_GRCOD), so follow the Get body, not the name, when tracing a value.
Imports allaNia.DBService

Namespace allaNia

''' <summary>
''' With Serializable, a formatter that honours this attribute writes every instance field. That
''' includes Srv and the hidden backing fields of the auto-implemented properties. None is marked
''' NonSerialized, so each field's type must itself be serializable for that to succeed.
''' </summary>
<Serializable()> _
Public Class ClassProduct

    ''' <summary>
    ''' Class-level Dim means Private. The field initializer runs on every New before the
    ''' constructor body, so each ClassProduct builds its own DBService.DBService, and creating many
    ''' products creates as many of these objects.
    ''' </summary>
    Dim Srv As New DBService.DBService
    ''' <summary>
    ''' The PD_ fields are kept apart from the PM_ ones. PD_NM, PD_COD, PD_exist and PD_EDIT each
    ''' have their own property (CPD_NM, CPD_COD, CPD_EXIST, CEDIT) and never share storage with
    ''' PM_NM, PM_COD, PM_exist or PM_EDIT.
    ''' </summary>
    Private PD_NM As String
    Private PD_exist As Boolean
    Private PD_COD As String
    Private PD_EDIT As Integer
    ''' <summary>
    ''' Both Boolean flags start False and change only when a caller sets CPM_EXIST or CPD_EXIST;
    ''' nothing in the class sets them from data.
    ''' </summary>
    Private PM_exist As Boolean
    Private PM_COD As String
    Private PM_NM As String
    ''' <summary>
    ''' Double fields start at 0, so through CPM_SRT an unset value cannot be told apart from a
    ''' stored zero.
    ''' </summary>
    Private PM_SRT As Double
    Private PM_CC As String

    ''' <summary>
    ''' These are the backing fields for the explicitly written Get/Set properties below. VB
    ''' identifiers are case-insensitive, so MVARPmgrid still pairs with Pmgrid; only spelling
    ''' differences, such as mvarSaccod behind Saaccod, matter when matching them.
    ''' </summary>
    Private mvarCess As Double
    Private mvarCess2 As Double
    Private mvarSaccod As String
    Private mvarPuaccod As String
    Private mvarSraccod As String
    Private mvarPraccod As String
    Private MVARPmgrid As Double
    Private mvarPmCmid As Double
    Private mvarPmSgid As Double


    ''' <summary>
    ''' A Property with no access modifier inside a class is Public. These auto-implemented
    ''' properties get compiler-generated backing fields named with a leading underscore (for
    ''' example _CPM_SPLRATE), which a serializer writes alongside the explicit fields. Numeric ones
    ''' start at 0 and strings at Nothing.
    ''' </summary>
    Property CPM_SPLRATE() As Double
    Property Cpm_Country() As String

    Property Inactive() As Integer
    Property Xdet() As String
    Property CPM_IGSTSAC() As String
    Property CPM_IGSTPUAC() As String
    Property CPM_IGSTSRAC() As String
    Property CPM_IGSTPRAC() As String
    Property Conprice() As Double
    ''' <summary>
    ''' pm_subcat and pm_subcatid are independent auto-implemented properties; nothing keeps the
    ''' String and the Double consistent with each other.
    ''' </summary>
    Property pm_subcat() As String
    Property pm_subcatid() As Double
    Property Prosub() As String
    Property LLNM() As String
    ''' <summary>
    ''' These explicit Get/Set pairs behave exactly like auto-implemented properties: the setter
    ''' stores the value as given and the getter returns it, with no range check. The parameter is
    ''' declared value and used as Value, which is the same name because VB ignores case.
    ''' </summary>
    Public Property PmSgid() As Double
        Get
            Return mvarPmSgid
        End Get
        Set(ByVal value As Double)
            mvarPmSgid = Value
        End Set
    End Property
    Public Property PmCmid() As Double
        Get
            Return mvarPmCmid
        End Get
        Set(ByVal value As Double)
            mvarPmCmid = Value
        End Set
    End Property
    Public Property Pmgrid() As Double
        Get
            Return MVARPmgrid
        End Get
        Set(ByVal value As Double)
            MVARPmgrid = Value
        End Set
    End Property
    ''' <summary>
    ''' Saaccod, with two a's, is the public name for mvarSaccod; code written against a property
    ''' spelled Saccod will not compile against this class.
    ''' </summary>
    Public Property Saaccod() As String
        Get
            Return mvarSaccod
        End Get
        Set(ByVal value As String)
            mvarSaccod = Value
        End Set
    End Property
    Public Property Sraccod() As String
        Get
            Return mvarSraccod
        End Get
        Set(ByVal value As String)
            mvarSraccod = Value
        End Set
    End Property
    Public Property Puaccod() As String
        Get
            Return mvarPuaccod
        End Get
        Set(ByVal value As String)
            mvarPuaccod = Value
        End Set
    End Property
    Public Property Praccod() As String
        Get
            Return mvarPraccod
        End Get
        Set(ByVal value As String)
            mvarPraccod = Value
        End Set
    End Property

    ''' <summary>
    ''' Cess2 and Cess are independent; setting one leaves the other unchanged, and no sum or ratio
    ''' between them is kept here.
    ''' </summary>
    Public Property Cess2() As Double
        Get
            Return mvarCess2
        End Get
        Set(ByVal value As Double)
            mvarCess2 = Value
        End Set
    End Property
    Public Property Cess() As Double
        Get
            Return mvarCess
        End Get
        Set(ByVal value As Double)
            mvarCess = Value
        End Set
    End Property

    ''' <summary>
    ''' Dim at class level makes these Private fields. Until a caller sets the matching CPM_
    ''' property, Date fields hold Date.MinValue, Char holds ChrW(0), Short, Integer and Double hold
    ''' 0, and String holds Nothing.
    ''' </summary>
    Dim PM_UN As Double
    Dim PM_UNP As String
    Dim PM_LRD As Date
    Dim PM_LID As Date
    Dim PM_STL As Double
    Dim PM_PRT As Double
    Dim PM_SCH As String
    Dim PM_RCK As String
    Dim PM_MAXL As Double
    Dim PM_IG As String
    Dim PM_MRP As Double
    Dim PM_P1 As String
    Dim PM_Q1 As Double
    Dim PM_P2 As String
    Dim PM_Q2 As Double
    Dim PM_LBN As String
    Dim PM_LEXP As String
    Dim PM_LMAR As Double
    Dim PM_FQ As Integer
    Dim PM_LSRT As Double
    Dim PM_active As Char
    Dim PM_SUP As String
    Dim PM_BARCODE As String
    Dim PM_CAT As String
    ''' <summary>
    ''' Short fields hold -32768 to 32767. Assigning a wider value through the Short-typed
    ''' properties needs a conversion at the caller, which throws OverflowException outside that
    ''' range.
    ''' </summary>
    Dim PM_NOBCODE As Short
    Dim PM_MINL As Double
    Dim PM_LSRTYN As Short
    Dim PM_incl As Short
    Dim PM_INSSTATUS As Short
    Dim PM_RETURNABLEGOODS As Short
    Dim PM_EDIT As Integer
    Dim PM_LPRT As Double
    Dim PM_LRQ As Double
    Dim PM_NRT As Double
    Dim PM_UPDT As Date
    Dim PM_R1 As Double
    Dim PM_R2 As Double
    Dim PM_LBNO As String
    ''' <summary>
    ''' PM_ID is a Double, so integer ids above 2^53 are no longer stored exactly.
    ''' </summary>
    Dim PM_ID As Double
    Dim PM_GRCOD As String
    Dim PM_DDCODE As String
    Dim PM_EXPDAYS As Double
    Dim PM_STORAGECONDITION As String
    Dim PM_DISPCATEGORY As String
    Dim PM_WEIGHT As Double

    ''' <summary>
    ''' Pm_Tfrl (ending in l) and Pm_tfrq (ending in q) are two separate fields, exposed by Cpm_Tfrl
    ''' and Cpm_Tfrq respectively.
    ''' </summary>
    Dim Pm_Inv As Integer
    Dim Pm_Oqty As Double
    Dim Pm_Tfrl As Double
    ''' <summary>
    ''' Cpm_Tfrq appears before its backing field Pm_tfrq is declared. VB resolves class members
    ''' regardless of declaration order, so this compiles and behaves like the other wrappers.
    ''' </summary>
    Property Cpm_Tfrq() As Double
        Get
            Return Pm_tfrq
        End Get
        Set(ByVal Value As Double)
            Pm_tfrq = Value
        End Set
    End Property
    Dim Pm_tfrq As Double
    Dim Pm_Ptax As Double
    Dim Pm_Tps As Double
    Dim Pm_Rm As Double
    Dim PM_DEPT As String
    Dim Pm_Pac As String
    Dim Pm_Qtyprompt As Integer
    Dim Pm_Wrt As Double
    Dim Pm_Crt As Double
    Dim Pm_Hsn As String


    ''' <summary>
    ''' From here each CPM_ or Cpm_ property passes straight through to the field with the same
    ''' suffix. Reading right after writing returns the same value: setting Cpm_Crt to 12.5 makes
    ''' Cpm_Crt return 12.5.
    ''' </summary>
    Public Property Cpm_Hsn() As String
        Get
            Return Pm_Hsn
        End Get
        Set(ByVal Value As String)
            Pm_Hsn = Value
        End Set
    End Property

    Public Property Cpm_Crt() As Double
        Get
            Return Pm_Crt
        End Get
        Set(ByVal Value As Double)
            Pm_Crt = Value
        End Set
    End Property
    Public Property Cpm_Wrt() As Double
        Get
            Return Pm_Wrt
        End Get
        Set(ByVal Value As Double)
            Pm_Wrt = Value
        End Set
    End Property

    Public Property Cpm_qtyprompt() As Integer
        Get
            Return Pm_Qtyprompt
        End Get
        Set(ByVal Value As Integer)
            Pm_Qtyprompt = Value
        End Set
    End Property
    Public Property Cpm_Pac() As String
        Get
            Return Pm_Pac
        End Get
        Set(ByVal Value As String)
            Pm_Pac = Value
        End Set
    End Property
    Public Property Cpm_Dept() As String
        Get
            Return PM_DEPT
        End Get
        Set(ByVal Value As String)
            PM_DEPT = Value
        End Set
    End Property

    Public Property Cpm_Rm() As Double
        Get
            Return Pm_Rm
        End Get
        Set(ByVal Value As Double)
            Pm_Rm = Value
        End Set
    End Property
    Public Property Cpm_Tps() As Double
        Get
            Return Pm_Tps
        End Get
        Set(ByVal Value As Double)
            Pm_Tps = Value
        End Set
    End Property

    Public Property Cpm_Ptax() As Double
        Get
            Return Pm_Ptax
        End Get
        Set(ByVal Value As Double)
            Pm_Ptax = Value
        End Set
    End Property

    Public Property Cpm_Tfrl() As Double
        Get
            Return Pm_Tfrl
        End Get
        Set(ByVal Value As Double)
            Pm_Tfrl = Value
        End Set
    End Property

    Public Property Cpm_Oqty() As Double
        Get
            Return Pm_Oqty
        End Get
        Set(ByVal Value As Double)
            Pm_Oqty = Value
        End Set
    End Property

    ''' <summary>
    ''' CPm_Inv is an Integer while most quantities here are Double. Under Option Strict Off,
    ''' assigning 2.5 to it rounds to even, storing 2.
    ''' </summary>
    Public Property CPm_Inv() As Integer
        Get
            Return Pm_Inv
        End Get
        Set(ByVal Value As Integer)
            Pm_Inv = Value
        End Set
    End Property
   
    Public Property CPM_WEIGHT() As Double
        Get
            Return PM_WEIGHT
        End Get
        Set(ByVal Value As Double)
            PM_WEIGHT = Value
        End Set
    End Property

    Public Property CPM_DISPCATEGORY() As String
        Get
            Return PM_DISPCATEGORY
        End Get
        Set(ByVal Value As String)
            PM_DISPCATEGORY = Value
        End Set
    End Property

    Public Property CPM_STORAGECONDITION() As String
        Get
            Return PM_STORAGECONDITION
        End Get
        Set(ByVal Value As String)
            PM_STORAGECONDITION = Value
        End Set
    End Property

    Public Property CPM_EXPDAYS() As Double
        Get
            Return PM_EXPDAYS
        End Get
        Set(ByVal Value As Double)
            PM_EXPDAYS = Value
        End Set
    End Property


    Public Property CPM_DDCODE() As String
        Get
            Return PM_DDCODE
        End Get
        Set(ByVal Value As String)
            PM_DDCODE = Value
        End Set
    End Property
    ''' <summary>
    ''' CPM_GRCODE wraps PM_GRCOD, which has no trailing E; search for that spelling when tracing
    ''' this value.
    ''' </summary>
    Public Property CPM_GRCODE() As String
        Get
            Return PM_GRCOD
        End Get
        Set(ByVal Value As String)
            PM_GRCOD = Value
        End Set
    End Property

    ''' <summary>
    ''' CPM_ID passes the Double through unchanged, so a caller assigning 7.5 gets 7.5 back; no
    ''' rounding to a whole number happens here.
    ''' </summary>
    Public Property CPM_ID() As Double
        Get
            Return PM_ID
        End Get
        Set(ByVal Value As Double)
            PM_ID = Value
        End Set
    End Property


    Public Property CPM_LBNO() As String
        Get
            Return PM_LBNO
        End Get
        Set(ByVal Value As String)
            PM_LBNO = Value
        End Set
    End Property

    Public Property CPM_R2() As Double
        Get
            Return PM_R2
        End Get
        Set(ByVal Value As Double)
            PM_R2 = Value
        End Set
    End Property

    Public Property CPM_R1() As Double
        Get
            Return PM_R1
        End Get
        Set(ByVal Value As Double)
            PM_R1 = Value
        End Set
    End Property


    ''' <summary>
    ''' CPM_UPDT returns Date.MinValue until set, so through this property an unset value cannot be
    ''' told apart from that minimum.
    ''' </summary>
    Public Property CPM_UPDT() As Date
        Get
            Return PM_UPDT
        End Get
        Set(ByVal Value As Date)
            PM_UPDT = Value
        End Set
    End Property

    Public Property CPM_NRT() As Double
        Get
            Return PM_NRT
        End Get
        Set(ByVal Value As Double)
            PM_NRT = Value
        End Set
    End Property

    Public Property CPM_LRQ() As Double
        Get
            Return PM_LRQ
        End Get
        Set(ByVal Value As Double)
            PM_LRQ = Value
        End Set
    End Property


    Public Property CPM_LPRT() As Double
        Get
            Return PM_LPRT
        End Get
        Set(ByVal Value As Double)
            PM_LPRT = Value
        End Set
    End Property


    ''' <summary>
    ''' CPM_RETURNABLEGOODS and CPM_INSSTATUS are Short, not Boolean. Under Option Strict Off,
    ''' assigning True stores -1, so a check for 1 would not match it.
    ''' </summary>
    Public Property CPM_RETURNABLEGOODS() As Short
        Get
            Return PM_RETURNABLEGOODS
        End Get
        Set(ByVal Value As Short)
            PM_RETURNABLEGOODS = Value
        End Set
    End Property

    Public Property CPM_INSSTATUS() As Short
        Get
            Return PM_INSSTATUS
        End Get
        Set(ByVal Value As Short)
            PM_INSSTATUS = Value
        End Set
    End Property
    Public Property CPM_CAT() As String
        Get
            Return PM_CAT
        End Get
        Set(ByVal Value As String)
            PM_CAT = Value
        End Set
    End Property

    ''' <summary>
    ''' CPM_ACTIVE is a single Char, not a String or Boolean. Its default is ChrW(0), not a space or
    ''' a letter.
    ''' </summary>
    Public Property CPM_ACTIVE() As Char
        Get
            Return PM_active
        End Get
        Set(ByVal Value As Char)
            PM_active = Value
        End Set
    End Property

    Public Property CPM_FQ() As Integer
        Get
            Return PM_FQ
        End Get
        Set(ByVal Value As Integer)
            PM_FQ = Value
        End Set
    End Property

    ''' <summary>
    ''' CPM_EDIT and CEDIT are two different Integer values. CPM_EDIT stores PM_EDIT while CEDIT
    ''' stores PD_EDIT, so setting one does not affect the other.
    ''' </summary>
    Public Property CPM_EDIT() As Integer
        Get
            Return PM_EDIT
        End Get
        Set(ByVal Value As Integer)
            PM_EDIT = Value
        End Set
    End Property


    Public Property CPM_IG() As String
        Get
            Return PM_IG
        End Get
        Set(ByVal Value As String)
            PM_IG = Value
        End Set
    End Property


    Public Property CPM_INCL() As Short
        Get
            Return PM_incl
        End Get
        Set(ByVal Value As Short)
            PM_incl = Value
        End Set
    End Property

    Public Property CPM_LBN() As String
        Get
            Return PM_LBN
        End Get
        Set(ByVal Value As String)
            PM_LBN = Value
        End Set
    End Property

    Public Property CPM_SUP() As String
        Get
            Return PM_SUP
        End Get
        Set(ByVal Value As String)
            PM_SUP = Value
        End Set
    End Property

    Public Property CPM_LEXP() As String
        Get
            Return PM_LEXP
        End Get
        Set(ByVal Value As String)
            PM_LEXP = Value
        End Set
    End Property

    Public Property CPM_P1() As String
        Get
            Return PM_P1
        End Get
        Set(ByVal Value As String)
            PM_P1 = Value
        End Set
    End Property

    Public Property CPM_BARCODE() As String
        Get
            Return PM_BARCODE
        End Get
        Set(ByVal Value As String)
            PM_BARCODE = Value
        End Set
    End Property

    Public Property CPM_P2() As String
        Get
            Return PM_P2
        End Get
        Set(ByVal Value As String)
            PM_P2 = Value
        End Set
    End Property

    ''' <summary>
    ''' The field PM_CC behind CPM_CC is declared with the PD_/PM_ group near the top of the class
    ''' rather than with the other PM_ Dim fields.
    ''' </summary>
    Public Property CPM_CC() As String
        Get
            Return PM_CC
        End Get
        Set(ByVal Value As String)
            PM_CC = Value
        End Set
    End Property

    Public Property CPM_RCK() As String
        Get
            Return PM_RCK
        End Get
        Set(ByVal Value As String)
            PM_RCK = Value
        End Set
    End Property


    Public Property CPM_SCH() As String
        Get
            Return PM_SCH
        End Get
        Set(ByVal Value As String)
            PM_SCH = Value
        End Set
    End Property


    ''' <summary>
    ''' CPM_LID and CPM_LRD each store whatever Date they receive, with no check against each other
    ''' or against the current time.
    ''' </summary>
    Public Property CPM_LID() As Date
        Get
            Return PM_LID
        End Get
        Set(ByVal Value As Date)
            PM_LID = Value
        End Set
    End Property

    Public Property CPM_PRT() As Double
        Get
            Return PM_PRT
        End Get
        Set(ByVal Value As Double)
            PM_PRT = Value
        End Set
    End Property

    Public Property CPM_MINL() As Double
        Get
            Return PM_MINL
        End Get
        Set(ByVal Value As Double)
            PM_MINL = Value
        End Set
    End Property

    Public Property CPM_LSRT() As Double
        Get
            Return PM_LSRT
        End Get
        Set(ByVal Value As Double)
            PM_LSRT = Value
        End Set
    End Property

    Public Property CPM_LMAR() As Double
        Get
            Return PM_LMAR
        End Get
        Set(ByVal Value As Double)
            PM_LMAR = Value
        End Set
    End Property

    Public Property CPM_Q1() As Double
        Get
            Return PM_Q1
        End Get
        Set(ByVal Value As Double)
            PM_Q1 = Value
        End Set
    End Property

    Public Property CPM_Q2() As Double
        Get
            Return PM_Q2
        End Get
        Set(ByVal Value As Double)
            PM_Q2 = Value
        End Set
    End Property

    Public Property CPM_MRP() As Double
        Get
            Return PM_MRP
        End Get
        Set(ByVal Value As Double)
            PM_MRP = Value
        End Set
    End Property


    Public Property CPM_MAXL() As Double
        Get
            Return PM_MAXL
        End Get
        Set(ByVal Value As Double)
            PM_MAXL = Value
        End Set
    End Property


    Public Property CPM_NOBCODE() As Short
        Get
            Return PM_NOBCODE
        End Get
        Set(ByVal Value As Short)
            PM_NOBCODE = Value
        End Set
    End Property

    Public Property CPM_LSRTYN() As Short
        Get
            Return PM_LSRTYN
        End Get
        Set(ByVal Value As Short)
            PM_LSRTYN = Value
        End Set
    End Property

    Public Property CPM_LRD() As Date
        Get
            Return PM_LRD
        End Get
        Set(ByVal Value As Date)
            PM_LRD = Value
        End Set
    End Property

    Public Property CPM_UNP() As String
        Get
            Return PM_UNP
        End Get
        Set(ByVal Value As String)
            PM_UNP = Value
        End Set
    End Property

    Public Property CPM_UN() As Double
        Get
            Return PM_UN
        End Get
        Set(ByVal Value As Double)
            PM_UN = Value
        End Set
    End Property

    Public Property CPM_STL() As Double
        Get
            Return PM_STL
        End Get
        Set(ByVal Value As Double)
            PM_STL = Value
        End Set
    End Property


    ''' <summary>
    ''' CPM_COD and CPD_COD hold separate strings, so setting one leaves the other Nothing unless it
    ''' is set too.
    ''' </summary>
    Public Property CPM_COD() As String
        Get
            Return PM_COD
        End Get
        Set(ByVal Value As String)
            PM_COD = Value
        End Set
    End Property

    ''' <summary>
    ''' CPD_NM reads PD_NM while CPM_NM below reads PM_NM; the two names are stored independently.
    ''' </summary>
    Public Property CPD_NM() As String
        Get
            Return PD_NM
        End Get
        Set(ByVal Value As String)
            PD_NM = Value
        End Set
    End Property

    Public Property CPM_NM() As String
        Get
            Return PM_NM
        End Get
        Set(ByVal Value As String)
            PM_NM = Value
        End Set
    End Property


    Public Property CPD_COD() As String
        Get
            Return PD_COD
        End Get
        Set(ByVal Value As String)
            PD_COD = Value
        End Set
    End Property

    Public Property CPD_EXIST() As Boolean
        Get
            Return PD_exist
        End Get
        Set(ByVal Value As Boolean)
            PD_exist = Value
        End Set
    End Property


    Public Property CPM_EXIST() As Boolean
        Get
            Return PM_exist
        End Get
        Set(ByVal Value As Boolean)
            PM_exist = Value
        End Set
    End Property

    ''' <summary>
    ''' CEDIT is the only property here without a CPM_ or CPD_ prefix; it wraps PD_EDIT from the
    ''' first field group.
    ''' </summary>
    Public Property CEDIT() As Integer
        Get
            Return PD_EDIT
        End Get
        Set(ByVal Value As Integer)
            PD_EDIT = Value
        End Set
    End Property

    ''' <summary>
    ''' CPM_SRT wraps PM_SRT from the first field group, declared as Private at the top of the
    ''' class.
    ''' </summary>
    Public Property CPM_SRT() As Double
        Get
            Return PM_SRT
        End Get
        Set(ByVal Value As Double)
            PM_SRT = Value
        End Set
    End Property


    ''' <summary>
    ''' The constructor body is empty. All setup is the Srv field initializer, which runs before
    ''' this body, and every other field keeps its type's default until set.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
End Namespace
