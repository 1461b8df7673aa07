Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


''' <summary>
''' Cache wrapper for ReportPurchasesMovement. It has no English pairing among these files.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportPurchasesMovement
   Inherits System.ComponentModel.Component
   Implements ICachedReport
   
   ''' <summary>
   ''' A new report object is created on every call, and it is handed this component's Site.
   ''' </summary>
   Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
      
      ' create the report instance
      Dim report As New ReportPurchasesMovement
      
      ' keep track of the customized cache key
      report.Site = Site
      
      Return report
   End Function

 
    Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
         Get
             ' This is the timeout constant shared by every cached report here.
             Return CachedReportConstants.DEFAULT_TIMEOUT
         End Get
         Set
         End Set
     End Property

     ''' <summary>
     ''' This always returns True; override the property to disable caching for this report.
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
     ''' The request is never read, so one key covers every request.
     ''' </summary>
     Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
         Dim key As String = Nothing
         ' key will be nothing since this report does not vary by individual request like
         ' parameter fields, logon info, etc... the default will be used
         Return key
     End Function
 
 End Class
