' Stand-in for Crystal Reports (see ReportDocument.vb): the shared option and value types the
' program hands to a report.
Namespace CrystalDecisions.Shared

    Public Interface IParameterField
        ReadOnly Property Name As String
    End Interface

    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterDiscreteValue)
    End Class

    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String = ""
    End Class

    Public Class PdfRtfWordFormatOptions
    End Class

    Public Class ExcelFormatOptions
    End Class

    Public Class XmlExportFormatOptions
    End Class

    Public Enum ExportDestinationType
        NoDestination = 0
        DiskFile = 1
    End Enum

    Public Enum ExportFormatType
        NoFormat = 0
        WordForWindows = 1
        Excel = 2
        PortableDocFormat = 3
        Xml = 4
    End Enum

    ''' <summary>Paper sizes, numbered as System.Drawing.Printing.PaperKind (the program also sets a
    ''' printer's own paper kind number here).</summary>
    Public Enum PaperSize
        DefaultPaperSize = 0
        PaperLetter = 1
        PaperA4 = 9
        PaperA5 = 11
    End Enum

    Public Enum PaperOrientation
        DefaultPaperOrientation = 0
        Portrait = 1
        Landscape = 2
    End Enum

    ''' <summary>What a report viewer asks a cached report for.</summary>
    Public Class RequestContext
    End Class

End Namespace
