' Supplies fresh ReportOfDetialsMovementEntry documents to the report engine and describes how
' they are cached. CreateReport builds a new instance each time and attaches this component's
' Site. The three policy properties return constants: cacheable, no shared logon information, and
' the shared default timeout.
Imports System
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Windows
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Design
Imports System.Drawing

''' <summary>
''' The report.bmp resource embedded alongside ExportOptions becomes the toolbox image.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfDetialsMovementEntry
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Overloads Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfDetialsMovementEntry
        report = New ReportOfDetialsMovementEntry

        ' Copying Site means the report is hosted by the same container as this component.
        report.Site = Me.Site

        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The request argument is ignored, and a null key means no customized key is provided.
        key = Nothing

        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' The setters for IsCacheable, ShareDBLogonInfo and CacheTimeOut are empty, so
            ' assigning to them changes nothing.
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
            ' This common constant ties the expiry of this report to the other cached reports.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class
