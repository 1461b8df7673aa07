' Supplies the RptReportPayrollStatmentTotalEng report to the Crystal Reports cache via
' ICachedReport, each cache setting a constant: cacheable, logon not shared, the default timeout
' and no custom key.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRptReportPayrollStatmentTotalEng
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(value As Boolean)
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns False no matter what is assigned, since the setter discards the value.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Shares its timeout with every wrapper that reads this constant, and assignments
            ' through the setter have no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As TimeSpan)
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each call yields a separate report instance, given this component's Site so both sit under
    ''' the same container.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        Dim rpt As New RptReportPayrollStatmentTotalEng
        rpt.Site = Me.Site
        Return rpt

    End Function

    ''' <summary>
    ''' The request is never read, so every request gets the same result.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        'Default key will be used
        Return key

    End Function
End Class
