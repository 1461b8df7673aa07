' Provides the production order report to a report cache as a designer component. CreateReport
' builds a new report bound to this component's Site; the properties hold fixed answers:
' cacheable, no shared database logon, shared default timeout.
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System
Imports System.ComponentModel
Imports System.Drawing.Design
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedReportOfProductionOrder
Inherits Component
Implements ICachedReport

Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
    
    ' Every call builds a separate report object, sited like this component so container services
    ' carry over.
    Dim report As ReportOfProductionOrder
    report = New ReportOfProductionOrder
    report.Site = Me.Site
    return report

End Function

''' <summary>
''' The request is ignored and Nothing comes back.
''' </summary>
Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
    Dim key As String
    key = Nothing
    Return key
End Function

Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
    Get
        Return True
    End Get
    Set(value As Boolean)

    End Set
End Property

''' <summary>
''' Fixed at False; the empty setter discards assigned values.
''' </summary>
Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
    Get
        Return False
    End Get
    Set(value As Boolean)

    End Set
End Property

Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
    Get
        return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(value As TimeSpan)

    End Set
End Property

End Class
