' Stands in for Crystal Reports (CrystalDecisions.ReportSource): the cache interface that the
' program's Cached<report> components implement. Nothing caches reports here.
Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)

        Private Sub New()
        End Sub
    End Class

End Namespace
