' Holds one record of codes, names and rates as a serializable object: each value sits in a
' private field and is read and written through a matching public property with no checks or side
' effects. Callers fill the properties in any order, and the object carries no logic tying one
' value to another, so any consistency between the percentages and the account codes is up to the
' code that sets them.
Namespace allaNia
''' <summary>
''' Runtime serialization covers every instance field, private ones included, so adding, renaming or
''' retyping a field changes the serialized shape and can break data saved from an earlier layout.
''' </summary>
<Serializable>
Public Class ClassPTxmas
    ''' <summary>
    ''' String fields start as Nothing, not an empty string, until their property is set, so readers
    ''' must allow for Nothing on a freshly created instance.
    ''' </summary>
    Private mvarTxCod As String
    Private mvarTxnm As String
    ''' <summary>
    ''' The three Double fields start at 0 and accept any Double, including negative values, NaN or
    ''' infinity, because the setters pass values through unchanged.
    ''' </summary>
    Private mvarTxper As Double
    Private mvarTxast1des As String
    Private mvarTxast2des As String
    Private mvarTxast1per As Double
    Private mvarTxAst2per As Double
    ''' <summary>
    ''' Starts as False, and nothing in this class sets it on its own.
    ''' </summary>
    Private mvarTxexists As Boolean
    ''' <summary>
    ''' Starts at 0 and takes any Short value from -32768 to 32767; no meaning for particular values
    ''' is enforced here.
    ''' </summary>
    Private mvarTxeditdata As Short
    ''' <summary>
    ''' The code fields from here on are stored as given, with no trimming, case folding or length
    ''' limits.
    ''' </summary>
    Private mvarTxsacod As String
    Private mvarTxSrcod As String
    Private mvarTxPucod As String
    Private mvarTxPrcod As String
    Private mvarSgstAc As String
    Private mvarCgstAc As String
    Private mvarSGstPuAc As String
    Private mvarCgstPuac As String
    Private mvarSgstSrac As String
    Private mvarCgstSrAc As String
    Private mvarSgstPrac As String
    Private mvarCgstPrAc As String
    Private mvarIgstAc As String
    Private mvarIGstPuac As String
    Private mvarIgstPrAc As String
    Private mvarIGstsaAc As String
    Private mvarIgstPuStac As String
    Private mvarIgstSrac As String
    Private mvarIgstSrStAc As String
    Private mvarIgstPrStAc As String

    ''' <summary>
    ''' Visual Basic names are case-insensitive, so property and field names that differ only in
    ''' letter case, like IgstPrStac and mvarIgstPrStAc, still refer to one member each; the casing
    ''' differences have no effect on behaviour.
    ''' </summary>
    Public Property IgstPrStac() As String
        Get
            Return mvarIgstPrStAc
        End Get
        Set(ByVal value As String)
            mvarIgstPrStAc = value
        End Set
    End Property
    Public Property IgstSrstac() As String
        Get
            Return mvarIgstSrStAc
        End Get
        Set(ByVal value As String)
            mvarIgstSrStAc = value
        End Set
    End Property
    Public Property IgstPUStac() As String
        Get
            Return mvarIgstPuStac
        End Get
        Set(ByVal value As String)
            mvarIgstPuStac = value
        End Set
    End Property
    Public Property IgstSaAc() As String
        Get
            Return mvarIGstsaAc
        End Get
        Set(ByVal value As String)
            mvarIGstsaAc = value
        End Set
    End Property
    Public Property IgstPrAC() As String
        Get
            Return mvarIgstPrAc
        End Get
        Set(ByVal value As String)
            mvarIgstPrAc = value
        End Set
    End Property
    Public Property CgstPrac() As String
        Get
            Return mvarCgstPrAc
        End Get
        Set(ByVal value As String)
            mvarCgstPrAc = value
        End Set
    End Property
    Public Property SgstPrac() As String
        Get
            Return mvarSgstPrac
        End Get
        Set(ByVal value As String)
            mvarSgstPrac = value
        End Set
    End Property
    Public Property Igstsrac() As String
        Get
            Return mvarIgstSrac
        End Get
        Set(ByVal value As String)
            mvarIgstSrac = value
        End Set
    End Property
    Public Property CgstSrac() As String
        Get
            Return mvarCgstSrAc
        End Get
        Set(ByVal value As String)
            mvarCgstSrAc = value
        End Set
    End Property
    Public Property SgstSrac() As String
        Get
            Return mvarSgstSrac
        End Get
        Set(ByVal value As String)
            mvarSgstSrac = value
        End Set
    End Property
    ''' <summary>
    ''' Returns and stores mvarIGstPuac; as with every property here, a set followed by a get gives
    ''' back the same value, Nothing included.
    ''' </summary>
    Public Property IgstPUac() As String
        Get
            Return mvarIGstPuac
        End Get
        Set(ByVal value As String)
            mvarIGstPuac = value
        End Set
    End Property
    Public Property CgstPUac() As String
        Get
            Return mvarCgstPuac
        End Get
        Set(ByVal value As String)
            mvarCgstPuac = value
        End Set
    End Property
    Public Property SgstPuac() As String
        Get
            Return mvarSGstPuAc
        End Get
        Set(ByVal value As String)
            mvarSGstPuAc = value
        End Set
    End Property
    Public Property Igstac() As String
        Get
            Return mvarIgstAc
        End Get
        Set(ByVal value As String)
            mvarIgstAc = value
        End Set
    End Property
    Public Property Cgstac() As String
        Get
            Return mvarCgstAc
        End Get
        Set(ByVal value As String)
            mvarCgstAc = value
        End Set
    End Property
    Public Property Sgstac() As String
        Get
            Return mvarSgstAc
        End Get
        Set(ByVal value As String)
            mvarSgstAc = value
        End Set
    End Property
    Public Property TxPrcod() As String
        Get
            Return mvarTxPrcod
        End Get
        Set(ByVal value As String)
            mvarTxPrcod = value
        End Set
    End Property

    Public Property TxPucod() As String
        Get
            Return mvarTxPucod
        End Get
        Set(ByVal value As String)
            mvarTxPucod = value
        End Set
    End Property
    ''' <summary>
    ''' The setter parameter has no ByVal keyword, but Visual Basic passes parameters ByVal by
    ''' default, so it behaves the same as the other setters.
    ''' </summary>
    Public Property Txeditdata() As Short
        Get
            Return mvarTxeditdata
        End Get
        Set(value As Short)
            mvarTxeditdata = value
        End Set
    End Property
    Public Property Txexists() As Boolean
        Get
            Return mvarTxexists
        End Get
        Set(ByVal value As Boolean)
            mvarTxexists = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the second of the paired rate values alongside Txast1per; nothing checks that the two
    ''' relate to Txper or to each other.
    ''' </summary>
    Public Property TxAst2per() As Double
        Get
            Return mvarTxAst2per
        End Get
        Set(ByVal value As Double)
            mvarTxAst2per = value
        End Set
    End Property
    Public Property Txast1per() As Double
        Get
            Return mvarTxast1per
        End Get
        Set(ByVal value As Double)
            mvarTxast1per = value
        End Set
    End Property
    Public Property Txast2des() As String
        Get
            Return mvarTxast2des
        End Get
        Set(ByVal value As String)
            mvarTxast2des = value
        End Set
    End Property
    Public Property Txast1des() As String
        Get
            Return mvarTxast1des
        End Get
        Set(ByVal value As String)
            mvarTxast1des = value
        End Set
    End Property
    Public Property TxSrcod() As String
        Get
            Return mvarTxSrcod
        End Get
        Set(ByVal value As String)
            mvarTxSrcod = value
        End Set
    End Property
    Public Property Txsacod() As String
        Get
            Return mvarTxsacod
        End Get
        Set(ByVal value As String)
            mvarTxsacod = value
        End Set
    End Property
    ''' <summary>
    ''' Stores the rate exactly as given; for example, setting 18 and reading it back gives 18, with
    ''' no scaling to a fraction or rounding.
    ''' </summary>
    Public Property Txper() As Double
        Get
            Return mvarTxper
        End Get
        Set(ByVal value As Double)
            mvarTxper = value
        End Set
    End Property
    Public Property Txnm() As String
        Get
            Return mvarTxnm
        End Get
        Set(ByVal value As String)
            mvarTxnm = value
        End Set
    End Property
    ''' <summary>
    ''' Changing this value does not touch Txexists, Txeditdata or any other field, so callers that
    ''' treat it as a key must update related state themselves.
    ''' </summary>
    Public Property TxCod() As String
        Get
            Return mvarTxCod
        End Get
        Set(ByVal value As String)
            mvarTxCod = value
        End Set
    End Property
End Class
End Namespace
