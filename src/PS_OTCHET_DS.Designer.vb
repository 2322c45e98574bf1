Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("PS_OTCHET_DS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class PS_OTCHET_DS
    Inherits Global.System.Data.DataSet
    
    Private tableOTCHET_PS As OTCHET_PSDataTable
    
    Private tableOTCHET_PS_ITOGI As OTCHET_PS_ITOGIDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("OTCHET_PS")) Is Nothing) Then
                MyBase.Tables.Add(New OTCHET_PSDataTable(ds.Tables("OTCHET_PS")))
            End If
            If (Not (ds.Tables("OTCHET_PS_ITOGI")) Is Nothing) Then
                MyBase.Tables.Add(New OTCHET_PS_ITOGIDataTable(ds.Tables("OTCHET_PS_ITOGI")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OTCHET_PS() As OTCHET_PSDataTable
        Get
            Return Me.tableOTCHET_PS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OTCHET_PS_ITOGI() As OTCHET_PS_ITOGIDataTable
        Get
            Return Me.tableOTCHET_PS_ITOGI
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As PS_OTCHET_DS = CType(MyBase.Clone,PS_OTCHET_DS)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("OTCHET_PS")) Is Nothing) Then
                MyBase.Tables.Add(New OTCHET_PSDataTable(ds.Tables("OTCHET_PS")))
            End If
            If (Not (ds.Tables("OTCHET_PS_ITOGI")) Is Nothing) Then
                MyBase.Tables.Add(New OTCHET_PS_ITOGIDataTable(ds.Tables("OTCHET_PS_ITOGI")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableOTCHET_PS = CType(MyBase.Tables("OTCHET_PS"),OTCHET_PSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOTCHET_PS) Is Nothing) Then
                Me.tableOTCHET_PS.InitVars
            End If
        End If
        Me.tableOTCHET_PS_ITOGI = CType(MyBase.Tables("OTCHET_PS_ITOGI"),OTCHET_PS_ITOGIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOTCHET_PS_ITOGI) Is Nothing) Then
                Me.tableOTCHET_PS_ITOGI.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "PS_OTCHET_DS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/PS_OTCHET_DS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableOTCHET_PS = New OTCHET_PSDataTable()
        MyBase.Tables.Add(Me.tableOTCHET_PS)
        Me.tableOTCHET_PS_ITOGI = New OTCHET_PS_ITOGIDataTable()
        MyBase.Tables.Add(Me.tableOTCHET_PS_ITOGI)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeOTCHET_PS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeOTCHET_PS_ITOGI() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As PS_OTCHET_DS = New PS_OTCHET_DS()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class OTCHET_PSDataTable
        Inherits Global.System.Data.TypedTableBase(Of OTCHET_PSRow)
        
        Private columnRESIDENTS_NAMER As Global.System.Data.DataColumn
        
        Private columnBANK_ID As Global.System.Data.DataColumn
        
        Private columnRESIDENT_ID As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnN_PS As Global.System.Data.DataColumn
        
        Private columnDKOR As Global.System.Data.DataColumn
        
        Private columnN_PS_OLD As Global.System.Data.DataColumn
        
        Private columnN_PS_DR As Global.System.Data.DataColumn
        
        Private columnD_CLOSE As Global.System.Data.DataColumn
        
        Private columnO_CLOSE As Global.System.Data.DataColumn
        
        Private columnF2_R61_G1___F2_R8_1_G1 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G2___F2_R8_1_G2 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G3___F2_R8_1_G3 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G4___F2_R8_1_G4 As Global.System.Data.DataColumn
        
        Private columnF2_R62_G1___F2_R8_3_G1 As Global.System.Data.DataColumn
        
        Private columnF2_R62_G2___F2_R8_3_G2 As Global.System.Data.DataColumn
        
        Private columnF2_R63_USL As Global.System.Data.DataColumn
        
        Private columnF2_R64_USL As Global.System.Data.DataColumn
        
        Private columnF2_R65_MFK As Global.System.Data.DataColumn
        
        Private columnF2_R65_EBRR As Global.System.Data.DataColumn
        
        Private columnF2_R65_MB As Global.System.Data.DataColumn
        
        Private columnF2_R65_DMFO As Global.System.Data.DataColumn
        
        Private columnF2_R65_KRED As Global.System.Data.DataColumn
        
        Private columnF2_R66_INVEST___F2_R9_3_INVEST As Global.System.Data.DataColumn
        
        Private columnF2_R67_SUM___F2_R9_4_SUM As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR_ID1 As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMR1 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR_ID2 As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMR2 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB_ID As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMB As Global.System.Data.DataColumn
        
        Private columnDEL_FLAG As Global.System.Data.DataColumn
        
        Private columnPRIM As Global.System.Data.DataColumn
        
        Private columnD_PS As Global.System.Data.DataColumn
        
        Private columnF1_R61_USL As Global.System.Data.DataColumn
        
        Private columnF1_R62_SROK As Global.System.Data.DataColumn
        
        Private columnF1_R63_D_LIST2 As Global.System.Data.DataColumn
        
        Private columnD_LOAD As Global.System.Data.DataColumn
        
        Private columnD_AUTHORISE As Global.System.Data.DataColumn
        
        Private columnNAMER As Global.System.Data.DataColumn
        
        Private columnINN As Global.System.Data.DataColumn
        
        Private columnKPP As Global.System.Data.DataColumn
        
        Private columnOGRN As Global.System.Data.DataColumn
        
        Private columnDGR As Global.System.Data.DataColumn
        
        Private columnSUB As Global.System.Data.DataColumn
        
        Private columnREGION As Global.System.Data.DataColumn
        
        Private columnCITY As Global.System.Data.DataColumn
        
        Private columnPUNKT As Global.System.Data.DataColumn
        
        Private columnSTREET As Global.System.Data.DataColumn
        
        Private columnHOUSE As Global.System.Data.DataColumn
        
        Private columnKORPUS As Global.System.Data.DataColumn
        
        Private columnOFFICE As Global.System.Data.DataColumn
        
        Private columnVID_USLUG As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT_P As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT_K As Global.System.Data.DataColumn
        
        Private columnUNI_ID As Global.System.Data.DataColumn
        
        Private columnEVENTKOR As Global.System.Data.DataColumn
        
        Private columnD_CLOSE_DR As Global.System.Data.DataColumn
        
        Private columnSALDO_SUMK_DR As Global.System.Data.DataColumn
        
        Private columnSALDO_VALK_DR As Global.System.Data.DataColumn
        
        Private columnD_PRED As Global.System.Data.DataColumn
        
        Private columnD_UNLOAD_SELNEZO As Global.System.Data.DataColumn
        
        Private columnDOG_ID As Global.System.Data.DataColumn
        
        Private columnDOG_NPP As Global.System.Data.DataColumn
        
        Private columnF2_R62_G3_DATE___F2_R8_3_G3_DATE As Global.System.Data.DataColumn
        
        Private columnPR_CLOSE As Global.System.Data.DataColumn
        
        Private columnD_REC_SEND_FTS As Global.System.Data.DataColumn
        
        Private columnPRIM_REC_SEND_FTS As Global.System.Data.DataColumn
        
        Private columnTYPE_DOC_PRED As Global.System.Data.DataColumn
        
        Private columnDATE_DOC_PRED As Global.System.Data.DataColumn
        
        Private columnTYPE_PS_NAPRAV As Global.System.Data.DataColumn
        
        Private columnDATE_PS_NAPRAV As Global.System.Data.DataColumn
        
        Private columnF2_R8_2 As Global.System.Data.DataColumn
        
        Private columnF2_R9_1_1 As Global.System.Data.DataColumn
        
        Private columnF2_R9_1_2 As Global.System.Data.DataColumn
        
        Private columnD_OFORM_PEREVOD As Global.System.Data.DataColumn
        
        Private columnF1_VBK_R7_2_1_PRIZ As Global.System.Data.DataColumn
        
        Private columnF1_VBK_R7_2_2_DAYS As Global.System.Data.DataColumn
        
        Private columnNAMEB_OFORM As Global.System.Data.DataColumn
        
        Private columnPRIZ_138 As Global.System.Data.DataColumn
        
        Private columnN_RAZR As Global.System.Data.DataColumn
        
        Private columnD_RAZR As Global.System.Data.DataColumn
        
        Private columnVALK_RAZR As Global.System.Data.DataColumn
        
        Private columnSUMK_RAZR As Global.System.Data.DataColumn
        
        Private columnD_END_RAZR As Global.System.Data.DataColumn
        
        Private columnSRC_LOAD As Global.System.Data.DataColumn
        
        Private columnPRIZ_NOT_USE As Global.System.Data.DataColumn
        
        Private columnD_PRED_PROJECT_DOG As Global.System.Data.DataColumn
        
        Private columnD_PRED_SIGNED_DOG As Global.System.Data.DataColumn
        
        Private columnTYPE_LOAD As Global.System.Data.DataColumn
        
        Private columnU_ISB_ID As Global.System.Data.DataColumn
        
        Private columnPR_SALDO As Global.System.Data.DataColumn
        
        Private columnP_NAMER As Global.System.Data.DataColumn
        
        Private columnP_SUB As Global.System.Data.DataColumn
        
        Private columnP_REGION As Global.System.Data.DataColumn
        
        Private columnP_CITY As Global.System.Data.DataColumn
        
        Private columnP_PUNKT As Global.System.Data.DataColumn
        
        Private columnP_STREET As Global.System.Data.DataColumn
        
        Private columnP_HOUSE As Global.System.Data.DataColumn
        
        Private columnP_KORPUS As Global.System.Data.DataColumn
        
        Private columnP_OFFICE As Global.System.Data.DataColumn
        
        Private columnP_OGRN As Global.System.Data.DataColumn
        
        Private columnP_DGR As Global.System.Data.DataColumn
        
        Private columnP_INN As Global.System.Data.DataColumn
        
        Private columnP_KPP As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_NUMBER As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_DATE As Global.System.Data.DataColumn
        
        Private columnF1_7_2_KOD_DAYS As Global.System.Data.DataColumn
        
        Private columnMIGRATE_NOMER_IZM As Global.System.Data.DataColumn
        
        Private columnP_PRIZ_CREDITOR As Global.System.Data.DataColumn
        
        Private columnBANK_ID1 As Global.System.Data.DataColumn
        
        Private columnRESIDENT_ID1 As Global.System.Data.DataColumn
        
        Private columnDOG_ID1 As Global.System.Data.DataColumn
        
        Private columnDOG_NPP1 As Global.System.Data.DataColumn
        
        Private columnPARTNER_ID As Global.System.Data.DataColumn
        
        Private columnIN_PART_BANK_ID As Global.System.Data.DataColumn
        
        Private columnVID_KONTR As Global.System.Data.DataColumn
        
        Private columnN_KONTR As Global.System.Data.DataColumn
        
        Private columnD_KONTR As Global.System.Data.DataColumn
        
        Private columnN_DOPSOGL As Global.System.Data.DataColumn
        
        Private columnD_DOPSOGL As Global.System.Data.DataColumn
        
        Private columnKVALK As Global.System.Data.DataColumn
        
        Private columnSUMK As Global.System.Data.DataColumn
        
        Private columnD_BEGIN As Global.System.Data.DataColumn
        
        Private columnD_END As Global.System.Data.DataColumn
        
        Private columnR3_G7 As Global.System.Data.DataColumn
        
        Private columnF1_R3_G8 As Global.System.Data.DataColumn
        
        Private columnF1_R3_G9 As Global.System.Data.DataColumn
        
        Private columnF1_R3_G10 As Global.System.Data.DataColumn
        
        Private columnF2_R3_G8 As Global.System.Data.DataColumn
        
        Private columnF2_R3_G9 As Global.System.Data.DataColumn
        
        Private columnF2_R3_G10___F2_R3_1_G9 As Global.System.Data.DataColumn
        
        Private columnVID_USLUG1 As Global.System.Data.DataColumn
        
        Private columnKONTR_SROK As Global.System.Data.DataColumn
        
        Private columnPRIM1 As Global.System.Data.DataColumn
        
        Private columnPRIM_PREDMET As Global.System.Data.DataColumn
        
        Private columnPRIM_FIO_OTV As Global.System.Data.DataColumn
        
        Private columnD_LOAD1 As Global.System.Data.DataColumn
        
        Private columnD_UNLOAD_SELNEZO1 As Global.System.Data.DataColumn
        
        Private columnCHECK_321P As Global.System.Data.DataColumn
        
        Private columnUNI_ID1 As Global.System.Data.DataColumn
        
        Private columnDKOR1 As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT_P1 As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT_K1 As Global.System.Data.DataColumn
        
        Private columnDEL_FLAG1 As Global.System.Data.DataColumn
        
        Private columnPR_CLOSE1 As Global.System.Data.DataColumn
        
        Private columnU_ISB_ID1 As Global.System.Data.DataColumn
        
        Private columnD_AUTHORISE1 As Global.System.Data.DataColumn
        
        Private columnPRIZ_PROLONG As Global.System.Data.DataColumn
        
        Private columnCOMMON_GUID As Global.System.Data.DataColumn
        
        Private columnBANK_ID2 As Global.System.Data.DataColumn
        
        Private columnRESIDENT_ID2 As Global.System.Data.DataColumn
        
        Private columnPS_ID1 As Global.System.Data.DataColumn
        
        Private columnMOD_ID As Global.System.Data.DataColumn
        
        Private columnN_PS_MOD As Global.System.Data.DataColumn
        
        Private columnD_PS_MOD As Global.System.Data.DataColumn
        
        Private columnD_SIGN_PEREOF As Global.System.Data.DataColumn
        
        Private columnD_PRED_PEREOF As Global.System.Data.DataColumn
        
        Private columnDKOR2 As Global.System.Data.DataColumn
        
        Private columnPRIM2 As Global.System.Data.DataColumn
        
        Private columnDEL_FLAG2 As Global.System.Data.DataColumn
        
        Private columnN_DOC_PEREOF As Global.System.Data.DataColumn
        
        Private columnUNI_ID2 As Global.System.Data.DataColumn
        
        Private columnPRIZ_PEREOF As Global.System.Data.DataColumn
        
        Private columnD_END_PREV As Global.System.Data.DataColumn
        
        Private columnPRIZ_D_SIGN_EQ_D_BEGIN As Global.System.Data.DataColumn
        
        Private columnTIP_XML As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT As Global.System.Data.DataColumn
        
        Private columnD_MOD_EGRUL As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OTCHET_PS"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property RESIDENTS_NAMERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRESIDENTS_NAMER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BANK_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANK_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property RESIDENT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRESIDENT_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PS_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DKORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDKOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PS_OLDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS_OLD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PS_DRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS_DR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_CLOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_CLOSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property O_CLOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnO_CLOSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G1___F2_R8_1_G1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G1___F2_R8_1_G1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G2___F2_R8_1_G2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G2___F2_R8_1_G2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G3___F2_R8_1_G3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G3___F2_R8_1_G3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G4___F2_R8_1_G4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G4___F2_R8_1_G4
            End Get
        End Property
        
        Public Event OTCHET_PSRowChanging As OTCHET_PSRowChangeEventHandler
        
        Public Event OTCHET_PSRowChanged As OTCHET_PSRowChangeEventHandler
        
        Public Event OTCHET_PSRowDeleting As OTCHET_PSRowChangeEventHandler
        
        Public Event OTCHET_PSRowDeleted As OTCHET_PSRowChangeEventHandler
        
    End Class
    
End Class
