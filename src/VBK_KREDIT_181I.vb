'''<summary>
'''The report class.
'''</summary>
Public Class VBK_KREDIT_181I
Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    ''' <summary>
    ''' Same pattern as VBK_CONTRACT_181I_6663U: a fixed file name, with an empty setter that drops
    ''' assignments.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' Must match the name inside FullResourceName. The positional accessors below assume
            ' the layout stored in this .rpt.
            Return "VBK_KREDIT_181I.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' The flag is a constant True, and the empty setter drops any write.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Prefixed resource name. The setter ignores values, so the embedded layout cannot be
    ''' redirected through this property.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' Renaming the .rpt means updating both this literal and ResourceName together.
            Return "ELSANOR.VBK_KREDIT_181I.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    '''<summary>
    '''Section Section14.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section14() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Each section accessor reads ReportDefinition.Sections by zero-based index on every
            ' get. Section14 is first here, just as in VBK_CONTRACT_181I_6663U.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection6.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Unlike the contract report, the header-named entries start at index 1, and
            ' ReportHeaderSection6 comes before 5.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection5.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection5 at 2. The header-named run covers indexes 1 to 5 in the order
            ' 6, 5, 7, 8, 9.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection7.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection7 at 3. The same property name sits at 11 in
            ' VBK_CONTRACT_181I_6663U, so positions cannot be copied between the two classes.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection8.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection8 at 4 has no counterpart in the other report class.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection9.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection9 at 5 closes the header-named run. Generic names follow from 6
            ' to 9.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    '''<summary>
    '''Section Section15.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section15() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section15 is at 6 here but at 3 in VBK_CONTRACT_181I_6663U.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    '''<summary>
    '''Section Section23.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section23() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section23 at 7 and Section18 at 8 keep the same relative order as in the contract
            ' report, shifted down by 5.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    
    '''<summary>
    '''Section Section18.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section18() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Shift example: Section18 is at 13 in the contract report, and 13 minus 5 gives 8
            ' here.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    
    '''<summary>
    '''Section Section2.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section2 at 9 exists only in this class and sits just before the first detail-named
            ' entry.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    
    '''<summary>
    '''Section DetailSection2.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection2 at 10. This report has no DetailSection5 and no page-header-named
            ' section.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    
    '''<summary>
    '''Section Section3.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 at 11 sits between DetailSection2 and DetailSection3, splitting the
            ' detail-named entries.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
    
    '''<summary>
    '''Section DetailSection3.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection3 at 12 and DetailSection4 at 13 keep consecutive indexes after that
            ' split.
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property
    
    '''<summary>
    '''Section DetailSection4.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection4 at 13 is the last detail-named entry. Footer-named entries begin at
            ' 14.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection8.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection8 at 14 opens the footer-named run here, whereas the contract
            ' report starts it with ReportFooterSection11.
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection10.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection10 at 15 comes one place after 8, the same adjacency it has in
            ' the contract report at 23 and 24.
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection9.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection9 at 16 appears only in this class.
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property
    
    '''<summary>
    '''Section Section4.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 at 17 is the one generic entry inside the footer-named run, which spans 14
            ' to 27.
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection1.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection1 at 18. From here to 27 the footer names run 1, 3, 4, 2, 5, 7,
            ' 14, 6, 11, 12.
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection3.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection3 at 19 comes before ReportFooterSection2 at 21, the reverse of
            ' their order in the contract report.
            Return Me.ReportDefinition.Sections(19)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection4.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection4 is at 20 here, against 29 in VBK_CONTRACT_181I_6663U.
            Return Me.ReportDefinition.Sections(20)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection2.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 21, two places after ReportFooterSection3.
            Return Me.ReportDefinition.Sections(21)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection5.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection5 at 22. ReportFooterSection6 does not come until 25.
            Return Me.ReportDefinition.Sections(22)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection7.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(23)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection14.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection14() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection14 at 24 has the highest footer number in this class.
            Return Me.ReportDefinition.Sections(24)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection6.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(25)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection11.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection11() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection11 at 26 sits near the end here but comes first among the footer
            ' names in the contract report, at 20.
            Return Me.ReportDefinition.Sections(26)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection12.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection12() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection12 at 27 ends the footer-named run and is unique to this class.
            Return Me.ReportDefinition.Sections(27)
        End Get
    End Property
    
    '''<summary>
    '''Section PageFooterSection2.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageFooterSection2 at 28 is the only page-footer-named accessor here.
            Return Me.ReportDefinition.Sections(28)
        End Get
    End Property
    
    '''<summary>
    '''Section Section5.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 at 29 is last, so the embedded layout must hold at least 30 sections, six
            ' fewer than the contract report needs.
            Return Me.ReportDefinition.Sections(29)
        End Get
    End Property
    
    '''<summary>
    '''Parameter PRINT_GR31_N_DOPSOGL.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PRINT_GR31_N_DOPSOGL() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter accessors read DataDefinition.ParameterFields by position. Indexes 0 to 6
            ' carry the same names as in VBK_CONTRACT_181I_6663U.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    '''<summary>
    '''Parameter PRINT_NPS.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PRINT_NPS() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    
    '''<summary>
    '''Parameter PRINT_NPAGE.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PRINT_NPAGE() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 2 matches the contract report, so position-based code can treat the first
            ' seven parameters alike in both classes.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    
    '''<summary>
    '''Parameter PRINT_TELEX.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PRINT_TELEX() As CrystalDecisions.Shared.IParameterField
        Get
            ' PRINT_TELEX at 3 is the last PRINT_ parameter here. This report has no PRINT_TEXT
            ' field.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    
    '''<summary>
    '''Parameter DOL.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_DOL() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    
    '''<summary>
    '''Parameter FIO.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_FIO() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    
    '''<summary>
    '''Parameter _DATE.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_DATE() As CrystalDecisions.Shared.IParameterField
        Get
            ' The property drops the underscore from the _DATE name in its summary. The lookup by
            ' index 6 makes that difference irrelevant.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    
    '''<summary>
    '''Parameter PATH_EP.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PATH_EP() As CrystalDecisions.Shared.IParameterField
        Get
            ' PATH_EP is at 7 here but at 8 in VBK_CONTRACT_181I_6663U. Filling parameters by
            ' index with code shared between the reports would swap the two paths.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    
    '''<summary>
    '''Parameter PATH_LOG.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PATH_LOG() As CrystalDecisions.Shared.IParameterField
        Get
            ' PATH_LOG at 8 is the last of nine parameters, one fewer than the contract report
            ' declares.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    
End Class
