' Declares the controls and form-level state of a Windows Form. Every field lives for the life of
' the form instance and is shared by all parts of this partial class.
Imports allaNia.DBService
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.IO
Imports System.IO.Ports
Imports System.IO.Path

Namespace allaNia

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class POSNEW
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets code anywhere in this assembly reach the control, and lets handlers
    ''' in this class attach with Handles clauses.
    ''' </summary>
    Friend WithEvents TxtRc As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' Although its name suggests a label, LblRc is declared as a TextBox.
    ''' </summary>
    Friend WithEvents LblRc As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Class-level Dim fields are Private. Until assigned, numeric fields start at zero and Boolean
    ''' fields start False.
    ''' </summary>
    Dim INPCASHDISCOUNTCALAMT As Double
    Dim Hfil As String
    Dim Ofamt As Double
    Dim Currow As Integer
    Dim Tbxt As TextBox
    Dim Matched As Boolean
    Dim Fromgrid As Boolean
    Dim Kiti As Boolean
    Dim FromGridqty As Double
    Dim FROMGridRow As Integer
    Dim tempFingerPrint1 As String
    Dim Hd As String
    Dim ChangedRate As Double
    Dim ICardno As String
    Dim Multirate As Boolean
    Dim PayTot As Double
    Dim Tstock As Double
    Dim TUstock As Double
    Dim Billtyp As Int32

    ''' <summary>
    ''' Reference fields such as this StreamWriter, Tbxt and Paydt hold Nothing until assigned.
    ''' </summary>
    Dim DiagSw As StreamWriter

    Dim Cunm As String
    Dim NoPort As Boolean
    Dim NoPoleDisp As Boolean
    Dim BaseCurIndx As Integer

    Dim sSrchFlg As String
    Dim PackId As Integer

    Dim Editing As Boolean


    Dim NostockFlg As Boolean

    Dim Proediting As Boolean
    Dim Copt As String

    Dim Stid As Double
    Dim PmUn As Double
    Dim Qty As Double

    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    Dim Paydt As DataTable

    Dim Fbflg As Boolean
    Dim Searchshown As Boolean

End Class
End Namespace
