' Wraps the ELSANOR.DOGOVOR_ZADOL report as a designer component that implements the Crystal
' Reports ICachedReport contract, so a caching report source can ask it for a cache key, a new
' report instance and fixed cache settings. CreateReport is the only member that builds anything.
' The properties return constants and discard any value assigned to them.
Option Strict Off
Option Explicit On

Imports System
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedDOGOVOR_ZADOL
    Inherits Component
    Implements ICachedReport
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing, so this class adds no request-specific part to the cache key and every
        ' request is treated alike here.
        Return Nothing
    End Function
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt = New ELSANOR.DOGOVOR_ZADOL
        ' The new report takes this component's Site, which is Nothing unless the component has
        ' been placed in a container.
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
            ' Stays false whatever a caller assigns, because the setter below discards the value.
            Return false
        End Get
        Set
            'ignore attempts to set the property.
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout comes from the shared CachedReportConstants value rather than a
            ' per-report setting.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'ignore attempts to set the property.
        End Set
    End Property
End Class
