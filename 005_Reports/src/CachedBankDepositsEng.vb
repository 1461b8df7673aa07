' Serves the BankDepositsEng report to the Crystal Reports caching engine in the same way as the
' other cached wrappers. Each CreateReport call gives a new report, caching is always on, and the
' timeout is shared. Assignments to the properties are ignored, so their getters return fixed
' values.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing


<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedBankDepositsEng
    Inherits Component
    Implements ICachedReport

#Region " Component Designer generated code "

	Public Sub New()
		MyBase.New()
	End Sub

#End Region

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New BankDepositsEng
        ' Copying the site lets the report reach the same container services as this component.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True, and the setter below drops any assigned value, so caching cannot be
            ' turned off by assignment.
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default caching logic will be used
        ' if this function returns a null/empty string
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

End Class
