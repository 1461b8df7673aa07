' Builds ReportOfDetialsMovementEntryEng documents on demand for the report engine and publishes a
' fixed caching policy for them. Each CreateReport call returns a new instance that shares this
' component's Site. The properties always allow caching, never share database logon information,
' and expire after the default timeout.
Imports System
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Windows
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Design
Imports System.Drawing

''' <summary>
''' The toolbox shows the report.bmp resource taken from the assembly in which ExportOptions is
''' defined.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfDetialsMovementEntryEng
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Overloads Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfDetialsMovementEntryEng
        report = New ReportOfDetialsMovementEntryEng

        ' The report receives this component's Site, giving it access to the same container and
        ' services.
        report.Site = Me.Site

        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' Because the key stays Nothing, nothing from the request is used in building it.
        key = Nothing

        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' This value is fixed, since the setter below drops any value assigned to it.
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
            ' The timeout is read from CachedReportConstants on every get, so assigning a new
            ' TimeSpan has no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class
