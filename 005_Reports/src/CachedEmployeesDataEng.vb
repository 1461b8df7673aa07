' Feeds the Crystal Reports cache with EmployeesDataEng documents: fixed property answers say
' whether and how long to cache, CreateReport builds a new document on demand, and the cache key
' is left to the default scheme.
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedEmployeesDataEng
Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Always True; the empty setter ignores assignments, so caching stays on.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Always False, and assignments are ignored, so database logon details are never shared.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Each instance returns the shared DEFAULT_TIMEOUT; setting a value has no effect.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport 
        Dim rptDoc As EmployeesDataEng
        rptDoc = New EmployeesDataEng
        ' Copying Site gives the new document this component's container services; it stays
        ' Nothing when the component is unsited.
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Default implementation is to let the ReportSourceBase do the default 
        ' key generation by returning Nothing
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
