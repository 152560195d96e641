' Declares the designer-generated Purchase form: its WithEvents grids, group box and buttons, plus
' form-level fields that keep flags, row indexes, mouse coordinates, Double amounts and strings
' for the life of each form instance.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Ionic.Zip
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses, and assigning a
    ''' new control to one of these fields moves those handlers to it.
    ''' </summary>
    Friend WithEvents DgvOrd As System.Windows.Forms.DataGridView
    Friend WithEvents FraLpo As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These four are DevExpress SimpleButtons, while the other buttons are standard WinForms
    ''' Button controls.
    ''' </summary>
    Friend WithEvents BtnToFlex1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnToFlex2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnRight As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnLeft As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnLpoCon As System.Windows.Forms.Button
    Friend WithEvents BtnLpoexit As System.Windows.Forms.Button
    Friend WithEvents DgvLpo2 As System.Windows.Forms.DataGridView
    Friend WithEvents DgvLpo1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnDataloader As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button

    ''' <summary>
    ''' Until assigned, each field holds its type's default: False for Boolean, 0 for Integer and
    ''' Double, Nothing for String.
    ''' </summary>
    Private setflg As Boolean
    Private Crow As Integer
    Private Mrow As Integer
    Private Packflg As String
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' Dim at class level declares a Private field, so these have the same access as the Private
    ''' fields around them.
    ''' </summary>
    Dim Sgstamt As Double
    Dim Cgstamt As Double
    Dim Igstamt As Double
    Dim Cess As Double
    Dim Cess2 As Double
    Dim Akdumfirst As Boolean
    Dim Nogroup As Boolean
    Dim ImportId As Double
    Dim ImportType As Integer
    Private NewProdText As String
    Private NewProdRow As Integer
    Dim Stid As Double
    Dim sSrchFlg As String
    Private Editing As Boolean
    Private Proediting As Boolean
    Dim LastCol As Integer
    Dim Qtyvalidate As Boolean
    Dim Codevalidate As Boolean
    Private NewProd As Boolean

End Class
End Namespace
