' Stand-in for CrystalDecisions.ReportSource (Crystal Reports): the cached-report contract.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.ReportSource

    ''' <summary>A component that creates report instances and says how long they may be cached.</summary>
    Public Interface ICachedReport
        Function CreateReport() As ReportDocument
        Function GetCustomizedCacheKey(request As RequestContext) As String
        Property CacheTimeOut As TimeSpan
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
    End Interface

    ''' <summary>The request a cache key is computed for.</summary>
    Public Class RequestContext
    End Class

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(2)

        Private Sub New()
        End Sub
    End Class

End Namespace
