''' <summary>
''' Acts as a cached report source for the Crystal Reports library and produces PS_Credit_SELNEZO
''' documents. The cache settings are fixed: the report is cacheable, database logon info is not
''' shared, and the timeout is the library's default constant. Because every setter discards its
''' value, callers cannot change these settings at runtime. A subclass can override the members.
''' GetCustomizedCacheKey gives no custom key for any request.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedPS_Credit_SELNEZO
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    Public Sub New()
        MyBase.New
    End Sub
    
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
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Returns a new PS_Credit_SELNEZO on every call, never an instance kept by this component.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As PS_Credit_SELNEZO = New PS_Credit_SELNEZO()
        ' The fresh report gets this component's Site, so it sits in the same container context;
        ' Site is Nothing when the component is not sited.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned whatever the request holds, so the request never shapes a key.
        Return Nothing
    End Function
End Class
