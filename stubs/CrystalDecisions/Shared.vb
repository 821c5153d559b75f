' Stand-in for Crystal Reports' CrystalDecisions.Shared (the real library can't be had here).
' Only the types and members Almox calls: export options and their destinations/formats,
' the print options' paper enums, and the page request context the viewer form passes on.
Namespace CrystalDecisions.Shared

    Public Enum ExportFormatType
        NoFormat = 0
        CrystalReport = 1
        RichText = 2
        WordForWindows = 3
        Excel = 4
        PortableDocFormat = 5
        HTML32 = 6
        HTML40 = 7
        ExcelRecord = 8
    End Enum

    Public Enum ExportDestinationType
        NoDestination = 0
        DiskFile = 1
    End Enum

    Public Enum PaperOrientation
        DefaultPaperOrientation = 0
        Portrait = 1
        Landscape = 2
    End Enum

    Public Enum PaperSize
        DefaultPaperSize = 0
        PaperLetter = 1
        PaperLegal = 5
        PaperA3 = 8
        PaperA4 = 9
    End Enum

    ''' <summary>Where and how ReportDocument.Export writes the report.</summary>
    Public Class ExportOptions
        Public Property ExportFormatType As ExportFormatType = ExportFormatType.NoFormat
        Public Property ExportDestinationType As ExportDestinationType = ExportDestinationType.NoDestination
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String = ""
    End Class

    Public Class ExcelFormatOptions
    End Class

    Public Class PdfRtfWordFormatOptions
    End Class

    ''' <summary>Asks the format engine about the report's pages.</summary>
    Public Class ReportPageRequestContext
    End Class

End Namespace
