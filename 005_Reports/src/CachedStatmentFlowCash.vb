Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
''' <summary>
''' The toolbox icon is the "report.bmp" resource looked up in the assembly that holds
''' ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedStatmentFlowCash
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        ' Each call builds a new report, so callers never share one instance.
        Dim tempReport As StatmentFlowCash = New StatmentFlowCash()
        ' Passes on the component's site so the report sits in the same container; this is null
        ' when the component is not sited.
        tempReport.Site = Me.Site
        Return tempReport
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey

        Dim key As String = Nothing

        ' By default, the ReportSource object will figure out the key to use for caching
        ' the report job, based on the logged on user, the parameter field values, the
        ' Formula fields,... etc. You can override these default and specify your
        ' own key here.

        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' The setter drops assignments, so this always reads True unless a subclass overrides
            ' it.
            Return True
        End Get

        Set

        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Always False, and assigned values are dropped, so cached copies never share database
            ' logon info.
            Return False
        End Get
        Set

        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Always the library default timeout; the setter drops assigned values.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set

        End Set
    End Property
End Class

<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedStatmentFlowCashEng
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim tempReport As StatmentFlowCashEng = New StatmentFlowCashEng()
        ' Builds a new English report on each call and passes on the component's site, which may
        ' be null.
        tempReport.Site = Me.Site
        Return tempReport
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey

        Dim key As String = Nothing

        ' By default, the ReportSource object will figure out the key to use for caching
        ' the report job, based on the logged on user, the parameter field values, the
        ' Formula fields,... etc. You can override these default and specify your
        ' own key here.

        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Always True; assignments are dropped.
            Return True
        End Get

        Set

        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Always False; assignments are dropped.
            Return False
        End Get
        Set

        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Always the library default; assignments are dropped.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set

        End Set
    End Property
End Class
