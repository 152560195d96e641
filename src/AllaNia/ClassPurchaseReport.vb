' Declares ClassPurchaseReport as an empty serializable class with no members.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports DevExpress.XtraSpreadsheet.Commands

Namespace allaNia
<Serializable> _
Public Class ClassPurchaseReport
End Class
End Namespace
