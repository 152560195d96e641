' Declares the controls and form-level state of a partial Windows Forms window: text boxes, data
' grids, panels, labels, an error provider, a block of single-letter buttons and a serial port.
' Each control is held in a WithEvents field, so any handler in the class declared with a Handles
' clause on it is attached automatically. The private Dim fields hold numbers, flags, strings, a
' StreamWriter and a DataTable shared across the class's methods, each starting at its type's
' default value.
Imports allaNia.DBService
Imports System
Imports System.IO
Imports System.IO.StringReader
Imports System.IO.StringWriter
Imports CrystalDecisions.CrystalReports.Engine
Imports Ionic.Zip
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Xml.XPath
Imports Newtonsoft.Json
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class POSOLD
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields detaches Handles-bound
    ''' handlers from the old instance and attaches them to the new one, so replacing a control at
    ''' run time keeps its event wiring.
    ''' </summary>
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the Lbl prefix, LblPc and the Lblnet, LblOfferAmt, Lbldis and LblTot fields below
    ''' are TextBox controls, so their Text property can be edited unless they are set read-only.
    ''' </summary>
    Friend WithEvents LblPc As System.Windows.Forms.TextBox
    Friend WithEvents DgvItem As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PnlSub As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Lblnet As System.Windows.Forms.TextBox
    Friend WithEvents LblOfferAmt As System.Windows.Forms.TextBox
    Friend WithEvents Lbldis As System.Windows.Forms.TextBox
    Friend WithEvents LblTot As System.Windows.Forms.TextBox
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    ''' <summary>
    ''' LblDnet is a Button rather than a label, so it raises Click events.
    ''' </summary>
    Friend WithEvents LblDnet As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents LblTax As System.Windows.Forms.Label
    Friend WithEvents DgvOffer As System.Windows.Forms.DataGridView
    Friend WithEvents FraStock As System.Windows.Forms.GroupBox
    Friend WithEvents DgStock As System.Windows.Forms.DataGridView
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents LblError As System.Windows.Forms.Label
    ''' <summary>
    ''' SerialPort raises DataReceived on a thread-pool thread, not the UI thread, so a handler
    ''' bound to this field must marshal through Invoke before touching any control on the form.
    ''' </summary>
    Friend WithEvents Mscomm1 As System.IO.Ports.SerialPort
    Friend WithEvents FraAlpha As System.Windows.Forms.GroupBox
    Friend WithEvents CmdB As System.Windows.Forms.Button
    Friend WithEvents CmdMinus As System.Windows.Forms.Button
    Friend WithEvents CmdPlus As System.Windows.Forms.Button
    Friend WithEvents CmdExcl As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CmdHash As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CmdStar As System.Windows.Forms.Button
    Friend WithEvents CmdZ As System.Windows.Forms.Button
    Friend WithEvents CmdY As System.Windows.Forms.Button
    Friend WithEvents CmdX As System.Windows.Forms.Button
    Friend WithEvents CmdW As System.Windows.Forms.Button
    Friend WithEvents CmdV As System.Windows.Forms.Button
    Friend WithEvents CmdU As System.Windows.Forms.Button
    Friend WithEvents CmdT As System.Windows.Forms.Button
    Friend WithEvents CmdS As System.Windows.Forms.Button
    Friend WithEvents CmdR As System.Windows.Forms.Button
    Friend WithEvents CmdQ As System.Windows.Forms.Button
    Friend WithEvents CmdP As System.Windows.Forms.Button
    Friend WithEvents CmdO As System.Windows.Forms.Button
    Friend WithEvents CmdN As System.Windows.Forms.Button
    Friend WithEvents cmdM As System.Windows.Forms.Button
    Friend WithEvents CmdG As System.Windows.Forms.Button
    Friend WithEvents CmdF As System.Windows.Forms.Button
    Friend WithEvents CmdL As System.Windows.Forms.Button
    Friend WithEvents CmdK As System.Windows.Forms.Button
    Friend WithEvents LblBalancetopay2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtCashPaid2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Class-level Dim fields are Private, so only code inside this class can reach them.
    ''' </summary>
    Dim Hfil As String
    Dim Ofamt As Double
    Dim Currow As Integer
    Dim Tbxt As TextBox
    ''' <summary>
    ''' One As clause types every name in the list, so Matched, Fromgrid and Kiti are all Boolean
    ''' and start as False.
    ''' </summary>
    Dim Matched, Fromgrid, Kiti As Boolean
    Dim FromGridqty As Double
    Dim FROMGridRow As Integer
    Dim tempFingerPrint1 As String
    Dim Hd As String
    Dim ChangedRate As Double
    Dim ICardno As String
    Dim Multirate As Boolean
    Dim PayTot As Double
    Dim Tstock, TUstock As Double

    Dim Billtyp As Integer
    ''' <summary>
    ''' DiagSw stays Nothing until it is assigned, and a StreamWriter buffers its output, so text
    ''' written to it reaches the file only after a Flush or Close.
    ''' </summary>
    Dim DiagSw As StreamWriter
    Dim Cunm As String
    Dim NoPort, NoPoleDisp As Boolean

    Dim BaseCurIndx As Integer
    Dim sSrchFlg As String
    Dim PackId As Integer
    Dim Editing As Boolean
    Dim NostockFlg As Boolean
    Dim Proediting As Boolean
    Dim Copt As String
    ''' <summary>
    ''' Stid, PmUn and Qty all share the Double type from the one As clause and start at 0.
    ''' </summary>
    Dim Stid, PmUn, Qty As Double
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    ''' <summary>
    ''' Paydt is Nothing until a DataTable is assigned, so reading its rows before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim Paydt As DataTable
    Dim Fbflg As Boolean
    Dim Searchshown As Boolean
End Class
End Namespace
