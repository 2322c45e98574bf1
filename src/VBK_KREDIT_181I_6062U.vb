' Binds a Crystal Reports layout embedded in the assembly to a typed report class, so code can
' create it with New and the engine can load the layout by the resource names returned here. Six
' read-only properties hand out sections of the loaded definition by position. SubreportNames
' gives the names the report viewer fills. The setters of the overridden properties discard what
' they are given, so these values stay fixed at run time.
Option Strict Off
Option Explicit On

' Report class of the layout VBK_KREDIT_181I_6062U.rpt, which is not in the sources: it lists the sections the code names.
Public Class VBK_KREDIT_181I_6062U
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Plain file name of the layout. Assigning to the property has no effect, because the setter
    ''' drops the value.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "VBK_KREDIT_181I_6062U.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Name qualified by the ELSANOR prefix, under which the layout is looked up among the
    ''' assembly's embedded resources. It has to change together with the .rpt file's name or the
    ''' root namespace.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELSANOR.VBK_KREDIT_181I_6062U.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden from property grids and from designer serialization. The section is taken by
    ''' position, so indices 0 to 5 follow the order of sections in the layout, and moving a section
    ''' there changes which one each property returns.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection11() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection12() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection16() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection17() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_VBK_KREDIT_181I_6062U fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            ' Each entry must match a subreport name in the layout character for character; a
            ' doubled quote inside a literal stands for one quote mark. There are twelve names
            ' here; the 6663U list also has "10.".
            Return {"2. Реквизиты нерезидента (нерезидентов)",
                    "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору",
                    "4. Сведения о постановке на учет, переводе и снятии с учета кредитного договора",
                    "5. Сведения о внесении изменений в раздел I ""Учетная информация""",
                    "8.2.",
                    "8.5.",
                    "9.",
                    "Раздел II.",
                    "Раздел III.",
                    "Раздел IV.",
                    "Подраздел V.I.",
                    "Подраздел V.II."}
        End Get
    End Property
End Class
