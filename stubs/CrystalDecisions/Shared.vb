' Part of the stand-in for Crystal Reports (CrystalDecisions.Shared): the export settings the forms
' fill in before ReportDocument.Export writes a PDF file.
Namespace CrystalDecisions.Shared

    Public Enum ExportDestinationType
        NoDestination = 0
        DiskFile = 1
    End Enum

    Public Enum ExportFormatType
        NoFormat = 0
        PortableDocFormat = 5
    End Enum

    ''' <summary>Where and in which format a report is exported.</summary>
    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    ''' <summary>The file an export is written to.</summary>
    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class

    ''' <summary>PDF/RTF/Word options; the forms set none.</summary>
    Public Class PdfRtfWordFormatOptions
    End Class

End Namespace
