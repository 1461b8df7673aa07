' Creates ReportOfMovementEntry documents for the report engine and states a constant caching
' policy for them. Each call to CreateReport produces a new document linked to this component's
' Site. The properties allow caching, withhold database logon sharing, and use the shared default
' timeout.
Imports System
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Windows
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Design
Imports System.Drawing

''' <summary>
''' The image for the designer toolbox is the embedded report.bmp resource next to ExportOptions.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfMovementEntry
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Overloads Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfMovementEntry
        report = New ReportOfMovementEntry

        ' Handing over the Site lets the report find the same services as the component that
        ' created it.
        report.Site = Me.Site

        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' No custom cache key is supplied, and the request context is left unread.
        key = Nothing

        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' The value is constant; the empty setters here and on the next two properties ignore
            ' assignments.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Shared with the other cached report classes, so one change in CachedReportConstants
            ' moves all of their timeouts.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class
