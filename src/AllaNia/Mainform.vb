' Defines a Windows Forms form class marked as designer-generated, holding an integer field, a
' component container and menu-item fields through which code elsewhere in the assembly can reach
' and handle the form's menu commands.
Imports System.Windows.Forms
Imports System.Resources
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Net.Dns
Imports Ionic.Zip
Imports allaNia

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts at zero for each new form instance, because Visual Basic initializes Integer fields
    ''' to zero.
    ''' </summary>
    Private m_ChildFormNumber As Integer
    ''' <summary>
    ''' Typed as the IContainer interface, so any container implementation may be assigned; it is
    ''' Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declaring Handles on these fields attach automatically, and
    ''' reassigning a field moves those handlers to the new item; Friend limits access to this
    ''' assembly.
    ''' </summary>
    Friend WithEvents GSTR1B2BToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GSTR1B2CSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GSTR1HSNToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ACPOSTPO As ToolStripMenuItem
    Friend WithEvents PatchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Einv As ToolStripMenuItem
    Friend WithEvents SalesmanMasterToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents EinvCopy As ToolStripMenuItem
    Friend WithEvents Ecrncopy As ToolStripMenuItem
    Friend WithEvents LoyaltyMenu As ToolStripMenuItem
    Friend WithEvents LoyaltyTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoyaltyMasterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoyaltyLedgerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoyaltyReportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RedeemPointToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoyaltySumaryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoyaltyMasterListToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BalanceSheetConsolidatedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MonthwiseProfitAndLossToolStripMenuItem As ToolStripMenuItem

End Class
End Namespace
