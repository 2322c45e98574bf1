' Exposes the MOTCH402 report to the report-caching layer through ICachedReport. CreateReport
' builds a fresh MOTCH402 document tied to this component's site, and the other members return
' fixed values. Every setter discards what it is given, so assigning a property never changes its
' getter.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedMOTCH402
    Inherits Component
    Implements ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)


        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A new document is built on each call, so separate callers never share one instance.
        Dim report As ReportDocument = New MOTCH402()
        ' Passes on the container site; this is Nothing while the component is unsited.
        report.Site = Me.Site

        Return report
    End Function

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey

        Return Nothing
    End Function

End Class
