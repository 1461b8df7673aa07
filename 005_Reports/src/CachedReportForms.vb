Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

''' <summary>
''' The toolbox icon is the report.bmp resource in the assembly that defines ExportOptions.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfMovementEntryEng
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Builds a fresh report on every call and keeps no reference to it, so whoever receives the
    ''' instance owns it and must dispose it.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfMovementEntryEng
        report = New ReportOfMovementEntryEng()
        ' Hand the component's own site to the new report so it reaches the same container
        ' services. When this component is not sited, Site is Nothing and the report gets no site
        ' either.
        report.Site = Me.Site
        CreateReport = report
    End Function

    ''' <summary>
    ''' Default is true (report is cacheable)
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' The setter below discards its value, so assigning False has no effect. Only a
            ' subclass override can turn caching off.
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Stays False whatever is assigned, so each report keeps its own database logon.
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The setter ignores its value; override the getter to give one report a different timeout.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' All seven classes read this one shared constant, so changing it changes the timeout
            ' of every report here at once.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default key is created by CRdownstream cache manager in SAP BI platform. 
        ' This function can return a key to avoid the default mechanism.
        ' The key has to be unique for each report document.
        Dim key As String
        key = Nothing
        Return key
    End Function

End Class

''' <summary>
''' Same members as the movement entry class; only the report type built in CreateReport differs, so
''' keep changes to the shared settings in step across all seven.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfMovementTax
    Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfMovementTax
        report = New ReportOfMovementTax()
        ' Passes this component's site on, as in the movement entry class; an unsited component
        ' yields a report with no site.
        report.Site = Me.Site
        ' A new instance on every call, not held here, so the caller owns and disposes it.
        CreateReport = report
    End Function

    ''' <summary>
    ''' Default is true (report is cacheable)
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Fixed True because the setter discards assignments.
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed False because the setter discards assignments.
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default key is created by CRDownstream cache manager in SAP BI platform. 
        ' This function can return a key to avoid the default mechanism.
        ' The key has to be unique for each report document.
        Dim key As String
        key = Nothing
        Return key
    End Function

End Class

''' <summary>
''' Same pattern as the other classes; only the English tax movement report type differs.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfMovementTaxEng
    Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfMovementTaxEng
        report = New ReportOfMovementTaxEng()
        ' Shares this component's site with the new report; Nothing when unsited.
        report.Site = Me.Site
        ' A new instance on every call, not held here, so the caller owns and disposes it.
        CreateReport = report
    End Function

    ''' <summary>
    ''' Default is true (report is cacheable)
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default key is created by CRDownstream cache manager in SAP BI platform. 
        ' This function can return a key to avoid the default mechanism.
        ' The key has to be unique for each report document.
        Dim key As String
        key = Nothing
        Return key
    End Function

End Class




''' <summary>
''' Same pattern as the other classes; only the payment voucher report type differs.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfPaymentVouchers
    Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfPaymentVouchers
        report = New ReportOfPaymentVouchers()
        ' Shares this component's site with the new report; Nothing when unsited.
        report.Site = Me.Site
        ' A new instance on every call, not held here, so the caller owns and disposes it.
        CreateReport = report
    End Function

    ''' <summary>
    ''' Default is true (report is cacheable)
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default key is created by CRDownstream cache manager in SAP BI platform. 
        ' This function can return a key to avoid the default mechanism.
        ' The key has to be unique for each report document.
        Dim key As String
        key = Nothing
        Return key
    End Function

End Class


''' <summary>
''' Same pattern as the other classes; only the English payment voucher report type differs.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfPaymentVouchersEng
    Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfPaymentVouchersEng
        report = New ReportOfPaymentVouchersEng()
        ' Shares this component's site with the new report; Nothing when unsited.
        report.Site = Me.Site
        ' A new instance on every call, not held here, so the caller owns and disposes it.
        CreateReport = report
    End Function

    ''' <summary>
    ''' Default is true (report is cacheable)
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default key is created by CRDownstream cache manager in SAP BI platform. 
        ' This function can return a key to avoid the default mechanism.
        ' The key has to be unique for each report document.
        Dim key As String
        key = Nothing
        Return key
    End Function

End Class

''' <summary>
''' Same pattern as the other classes; only the promissory voucher report type differs.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfPromissoryVouchers
    Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfPromissoryVouchers
        report = New ReportOfPromissoryVouchers()
        ' Shares this component's site with the new report; Nothing when unsited.
        report.Site = Me.Site
        ' A new instance on every call, not held here, so the caller owns and disposes it.
        CreateReport = report
    End Function

    ''' <summary>
    ''' Default is true (report is cacheable)
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default key is created by CRDownstream cache manager in SAP BI platform. 
        ' This function can return a key to avoid the default mechanism.
        ' The key has to be unique for each report document.
        Dim key As String
        key = Nothing
        Return key
    End Function

End Class


''' <summary>
''' Same pattern as the other classes; only the English promissory voucher report type differs.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfPromissoryVouchersEng
    Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfPromissoryVouchersEng
        report = New ReportOfPromissoryVouchersEng()
        ' Shares this component's site with the new report; Nothing when unsited.
        report.Site = Me.Site
        ' A new instance on every call, not held here, so the caller owns and disposes it.
        CreateReport = report
    End Function

    ''' <summary>
    ''' Default is true (report is cacheable)
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default key is created by CRDownstream cache manager in SAP BI platform. 
        ' This function can return a key to avoid the default mechanism.
        ' The key has to be unique for each report document.
        Dim key As String
        key = Nothing
        Return key
    End Function

End Class
