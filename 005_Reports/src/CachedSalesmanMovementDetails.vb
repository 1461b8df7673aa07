Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Class that creates the report
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedSalesmanMovementDetails
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Property that indicates if the report is cacheable.
    ''' </summary>
    <Browsable(False)> _
    Public overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True. The setter discards any assigned value, so caching cannot be switched
            ' off through this property.
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Property that indicates if the report will share connection information
    ''' </summary>
    <Browsable(False)> _
    Public overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always False, so database logon details are never shared. Assignments through the
            ' setter are ignored.
            return false
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' The amount of time it takes for the cached report to expire.
    ''' </summary>
    <Browsable(False)> _
    Public overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Every instance uses the shared default timeout. Values assigned through the setter
            ' are discarded.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Creates the report and sets data
    ''' </summary>
    Public overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As SalesmanMovementDetails
        rpt = New SalesmanMovementDetails
            ' Each call builds a new report that takes this component's site, which is Nothing
            ' when the component is unsited.
            rpt.Site = Site

        Return rpt
    End Function

    ''' <summary>
    ''' Returns the customized cache key.
    ''' </summary>
    Public overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing means no customized key is supplied, so the request argument plays no part in
        ' caching.
        Dim key As String = Nothing

        Return key
    End Function
End Class
