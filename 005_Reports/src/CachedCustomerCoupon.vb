' Wraps the CustomerCoupon report as a component that the Crystal Reports caching framework can
' use, reporting the library's default cache settings and building a new report document whenever
' one is requested.
Imports System.ComponentModel

<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCustomerCoupon
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()

    End Sub

#Region "Cache Expiry"
    ''' <summary>
    ''' The getter always returns the library default and the setter ignores its value, so assigning
    ''' this has no effect unless a subclass overrides it.
    ''' </summary>
    Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_ISCACHEABLE
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_SHARE_DB_LOGON_INFO
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
    ''' <summary>
    ''' Like the properties above, the timeout is fixed at the library default.
    ''' </summary>
    Public Overridable Property CacheTimeOut As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

#End Region


    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As New CustomerCoupon()

        ' Passing this component's Site gives the new report the same container context as its
        ' wrapper.
        rptDoc.Site = Me.Site

        Return rptDoc
    End Function

    ''' <summary>
    ''' The request is never read, and every call returns Nothing, so no custom cache key is
    ''' supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key

    End Function
End Class
