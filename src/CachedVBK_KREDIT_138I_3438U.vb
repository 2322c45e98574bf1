''' <summary>
''' Serves as a cached report source for VBK_KREDIT_138I_3438U, with its own distinct report type.
''' The caching layer calls CreateReport to get new documents. Cacheability, logon sharing and
''' timeout are fixed values, and assignments to them are ignored. No custom key is built from
''' requests.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedVBK_KREDIT_138I_3438U
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
	
    ''' <summary>
    ''' Always true, so every instance is offered to the cache; the empty setter makes this fixed.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
	
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            ' do nothing
        End Set
    End Property
	
    ''' <summary>
    ''' Assigning a timeout has no effect; the library default constant is always returned.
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
        Dim rpt As VBK_KREDIT_138I_3438U = New VBK_KREDIT_138I_3438U
        ' Passing the Site along keeps the created report in the same container as this component.
        rpt.Site = Me.Site
        Return rpt
    End Function
	
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' No customized key is produced, so the request contents never change the key from here.
        Return Nothing
    End Function
End Class
