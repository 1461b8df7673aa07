Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

''' <summary>
''' Each CreateReport call returns a new ReportProductionAnlySortedEng.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReportProductionAnlySortedEng
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    '''Indicates if the report is cacheable as a value of type Boolean 
    <Browsable(False)> Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' The setter discards any value, so this getter always returns True.
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    '''Indicates if the report should be shared as a value of type Boolean 
    <Browsable(False)> Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Always False. Assigning True has no effect.
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    '''Indicates the length of time, in ticks, for which to keep the Report Cached as a value of type TimeSpan 
    <Browsable(False)> Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Always the shared default. Any TimeSpan assigned here is ignored.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' Creates Instance of the Report  
    Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As New ReportProductionAnlySortedEng()
        ' The report gets this component's Site, which is Nothing if the component is not sited.
        report.Site = Site
        Return report
    End Function

    ''' Used to get a customized cache key.  
    Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey

        ' The request argument is never read, and the key is always Nothing.
        Dim key As String = Nothing
        Return key
    End Function

End Class
