Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


''' <summary>
''' Cache wrapper for ReportOfReturnPurchases. It follows the same pattern as the other cached
''' reports in this namespace.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfReturnPurchases
   Inherits System.ComponentModel.Component
   Implements ICachedReport
   
   ''' <summary>
   ''' A new report is constructed on every call, and it is given this component's Site.
   ''' </summary>
   Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
      
      ' create the report instance
      Dim report As New ReportOfReturnPurchases
      
      ' keep track of the customized cache key
      report.Site = Site
      
      Return report
   End Function

 
    Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
         Get
             ' This always returns the shared DEFAULT_TIMEOUT; a subclass can override the
             ' property to use its own value.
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
     ''' The key never depends on the request.
     ''' </summary>
     Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
         Dim key As String = Nothing
         ' key will be nothing since this report does not vary by individual request like
         ' parameter fields, logon info, etc... the default will be used
         Return key
     End Function
 
 End Class
