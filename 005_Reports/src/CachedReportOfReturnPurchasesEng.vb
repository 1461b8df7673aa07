Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


''' <summary>
''' Cache wrapper for ReportOfReturnPurchasesEng, the English counterpart of
''' CachedReportOfReturnPurchases. Keep the two classes in step when changing the caching rules.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportOfReturnPurchasesEng
   Inherits System.ComponentModel.Component
   Implements ICachedReport
   
   Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
      
      ' create the report instance
      Dim report As New ReportOfReturnPurchasesEng
      
      ' keep track of the customized cache key
      report.Site = Site
      
      Return report
   End Function

 
    ''' <summary>
    ''' This always returns DEFAULT_TIMEOUT, so both language versions expire alike.
    ''' </summary>
    Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
         Get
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

     ''' <summary>
     ''' This always returns False. Because the property is Overridable, a subclass is the place
     ''' to change it.
     ''' </summary>
     Public Overridable Property ShareDBLogonInfo As Boolean Implements ICachedReport.ShareDBLogonInfo
         Get
             Return False
         End Get
         Set
         End Set
     End Property

     Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
         Dim key As String = Nothing
         ' key will be nothing since this report does not vary by individual request like
         ' parameter fields, logon info, etc... the default will be used
         Return key
     End Function
 
 End Class
