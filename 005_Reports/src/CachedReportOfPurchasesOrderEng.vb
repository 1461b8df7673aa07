Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


''' <summary>
''' Exposes the report to the Crystal Reports cache through ICachedReport. Inheriting Component
''' lets it be placed on a designer surface.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfPurchasesOrderEng
   Inherits System.ComponentModel.Component
   Implements ICachedReport
   
   ''' <summary>
   ''' Each call builds a fresh report object, so callers never share one instance.
   ''' </summary>
   Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
      
      ' create the report instance
      Dim report As New ReportOfPurchasesOrderEng
      
      ' keep track of the customized cache key
      report.Site = Site
      
      Return report
   End Function

 
    Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
         Get
             ' All cached reports read this shared constant, so changing it changes every one
             ' of them.
             Return CachedReportConstants.DEFAULT_TIMEOUT
         End Get
         Set
         End Set
     End Property

     Public Overridable Property IsCacheable As Boolean Implements ICachedReport.IsCacheable
         Get
             Return True
         End Get
         Set
         End Set
     End Property

     Public Overridable Property ShareDBLogonInfo As Boolean Implements ICachedReport.ShareDBLogonInfo
         Get
             Return False
         End Get
         Set
         End Set
     End Property

     ''' <summary>
     ''' The request argument is never read here.
     ''' </summary>
     Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
         Dim key As String = Nothing
         ' key will be nothing since this report does not vary by individual request like
         ' parameter fields, logon info, etc... the default will be used
         Return key
     End Function
 
 End Class
