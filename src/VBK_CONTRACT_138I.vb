''' <summary>
''' Binds the embedded VBK_CONTRACT_138I Crystal layout to a typed ReportClass, and pairs it with a
''' component that supplies instances to the Crystal report cache. The report class fixes the
''' resource names the base uses to load the .rpt. It then exposes 28 sections and 7 parameter
''' fields as read-only properties that index ReportDefinition.Sections and
''' DataDefinition.ParameterFields by position. Some section names carry words such as ReportHeader,
''' Detail or PageFooter, but only the index in each getter decides which section is returned.
''' CachedVBK_CONTRACT_138I answers the ICachedReport questions with constants and creates a
''' separate VBK_CONTRACT_138I for every CreateReport call.
''' </summary>
Public Class VBK_CONTRACT_138I
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Only chains to the ReportClass constructor. The layout is identified through the
    ''' resource-name overrides below, not through a constructor argument.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Constant short name of the .rpt with assignments discarded. It has to stay in step with
    ''' FullResourceName whenever the layout file is renamed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "VBK_CONTRACT_138I.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True for the ReportClass base. The setter ignores its value, so an instance cannot
    ''' change the flag at run time.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Manifest name of the embedded layout. It must equal the resource name produced when the .rpt
    ''' is embedded, or loading the report fails to find it. Writes are ignored.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELSANOR.VBK_CONTRACT_138I.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Every Section property returns the section at a fixed position, and the name is not a guide
    ''' to that position. Section14 is index 0, Section21 is index 1 and Section8 is index 2. The
    ''' attributes keep these properties out of the property grid and out of designer-generated
    ''' code.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section14() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Adding, removing or reordering sections in the .rpt shifts this index and all later
            ' ones. The getter would then quietly return a different section, since nothing checks
            ' the section's name.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section21() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section15() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' ReportHeaderSection1 is read from index 4, after four plainly numbered sections. Its name
    ''' says nothing about where it sits in the collection.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section16() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section23() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section18() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section20() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    ''' <summary>
    ''' PageHeaderSection3 sits at index 10, between Section20 at 9 and Section3 at 11. Names from
    ''' different families interleave throughout this list.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    ''' <summary>
    ''' DetailSection3 and DetailSection4 occupy neighbouring indexes 12 and 13. Changing the number
    ''' of sections before them moves both.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property

    ''' <summary>
    ''' The ReportFooterSection numbers run out of order. Suffixes 10, 12 and 11 map to indexes 14,
    ''' 15 and 16, then Section4 interrupts at 17. From 18 to 25 the suffixes go 8, 1, 2, 3, 5, 4,
    ''' 6, 7.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection12() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection11() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property

    ''' <summary>
    ''' ReportFooterSection8 at index 18 begins the second run of footer-named sections. Each getter
    ''' in that run must keep its exact index, because swapping two of them would swap the sections
    ''' callers format or suppress.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(19)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(20)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(21)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(22)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(23)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(24)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(25)
        End Get
    End Property

    ''' <summary>
    ''' PageFooterSection2 is index 26, the second-to-last position.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(26)
        End Get
    End Property

    ''' <summary>
    ''' Section5 reads index 27, the last of 28 sections. Any code that walks all sections should
    ''' rely on the collection's own count rather than on this property set.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(27)
        End Get
    End Property

    ''' <summary>
    ''' Parameter properties index DataDefinition.ParameterFields by position, 0 through 6. This
    ''' report lists PRINT_GR31_N_DOPSOGL first, whereas VBK_CONTRACT_117I reads a prefixed field of
    ''' that name from index 6. Callers handling both reports must go through each class's own
    ''' property.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PRINT_GR31_N_DOPSOGL() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    ''' <summary>
    ''' PRINT_NPS moves to index 1 here because of the field ahead of it. PRINT_NPAGE and
    ''' PRINT_TELEX each sit one place later than in VBK_CONTRACT_117I for the same reason.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PRINT_NPS() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PRINT_NPAGE() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PRINT_TELEX() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    ''' <summary>
    ''' DOL, FIO and DATE carry no prefix in this report and come in a different order. DOL is index
    ''' 4 in both reports, but FIO is 5 here against 3 in VBK_CONTRACT_117I, and DATE is 6 here
    ''' against 5.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DOL() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_FIO() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    ''' <summary>
    ''' DATE is the last of the 7 parameter fields, so index 6 becomes stale if the .rpt gains or
    ''' loses a parameter ahead of it.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DATE() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
End Class

''' <summary>
''' A component the Crystal cache can call to obtain VBK_CONTRACT_138I documents. The ToolboxBitmap
''' attribute only sets its toolbox icon.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public class CachedVBK_CONTRACT_138I
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    ''' <summary>
    ''' No fields are initialised. Every answer comes from the constant members below, so
    ''' construction needs no arguments.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Always True, marking reports from this factory as cacheable. The setter drops its value, so
    ''' only an override of the getter can disable caching.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always False, so cached instances of this report do not share database logon information.
    ''' Assignments are ignored.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns the library's default cache timeout constant. A subclass must override the getter to
    ''' change it, since writes are discarded.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each call creates its own VBK_CONTRACT_138I, so two callers never receive the same document
    ''' object. Parameter values set on one therefore cannot leak into another.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim result As VBK_CONTRACT_138I = New VBK_CONTRACT_138I()
        ' Passes this component's site to the new report so both belong to the same container. An
        ' unsited component yields a report whose Site is Nothing.
        result.Site = Me.Site
        Return result
    End Function

    ''' <summary>
    ''' The request is ignored. Returning Nothing tells the cache to build its default key, as the
    ''' comment below explains.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default cache key is produced by the caching system in a
        ' language-agnostic way based on the \<Report.ToString()\> value.
        ' It ensures that two different reports will not share the same cache
        ' entry. However, if you would like to have a customized cache key,
        ' please implement the logic here and return the new value.
        ' return the default key
        Return Nothing
    End Function
End Class
