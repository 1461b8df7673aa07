' Stand-in for Crystal Reports (see ReportDocument.vb): the cached-report source that the report
' wrappers implement.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As ReportDocument
        Function GetCustomizedCacheKey(ByVal request As RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
        Public Const DEFAULT_ISCACHEABLE As Boolean = True
        Public Const DEFAULT_SHARE_DB_LOGON_INFO As Boolean = False

        Private Sub New()
        End Sub
    End Class

End Namespace
