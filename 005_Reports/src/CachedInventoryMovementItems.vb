Option Strict Off
Option Explicit On

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

''' <summary>
''' Wraps InventoryMovementItems so it can be built and cached through ICachedReport.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedInventoryMovementItems
    Inherits Component
    Implements ICachedReport
Public Sub New()
    MyBase.New
End Sub

''' <summary>
''' Every call builds a new report, and this component keeps no reference to it.
''' </summary>
Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
    Dim report As InventoryMovementItems = New InventoryMovementItems
    ' Gives the report this component's site, which is Nothing while the component is unsited.
    report.Site = Me.Site
    Return report
End Function

''' <summary>
''' Always True, and assignments are discarded.
''' </summary>
Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
        Return true
    End Get
    Set (ByVal Value As Boolean)
    End Set
End Property

Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
    'The key will be used to add to cache if caching is turned on
    'This key also will be used to look up in the cache.
    'The Default cache key can be overridden by returning a string here
    'By Default the CacheManager will generate the Key.
    Dim key As String = Nothing
    Return key
End Function

''' <summary>
''' Always False, and assignments are discarded.
''' </summary>
Public Overridable Property ShareDBLogonInfo As Boolean Implements ICachedReport.ShareDBLogonInfo
    Get
        Return False
    End Get
    Set(value As Boolean)

    End Set
End Property

''' <summary>
''' Fixed at the shared default, and assignments are discarded.
''' </summary>
Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
    Get
        Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(value As TimeSpan)

    End Set
End Property
End Class
