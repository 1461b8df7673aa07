''' <summary>
''' Cacheable source for BookingInvoiceReturn. A viewer or server calls CreateReport for each fresh
''' document.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedBookingInvoiceReturn
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always true. Assignments are discarded, so caching stays on.
            Return true
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always false. The empty setter keeps it that way.
            Return false
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Library default timeout. Assigned values are ignored.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As BookingInvoiceReturn
        rptDoc = New BookingInvoiceReturn
        ' A new document is built per call. Copying Site puts it in this component's container,
        ' and Site is Nothing when this component is unsited.
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The request is never read, so the key never varies with it.
        key = Nothing
        'The key will serve as the key in FileBasedCacheDictionay and the prefix of the cached file on the machine.
        Return key
        'if key is nothing, we will generate a cache key for you. 
        'Otherwise, the returned key will be used
    End Function
End Class
