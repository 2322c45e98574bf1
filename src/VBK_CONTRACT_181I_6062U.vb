' Binds a Crystal Reports layout, embedded as a resource, to a typed ReportClass. ReportClass
' finds the .rpt through the constant resource names, the eight section properties read
' ReportDefinition.Sections by index 0 through 7, and SubreportNames returns ten titles. Nothing
' is stored between calls: each member returns a constant or reads the loaded definition. Correct
' section access therefore depends on the layout's section order matching the indexes.
Option Strict Off
Option Explicit On

' Report class of the layout VBK_CONTRACT_181I_6062U.rpt, which is not in the sources: it lists the sections the code names.
Public Class VBK_CONTRACT_181I_6062U
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    ''' <summary>
    ''' The base constructor is all that runs here. The link to the layout comes from the
    ''' resource-name properties.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The setter is empty, so reassigning the name has no effect and "VBK_CONTRACT_181I_6062U.rpt"
    ''' is kept.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "VBK_CONTRACT_181I_6062U.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Returns True in every case, and the setter ignores its value.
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
    ''' The embedded resource path: the file name under a namespace prefix. Keep it in step with the
    ''' .rpt file's name and namespace, or the layout will not be found.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELSANOR.VBK_CONTRACT_181I_6062U.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' The section is chosen by position, not by name, so this returns the layout's first section.
    ''' Any insertion or reordering of sections in the .rpt changes what this class hands out, with
    ''' no error. The property is hidden from property grids and designer serialization.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    ''' <summary>
    ''' The 13 in the name says nothing about position: this property reads index 6, the seventh
    ''' section, directly after ReportFooterSection7 at index 5.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    ''' <summary>
    ''' This is the eighth section, at index 7, the highest index used, so the layout must have at
    ''' least eight sections.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_VBK_CONTRAKT_181I_6062U fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            ' The array literal runs on each call, so a new ten-element array is returned every
            ' time. The doubled quotes in the third title are Visual Basic's escape for a single
            ' quote character. The list is identical to the titles in VBK_CONTRACT_181I and
            ' VBK_CONTRACT_181I_172U.
            Return {"2. Реквизиты нерезидента (нерезидентов)",
                    "4. Сведения о постановке на учет, переводе и снятии с учета контракта",
                    "5. Сведения о внесении изменений в раздел I ""Учетная информация""",
                    "8. Сведения о резиденте, которому уступаются требования (на которого переводится долг) по контракту",
                    "Раздел II.",
                    "Раздел III.I",
                    "Раздел III.II",
                    "Раздел IV.I.",
                    "Раздел IV.II.",
                    "Раздел V."}
        End Get
    End Property
End Class
