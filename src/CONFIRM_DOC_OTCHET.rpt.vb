' Wraps an embedded Crystal Reports layout as a typed ReportClass and pairs it with a cache-aware
' component. CONFIRM_DOC_OTCHET names the embedded .rpt resource and exposes each report section
' by its position in ReportDefinition.Sections. CachedCONFIRM_DOC_OTCHET implements ICachedReport,
' so a report source can ask it for fresh CONFIRM_DOC_OTCHET instances that carry the component's
' own Site. Its caching settings are fixed, and their setters discard any assigned value.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class CONFIRM_DOC_OTCHET
  Inherits ReportClass

  ''' <summary>
  ''' The constructor is empty. The layout is not loaded here; it is found through the resource name
  ''' properties below.
  ''' </summary>
  Public Sub New()
  End Sub

  Public Overrides Property ResourceName() As String
    Get
      ' This is the bare file name of the embedded report. The setter ignores assignments, so the
      ' name cannot change at run time.
      Return "CONFIRM_DOC_OTCHET.rpt"
    End Get
    Set(ByVal value As String)
      ' do nothing
    End Set
  End Property

  Public Overrides Property NewGenerator() As Boolean
    Get
      ' Fixed to True. Assignments are discarded, as with the other overridden properties.
      Return True
    End Get
    Set(ByVal value As Boolean)
      ' do nothing
    End Set
  End Property

  Public Overrides Property FullResourceName() As String
    Get
      ' This is the namespace-qualified manifest resource name. It must match the name under which
      ' CONFIRM_DOC_OTCHET.rpt is embedded in the assembly, or the layout cannot be found when the
      ' report loads.
      Return "ELSANOR.CONFIRM_DOC_OTCHET.rpt"
    End Get
    Set(ByVal value As String)
      ' do nothing
    End Set
  End Property

  ''' <summary>
  ''' The section accessors are hidden from the property grid and from designer serialization. Each
  ''' returns the section at a fixed index, and the digit in a name does not follow that index:
  ''' Section9 is index 0 and Section2 is index 1. Adding or reordering sections in the .rpt changes
  ''' which section each property returns, and an index past the layout's section count fails when
  ''' read.
  ''' </summary>
  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section9() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(0)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(1)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section11() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(2)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section6() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(3)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' GroupHeaderSection1 at index 4 and GroupFooterSection1 at index 11 are the only accessors
      ' named for a group band; every other accessor is identified only by its index.
      Return Me.ReportDefinition.Sections(4)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section17() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(5)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section18() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(6)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section19() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(7)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section13() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(8)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(9)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section14() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(10)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(11)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(12)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section12() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(13)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(14)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(15)
    End Get
  End Property

  <Browsable(False), _
  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Index 16 is the highest one used, so the layout must hold at least 17 sections for every
      ' accessor to work.
      Return Me.ReportDefinition.Sections(16)
    End Get
  End Property


End Class

''' <summary>
''' Component wrapper that a designer surface or report source can hold. Its toolbox bitmap is a
''' resource resolved relative to the ExportOptions type.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCONFIRM_DOC_OTCHET
  Inherits Component
  Implements ICachedReport

  Public Sub New()
  End Sub

  ''' <summary>
  ''' Always reports the report as cacheable; the setter discards the value.
  ''' </summary>
  Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set(ByVal value As Boolean)
      ' do nothing
    End Set
  End Property

  ''' <summary>
  ''' Always False, so cached instances do not share database logon information. Assignments are
  ''' ignored.
  ''' </summary>
  Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
      Return False
    End Get
    Set(ByVal value As Boolean)
      ' do nothing
    End Set
  End Property

  Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
      ' Uses the library's default timeout constant. Assigning another TimeSpan has no effect.
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal value As System.TimeSpan)
      ' do nothing
    End Set
  End Property


  Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
    ' Each call builds a new report object instead of reusing one, so every caller gets an
    ' independent instance.
    Dim rpt As CONFIRM_DOC_OTCHET = New CONFIRM_DOC_OTCHET
    ' Handing over the component's Site gives the report the same container. Site is Nothing when
    ' this component has not been sited.
    rpt.Site = Me.Site
    Return rpt
  End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
    ' Returning Nothing supplies no custom cache key, which leaves key selection to the caching
    ' report source.
    Return Nothing
  End Function

End Class
