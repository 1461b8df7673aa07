' Lets the Crystal Reports caching layer create ReportOfSalesmanSalesInvoiceEng reports through a
' component wrapper. The wrapper declares fixed cache behaviour: cacheable, no shared database
' logon, the shared default timeout and no custom cache key.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfSalesmanSalesInvoiceEng
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        ' Every call constructs a new report, and the Site copy makes it a member of the same
        ' container as this component.
        Dim rpt As New ReportOfSalesmanSalesInvoiceEng
        rpt.Site = Me.Site
        CreateReport = rpt

    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable

        Get
            IsCacheable = True
        End Get
        Set(ByVal Value As Boolean)
        End Set

    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo

        Get
            ' The constant False is returned, and values written through the setter are ignored.
            ShareDBLogonInfo = False
        End Get
        Set(ByVal Value As Boolean)
        End Set

    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
        End Set

    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey

        ' The request is not examined, and the returned key is Nothing.
        Dim key As String = Nothing

        Return key

    End Function

End Class
