Imports System.ComponentModel

''' <summary>
''' Cache wrapper for ReveiptVouchersCash. Its toolbox icon is the report.bmp resource in the
''' ExportOptions assembly.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReveiptVouchersCash
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    ''' <summary>
    ''' Every call constructs a fresh report, and nothing is reused inside this method.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReveiptVouchersCash = New ReveiptVouchersCash()
        ' The report takes this component's Site, which is Nothing when the component is unsited.
        report.Site = Me.Site
        Return report
    End Function
    Public Overloads Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        'The key is used by the ReportRequest context to do the lookup in the cahce
        'Return null to let the Reportrequest context create a key.
        'return a valid unique string if you want to specify a custom cache key.
        'This string value, if regeneration is required for each donot return null but generate one in this function.
        Dim key As String = Nothing
        Return key
    End Function
    <Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' The setter drops its value, so this always reads True.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    <Browsable(False)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always False, and assignments are dropped.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    <Browsable(False)> _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Always the library default, and assigned timeouts are dropped.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property
End Class
