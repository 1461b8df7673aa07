Option Explicit On
Option Strict On

'Cached Report Class for report source ReportCommOfSalesmanSalesInvoice
<Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReportCommOfSalesmanSalesInvoice
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    'specifies whether the report job object should be cached 
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True; the setter below throws away any assigned value, so caching cannot be
            ' switched off through this property.
            Return True
        End Get

    Set (ByVal Value As Boolean)
        'do nothing
    End Set
    End Property

    'specifies whether the data should be refresh from the database
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always False; any value assigned through the setter is ignored.
            Return False
        End Get
        Set (ByVal Value As Boolean)
            'do nothing
        End Set
    End Property


    'the time limit or TTL(Time To Live) of cached report job object
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Always the library's default timeout; an assigned TimeSpan is dropped by the empty
            ' setter.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set (ByVal Value As TimeSpan)
            'do nothing
        End Set
    End Property



    'create the report object
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new report document is built on every call; this class keeps no reference to it and
        ' never reuses it.
        Dim Report As New ReportCommOfSalesmanSalesInvoice
        ' Passes this component's site on to the report document; when the component is not sited,
        ' Site is Nothing and the report gets Nothing too.
        Report.Site = Site
        Return Report
    End Function


    ' Add any parameter fields or database logon information that would affect the 
    ' data returned from the database.
    '
    ' These changes persist throughout the life of the cached instance.
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request argument is never read and the key stays Nothing, so no parameter or logon
        ' value from the request becomes part of the cache key.
        Dim key As String = Nothing

        Return key
    End Function
End Class

'Cached Report Class for report source ReportCommOfSalesmanSalesInvoiceDet
<Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReportCommOfSalesmanSalesInvoiceDet
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    'specifies whether the report job object should be cached 
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Fixed at True; the empty setter ignores any assignment.
            Return True
        End Get

    Set (ByVal Value As Boolean)
        'do nothing
    End Set
    End Property

    'specifies whether the data should be refresh from the database
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed at False whatever is assigned.
            Return False
        End Get
        Set (ByVal Value As Boolean)
            'do nothing
        End Set
    End Property


    'the time limit or TTL(Time To Live) of cached report job object
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set (ByVal Value As TimeSpan)
            'do nothing
        End Set
    End Property



    'create the report object
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call returns a fresh detail report document; nothing here caches or reuses it.
        Dim Report As New ReportCommOfSalesmanSalesInvoiceDet
        ' The report takes this component's site, which is Nothing when the component is not
        ' sited.
        Report.Site = Site
        Return Report
    End Function


    ' Add any parameter fields or database logon information that would affect the 
    ' data returned from the database.
    '
    ' These changes persist throughout the life of the cached instance.
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is not read, so the key is Nothing for every request and no parameter or
        ' logon value from it is added.
        Dim key As String = Nothing

        Return key
    End Function
End Class

'Cached Report Class for report source ReportCommOfSalesmanSalesInvoiceEng
<Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReportCommOfSalesmanSalesInvoiceEng
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    'specifies whether the report job object should be cached 
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Fixed at True; assignments are discarded.
            Return True
        End Get

    Set (ByVal Value As Boolean)
        'do nothing
    End Set
    End Property

    'specifies whether the data should be refresh from the database
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set (ByVal Value As Boolean)
            'do nothing
        End Set
    End Property


    'the time limit or TTL(Time To Live) of cached report job object
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set (ByVal Value As TimeSpan)
            'do nothing
        End Set
    End Property



    'create the report object
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new English report document is built on every call.
        Dim Report As New ReportCommOfSalesmanSalesInvoiceEng
        ' Shares this component's site, or Nothing when unsited.
        Report.Site = Site
        Return Report
    End Function


    ' Add any parameter fields or database logon information that would affect the 
    ' data returned from the database.
    '
    ' These changes persist throughout the life of the cached instance.
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request; the request argument is never read.
        Dim key As String = Nothing

        Return key
    End Function
End Class

'Cached Report Class for report source ReportOfBookingInvoice
<Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReportOfBookingInvoice
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    'specifies whether the report job object should be cached 
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Fixed at True; assignments are discarded.
            Return True
        End Get

    Set (ByVal Value As Boolean)
        'do nothing
    End Set
    End Property

    'specifies whether the data should be refresh from the database
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set (ByVal Value As Boolean)
            'do nothing
        End Set
    End Property


    'the time limit or TTL(Time To Live) of cached report job object
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set (ByVal Value As TimeSpan)
            'do nothing
        End Set
    End Property



    'create the report object
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new booking invoice document is built on every call and not kept here.
        Dim Report As New ReportOfBookingInvoice
        ' Shares this component's site, or Nothing when unsited.
        Report.Site = Site
        Return Report
    End Function


    ' Add any parameter fields or database logon information that would affect the 
    ' data returned from the database.
    '
    ' These changes persist throughout the life of the cached instance.
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request, so no value from the request is added to the
        ' cache key.
        Dim key As String = Nothing

        Return key
    End Function
End Class

'Cached Report Class for report source ReportOfBookingInvoiceEng
<Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReportOfBookingInvoiceEng
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    'specifies whether the report job object should be cached 
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Fixed at True; assignments are discarded.
            Return True
        End Get

    Set (ByVal Value As Boolean)
        'do nothing
    End Set
    End Property

    'specifies whether the data should be refresh from the database
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set (ByVal Value As Boolean)
            'do nothing
        End Set
    End Property


    'the time limit or TTL(Time To Live) of cached report job object
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set (ByVal Value As TimeSpan)
            'do nothing
        End Set
    End Property



    'create the report object
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new English booking invoice document is built on every call.
        Dim Report As New ReportOfBookingInvoiceEng
        ' Shares this component's site, or Nothing when unsited.
        Report.Site = Site
        Return Report
    End Function


    ' Add any parameter fields or database logon information that would affect the 
    ' data returned from the database.
    '
    ' These changes persist throughout the life of the cached instance.
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request; the request argument is never read.
        Dim key As String = Nothing

        Return key
    End Function
End Class

'Cached Report Class for report source ReportOfBookingInvoiceReturn
<Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReportOfBookingInvoiceReturn
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    'specifies whether the report job object should be cached 
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Fixed at True; assignments are discarded.
            Return True
        End Get

    Set (ByVal Value As Boolean)
        'do nothing
    End Set
    End Property

    'specifies whether the data should be refresh from the database
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set (ByVal Value As Boolean)
            'do nothing
        End Set
    End Property


    'the time limit or TTL(Time To Live) of cached report job object
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set (ByVal Value As TimeSpan)
            'do nothing
        End Set
    End Property



    'create the report object
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new return report document is built on every call and not kept here.
        Dim Report As New ReportOfBookingInvoiceReturn
        ' Shares this component's site, or Nothing when unsited.
        Report.Site = Site
        Return Report
    End Function


    ' Add any parameter fields or database logon information that would affect the 
    ' data returned from the database.
    '
    ' These changes persist throughout the life of the cached instance.
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request; no value from the request is added to the cache
        ' key.
        Dim key As String = Nothing

        Return key
    End Function
End Class
