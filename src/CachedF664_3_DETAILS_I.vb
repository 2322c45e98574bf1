' Exposes the F664_3_DETAILS_I report through the ICachedReport contract, so a caching report
' source can request a cache key, a new report instance and fixed cache settings from one
' component. CreateReport builds a new F664_3_DETAILS_I each time it is called and hands over this
' component's Site. The other members return constants and ignore assignments.
Option Strict Off
Option Explicit On

Imports System
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedF664_3_DETAILS_I
    Inherits Component
    Implements ICachedReport
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Nothing here means no request-specific cache key is supplied by this class.
        Return Nothing
    End Function
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt = New ELSANOR.F664_3_DETAILS_I
        ' The site is copied before the report is returned, so the caller receives a report
        ' already attached to the same container as this component, or to none.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'ignore attempts to set the property.
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Reads back false even after an assignment, since the setter is empty.
            Return false
        End Get
        Set
            'ignore attempts to set the property.
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Uses the shared default from CachedReportConstants and does not vary with the
            ' request.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'ignore attempts to set the property.
        End Set
    End Property
End Class
