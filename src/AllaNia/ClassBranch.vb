' Carries one record's settings between other parts of the program as a serializable object with
' no behaviour of its own. Some values are auto-implemented properties and others are explicit
' properties over private fields. Both kinds store and return exactly what is assigned, with no
' validation and no defaults beyond each type's zero value. Several explicit properties are backed
' by a field whose name differs from the property's, so callers see only the property name.
Namespace allaNia
''' <summary>
''' Binary serialization writes every instance field, including the hidden backing fields of the
''' auto-properties. Renaming, removing or retyping any field therefore changes the stored form and
''' can stop previously serialized data from loading.
''' </summary>
<Serializable()> _
Public Class ClassBranch
   
    ''' <summary>
    ''' Auto-properties start at their type's default until set: 0 for numbers, Nothing for strings
    ''' and False for Boolean.
    ''' </summary>
    Public Property Session As Integer
    Public Property BRackno As String
    Public Property Bbrcod As String
    Public Property BOrdlev As Double
    Public Property BMinlev As Double
    Public Property BMaxlev As Double
    Public Property BrackExists As Boolean
    Public Property Bpmcod As String
    Public Property Store As Integer
    Public Property Bucode As Integer
    Public Property Bunm As String
    Public Property Buad2 As String
    Public Property Buad1 As String
    Public Property Buad3 As String
    Public Property BuExits As Boolean
    Public Property BrBunit As Integer
    Public Property Xdet As String
    Public Property Autoskip As Integer
    Public Property Defaulttype As Integer
    ''' <summary>
    ''' These private fields back the explicit properties further down, and each is reached only
    ''' through its property. Several are paired with a property of a different name, for example
    ''' Cbr_ins behind CBrExport.
    ''' </summary>
    Dim Cbr_CODE As String
    Dim Cbr_NAME As String
    Dim Cbr_landmark As String
    Dim Cbr_add1 As String
    Dim Cbr_add2 As String
    Dim Cbr_add3 As String
    Dim Cbr_add4 As String
    Dim Cbr_phone As String
    Dim Cbr_cash As Double
    Dim Cbr_cr As Double
    Dim Cbr_ins As Double
    Dim Cbr_per As Double
    Dim Cbr_comno As Double
    Dim Cbr_grn As Double
    Dim Cbr_dbnt As Double
    Dim Cbr_crnt As Double
    Dim Cbr_dummy As Double
    Dim Cbr_prefix As String
    Dim Cbr_prv As Double
    Dim Cbr_adjno As Double
    Dim Cbr_dl1 As String
    Dim Cbr_dl2 As String
    Dim Cbr_dl3 As String
    Dim cbr_editdata As Integer
    Dim cbr_exist As Boolean
    ''' <summary>
    ''' The mvar-prefixed fields back BrBank, BrTerms, CbrDcno, BrGstn, Billrpt and Brid. mvarTfrGrn
    ''' is exposed as CbrDcno rather than under a matching name.
    ''' </summary>
    Dim mvarBrid As Double
    Dim mvarBillrpt As String
    Dim mvarGstn As String
    Dim mvarTfrGrn As Double
    Dim mvarBrTerms As String
    Dim mvarBrBank As String
    Public Property BRCASHIER As Integer
    ''' <summary>
    ''' An unset DateTime reads as DateTime.MinValue, so callers must assign these two before
    ''' treating them as real dates.
    ''' </summary>
    Public Property RunningDate As DateTime
    Public Property ClosedDate As DateTime
    ''' <summary>
    ''' ShiftEnabled, Currentshift and Autodate are Integers rather than Booleans, and nothing in
    ''' this class limits their range.
    ''' </summary>
    Public Property ShiftEnabled As Integer
    Public Property Currentshift As Integer
    Public Property Autodate As Integer
    Public Property PrintBill As String
    Public Property BrPin As String
    Public Property BrRegno As String
    Public Property BrState As String
    Public Property BrDist As String
    Public Property BrEmail As String

    Public Property BrBank() As String
        Get
            BrBank = mvarBrBank
        End Get
        Set(ByVal Value As String)
            mvarBrBank = Value
        End Set
    End Property

    Public Property BrTerms() As String
        Get
            BrTerms = mvarBrTerms
        End Get
        Set(ByVal Value As String)
            mvarBrTerms = Value
        End Set
    End Property
    ''' <summary>
    ''' CbrDcno stores into mvarTfrGrn, so trace this value by the property name, not the field
    ''' name.
    ''' </summary>
    Public Property CbrDcno() As Double
        Get
            CbrDcno = mvarTfrGrn
        End Get
        Set(ByVal Value As Double)
            mvarTfrGrn = Value
        End Set
    End Property
    Public Property BrGstn() As String
        Get
            BrGstn = mvarGstn
        End Get
        Set(ByVal Value As String)
            mvarGstn = Value
        End Set
    End Property
    Public Property Billrpt() As String
        Get
            Billrpt = mvarBillrpt
        End Get
        Set(ByVal Value As String)
            mvarBillrpt = Value
        End Set
    End Property
    Public Property Brid() As Double
        Get
            Brid = mvarBrid
        End Get
        Set(ByVal Value As Double)
            mvarBrid = Value
        End Set
    End Property
    ''' <summary>
    ''' CbrCODE and the string properties that follow return Nothing, not an empty string, until
    ''' they are assigned.
    ''' </summary>
    Public Property CbrCODE() As String
        Get
            CbrCODE = Cbr_CODE
        End Get
        Set(ByVal value As String)
            Cbr_CODE = value
        End Set
    End Property
    Public Property Cbrprefix() As String
        Get
            Cbrprefix = Cbr_prefix
        End Get
        Set(ByVal value As String)
            Cbr_prefix = value
        End Set
    End Property
    Public Property Cbrname() As String
        Get
            Cbrname = Cbr_NAME
        End Get
        Set(ByVal value As String)
            Cbr_NAME = value
        End Set
    End Property
    Public Property Cbradd1() As String
        Get
            Cbradd1 = Cbr_add1
        End Get
        Set(ByVal value As String)
            Cbr_add1 = value
        End Set
    End Property
    Public Property Cbradd2() As String
        Get
            Cbradd2 = Cbr_add2
        End Get
        Set(ByVal value As String)
            Cbr_add2 = value
        End Set
    End Property
    Public Property Cbradd3() As String
        Get
            Cbradd3 = Cbr_add3
        End Get
        Set(ByVal value As String)
            Cbr_add3 = value
        End Set
    End Property
    Public Property Cbradd4() As String
        Get
            Cbradd4 = Cbr_add4
        End Get
        Set(ByVal value As String)
            Cbr_add4 = value
        End Set
    End Property
    Public Property Cbrphone() As String
        Get
            Cbrphone = Cbr_phone
        End Get
        Set(ByVal value As String)
            Cbr_phone = value
        End Set
    End Property
    ''' <summary>
    ''' Cbrcash and the other Double properties through Cbradjno hold integers exactly only up to
    ''' 2^53. Larger or fractional values are kept with Double rounding.
    ''' </summary>
    Public Property Cbrcash() As Double
        Get
            Cbrcash = Cbr_cash
        End Get
        Set(ByVal value As Double)
            Cbr_cash = value
        End Set
    End Property
    Public Property Cbrcr() As Double
        Get
            Cbrcr = Cbr_cr
        End Get
        Set(ByVal value As Double)
            Cbr_cr = value
        End Set
    End Property
    ''' <summary>
    ''' CBrExport is backed by Cbr_ins, and that field is visible only through this property.
    ''' </summary>
    Public Property CBrExport() As Double
        Get
            CBrExport = Cbr_ins
        End Get
        Set(ByVal value As Double)
            Cbr_ins = value
        End Set
    End Property
    Public Property Cbrper() As Double
        Get
            Cbrper = Cbr_per
        End Get
        Set(ByVal value As Double)
            Cbr_per = value
        End Set
    End Property
    ''' <summary>
    ''' CBrTfrno reads and writes Cbr_comno, so the field name and property name do not match.
    ''' </summary>
    Public Property CBrTfrno() As Double
        Get
            CBrTfrno = Cbr_comno
        End Get
        Set(ByVal value As Double)
            Cbr_comno = value
        End Set
    End Property
    Public Property Cbrgrn() As Double
        Get
            Cbrgrn = Cbr_grn
        End Get
        Set(ByVal value As Double)
            Cbr_grn = value
        End Set
    End Property
    Public Property Cbrdbnt() As Double
        Get
            Cbrdbnt = Cbr_dbnt
        End Get
        Set(ByVal value As Double)
            Cbr_dbnt = value
        End Set
    End Property
    Public Property Cbrcrnt() As Double
        Get
            Cbrcrnt = Cbr_crnt
        End Get
        Set(ByVal value As Double)
            Cbr_crnt = value
        End Set
    End Property
    ''' <summary>
    ''' CbrSretNo is backed by Cbr_dummy. Like the others, it stores and returns whatever is
    ''' assigned.
    ''' </summary>
    Public Property CbrSretNo() As Double
        Get
            CbrSretNo = Cbr_dummy
        End Get
        Set(ByVal value As Double)
            Cbr_dummy = value
        End Set
    End Property
    Public Property Cbrprv() As Double
        Get
            Cbrprv = Cbr_prv
        End Get
        Set(ByVal value As Double)
            Cbr_prv = value
        End Set
    End Property
    Public Property Cbradjno() As Double
        Get
            Cbradjno = Cbr_adjno
        End Get
        Set(ByVal value As Double)
            Cbr_adjno = value
        End Set
    End Property
    Public Property Cbrdl1() As String
        Get
            Cbrdl1 = Cbr_dl1
        End Get
        Set(ByVal value As String)
            Cbr_dl1 = value
        End Set
    End Property
    Public Property Cbrdl2() As String
        Get
            Cbrdl2 = Cbr_dl2
        End Get
        Set(ByVal value As String)
            Cbr_dl2 = value
        End Set
    End Property
    Public Property Cbrdl3() As String
        Get
            Cbrdl3 = Cbr_dl3
        End Get
        Set(ByVal value As String)
            Cbr_dl3 = value
        End Set
    End Property
    ''' <summary>
    ''' Cbreditdata is an Integer, while B_editdata in ClassBmas is a Short. Copying a value above
    ''' 32767 from this property into that one overflows.
    ''' </summary>
    Public Property Cbreditdata() As Integer
        Get
            Cbreditdata = cbr_editdata
        End Get
        Set(ByVal value As Integer)
            cbr_editdata = value
        End Set
    End Property

    ''' <summary>
    ''' Cbrexist returns False on a new instance until a caller sets it, so a fresh object reads as
    ''' not existing.
    ''' </summary>
    Public Property Cbrexist() As Boolean
        Get
            Cbrexist = cbr_exist
        End Get
        Set(ByVal value As Boolean)
            cbr_exist = value
        End Set
    End Property
End Class
End Namespace
