'''<summary>
'''The report class.
'''</summary>
Public Class VBK_CONTRACT_181I_6663U
Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    ''' <summary>
    ''' Reports the bare file name of the embedded report layout. The setter body is empty, so any
    ''' assignment is silently dropped and the getter keeps returning the same literal.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' Must name the same .rpt that FullResourceName qualifies. The section and parameter
            ' indexes below only line up with the layout stored in that file.
            Return "VBK_CONTRACT_181I_6663U.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Overrides the ReportClass flag with a constant. Because Set does nothing, code that assigns
    ''' False still reads back True afterwards.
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
    ''' Gives the prefixed resource name of the embedded layout. Like the other overrides, its
    ''' setter ignores the value passed in.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' The part after the prefix matches ResourceName's literal exactly, so renaming the
            ' .rpt file means changing both strings together.
            Return "ELSANOR.VBK_CONTRACT_181I_6663U.rpt"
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
            ' Every section accessor looks up its section by zero-based position in
            ' ReportDefinition.Sections on each read and holds no field of its own; this one takes
            ' the first entry.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    '''<summary>
    '''Section Section21.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section21() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position decides what comes back, not the number in the name. Section21 is the
            ' second entry and Section8 follows it at index 2, so names say nothing about order.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    '''<summary>
    '''Section Section8.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Inserting or deleting a section in the layout shifts every later index by one. This
            ' accessor and all the ones after it would then return neighbouring sections with no
            ' compile-time error.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    '''<summary>
    '''Section Section15.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section15() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section15 occupies index 3, just before the entry named ReportHeaderSection1, so the
            ' first four entries all carry generic names.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection1.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' First accessor whose name starts with ReportHeaderSection, at index 4. The next such
            ' names resume only at index 7, after two generic entries.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    '''<summary>
    '''Section Section10.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 5 lies between ReportHeaderSection1 and ReportHeaderSection3 in the
            ' collection, so a generic name appears inside that run.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    '''<summary>
    '''Section Section16.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section16() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 6 is the last generic entry before the unbroken run ReportHeaderSection3 to
            ' ReportHeaderSection7, which fills indexes 7 to 11.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection3.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' From here the ReportHeaderSection names rise with the index. The name number plus 4
            ' gives the position: 3 maps to 7, and 7 maps to 11.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection4.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection4 at 8 follows that rule (4 plus 4). A section added anywhere
            ' before it in the layout would break the pattern for every later name.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection5.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Each read costs one indexed lookup in the collection. A caller that needs the
            ' section repeatedly can keep the returned Section object rather than reading the
            ' property again.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection6.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection6 at 10, one step before the end of the header-named run.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportHeaderSection7.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection7 closes the header-named run at index 11. The next two entries,
            ' 12 and 13, go back to generic names.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
    
    '''<summary>
    '''Section Section23.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section23() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section23 at 12 and Section18 at 13 separate the header-named run from
            ' PageHeaderSection3. Even the numbered generic names do not sort among themselves.
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property
    
    '''<summary>
    '''Section Section18.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section18() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section18 comes later than Section23 although its name number is smaller, another
            ' case where the name gives no ordering.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property
    
    '''<summary>
    '''Section PageHeaderSection3.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The only page-header-named accessor in this class, placed at 14 directly before the
            ' detail-named entries.
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property
    
    '''<summary>
    '''Section DetailSection5.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection5 is the first of four detail-named entries at 15 to 18, ahead of
            ' DetailSection2 even though its number is higher.
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property
    
    '''<summary>
    '''Section DetailSection2.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection2 at 16. The run continues with DetailSection3 at 17 and DetailSection4
            ' at 18.
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property
    
    '''<summary>
    '''Section DetailSection3.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' For DetailSection2 to DetailSection4 the index equals the name number plus 14; for
            ' example, 3 plus 14 gives 17. DetailSection5 does not follow this rule.
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property
    
    '''<summary>
    '''Section DetailSection4.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection4 at 18 ends the detail-named run. Index 19 goes back to a generic name
            ' before the footer-named entries.
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property
    
    '''<summary>
    '''Section Section3.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 at 19 separates the detail-named entries from the first footer-named one at
            ' 20.
            Return Me.ReportDefinition.Sections(19)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection11.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection11() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection11 comes first among the footer-named entries, at 20, well before
            ' ReportFooterSection1 at 22.
            Return Me.ReportDefinition.Sections(20)
        End Get
    End Property
    
    '''<summary>
    '''Section Section4.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 at 21 is the only generic name inside the footer-named run, which otherwise
            ' covers 20 and 22 to 31.
            Return Me.ReportDefinition.Sections(21)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection1.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection1 at 22. Across indexes 22 to 31 the footer names run 1, 8, 10,
            ' 2, 3, 13, 5, 4, 6, 7.
            Return Me.ReportDefinition.Sections(22)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection8.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection8 at 23 sits between the footer sections numbered 1 and 10.
            Return Me.ReportDefinition.Sections(23)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection10.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This file and VBK_KREDIT_181I both expose a property with this name, but at
            ' different positions: 24 here and 15 there.
            Return Me.ReportDefinition.Sections(24)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection2.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection2 at 25, three places after ReportFooterSection1.
            Return Me.ReportDefinition.Sections(25)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection3.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection3 at 26 directly follows ReportFooterSection2. It is one of the
            ' few neighbouring pairs whose name numbers also rise by one.
            Return Me.ReportDefinition.Sections(26)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection13.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection13 at 27 has the highest footer number in this class and has no
            ' counterpart in VBK_KREDIT_181I.
            Return Me.ReportDefinition.Sections(27)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection5.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection5 at 28 comes before ReportFooterSection4 at 29, so the name
            ' order reverses here.
            Return Me.ReportDefinition.Sections(28)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection4.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection4 at 29. From 29 to 31 the names run 4, 6, 7.
            Return Me.ReportDefinition.Sections(29)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection6.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection6 at 30 and ReportFooterSection7 at 31 close the eleven
            ' footer-named entries.
            Return Me.ReportDefinition.Sections(30)
        End Get
    End Property
    
    '''<summary>
    '''Section ReportFooterSection7.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(31)
        End Get
    End Property
    
    '''<summary>
    '''Section PageFooterSection2.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageFooterSection2 at 32 begins the final four entries: three page-footer-named
            ' ones, with Section5 between them at 33.
            Return Me.ReportDefinition.Sections(32)
        End Get
    End Property
    
    '''<summary>
    '''Section Section5.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 at 33 splits PageFooterSection2 from PageFooterSection4.
            Return Me.ReportDefinition.Sections(33)
        End Get
    End Property
    
    '''<summary>
    '''Section PageFooterSection4.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageFooterSection4 at 34. No accessor in this class is named PageFooterSection3.
            Return Me.ReportDefinition.Sections(34)
        End Get
    End Property
    
    '''<summary>
    '''Section PageFooterSection5.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 35 is the last and highest used. The class never checks the collection's size,
            ' so it relies on the layout holding at least 36 sections.
            Return Me.ReportDefinition.Sections(35)
        End Get
    End Property
    
    '''<summary>
    '''Parameter PRINT_GR31_N_DOPSOGL.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PRINT_GR31_N_DOPSOGL() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter accessors work like the section ones but read
            ' DataDefinition.ParameterFields by zero-based position; this first one takes entry 0
            ' and keeps no reference of its own.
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
            ' The name in the summary plays no part in the lookup. If the parameters are reordered
            ' in the layout, this property returns whichever field is now second.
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
            ' PRINT_NPAGE maps to index 2. It shares the PRINT_ prefix with indexes 0, 1 and 3 and
            ' with PRINT_TEXT at 9.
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
            ' PRINT_TELEX at 3 completes the block of four PRINT_ parameters at the start of the
            ' list.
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
            ' DOL at 4 and FIO at 5 sit between the PRINT_ block and _DATE.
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
            ' VBK_KREDIT_181I places its FIO at the same index 5, so code that fills either report
            ' by position agrees for this field.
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
            ' The summary names the field _DATE, but the property drops the underscore. The lookup
            ' uses index 6, so that naming difference has no effect on what is returned.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    
    '''<summary>
    '''Parameter PATH_LOG.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PATH_LOG() As CrystalDecisions.Shared.IParameterField
        Get
            ' PATH_LOG is at 7 here, while VBK_KREDIT_181I has PATH_EP at 7 and PATH_LOG at 8.
            ' Index-based code shared between the two reports would swap these values.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    
    '''<summary>
    '''Parameter PATH_EP.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PATH_EP() As CrystalDecisions.Shared.IParameterField
        Get
            ' PATH_EP at 8 here, the reverse of its position in VBK_KREDIT_181I.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    
    '''<summary>
    '''Parameter PRINT_TEXT.
    '''</summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PRINT_TEXT() As CrystalDecisions.Shared.IParameterField
        Get
            ' PRINT_TEXT at 9 is the last of ten parameters and exists only in this report class,
            ' not in VBK_KREDIT_181I.
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
End Class

''' <summary>
''' The toolbox icon comes from a bitmap resource named report.bmp in the assembly of ExportOptions,
''' not in this project.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedVBK_CONTRACT_181I_6663U
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' Keeps no state of its own. Every property below returns a constant, and every setter ignores
    ''' what it is given.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Tells the report source that documents from this wrapper may be cached. Assigning False has
    ''' no effect because the setter is empty.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' The fixed False answer is what ICachedReport consumers read for ShareDBLogonInfo, and
    ''' nothing in this class can change it.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the library's default cache timeout constant rather than a value of its own. The setter
    ''' discards any other TimeSpan.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Builds a fresh VBK_CONTRACT_181I_6663U on every call. This class holds no reference to
        ' earlier instances.
        Dim rpt As VBK_CONTRACT_181I_6663U = New VBK_CONTRACT_181I_6663U()
        ' Hands this component's Site to the new report so both report the same container. When
        ' the component has no site, the report's Site is set to Nothing as well.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        'The default cache key is generated by ReportSourceBase
        'Do nothing here; return nothing.  Override if necessary
        Return Nothing
    End Function
End Class
