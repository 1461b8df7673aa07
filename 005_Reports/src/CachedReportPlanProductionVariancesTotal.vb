' Serves a report-caching layer with ReportPlanProductionVariancesTotal documents and constant
' cache settings. The properties report fixed values, and CreateReport builds a new report on each
' call, passing it this component's Site so both share one container.
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
    Public Class CachedReportPlanProductionVariancesTotal
       Inherits Component
       Implements ICachedReport

       Public Sub New()

       End Sub


       ''' <summary>
       ''' Reads always give True; setting it changes nothing outside the setter.
       ''' </summary>
       <Browsable(False)> _
       Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
           Get
               Return True
           End Get
           Set(ByVal value As Boolean)
               value = True
           End Set
       End Property

       ''' <summary>
       ''' Always False when read, regardless of what is assigned.
       ''' </summary>
       <Browsable(False)> _
       Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
           Get
               Return False
           End Get
           Set(ByVal value As Boolean)
               value = True
           End Set
       End Property

       ''' <summary>
       ''' The shared default timeout is returned on every read.
       ''' </summary>
       <Browsable(False)> _
       Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
           Get
               Return CachedReportConstants.DEFAULT_TIMEOUT
           End Get
           Set(ByVal value As TimeSpan)
               value = CachedReportConstants.DEFAULT_TIMEOUT
           End Set
       End Property

       ''' <summary>
       ''' Each call gives back a distinct report object carrying this component's Site.
       ''' </summary>
       Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
           Dim rdoc As ReportPlanProductionVariancesTotal = New ReportPlanProductionVariancesTotal()
           rdoc.Site = Site

           Return rdoc
       End Function


       ''' <summary>
       ''' Returns Nothing for every request without reading the request.
       ''' </summary>
       Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
           Dim key As String = Nothing

           Return key
       End Function

   End Class
