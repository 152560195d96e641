' Holds a set of string values together with one DataSet, one Double and one Boolean, so that
' callers can carry them around as a single object. Every property stores into or returns its own
' private field, with no checks, conversion or defaults beyond those of the language. No property
' reads or writes any field other than its own, so the values are independent and can be set in
' any order. The Serializable attribute lets the whole object be serialized field by field.
Namespace allaNia
''' <summary>
''' Serialization covers the private fields, so every field type added here must itself be
''' serializable, as String, Double, Boolean and DataSet are.
''' </summary>
<Serializable()> Public Class ClassAcPost
    ''' <summary>
    ''' Until a setter runs, the String fields hold Nothing rather than an empty string, so callers
    ''' reading them should allow for Nothing.
    ''' </summary>
    Private M_OrRc As String
    Private M_Ordet As String
    ''' <summary>
    ''' The Boolean defaults to False and is not derived from M_OrRc or M_Ordet, so it only changes
    ''' when OrExists is assigned.
    ''' </summary>
    Private M_OrExists As Boolean
    Private M_CashSalesPost As String
    Private M_Pdt As String
    Private M_PurPost As String
    Private M_SalheadH As String
    Private M_SaldetH As String
    Private M_CreditH As String
    Private M_RctadjheadH As String
    Private M_RctadjdetH As String
    Private M_RepackheadH As String
    Private M_RepackdetH As String
    Private M_RctheadH As String
    Private M_RctdetH As String
    Private M_SRetheadH As String
    Private M_SRetdetH As String
    ''' <summary>
    ''' This is the only reference-type field besides the strings that can hold mutable state, and
    ''' the object shares it with whoever assigned it.
    ''' </summary>
    Private M_RctdetDs As DataSet
    Private M_Srpaypost As String
    ''' <summary>
    ''' The Double defaults to 0, so a value of 0 cannot tell "never set" apart from "set to zero".
    ''' </summary>
    Private M_StockValue As Double
    Private M_PretheadH As String
    Private M_PretDetH As String
    Private M_PretPost As String
    Private M_TfrPost As String
    Private M_tfrheadH As String
    Private M_TfrDetH As String
    Private m_CreditsalePost As String
    Private m_TfrPurchasepost As String
    Private m_TfrSalesPost As String

    ''' <summary>
    ''' Each property from here down is a plain pass-through, so an assigned Nothing is stored and
    ''' returned as it is.
    ''' </summary>
    Public Property TfrSalesPost As String
        Get
            Return m_TfrSalesPost
        End Get
        Set(value As String)
            m_TfrSalesPost = value
        End Set
    End Property
    Public Property TfrPurchasepost As String
        Get
            Return m_TfrPurchasepost
        End Get
        Set(value As String)
            m_TfrPurchasepost = value
        End Set
    End Property
    ''' <summary>
    ''' VB names are case-insensitive, so the mixed casing of CreditsalePOst does not matter to
    ''' callers, and it maps to m_CreditsalePost.
    ''' </summary>
    Public Property CreditsalePOst As String
        Get
            Return m_CreditsalePost
        End Get
        Set(value As String)
            m_CreditsalePost = value
        End Set
    End Property


    Public Property TfrDetH As String
        Get
            Return M_TfrDetH
        End Get
        Set(value As String)
            M_TfrDetH = value
        End Set
    End Property
    ''' <summary>
    ''' The lower-case field name M_tfrheadH does not matter, because VB resolves it to the same
    ''' field declared above.
    ''' </summary>
    Public Property TfrheadH As String
        Get
            Return M_tfrheadH
        End Get
        Set(value As String)
            M_tfrheadH = value
        End Set
    End Property
    Public Property TfrPost As String
        Get
            Return M_TfrPost
        End Get
        Set(value As String)
            M_TfrPost = value
        End Set
    End Property

    Public Property PretPost As String
        Get
            Return M_PretPost
        End Get
        Set(value As String)
            M_PretPost = value
        End Set
    End Property
    Public Property PretDetH As String
        Get
            Return M_PretDetH
        End Get
        Set(value As String)
            M_PretDetH = value
        End Set
    End Property
    ''' <summary>
    ''' The property name PretheahH is spelled differently from its field, but it reads and writes
    ''' M_PretheadH, the same value that M_PretheadH holds.
    ''' </summary>
    Public Property PretheahH As String
        Get
            Return M_PretheadH
        End Get
        Set(value As String)
            M_PretheadH = value
        End Set
    End Property
    ''' <summary>
    ''' The value is stored exactly as given, with no rounding and no check on its range or sign.
    ''' </summary>
    Public Property Stockvalue As Double
        Get
            Return M_StockValue
        End Get
        Set(value As Double)
            M_StockValue = value
        End Set
    End Property
    Public Property Srpaypost As String
        Get
            Return M_Srpaypost
        End Get
        Set(value As String)
            M_Srpaypost = value
        End Set
    End Property
    ''' <summary>
    ''' The getter hands back the same DataSet instance that was assigned, so changes a caller makes
    ''' to its tables are seen by every other holder of this object.
    ''' </summary>
    Public Property RctDetDs As DataSet
        Get
            Return M_RctdetDs
        End Get
        Set(value As DataSet)
            ' Assigning a new DataSet replaces the reference only, and it does not dispose the
            ' previous one.
            M_RctdetDs = value
        End Set
    End Property
    Public Property SRetDetH As String
        Get
            Return M_SRetdetH
        End Get
        Set(value As String)
            M_SRetdetH = value
        End Set
    End Property
    Public Property SRetheadH As String
        Get
            Return M_SRetheadH
        End Get
        Set(value As String)
            M_SRetheadH = value
        End Set
    End Property
    Public Property RctdetH As String
        Get
            Return M_RctdetH
        End Get
        Set(value As String)
            M_RctdetH = value
        End Set
    End Property
    Public Property RctheadH As String
        Get
            Return M_RctheadH
        End Get
        Set(value As String)
            M_RctheadH = value
        End Set
    End Property
    Public Property RepackdetH As String
        Get
            Return M_RepackdetH
        End Get
        Set(value As String)
            M_RepackdetH = value
        End Set
    End Property
    Public Property RepackheadH As String
        Get
            Return M_RepackheadH
        End Get
        Set(value As String)
            M_RepackheadH = value
        End Set
    End Property
    Public Property RctadjdetH As String
        Get
            Return M_RctadjdetH
        End Get
        Set(value As String)
            M_RctadjdetH = value
        End Set
    End Property
    Public Property RctadjheadH As String
        Get
            Return M_RctadjheadH
        End Get
        Set(value As String)
            M_RctadjheadH = value
        End Set
    End Property

    Public Property CreditH As String
        Get
            Return M_CreditH
        End Get
        Set(value As String)
            M_CreditH = value
        End Set
    End Property
    Public Property SaldetH As String
        Get
            Return M_SaldetH
        End Get
        Set(value As String)
            M_SaldetH = value
        End Set
    End Property
    Public Property SalheadH As String
        Get
            Return M_SalheadH
        End Get
        Set(value As String)
            M_SalheadH = value
        End Set
    End Property
    Public Property PurPost As String
        Get
            Return M_PurPost
        End Get
        Set(value As String)
            M_PurPost = value
        End Set
    End Property
    Public Property Pdt As String
        Get
            Return M_Pdt
        End Get
        Set(value As String)
            M_Pdt = value
        End Set
    End Property
    Public Property CashSalespost As String
        Get
            Return M_CashSalesPost
        End Get
        Set(value As String)
            M_CashSalesPost = value
        End Set
    End Property
    Public Property Ordet As String
        Get
            Return M_Ordet
        End Get
        Set(value As String)
            M_Ordet = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing in the class keeps this flag consistent with OrRc or Ordet, so callers must set it
    ''' alongside them themselves.
    ''' </summary>
    Public Property OrExists As Boolean
        Get
            Return M_OrExists
        End Get
        Set(value As Boolean)
            M_OrExists = value
        End Set
    End Property
    ''' <summary>
    ''' Like the other string properties, this returns Nothing until it is first assigned.
    ''' </summary>
    Public Property OrRc As String
        Get
            Return M_OrRc
        End Get
        Set(value As String)
            M_OrRc = value
        End Set
    End Property
End Class
End Namespace
