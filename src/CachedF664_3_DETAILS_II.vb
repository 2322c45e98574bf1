' Provides the F664_3_DETAILS_II report to a caching report source through the ICachedReport
' contract. Each CreateReport call builds a new F664_3_DETAILS_II, gives it this component's Site
' and returns it. The cache key, cacheability, logon sharing and timeout are fixed values, and
' assigning to those properties has no effect.
Option Strict Off
Option Explicit On

Imports System
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedF664_3_DETAILS_II
    Inherits Component
    Implements ICachedReport
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' No custom cache key is produced for any request, because Nothing is returned regardless
        ' of the request argument.
        Return Nothing
    End Function
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt = New ELSANOR.F664_3_DETAILS_II
        ' A new report gets this component's Site, so it is sited only when this wrapper is sited.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Fixed at true, so callers cannot turn caching off through this property.
            Return true
        End Get
        Set
            'ignore attempts to set the property.
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'ignore attempts to set the property.
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Returns the shared CachedReportConstants default, and the setter ignores any other
            ' TimeSpan.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'ignore attempts to set the property.
        End Set
    End Property
End Class
