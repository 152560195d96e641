' Declares the controls of a Windows Forms form and the form-level working fields its event
' handlers share, as one part of a Partial class. The DesignerGenerated attribute lets the Windows
' Forms designer treat the class as its own. Each control is declared WithEvents, so any handler
' in the class can attach to it with a Handles clause. The Dim fields below are Private and last
' as long as the form instance, so a value set in one handler is still there for the next. Imports
' in Visual Basic apply only to the file they appear in, not to the other parts of the class.
Imports System.IO
Imports System.IO.StringReader
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports allaNia.SalesPOSPrint
Imports QRCoder
Imports System.Math

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TFRBilling
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' An ErrorProvider shows an icon and tooltip next to whichever control SetError is called for
    ''' with a message, so one provider can flag several inputs at once.
    ''' </summary>
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' These controls are Friend, not Private, so code elsewhere in the same assembly can reach
    ''' them through a form instance as well as from inside the form.
    ''' </summary>
    Friend WithEvents AltTop As allaNia.CyvivioPanel
    Friend WithEvents CyvivioPanel2 As allaNia.CyvivioPanel
    Friend WithEvents Altbot As System.Windows.Forms.GroupBox
    Friend WithEvents lblpc As System.Windows.Forms.Label
    Friend WithEvents AltGrid As allaNia.CyvivioPanel
    ''' <summary>
    ''' WithEvents on a grid lets handlers such as CellEndEdit bind through Handles, but assigning a
    ''' new grid object to this field moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents DgvItem As System.Windows.Forms.DataGridView
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents FraStock As System.Windows.Forms.GroupBox
    Friend WithEvents DgStock As System.Windows.Forms.DataGridView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblNet As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblDis As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblTot As System.Windows.Forms.Label
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblStock As System.Windows.Forms.Label
    ''' <summary>
    ''' A SerialPort must be opened before any Write, and Open fails if another process already
    ''' holds the port. DataReceived fires on a worker thread, so a handler that touches form
    ''' controls has to marshal back through Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents Mscomm1 As System.IO.Ports.SerialPort
    Friend WithEvents GrpCancel As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents CmbCtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents LblCancelBdate As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents LblCancelAmt As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TxtLno As System.Windows.Forms.TextBox
    Friend WithEvents BtnCancelOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancelClose As System.Windows.Forms.Button
    Friend WithEvents GrpCopy As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCopyOk As System.Windows.Forms.Button
    Friend WithEvents BtnCopyExit As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents LblCopydate As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents LblCopyAmt As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TxtCno As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CmbCtyp As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl As System.Windows.Forms.Label
    Friend WithEvents LblTax As System.Windows.Forms.Label
    Friend WithEvents CmdCust As System.Windows.Forms.Button
    ''' <summary>
    ''' Controls placed inside a GroupBox move, hide and disable together with it, so toggling the
    ''' group's Visible or Enabled state affects every button it contains in one step.
    ''' </summary>
    Friend WithEvents FraKey As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExcl As System.Windows.Forms.Button
    Friend WithEvents FraAlpha As System.Windows.Forms.GroupBox
    Friend WithEvents CmdHash As System.Windows.Forms.Button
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
    Friend WithEvents CmdJ As System.Windows.Forms.Button
    Friend WithEvents CmdI As System.Windows.Forms.Button
    Friend WithEvents CmdH As System.Windows.Forms.Button
    Friend WithEvents CmdE As System.Windows.Forms.Button
    Friend WithEvents CmdD As System.Windows.Forms.Button
    Friend WithEvents CmdC As System.Windows.Forms.Button
    Friend WithEvents CmdB As System.Windows.Forms.Button
    Friend WithEvents CmdA As System.Windows.Forms.Button
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents Cmdpoint As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents Cmd0 As System.Windows.Forms.Button
    Friend WithEvents Cmd9 As System.Windows.Forms.Button
    Friend WithEvents Cmd8 As System.Windows.Forms.Button
    Friend WithEvents Cmd7 As System.Windows.Forms.Button
    Friend WithEvents Cmd6 As System.Windows.Forms.Button
    Friend WithEvents Cmd5 As System.Windows.Forms.Button
    Friend WithEvents Cmd4 As System.Windows.Forms.Button
    Friend WithEvents Cmd3 As System.Windows.Forms.Button
    Friend WithEvents Cmd2 As System.Windows.Forms.Button
    Friend WithEvents Cmd1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdMinus As System.Windows.Forms.Button
    Friend WithEvents CmdPlus As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A TextBox Text is always a String. Val turns non-numeric text into 0 without an error, while
    ''' CDbl throws on it, so the choice of conversion decides what bad input does. For example,
    ''' Val("2x") gives 2 and CDbl("2x") raises InvalidCastException.
    ''' </summary>
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents AltCash As allaNia.CyvivioPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblColtot As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblBIllamt As System.Windows.Forms.Label
    ''' <summary>
    ''' A DataGridView raises CellValueChanged only after an edit is committed, typically when the
    ''' cell loses focus, not on each keystroke, so totals taken from it lag behind typing until
    ''' then.
    ''' </summary>
    Friend WithEvents DgvPay As System.Windows.Forms.DataGridView
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents BtnCashOk As System.Windows.Forms.Button
    Friend WithEvents BtnCashExit As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents LblBalancetopay As System.Windows.Forms.Label
    Friend WithEvents TxtCashPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtSodqty As System.Windows.Forms.TextBox
    Friend WithEvents TxtSodrate As System.Windows.Forms.TextBox
    Friend WithEvents LblSod As System.Windows.Forms.Label
    Friend WithEvents TxtSod As System.Windows.Forms.TextBox
    Friend WithEvents LblSodamt As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged fires both when the user clicks the box and when code assigns Checked, so a
    ''' handler runs during programmatic resets too.
    ''' </summary>
    Friend WithEvents ChkWeight As System.Windows.Forms.CheckBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmdSr As System.Windows.Forms.Button
    Friend WithEvents FraSr As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCrno As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LblRtn As System.Windows.Forms.Label
    Friend WithEvents TxtRate As System.Windows.Forms.TextBox
    Friend WithEvents Frasales As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSaleok As System.Windows.Forms.Button
    Friend WithEvents DgvSales As System.Windows.Forms.DataGridView
    Friend WithEvents TxtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents CmdSalesPrint As System.Windows.Forms.Button
    Friend WithEvents CmdSrpay As System.Windows.Forms.Button
    Friend WithEvents FrSrpay As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSrpayExit As System.Windows.Forms.Button
    Friend WithEvents CmdSrpayPrint As System.Windows.Forms.Button
    Friend WithEvents TxtSrpaycardno As System.Windows.Forms.TextBox
    Friend WithEvents FraHd As allaNia.CyvivioPanel
    Friend WithEvents LblSodamtHd As System.Windows.Forms.Label
    Friend WithEvents TxtSodQtyHd As System.Windows.Forms.TextBox
    Friend WithEvents TxtSodRateHd As System.Windows.Forms.TextBox
    Friend WithEvents LblSodHd As System.Windows.Forms.Label
    Friend WithEvents TxtSodHd As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LblColtotHd As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LblHdAmount As System.Windows.Forms.Label
    Friend WithEvents DgvHd As System.Windows.Forms.DataGridView
    Friend WithEvents CmdPrintHd As System.Windows.Forms.Button
    Friend WithEvents CmdCloseHd As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LblBalancetopayHd As System.Windows.Forms.Label
    Friend WithEvents TxtCashPaidHd As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtHdBillno As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LblNmHd As System.Windows.Forms.Label
    Friend WithEvents BtnHd As System.Windows.Forms.Button
    ''' <summary>
    ''' When two radio buttons share a parent container, Windows Forms keeps them exclusive:
    ''' checking one unchecks the other. Moving either into another container ends that pairing.
    ''' </summary>
    Friend WithEvents OptPrint As System.Windows.Forms.RadioButton
    Friend WithEvents OptScreen As System.Windows.Forms.RadioButton
    Friend WithEvents BtnRedeem As System.Windows.Forms.Button
    Friend WithEvents FraRedeem As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRedeem As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Lblredeemed As System.Windows.Forms.Label
    Friend WithEvents BtnCost As System.Windows.Forms.Button
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 when no item is chosen. In DropDown style the user can
    ''' also type text that matches no item, which leaves SelectedIndex at -1 while Text is
    ''' non-empty.
    ''' </summary>
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtDes As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents AltPayment As allaNia.CyvivioPanel
    Friend WithEvents FraPartCash As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtCashPartpay As System.Windows.Forms.TextBox
    Friend WithEvents LblCacopayCap As System.Windows.Forms.Label
    Friend WithEvents TxtCoCashPer As System.Windows.Forms.TextBox
    Friend WithEvents BtnPaymentOk As System.Windows.Forms.Button
    Friend WithEvents BtnPayexit As System.Windows.Forms.Button
    Friend WithEvents FraCredit As System.Windows.Forms.GroupBox
    Friend WithEvents LblRc As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtRc As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LblPoint As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtMob As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblCrcode As System.Windows.Forms.Label
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtCrCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtFrq As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LblSlno As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Txtamt As System.Windows.Forms.TextBox
    Friend WithEvents TxtTax As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtIdisper As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtMrp As System.Windows.Forms.TextBox
    Friend WithEvents LblDnet As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbCopyFormat As System.Windows.Forms.ComboBox
    Friend WithEvents TxtShip4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtShip3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtShip2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtShip1 As System.Windows.Forms.TextBox
    Friend WithEvents CmbRtyp As System.Windows.Forms.ComboBox
    Friend WithEvents ChkPrint As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing when no entry is selected, so code reading a
    ''' selection has to handle that case before it uses the item.
    ''' </summary>
    Friend WithEvents ListHold As System.Windows.Forms.ListBox
    Friend WithEvents BtnChageRate As System.Windows.Forms.Button
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents LblCopyBranch As System.Windows.Forms.Label
    Friend WithEvents TxtCopybranch As System.Windows.Forms.TextBox
    Friend WithEvents Lblcopybranchcaption As System.Windows.Forms.Label
    Friend WithEvents Lblcancelbrcod As System.Windows.Forms.Label
    Friend WithEvents Txtcancbrcod As System.Windows.Forms.TextBox
    Friend WithEvents Lblcapcancel As System.Windows.Forms.Label
    Friend WithEvents GrpRep As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents TxtDat As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblOffer As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the last designer-declared control. The fields below are plain working state that
    ''' the designer does not manage.
    ''' </summary>
    Friend WithEvents Label39 As System.Windows.Forms.Label

#Region "Common Declaration "

    ''' <summary>
    ''' Double fields start at 0 when the form is created. Sums built with += therefore begin from
    ''' zero only once per form instance, and any per-bill restart has to assign them explicitly.
    ''' </summary>
    Dim TCess As Double
    Dim Tcess2 As Double
    ''' <summary>
    ''' A String field is Nothing until assigned. VB's = and Len treat Nothing like an empty string,
    ''' but calling a method on it, such as Hfil.Trim, throws NullReferenceException.
    ''' </summary>
    Dim Hfil As String
    Dim Hd As String
    ''' <summary>
    ''' Because it starts at 0, a reading of 0 cannot tell "no changed rate held" from an actual
    ''' rate of zero.
    ''' </summary>
    Dim ChangedRate As Double ''''Store Changed Rate By pk
    Dim ICardno As String ''''store pos card id for finding already credited points
    Dim Multirate As Boolean ''''for identifying devide or multipying factor set
    ''' <summary>
    ''' Double arithmetic is binary. For example, 0.1 + 0.2 yields 0.30000000000000004, not exactly
    ''' 0.3, so comparing this total to a bill amount with = can fail unless both sides are rounded
    ''' first, e.g. with Round from the imported System.Math.
    ''' </summary>
    Dim PayTot As Double ''Store Total Amount Of Payment
    ''' <summary>
    ''' Starts at 0 until a stock figure is assigned. As a Double it can hold fractional quantities
    ''' such as 2.5.
    ''' </summary>
    Dim Tstock As Double ''Store Total Remaining Stock qty
    Dim TUstock As Double ''Store Total Remaining Stock qty
    ''' <summary>
    ''' StreamWriter buffers its output, so written text reaches the file only after Flush, Close or
    ''' Dispose. The field is Nothing until a writer is created, and any Write before that throws.
    ''' </summary>
    Dim DiagSw As StreamWriter
    Dim Cunm As String
    ''' <summary>
    ''' Both Booleans start False until assigned, so the branch taken when they are False is the
    ''' default one for a new form.
    ''' </summary>
    Dim NoPort As Boolean
    Dim NoPoleDisp As Boolean
    ''' <summary>
    ''' An Integer starts at 0, which is also the first valid list index. An unassigned value
    ''' therefore points at the first entry rather than at none.
    ''' </summary>
    Dim BaseCurIndx As Integer 'Stores Base currency Index
    Dim sSrchFlg As String
    ''' <summary>
    ''' Starts at 0 until assigned. Integer arithmetic on it overflows with an OverflowException
    ''' past 2147483647 under default checking.
    ''' </summary>
    Dim PackId As Integer
    ''' <summary>
    ''' False until set. It is shared by every handler in the class, so a flag left True after an
    ''' exception stays True for later events.
    ''' </summary>
    Dim Editing As Boolean
#End Region

#Region "branch Common Declarations"

#End Region

#Region "Bill Master Common Declarations"

#End Region

#Region "SalesRep Common Declarations"

#End Region

#Region "Product Common Declarations"

    ''' <summary>
    ''' #Region only outlines the editor view. This field has the same class-wide Private scope as
    ''' Editing above and is independent of it.
    ''' </summary>
    Dim Proediting As Boolean

#End Region

#Region "Barcode Common Declarations"

#End Region

#Region "Customer Profile Common Declarations"

#End Region

#Region "User Common Declarations"

#End Region
#Region "designe common Declarations"
    ''' <summary>
    ''' Double fields, each 0 until assigned. They keep their values between events rather than
    ''' being recomputed per call.
    ''' </summary>
    Dim Stid As Double
    Dim PmUn As Double
    ''' <summary>
    ''' Kept as a Double, so fractional quantities such as 1.5 survive. A local variable named Qty
    ''' inside a method would hide this field within that method, so Me.Qty is needed there to reach
    ''' it.
    ''' </summary>
    Dim Qty As Double

    ''' <summary>
    ''' Booleans start False. As class fields they carry a validation result from one event, such as
    ''' a key press, to a later one, such as a button click.
    ''' </summary>
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    ''' <summary>
    ''' A DataTable field holds a reference. After it is assigned to a grid's DataSource, rows added
    ''' to or removed from it appear in that grid without rebinding, and the field is Nothing until
    ''' a table is created.
    ''' </summary>
    Dim Paydt As DataTable
    Dim Fbflg As Boolean
    ''' <summary>
    ''' Starts at 0, which is also a valid column index in a DataGridView. An unassigned value
    ''' therefore names the first column.
    ''' </summary>
    Dim Lastcol As Integer
    ''' <summary>
    ''' A Double that starts at 0. The rounding caution given for payment totals applies equally
    ''' when this amount is added to or subtracted from them.
    ''' </summary>
    Dim OfAmt As Double
#End Region
End Class
End Namespace
