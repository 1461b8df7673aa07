' Lets the Crystal Reports caching layer create CardAccountBalanceVirual reports through
' CreateReport. Its cache properties return constants, so it is cacheable, does not share logon
' info, and uses the default timeout.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCardAccountBalanceVirual
	Inherits Component
	Implements ICachedReport

	''' <summary>
	''' Each call builds a new CardAccountBalanceVirual and passes it this component's Site.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim rpt As CardAccountBalanceVirual = New CardAccountBalanceVirual()
		rpt.Site = Me.Site
		Return rpt
	End Function

	''' <summary>
	''' Returns Nothing, so the key does not depend on the request.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim cacheKey As String = Nothing
		Return cacheKey
	End Function

	Public Overridable Property IsCacheable As Boolean Implements ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set(ByVal value As Boolean)
		End Set
	End Property

	''' <summary>
	''' Always False; the setter discards any value it is given.
	''' </summary>
	Public Overridable Property ShareDBLogonInfo As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set(ByVal value As Boolean)
		End Set
	End Property

	Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set(ByVal value As TimeSpan)
		End Set
	End Property
End Class
