' Supplies the RptReportPayrollStatmentTotal report to the Crystal Reports cache via
' ICachedReport, answering each cache setting with a constant: cacheable, no shared logon, the
' default timeout and no custom key.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRptReportPayrollStatmentTotal
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Returns True on every get, and the setter throws the assigned value away.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(value As Boolean)
            'do nothing
        End Set
    End Property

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
            ' Read from CachedReportConstants on every get, so the timeout follows that constant
            ' and nothing set here changes it.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As TimeSpan)
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' Creates a new report on each call and copies this component's Site onto it, so the report
    ''' lives in the wrapper's container.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        Dim rpt As New RptReportPayrollStatmentTotal
        rpt.Site = Me.Site
        Return rpt

    End Function

    ''' <summary>
    ''' The request argument is not used.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        'Default key will be used
        Return key

    End Function
End Class
