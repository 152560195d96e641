' Holds per-instance state for a designer-marked Windows Forms partial class; each member declared
' here is a private field, so its value lasts as long as the form instance and is shared by all
' code of the class.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Math


Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Billing
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim LtCtyp As Integer

    Dim Lttyp As Integer

    Dim Tloydis As Double
    Dim Decpos As Integer
    Dim Totqty As Double

    Dim Avgcost As Double
    ''' <summary>
    ''' One As clause covers both names, so Crow and Mrow are each Integer.
    ''' </summary>
    Dim Crow, Mrow As Integer
    Dim Bqty As Double
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Dim TCess As Double
    Dim Tcess2 As Double
    Dim Hfil As String
    Dim Export As Boolean
    Dim Hd As String
    Dim ChangedRate As Double
    Dim ICardno As String
    Dim Multirate As Boolean
    Dim PayTot As Double
    Dim Tstock As Double
    Dim TUstock As Double
    ''' <summary>
    ''' Starts as Nothing; no code here creates or closes the writer.
    ''' </summary>
    Dim DiagSw As System.IO.StreamWriter
    Dim Cunm As String
    Dim NoPort As Boolean
    Dim NoPoleDisp As Boolean
    Dim BaseCurIndx As Integer
    Dim sSrchFlg As String
    Dim PackId As Integer
    Dim Editing As Boolean
    Dim Proediting As Boolean
    ''' <summary>
    ''' Both Stid and PmUn are Double, since the single As clause applies to each name.
    ''' </summary>
    Dim Stid, PmUn As Double
    Dim Qty As Double

    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    Dim Paydt As DataTable
    Dim Fbflg As Boolean
    Dim Lastcol As Integer


    Dim OfAmt As Double
End Class
End Namespace
