'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("MOTCH_181I_DS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class MOTCH_181I_DS
    Inherits Global.System.Data.DataSet
    
    Private tableF665_3_R1_PRINT_SELECT As F665_3_R1_PRINT_SELECTDataTable
    
    Private tableF665_3_R2_PRINT_SELECT As F665_3_R2_PRINT_SELECTDataTable
    
    Private tableF665_3_R3_1_PRINT_SELECT As F665_3_R3_1_PRINT_SELECTDataTable
    
    Private tableF665_3_R3_2_PRINT_SELECT As F665_3_R3_2_PRINT_SELECTDataTable
    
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
            If (Not (ds.Tables("F665_3_R1_PRINT_SELECT")) Is Nothing) Then
                MyBase.Tables.Add(New F665_3_R1_PRINT_SELECTDataTable(ds.Tables("F665_3_R1_PRINT_SELECT")))
            End If
            If (Not (ds.Tables("F665_3_R2_PRINT_SELECT")) Is Nothing) Then
                MyBase.Tables.Add(New F665_3_R2_PRINT_SELECTDataTable(ds.Tables("F665_3_R2_PRINT_SELECT")))
            End If
            If (Not (ds.Tables("F665_3_R3_1_PRINT_SELECT")) Is Nothing) Then
                MyBase.Tables.Add(New F665_3_R3_1_PRINT_SELECTDataTable(ds.Tables("F665_3_R3_1_PRINT_SELECT")))
            End If
            If (Not (ds.Tables("F665_3_R3_2_PRINT_SELECT")) Is Nothing) Then
                MyBase.Tables.Add(New F665_3_R3_2_PRINT_SELECTDataTable(ds.Tables("F665_3_R3_2_PRINT_SELECT")))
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
    Public ReadOnly Property F665_3_R1_PRINT_SELECT() As F665_3_R1_PRINT_SELECTDataTable
        Get
            Return Me.tableF665_3_R1_PRINT_SELECT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property F665_3_R2_PRINT_SELECT() As F665_3_R2_PRINT_SELECTDataTable
        Get
            Return Me.tableF665_3_R2_PRINT_SELECT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property F665_3_R3_1_PRINT_SELECT() As F665_3_R3_1_PRINT_SELECTDataTable
        Get
            Return Me.tableF665_3_R3_1_PRINT_SELECT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property F665_3_R3_2_PRINT_SELECT() As F665_3_R3_2_PRINT_SELECTDataTable
        Get
            Return Me.tableF665_3_R3_2_PRINT_SELECT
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
        Dim cln As MOTCH_181I_DS = CType(MyBase.Clone,MOTCH_181I_DS)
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
            If (Not (ds.Tables("F665_3_R1_PRINT_SELECT")) Is Nothing) Then
                MyBase.Tables.Add(New F665_3_R1_PRINT_SELECTDataTable(ds.Tables("F665_3_R1_PRINT_SELECT")))
            End If
            If (Not (ds.Tables("F665_3_R2_PRINT_SELECT")) Is Nothing) Then
                MyBase.Tables.Add(New F665_3_R2_PRINT_SELECTDataTable(ds.Tables("F665_3_R2_PRINT_SELECT")))
            End If
            If (Not (ds.Tables("F665_3_R3_1_PRINT_SELECT")) Is Nothing) Then
                MyBase.Tables.Add(New F665_3_R3_1_PRINT_SELECTDataTable(ds.Tables("F665_3_R3_1_PRINT_SELECT")))
            End If
            If (Not (ds.Tables("F665_3_R3_2_PRINT_SELECT")) Is Nothing) Then
                MyBase.Tables.Add(New F665_3_R3_2_PRINT_SELECTDataTable(ds.Tables("F665_3_R3_2_PRINT_SELECT")))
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
        Me.tableF665_3_R1_PRINT_SELECT = CType(MyBase.Tables("F665_3_R1_PRINT_SELECT"),F665_3_R1_PRINT_SELECTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableF665_3_R1_PRINT_SELECT) Is Nothing) Then
                Me.tableF665_3_R1_PRINT_SELECT.InitVars
            End If
        End If
        Me.tableF665_3_R2_PRINT_SELECT = CType(MyBase.Tables("F665_3_R2_PRINT_SELECT"),F665_3_R2_PRINT_SELECTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableF665_3_R2_PRINT_SELECT) Is Nothing) Then
                Me.tableF665_3_R2_PRINT_SELECT.InitVars
            End If
        End If
        Me.tableF665_3_R3_1_PRINT_SELECT = CType(MyBase.Tables("F665_3_R3_1_PRINT_SELECT"),F665_3_R3_1_PRINT_SELECTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableF665_3_R3_1_PRINT_SELECT) Is Nothing) Then
                Me.tableF665_3_R3_1_PRINT_SELECT.InitVars
            End If
        End If
        Me.tableF665_3_R3_2_PRINT_SELECT = CType(MyBase.Tables("F665_3_R3_2_PRINT_SELECT"),F665_3_R3_2_PRINT_SELECTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableF665_3_R3_2_PRINT_SELECT) Is Nothing) Then
                Me.tableF665_3_R3_2_PRINT_SELECT.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "MOTCH_181I_DS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/MOTCH_181I_DS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableF665_3_R1_PRINT_SELECT = New F665_3_R1_PRINT_SELECTDataTable()
        MyBase.Tables.Add(Me.tableF665_3_R1_PRINT_SELECT)
        Me.tableF665_3_R2_PRINT_SELECT = New F665_3_R2_PRINT_SELECTDataTable()
        MyBase.Tables.Add(Me.tableF665_3_R2_PRINT_SELECT)
        Me.tableF665_3_R3_1_PRINT_SELECT = New F665_3_R3_1_PRINT_SELECTDataTable()
        MyBase.Tables.Add(Me.tableF665_3_R3_1_PRINT_SELECT)
        Me.tableF665_3_R3_2_PRINT_SELECT = New F665_3_R3_2_PRINT_SELECTDataTable()
        MyBase.Tables.Add(Me.tableF665_3_R3_2_PRINT_SELECT)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeF665_3_R1_PRINT_SELECT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeF665_3_R2_PRINT_SELECT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeF665_3_R3_1_PRINT_SELECT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeF665_3_R3_2_PRINT_SELECT() As Boolean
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
        Dim ds As MOTCH_181I_DS = New MOTCH_181I_DS()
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
    Partial Public Class F665_3_R1_PRINT_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of F665_3_R1_PRINT_SELECTRow)
        
        Private columnBANK_ID As Global.System.Data.DataColumn
        
        Private columnYEAR As Global.System.Data.DataColumn
        
        Private columnMONTH As Global.System.Data.DataColumn
        
        Private columnNPP As Global.System.Data.DataColumn
        
        Private columnVALK_1 As Global.System.Data.DataColumn
        
        Private columnVALK_2 As Global.System.Data.DataColumn
        
        Private columnVALK_3 As Global.System.Data.DataColumn
        
        Private columnVALK_4 As Global.System.Data.DataColumn
        
        Private columnVALK_5 As Global.System.Data.DataColumn
        
        Private columnVALK_6 As Global.System.Data.DataColumn
        
        Private columnNAMEV_1 As Global.System.Data.DataColumn
        
        Private columnNAMEV_2 As Global.System.Data.DataColumn
        
        Private columnNAMEV_3 As Global.System.Data.DataColumn
        
        Private columnNAMEV_4 As Global.System.Data.DataColumn
        
        Private columnNAMEV_5 As Global.System.Data.DataColumn
        
        Private columnNAMEV_6 As Global.System.Data.DataColumn
        
        Private columnS1010_1 As Global.System.Data.DataColumn
        
        Private columnS1010_2 As Global.System.Data.DataColumn
        
        Private columnS1010_3 As Global.System.Data.DataColumn
        
        Private columnS1010_4 As Global.System.Data.DataColumn
        
        Private columnS1010_5 As Global.System.Data.DataColumn
        
        Private columnS1010_6 As Global.System.Data.DataColumn
        
        Private columnS1020_1 As Global.System.Data.DataColumn
        
        Private columnS1020_2 As Global.System.Data.DataColumn
        
        Private columnS1020_3 As Global.System.Data.DataColumn
        
        Private columnS1020_4 As Global.System.Data.DataColumn
        
        Private columnS1020_5 As Global.System.Data.DataColumn
        
        Private columnS1020_6 As Global.System.Data.DataColumn
        
        Private columnS1021_1 As Global.System.Data.DataColumn
        
        Private columnS1021_2 As Global.System.Data.DataColumn
        
        Private columnS1021_3 As Global.System.Data.DataColumn
        
        Private columnS1021_4 As Global.System.Data.DataColumn
        
        Private columnS1021_5 As Global.System.Data.DataColumn
        
        Private columnS1021_6 As Global.System.Data.DataColumn
        
        Private columnS1030_1 As Global.System.Data.DataColumn
        
        Private columnS1030_2 As Global.System.Data.DataColumn
        
        Private columnS1030_3 As Global.System.Data.DataColumn
        
        Private columnS1030_4 As Global.System.Data.DataColumn
        
        Private columnS1030_5 As Global.System.Data.DataColumn
        
        Private columnS1030_6 As Global.System.Data.DataColumn
        
        Private columnS1040_1 As Global.System.Data.DataColumn
        
        Private columnS1040_2 As Global.System.Data.DataColumn
        
        Private columnS1040_3 As Global.System.Data.DataColumn
        
        Private columnS1040_4 As Global.System.Data.DataColumn
        
        Private columnS1040_5 As Global.System.Data.DataColumn
        
        Private columnS1040_6 As Global.System.Data.DataColumn
        
        Private columnS1050_1 As Global.System.Data.DataColumn
        
        Private columnS1050_2 As Global.System.Data.DataColumn
        
        Private columnS1050_3 As Global.System.Data.DataColumn
        
        Private columnS1050_4 As Global.System.Data.DataColumn
        
        Private columnS1050_5 As Global.System.Data.DataColumn
        
        Private columnS1050_6 As Global.System.Data.DataColumn
        
        Private columnS1060_1 As Global.System.Data.DataColumn
        
        Private columnS1060_2 As Global.System.Data.DataColumn
        
        Private columnS1060_3 As Global.System.Data.DataColumn
        
        Private columnS1060_4 As Global.System.Data.DataColumn
        
        Private columnS1060_5 As Global.System.Data.DataColumn
        
        Private columnS1060_6 As Global.System.Data.DataColumn
        
        Private columnS1070_1 As Global.System.Data.DataColumn
        
        Private columnS1070_2 As Global.System.Data.DataColumn
        
        Private columnS1070_3 As Global.System.Data.DataColumn
        
        Private columnS1070_4 As Global.System.Data.DataColumn
        
        Private columnS1070_5 As Global.System.Data.DataColumn
        
        Private columnS1070_6 As Global.System.Data.DataColumn
        
        Private columnS1071_1 As Global.System.Data.DataColumn
        
        Private columnS1071_2 As Global.System.Data.DataColumn
        
        Private columnS1071_3 As Global.System.Data.DataColumn
        
        Private columnS1071_4 As Global.System.Data.DataColumn
        
        Private columnS1071_5 As Global.System.Data.DataColumn
        
        Private columnS1071_6 As Global.System.Data.DataColumn
        
        Private columnS1072_1 As Global.System.Data.DataColumn
        
        Private columnS1072_2 As Global.System.Data.DataColumn
        
        Private columnS1072_3 As Global.System.Data.DataColumn
        
        Private columnS1072_4 As Global.System.Data.DataColumn
        
        Private columnS1072_5 As Global.System.Data.DataColumn
        
        Private columnS1072_6 As Global.System.Data.DataColumn
        
        Private columnS1073_1 As Global.System.Data.DataColumn
        
        Private columnS1073_2 As Global.System.Data.DataColumn
        
        Private columnS1073_3 As Global.System.Data.DataColumn
        
        Private columnS1073_4 As Global.System.Data.DataColumn
        
        Private columnS1073_5 As Global.System.Data.DataColumn
        
        Private columnS1073_6 As Global.System.Data.DataColumn
        
        Private columnS1080_1 As Global.System.Data.DataColumn
        
        Private columnS1080_2 As Global.System.Data.DataColumn
        
        Private columnS1080_3 As Global.System.Data.DataColumn
        
        Private columnS1080_4 As Global.System.Data.DataColumn
        
        Private columnS1080_5 As Global.System.Data.DataColumn
        
        Private columnS1080_6 As Global.System.Data.DataColumn
        
        Private columnS1081_1 As Global.System.Data.DataColumn
        
        Private columnS1081_2 As Global.System.Data.DataColumn
        
        Private columnS1081_3 As Global.System.Data.DataColumn
        
        Private columnS1081_4 As Global.System.Data.DataColumn
        
        Private columnS1081_5 As Global.System.Data.DataColumn
        
        Private columnS1081_6 As Global.System.Data.DataColumn
        
        Private columnS1082_1 As Global.System.Data.DataColumn
        
        Private columnS1082_2 As Global.System.Data.DataColumn
        
        Private columnS1082_3 As Global.System.Data.DataColumn
        
        Private columnS1082_4 As Global.System.Data.DataColumn
        
        Private columnS1082_5 As Global.System.Data.DataColumn
        
        Private columnS1082_6 As Global.System.Data.DataColumn
        
        Private columnS1083_1 As Global.System.Data.DataColumn
        
        Private columnS1083_2 As Global.System.Data.DataColumn
        
        Private columnS1083_3 As Global.System.Data.DataColumn
        
        Private columnS1083_4 As Global.System.Data.DataColumn
        
        Private columnS1083_5 As Global.System.Data.DataColumn
        
        Private columnS1083_6 As Global.System.Data.DataColumn
        
        Private columnS1090_1 As Global.System.Data.DataColumn
        
        Private columnS1090_2 As Global.System.Data.DataColumn
        
        Private columnS1090_3 As Global.System.Data.DataColumn
        
        Private columnS1090_4 As Global.System.Data.DataColumn
        
        Private columnS1090_5 As Global.System.Data.DataColumn
        
        Private columnS1090_6 As Global.System.Data.DataColumn
        
        Private columnS1100_1 As Global.System.Data.DataColumn
        
        Private columnS1100_2 As Global.System.Data.DataColumn
        
        Private columnS1100_3 As Global.System.Data.DataColumn
        
        Private columnS1100_4 As Global.System.Data.DataColumn
        
        Private columnS1100_5 As Global.System.Data.DataColumn
        
        Private columnS1100_6 As Global.System.Data.DataColumn
        
        Private columnS1110_1 As Global.System.Data.DataColumn
        
        Private columnS1110_2 As Global.System.Data.DataColumn
        
        Private columnS1110_3 As Global.System.Data.DataColumn
        
        Private columnS1110_4 As Global.System.Data.DataColumn
        
        Private columnS1110_5 As Global.System.Data.DataColumn
        
        Private columnS1110_6 As Global.System.Data.DataColumn
        
        Private columnS1120_1 As Global.System.Data.DataColumn
        
        Private columnS1120_2 As Global.System.Data.DataColumn
        
        Private columnS1120_3 As Global.System.Data.DataColumn
        
        Private columnS1120_4 As Global.System.Data.DataColumn
        
        Private columnS1120_5 As Global.System.Data.DataColumn
        
        Private columnS1120_6 As Global.System.Data.DataColumn
        
        Private columnS1130_1 As Global.System.Data.DataColumn
        
        Private columnS1130_2 As Global.System.Data.DataColumn
        
        Private columnS1130_3 As Global.System.Data.DataColumn
        
        Private columnS1130_4 As Global.System.Data.DataColumn
        
        Private columnS1130_5 As Global.System.Data.DataColumn
        
        Private columnS1130_6 As Global.System.Data.DataColumn
        
        Private columnS1131_1 As Global.System.Data.DataColumn
        
        Private columnS1131_2 As Global.System.Data.DataColumn
        
        Private columnS1131_3 As Global.System.Data.DataColumn
        
        Private columnS1131_4 As Global.System.Data.DataColumn
        
        Private columnS1131_5 As Global.System.Data.DataColumn
        
        Private columnS1131_6 As Global.System.Data.DataColumn
        
        Private columnS1132_1 As Global.System.Data.DataColumn
        
        Private columnS1132_2 As Global.System.Data.DataColumn
        
        Private columnS1132_3 As Global.System.Data.DataColumn
        
        Private columnS1132_4 As Global.System.Data.DataColumn
        
        Private columnS1132_5 As Global.System.Data.DataColumn
        
        Private columnS1132_6 As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnUID_LOGIN As Global.System.Data.DataColumn
        
        Private columnUID_NAME As Global.System.Data.DataColumn
        
        Private columncntR1 As Global.System.Data.DataColumn
        
        Private columncntR2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "F665_3_R1_PRINT_SELECT"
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
        Public ReadOnly Property BANK_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANK_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property YEARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYEAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MONTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NPPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNPP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VALK_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALK_1
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F665_3_R1_PRINT_SELECTRowChanging As F665_3_R1_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F665_3_R1_PRINT_SELECTRowChanged As F665_3_R1_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F665_3_R1_PRINT_SELECTRowDeleting As F665_3_R1_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F665_3_R1_PRINT_SELECTRowDeleted As F665_3_R1_PRINT_SELECTRowChangeEventHandler
        
    End Class
    
End Class
