'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("PS_Contract_138I_DS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class PS_Contract_138I_DS
    Inherits Global.System.Data.DataSet
    
    Private tablePS_SELECT_PRINT As PS_SELECT_PRINTDataTable
    
    Private tableIN_PART_SELECT_BY_PS As IN_PART_SELECT_BY_PSDataTable
    
    Private tablePS_PEREVOD_SELECT As PS_PEREVOD_SELECTDataTable
    
    Private tablePS_MOD_SELECT_PRINT_138I As PS_MOD_SELECT_PRINT_138IDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("PS_SELECT_PRINT")) Is Nothing) Then
                MyBase.Tables.Add(New PS_SELECT_PRINTDataTable(ds.Tables("PS_SELECT_PRINT")))
            End If
            If (Not (ds.Tables("IN_PART_SELECT_BY_PS")) Is Nothing) Then
                MyBase.Tables.Add(New IN_PART_SELECT_BY_PSDataTable(ds.Tables("IN_PART_SELECT_BY_PS")))
            End If
            If (Not (ds.Tables("PS_PEREVOD_SELECT")) Is Nothing) Then
                MyBase.Tables.Add(New PS_PEREVOD_SELECTDataTable(ds.Tables("PS_PEREVOD_SELECT")))
            End If
            If (Not (ds.Tables("PS_MOD_SELECT_PRINT_138I")) Is Nothing) Then
                MyBase.Tables.Add(New PS_MOD_SELECT_PRINT_138IDataTable(ds.Tables("PS_MOD_SELECT_PRINT_138I")))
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
    Public ReadOnly Property PS_SELECT_PRINT() As PS_SELECT_PRINTDataTable
        Get
            Return Me.tablePS_SELECT_PRINT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property IN_PART_SELECT_BY_PS() As IN_PART_SELECT_BY_PSDataTable
        Get
            Return Me.tableIN_PART_SELECT_BY_PS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PS_PEREVOD_SELECT() As PS_PEREVOD_SELECTDataTable
        Get
            Return Me.tablePS_PEREVOD_SELECT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PS_MOD_SELECT_PRINT_138I() As PS_MOD_SELECT_PRINT_138IDataTable
        Get
            Return Me.tablePS_MOD_SELECT_PRINT_138I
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
        Dim cln As PS_Contract_138I_DS = CType(MyBase.Clone,PS_Contract_138I_DS)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("PS_SELECT_PRINT")) Is Nothing) Then
                MyBase.Tables.Add(New PS_SELECT_PRINTDataTable(ds.Tables("PS_SELECT_PRINT")))
            End If
            If (Not (ds.Tables("IN_PART_SELECT_BY_PS")) Is Nothing) Then
                MyBase.Tables.Add(New IN_PART_SELECT_BY_PSDataTable(ds.Tables("IN_PART_SELECT_BY_PS")))
            End If
            If (Not (ds.Tables("PS_PEREVOD_SELECT")) Is Nothing) Then
                MyBase.Tables.Add(New PS_PEREVOD_SELECTDataTable(ds.Tables("PS_PEREVOD_SELECT")))
            End If
            If (Not (ds.Tables("PS_MOD_SELECT_PRINT_138I")) Is Nothing) Then
                MyBase.Tables.Add(New PS_MOD_SELECT_PRINT_138IDataTable(ds.Tables("PS_MOD_SELECT_PRINT_138I")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        Me.tablePS_SELECT_PRINT = CType(MyBase.Tables("PS_SELECT_PRINT"),PS_SELECT_PRINTDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePS_SELECT_PRINT) Is Nothing) Then
                Me.tablePS_SELECT_PRINT.InitVars
            End If
        End If
        Me.tableIN_PART_SELECT_BY_PS = CType(MyBase.Tables("IN_PART_SELECT_BY_PS"),IN_PART_SELECT_BY_PSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableIN_PART_SELECT_BY_PS) Is Nothing) Then
                Me.tableIN_PART_SELECT_BY_PS.InitVars
            End If
        End If
        Me.tablePS_PEREVOD_SELECT = CType(MyBase.Tables("PS_PEREVOD_SELECT"),PS_PEREVOD_SELECTDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePS_PEREVOD_SELECT) Is Nothing) Then
                Me.tablePS_PEREVOD_SELECT.InitVars
            End If
        End If
        Me.tablePS_MOD_SELECT_PRINT_138I = CType(MyBase.Tables("PS_MOD_SELECT_PRINT_138I"),PS_MOD_SELECT_PRINT_138IDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePS_MOD_SELECT_PRINT_138I) Is Nothing) Then
                Me.tablePS_MOD_SELECT_PRINT_138I.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "PS_Contract_138I_DS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/PS_Contract_138I_DS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePS_SELECT_PRINT = New PS_SELECT_PRINTDataTable
        MyBase.Tables.Add(Me.tablePS_SELECT_PRINT)
        Me.tableIN_PART_SELECT_BY_PS = New IN_PART_SELECT_BY_PSDataTable
        MyBase.Tables.Add(Me.tableIN_PART_SELECT_BY_PS)
        Me.tablePS_PEREVOD_SELECT = New PS_PEREVOD_SELECTDataTable
        MyBase.Tables.Add(Me.tablePS_PEREVOD_SELECT)
        Me.tablePS_MOD_SELECT_PRINT_138I = New PS_MOD_SELECT_PRINT_138IDataTable
        MyBase.Tables.Add(Me.tablePS_MOD_SELECT_PRINT_138I)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePS_SELECT_PRINT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeIN_PART_SELECT_BY_PS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePS_PEREVOD_SELECT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePS_MOD_SELECT_PRINT_138I() As Boolean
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
        Dim ds As PS_Contract_138I_DS = New PS_Contract_138I_DS
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class PS_SELECT_PRINTDataTable
        Inherits Global.System.Data.TypedTableBase(Of PS_SELECT_PRINTRow)
        
        Private columnNAMEB As Global.System.Data.DataColumn
        
        Private columnNAMEB_S As Global.System.Data.DataColumn
        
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
        
        Private columnD_BEGIN_FIRST As Global.System.Data.DataColumn
        
        Private columnNAMEV As Global.System.Data.DataColumn
        
        Private columnFIO As Global.System.Data.DataColumn
        
        Private columnDOL As Global.System.Data.DataColumn
        
        Private columnFIO_1 As Global.System.Data.DataColumn
        
        Private columnDOL_1 As Global.System.Data.DataColumn
        
        Private columnFIO_2 As Global.System.Data.DataColumn
        
        Private columnDOL_2 As Global.System.Data.DataColumn
        
        Private columnTELEX As Global.System.Data.DataColumn
        
        Private columnP_PRIZ_CREDITOR_PRINT As Global.System.Data.DataColumn
        
        Private columnP_NAMER_PRINT As Global.System.Data.DataColumn
        
        Private columnP_SUB_PRINT As Global.System.Data.DataColumn
        
        Private columnP_REGION_PRINT As Global.System.Data.DataColumn
        
        Private columnP_CITY_PRINT As Global.System.Data.DataColumn
        
        Private columnP_PUNKT_PRINT As Global.System.Data.DataColumn
        
        Private columnP_STREET_PRINT As Global.System.Data.DataColumn
        
        Private columnP_HOUSE_PRINT As Global.System.Data.DataColumn
        
        Private columnP_KORPUS_PRINT As Global.System.Data.DataColumn
        
        Private columnP_OFFICE_PRINT As Global.System.Data.DataColumn
        
        Private columnP_OGRN_PRINT As Global.System.Data.DataColumn
        
        Private columnP_DGR_PRINT As Global.System.Data.DataColumn
        
        Private columnP_INN_PRINT As Global.System.Data.DataColumn
        
        Private columnP_KPP_PRINT As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_NUMBER_PRINT As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_DATE_PRINT As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PS_SELECT_PRINT"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_PRINTRowChanging As PS_SELECT_PRINTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_PRINTRowChanged As PS_SELECT_PRINTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_PRINTRowDeleting As PS_SELECT_PRINTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_PRINTRowDeleted As PS_SELECT_PRINTRowChangeEventHandler
        
    End Class
    
End Class
