' Stand-in for the CrystalDecisions.Shared types the program uses (not the real Crystal Reports):
' the export and paper-source options of a ReportDocument.
Namespace [Shared]
    Public Enum ExportDestinationType
        DiskFile
    End Enum

    Public Enum ExportFormatType
        Excel
        WordForWindows
        PortableDocFormat
    End Enum

    Public Enum PaperSource
        Auto
    End Enum

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class

    Public Class ExcelFormatOptions
    End Class

    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class
End Namespace
