' Holds one CHE record as a serializable container of fourteen private fields, each exposed by one
' read/write property. Every property stores and returns its value unchanged, with no checks or
' conversion. Nothing in the class touches the fields except these properties, so callers fill and
' read the record directly.
Namespace allaNia
<Serializable()>
Public Class ClassCHEmas
    Dim mvarVOUNO As Double
    ''' <summary>
    ''' Date is a value type, so an unset date holds Date.MinValue rather than Nothing.
    ''' </summary>
    Dim mvarDT As Date
    Dim mvarCHENO As String
    Dim mvarCHEDATE As Date
    Dim mvarBANKCODE As String
    Dim mvarTYPE As String
    Dim mvarPARTY As String
    ''' <summary>
    ''' Stored as Double, so amounts such as 0.1 are binary approximations, and totals of many of
    ''' them can differ slightly from exact decimal sums.
    ''' </summary>
    Dim mvarAMOUNT As Double
    Dim mvarBANKNAME As String
    Dim mvarBRANCH As String
    Dim mvarBANKCODE1 As String
    Dim mvarBRANCHCODE As String
    Dim mvarEDITDATA As Integer
    ''' <summary>
    ''' Backs the EXISTS property despite the different spelling; the two must stay paired if either
    ''' is renamed.
    ''' </summary>
    Dim mvarEXITS As Boolean

    ''' <summary>
    ''' Stored as Integer here, unlike the Short editdata in ClassBrsEntry.
    ''' </summary>
    Public Property EDITDATA As Integer
        Get
            Return mvarEDITDATA
        End Get
        Set(ByVal Value As Integer)
            mvarEDITDATA = Value
        End Set
    End Property

    Public Property VOUNO As Double
        Get
            Return mvarVOUNO
        End Get
        Set(ByVal Value As Double)
            mvarVOUNO = Value
        End Set
    End Property

    Public Property DT As Date
        Get
            Return mvarDT
        End Get
        Set(ByVal Value As Date)
            mvarDT = Value
        End Set
    End Property

    Public Property CHENO As String
        Get
            Return mvarCHENO
        End Get
        Set(ByVal Value As String)
            mvarCHENO = Value
        End Set
    End Property

    Public Property CHEDATE As Date
        Get
            Return mvarCHEDATE
        End Get
        Set(ByVal Value As Date)
            mvarCHEDATE = Value
        End Set
    End Property

    Public Property BANKCODE As String
        Get
            Return mvarBANKCODE
        End Get
        Set(ByVal Value As String)
            mvarBANKCODE = Value
        End Set
    End Property

    Public Property TYPE As String
        Get
            Return mvarTYPE
        End Get
        Set(ByVal Value As String)
            mvarTYPE = Value
        End Set
    End Property

    Public Property PARTY As String
        Get
            Return mvarPARTY
        End Get
        Set(ByVal Value As String)
            mvarPARTY = Value
        End Set
    End Property

    Public Property AMOUNT As Double
        Get
            Return mvarAMOUNT
        End Get
        Set(ByVal Value As Double)
            mvarAMOUNT = Value
        End Set
    End Property

    Public Property BANKNAME As String
        Get
            Return mvarBANKNAME
        End Get
        Set(ByVal Value As String)
            mvarBANKNAME = Value
        End Set
    End Property

    Public Property BRANCH As String
        Get
            Return mvarBRANCH
        End Get
        Set(ByVal Value As String)
            mvarBRANCH = Value
        End Set
    End Property

    Public Property BANKCODE1 As String
        Get
            Return mvarBANKCODE1
        End Get
        Set(ByVal Value As String)
            mvarBANKCODE1 = Value
        End Set
    End Property

    Public Property BRANCHCODE As String
        Get
            Return mvarBRANCHCODE
        End Get
        Set(ByVal Value As String)
            mvarBRANCHCODE = Value
        End Set
    End Property

    Public Property EXISTS As Boolean
        Get
            Return mvarEXITS
        End Get
        Set(ByVal Value As Boolean)
            mvarEXITS = Value
        End Set
    End Property
End Class
End Namespace
