' Creates ReportOfCheckVouchersEng documents for the report engine and reports a fixed caching
' policy for them. A new document is built on every CreateReport call. The properties permit
' caching, decline to share database logon details, and use the default timeout held in
' CachedReportConstants.
Imports System
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Windows
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Design
Imports System.Drawing

''' <summary>
''' The icon is loaded from the resource named report.bmp in the assembly containing ExportOptions.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfCheckVouchersEng
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Overloads Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfCheckVouchersEng
        report = New ReportOfCheckVouchersEng

        ' The new report inherits this component's Site and so the same hosting container and
        ' services.
        report.Site = Me.Site

        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' Nothing is returned whatever the request holds, so no customized key is offered.
        key = Nothing

        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Only this constant is returned, because the empty setter ignores whatever value a
            ' caller assigns.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Database logon information is not shared, and like the other policy values this
            ' cannot be changed through the setter.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class
