' Wraps the PaymentVouchers report as a component that the Crystal Reports cache can drive through
' ICachedReport. The engine reads the three fixed settings and calls CreateReport whenever it
' needs a fresh report instance. No state is held between calls.
Option Explicit On 
Imports System.ComponentModel

<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedPaymentVouchers
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True. The setter discards any assigned value, so callers cannot turn caching
            ' off.
            Return True
        End Get

        Set
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get

        Set
        End Set
    End Property

    Public Overridable Property CacheTimeOut As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get

        Set
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New PaymentVouchers()
        ' Gives the new report this component's site, so it reaches the same container services.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' No custom key is built: the request argument is ignored and Nothing is returned on every
        ' call.
        Dim key As String = Nothing

        Return key
    End Function

End Class
