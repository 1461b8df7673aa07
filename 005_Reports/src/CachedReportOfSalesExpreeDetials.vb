Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


''' <summary>
''' Cache wrapper for ReportOfSalesExpreeDetials. The members are Overridable so a subclass can
''' change the caching behaviour without editing this class.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfSalesExpreeDetials
   Inherits System.ComponentModel.Component
   Implements ICachedReport
   
   ''' <summary>
   ''' A separate report instance is returned on every call.
   ''' </summary>
   Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
      
      ' create the report instance
      Dim report As New ReportOfSalesExpreeDetials
      
      ' keep track of the customized cache key
      report.Site = Site
      
      Return report
   End Function

 
    Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
         Get
             Return CachedReportConstants.DEFAULT_TIMEOUT
         End Get
         Set
         End Set
     End Property

     ''' <summary>
     ''' Caching is always on for this report, whatever value is assigned.
     ''' </summary>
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
     ''' The request is ignored, so one key serves every request.
     ''' </summary>
     Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
         Dim key As String = Nothing
         ' key will be nothing since this report does not vary by individual request like
         ' parameter fields, logon info, etc... the default will be used
         Return key
     End Function
 
 End Class
