' Holds a seller's address, tax number and contact details as plain string properties with no
' logic or validation, so any field may be left Nothing.
Imports Newtonsoft.Json
Imports System.Drawing.Imaging
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Namespace allaNia
Public Class SupplierParty
    Public Property seller_other_id As String
    Public Property seller_adrs_line1 As String
    Public Property seller_adrs_line2 As String
    ''' <summary>
    ''' Building, address and postal numbers are strings, so leading zeros and non-digit characters
    ''' are kept exactly as given.
    ''' </summary>
    Public Property seller_bldg_number As String
    Public Property seller_adrs_number As String
    Public Property seller_city As String
    Public Property seller_postal_code As String
    Public Property seller_state As String
    Public Property seller_district As String
    Public Property seller_country_code As String
    Public Property seller_vat_number As String
    Public Property seller_name As String
    Public Property seller_email As String
    Public Property seller_phone As String
End Class
End Namespace
