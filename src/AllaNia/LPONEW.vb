Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LPONEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is used; until then every WithEvents
    ''' control below is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the form's own handle and controls are still released.
        Try
            ' disposing is False when called from the finalizer; managed objects must not be
            ' touched then, so the container is only disposed on an explicit Dispose call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents OptTfr As System.Windows.Forms.RadioButton
    Friend WithEvents OptAllBranch As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DtpDtt As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpDtf As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtInto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PnlLpr As System.Windows.Forms.Panel
    Friend WithEvents LbllPrt As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents LblPfrq As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Lblpqty As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents LblPbdt As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents LblPbillno As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Lblspl As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Lbldis As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Lbltotal As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnDataloader As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents FraPending As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents CmdAddnew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DgvPend As System.Windows.Forms.DataGridView
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtCperson As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtRef As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents BtnNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelNotes As System.Windows.Forms.Panel
    Friend WithEvents TxtNotes As System.Windows.Forms.TextBox
    Friend WithEvents BtnNotesClose As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label

    ''''''Common Varables
    Dim Srv As New DBService.DBService
    ''' <summary>
    ''' Dim at class level is Private, so these fields are reachable from every part of this partial
    ''' class but not from other forms, unlike the Friend controls above.
    ''' </summary>
    Dim Lms1dtf As Date
    Dim Lms2dtf As Date
    Dim Lms1dtt As Date
    Dim Lms2dtt As Date
    Dim Cmsdtf As Date
    Dim LMS3DTF As Date
    Dim LMS3DTT As Date
    Dim LMS6DTF As Date
    Dim LMS6DTT As Date
    Dim LMS12DTF As Date
    Dim LMS12DTT As Date
    ''' <summary>
    ''' Double fields start at 0, so a total read before it is computed shows zero rather than
    ''' failing.
    ''' </summary>
    Dim CMS As Double
    Dim Git As Double
    Dim Lms1 As Double
    Dim Lms2 As Double
    ''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''Class => Compose the respective class for the given Form as that of the Table Name(Only Single Table/Form no Joins).
    ''''''''''''''''''''''Classfn=> This contains the necessary function which does all Data operations such as Retrive,Insert,update,Delete etc.
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Dim BrstockData As New ClassProductFn
    ''' <summary>
    ''' Stid is a Double, so an id compared against it goes through floating-point equality.
    ''' </summary>
    Dim Stid As Double
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string, until something assigns it.
    ''' </summary>
    Dim sSrchFlg As String
    ''''''''''''''''''''''''''''''''''''''''''''Suplier Receipt Form Related ClassFiles''''''''''''''''''''''''''''''''''''''''''
    Dim Editing As Boolean
    Dim RctData As New ClassReord           'Class file of Reord Table.
    Dim Supdata As New ClassAcmas           'Class file of Acmas Table.
    Dim SupdataFn As New ClassAcmasFn       'ClassFn file of Acmas Table.
    ''' <summary>
    ''' Field initializers like these New DataTable calls run before the constructor body, so these
    ''' objects exist before InitializeComponent and live as long as the form.
    ''' </summary>
    Dim M_SpRDt As New DataTable            'DataTable of Reord Items Table.
    Dim RctdataFn As New ClassReordFn       'ClassFn file of Reord Table.
    Dim SpDt As New DataTable               'DataTable of Stock Table.   
    Dim AcDt As New DataTable               'DataTable of Acmas Table.             
    ''''''''''''''''''''''''''''''''''''''''''''Brmas & Company ""''''''''''''''''''''''''''''''''''''''''
    Dim Brdata As New ClassBrmas   'Class file Brmas Table.
    ''' <summary>
    ''' Boolean flags start False, so the form opens with no edit mode set.
    ''' </summary>
    Dim Proediting As Boolean

    Dim BrdataFn As New ClassBrmasFn 'ClassFn file Brmas Table.
    Dim ProData As New ClassProduct  'Class file Product Table.
    Dim ProDataFn As New ClassProductFn 'ClassFn file Product Table.
    Dim Userdata As New ClassUser       'Class file user Table.
    Dim UserdataFn As New ClassUserFn   'ClassFn file user Table.
    Dim Comdata As New ClassCompany     'Class file Company Table.
    Dim Comdatafn As New ClassCompanyFn 'ClassFn file Company Table.
    Dim Catdata As New ClassProcat      'Class file Pro cat Table.
    Dim Catdatafn As New ClassProcatFn  'ClassFn file Procat Table.
    Dim Gendata As New ClassGeneric     'Class file Generic Table.
    Dim Gendatafn As New ClassGenericFn 'ClassFn file Generic Table.
    ''' <summary>
    ''' Lastcol starts at 0 until assigned.
    ''' </summary>
    Dim Lastcol As Integer
    Dim Sysc As New Classsetmas         'Class file setmas Table.
    Dim syscFn As New ClasssetmasFn     'ClassFn file setmas Table.
    Dim Stodata As New ClassStock       'Class file Stock Table and Brstock Table.
    Dim StodataFn As New ClassStockFn   'ClassFn file Stock Table and Brstock Table.
    Dim Acdata As New ClassAcmas        'Class file Acmas Table.
    Dim Acdatafn As New ClassAcmasFn    'ClassFn file Acmas Table.
    ''' <summary>
    ''' This single DataTable is created once and kept for the form's lifetime; reusing it for a new
    ''' result keeps any rows and columns still in it unless they are cleared first.
    ''' </summary>
    Dim Dt As New DataTable             'DataTable user defined
    ''' <summary>
    ''' False until set, so the quantity and pack columns count as not yet validated.
    ''' </summary>
    Dim Qtyvalidate As Boolean 'Validating Quantity & Pack Columns.
    Dim Codevalidate As Boolean 'Validating Product Code column.
    ''' <summary>
    ''' Starts False, so until a grid click sets it, code that checks it treats the action as not
    ''' coming from the grid.
    ''' </summary>
    Dim Fromgrid As Boolean 'Flag whether you click the datagrid Or not
End Class
End Namespace
