''' <summary>
''' Lets a report cache obtain the Reports.DiscountVouchers Crystal report via ICachedReport,
''' implemented on a Component. CreateReport supplies a new report joined to this component's site,
''' and the other members answer with fixed cache settings while their setters throw the assigned
''' value away.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDiscountVouchers
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Nothing is cached here; each call returns a report object that did not exist before.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument = New Global.Reports.DiscountVouchers
        ' Passes on the component's site, which is Nothing until the component is placed in a
        ' container.
        report.Site = Me.Site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is ignored, so the value is Nothing for any input.
        Dim key As String = Nothing
        'Default key will be used when the key is not customized
        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Returns True regardless of earlier assignments, as the setter keeps no value.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Returns False; writes are ignored.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Writes are ignored here as well, so the library default timeout always applies
            ' unless a subclass overrides the property.
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As Global.System.TimeSpan)
        End Set
    End Property
End Class
