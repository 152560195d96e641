' Holds the per-instance state of a partial class (mouse drag tracking, grid row and column
' positions, edit flags, helper objects and data tables) plus a constructor that calls
' InitializeComponent.
Namespace allaNia
Partial Public Class Contravou
#Region "Dload"

    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    Private Clb As Double
    Private LastCol As Integer
    Private Billrow As Integer
    Private Crow As Integer
    Private Ccol As Integer
    Private Esc As Boolean
    Private sSrchFlg As String
    Private Editing As Boolean
    Private m_Flex_Bcode As Boolean
    ''' <summary>
    ''' Each instance gets its own new helper objects and tables, so these fields start out
    ''' non-Nothing.
    ''' </summary>
    Private Acdata As New ClassAcmas
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private AcdataFn As New ClassAcmasFn
    Private RctData As New ClassRctVou
    Private RctDataFn As New ClassRctVouFn
    Private Profitdata As New ClassPrmas
    Private ProfitDataFn As New ClassPrmasFn
    Dim SpDt As New DataTable
    Dim ColDt As New DataTable
    Dim Pbilldt As New DataTable
    Dim RtcColDt As New DataTable
    Dim Acdt As New DataTable
    Dim LastVou As Double
    Private M_VehRDt As New DataTable
#End Region
#Region "Edit Grid Option"

    Private m_EditingRow As Integer
    Private m_EditCol As Integer
    ''' <summary>
    ''' Shared, so one value is common to every instance and to outside code.
    ''' </summary>
    Public Shared i As Integer
    Dim ChequeDt As Date

#End Region

    ''' <summary>
    ''' Field initialisers run before this body, so the helper objects and tables already exist when
    ''' InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
