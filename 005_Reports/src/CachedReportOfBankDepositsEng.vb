' Hands the report engine a new ReportOfBankDepositsEng document on each CreateReport call,
' together with a fixed caching policy. The properties allow caching, keep database logon details
' unshared, and expire cached entries after the shared default timeout.
Imports System
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Windows
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Design
Imports System.Drawing

''' <summary>
''' The toolbox icon comes from the embedded resource report.bmp in the assembly that holds
''' ExportOptions.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfBankDepositsEng
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Overloads Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfBankDepositsEng
        report = New ReportOfBankDepositsEng

        ' Passing on this component's Site lets the new report use the same container and
        ' services.
        report.Site = Me.Site

        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' Returning Nothing supplies no custom key, and the request argument is never read.
        key = Nothing

        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' The result is constant, and the setter below discards any assigned value, so caching
            ' cannot be switched off at run time.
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
            ' Every cached report class here reads this constant, so changing it alters all their
            ' timeouts together.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

End Class
