' Gives Crystal Reports a cacheable source for the ReportOfBookingSalesInvoice report.
' CreateReport returns a freshly built report that carries this component's site, and the
' properties below set how the cache treats it. These values cannot be changed: caching is on,
' logon details are not shared, no custom key is built, and the library default timeout is used.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Design

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfBookingSalesInvoice
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call makes a new report object, and the line after this one gives it this
        ' component's site, which may be Nothing.
        Dim report As New ReportOfBookingSalesInvoice()
        report.site = site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Set ignores what it receives, so this property always reads False and logon details are
    ''' never shared.
    ''' </summary>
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
End Class
