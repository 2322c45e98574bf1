''' <summary>
''' Serves as a cached report source that the Crystal Reports caching layer calls through
''' CreateReport to get fresh VBK_KREDIT_138I documents. Every property returns a fixed value and
''' ignores assignments, so callers and designers cannot change the cache settings. No per-request
''' cache key is given.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedVBK_KREDIT_138I
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
	
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
	
    ''' <summary>
    ''' The getter is constant and the setter is empty, so database logon information is never
    ''' reported as shared, whatever a caller assigns.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            ' do nothing
        End Set
    End Property
	
    ''' <summary>
    ''' Uses the library's default timeout constant; any value assigned here is discarded.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' do nothing
        End Set
    End Property
	
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As VBK_KREDIT_138I = New VBK_KREDIT_138I
        ' Copying this component's Site gives each new report the same container context as its
        ' cached wrapper.
        rpt.Site = Me.Site
        Return rpt
    End Function
	
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing supplies no customized key, whatever the request holds.
        Return Nothing
    End Function
End Class
