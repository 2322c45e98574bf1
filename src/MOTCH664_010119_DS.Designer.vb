Option Strict Off
Option Explicit On

Partial Public Class MOTCH664_010119_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class F664_4_R1_PRINT_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of F664_4_R1_PRINT_SELECTRow)
        
        Private columnBANK_ID As Global.System.Data.DataColumn
        
        Private columnYEAR As Global.System.Data.DataColumn
        
        Private columnMONTH As Global.System.Data.DataColumn
        
        Private columnN_DEC As Global.System.Data.DataColumn
        
        Private columnNPP As Global.System.Data.DataColumn
        
        Private columnKODOP As Global.System.Data.DataColumn
        
        Private columnKVAL_1 As Global.System.Data.DataColumn
        
        Private columnKVAL_2 As Global.System.Data.DataColumn
        
        Private columnKVAL_3 As Global.System.Data.DataColumn
        
        Private columnNAMEV_1 As Global.System.Data.DataColumn
        
        Private columnNAMEV_2 As Global.System.Data.DataColumn
        
        Private columnNAMEV_3 As Global.System.Data.DataColumn
        
        Private columnSUM_IN_1 As Global.System.Data.DataColumn
        
        Private columnSUM_IN_2 As Global.System.Data.DataColumn
        
        Private columnSUM_IN_3 As Global.System.Data.DataColumn
        
        Private columnSUM_OUT_1 As Global.System.Data.DataColumn
        
        Private columnSUM_OUT_2 As Global.System.Data.DataColumn
        
        Private columnSUM_OUT_3 As Global.System.Data.DataColumn
        
        Private columnTOTAL_SUM_IN_1 As Global.System.Data.DataColumn
        
        Private columnTOTAL_SUM_IN_2 As Global.System.Data.DataColumn
        
        Private columnTOTAL_SUM_IN_3 As Global.System.Data.DataColumn
        
        Private columnTOTAL_SUM_OUT_1 As Global.System.Data.DataColumn
        
        Private columnTOTAL_SUM_OUT_2 As Global.System.Data.DataColumn
        
        Private columnTOTAL_SUM_OUT_3 As Global.System.Data.DataColumn
        
        Private columnREST_BEGIN_1 As Global.System.Data.DataColumn
        
        Private columnREST_BEGIN_2 As Global.System.Data.DataColumn
        
        Private columnREST_BEGIN_3 As Global.System.Data.DataColumn
        
        Private columnREST_END_1 As Global.System.Data.DataColumn
        
        Private columnREST_END_2 As Global.System.Data.DataColumn
        
        Private columnREST_END_3 As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnUID_LOGIN As Global.System.Data.DataColumn
        
        Private columnUID_NAME As Global.System.Data.DataColumn
        
        Private columncntR1 As Global.System.Data.DataColumn
        
        Private columncntR2 As Global.System.Data.DataColumn
        
        Private columncntR3 As Global.System.Data.DataColumn
        
        Private columncntR4 As Global.System.Data.DataColumn
        
        Private columncntR51 As Global.System.Data.DataColumn
        
        Private columncntR52 As Global.System.Data.DataColumn
        
        Private columncntR61 As Global.System.Data.DataColumn
        
        Private columncntR62 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANK_ID)
            Me.columnYEAR = New Global.System.Data.DataColumn("YEAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYEAR)
            Me.columnMONTH = New Global.System.Data.DataColumn("MONTH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTH)
            Me.columnN_DEC = New Global.System.Data.DataColumn("N_DEC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_DEC)
            Me.columnNPP = New Global.System.Data.DataColumn("NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP)
            Me.columnKODOP = New Global.System.Data.DataColumn("KODOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODOP)
            Me.columnKVAL_1 = New Global.System.Data.DataColumn("KVAL_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVAL_1)
            Me.columnKVAL_2 = New Global.System.Data.DataColumn("KVAL_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVAL_2)
            Me.columnKVAL_3 = New Global.System.Data.DataColumn("KVAL_3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVAL_3)
            Me.columnNAMEV_1 = New Global.System.Data.DataColumn("NAMEV_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEV_1)
            Me.columnNAMEV_2 = New Global.System.Data.DataColumn("NAMEV_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEV_2)
            Me.columnNAMEV_3 = New Global.System.Data.DataColumn("NAMEV_3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEV_3)
            Me.columnSUM_IN_1 = New Global.System.Data.DataColumn("SUM_IN_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IN_1)
            Me.columnSUM_IN_2 = New Global.System.Data.DataColumn("SUM_IN_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IN_2)
            Me.columnSUM_IN_3 = New Global.System.Data.DataColumn("SUM_IN_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IN_3)
            Me.columnSUM_OUT_1 = New Global.System.Data.DataColumn("SUM_OUT_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OUT_1)
            Me.columnSUM_OUT_2 = New Global.System.Data.DataColumn("SUM_OUT_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OUT_2)
            Me.columnSUM_OUT_3 = New Global.System.Data.DataColumn("SUM_OUT_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OUT_3)
            Me.columnTOTAL_SUM_IN_1 = New Global.System.Data.DataColumn("TOTAL_SUM_IN_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_SUM_IN_1)
            Me.columnTOTAL_SUM_IN_2 = New Global.System.Data.DataColumn("TOTAL_SUM_IN_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_SUM_IN_2)
            Me.columnTOTAL_SUM_IN_3 = New Global.System.Data.DataColumn("TOTAL_SUM_IN_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_SUM_IN_3)
            Me.columnTOTAL_SUM_OUT_1 = New Global.System.Data.DataColumn("TOTAL_SUM_OUT_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_SUM_OUT_1)
            Me.columnTOTAL_SUM_OUT_2 = New Global.System.Data.DataColumn("TOTAL_SUM_OUT_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_SUM_OUT_2)
            Me.columnTOTAL_SUM_OUT_3 = New Global.System.Data.DataColumn("TOTAL_SUM_OUT_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_SUM_OUT_3)
            Me.columnREST_BEGIN_1 = New Global.System.Data.DataColumn("REST_BEGIN_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREST_BEGIN_1)
            Me.columnREST_BEGIN_2 = New Global.System.Data.DataColumn("REST_BEGIN_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREST_BEGIN_2)
            Me.columnREST_BEGIN_3 = New Global.System.Data.DataColumn("REST_BEGIN_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREST_BEGIN_3)
            Me.columnREST_END_1 = New Global.System.Data.DataColumn("REST_END_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREST_END_1)
            Me.columnREST_END_2 = New Global.System.Data.DataColumn("REST_END_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREST_END_2)
            Me.columnREST_END_3 = New Global.System.Data.DataColumn("REST_END_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREST_END_3)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnUID_LOGIN = New Global.System.Data.DataColumn("UID_LOGIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID_LOGIN)
            Me.columnUID_NAME = New Global.System.Data.DataColumn("UID_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID_NAME)
            Me.columncntR1 = New Global.System.Data.DataColumn("cntR1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncntR1)
            Me.columncntR2 = New Global.System.Data.DataColumn("cntR2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncntR2)
            Me.columncntR3 = New Global.System.Data.DataColumn("cntR3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncntR3)
            Me.columncntR4 = New Global.System.Data.DataColumn("cntR4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncntR4)
            Me.columncntR51 = New Global.System.Data.DataColumn("cntR51", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncntR51)
            Me.columncntR52 = New Global.System.Data.DataColumn("cntR52", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncntR52)
            Me.columncntR61 = New Global.System.Data.DataColumn("cntR61", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncntR61)
            Me.columncntR62 = New Global.System.Data.DataColumn("cntR62", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncntR62)
            Me.columnBANK_ID.AllowDBNull = false
            Me.columnYEAR.AllowDBNull = false
            Me.columnYEAR.MaxLength = 4
            Me.columnMONTH.AllowDBNull = false
            Me.columnMONTH.MaxLength = 2
            Me.columnNPP.AllowDBNull = false
            Me.columnKODOP.MaxLength = 5
            Me.columnKVAL_1.MaxLength = 3
            Me.columnKVAL_2.MaxLength = 3
            Me.columnKVAL_3.MaxLength = 3
            Me.columnNAMEV_1.MaxLength = 100
            Me.columnNAMEV_2.MaxLength = 100
            Me.columnNAMEV_3.MaxLength = 100
            Me.columnUID_LOGIN.AllowDBNull = false
            Me.columnUID_LOGIN.MaxLength = 128
            Me.columnUID_NAME.MaxLength = 128
            Me.columncntR1.ReadOnly = true
            Me.columncntR2.ReadOnly = true
            Me.columncntR3.ReadOnly = true
            Me.columncntR4.ReadOnly = true
            Me.columncntR51.ReadOnly = true
            Me.columncntR52.ReadOnly = true
            Me.columncntR61.ReadOnly = true
            Me.columncntR62.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewF664_4_R1_PRINT_SELECTRow() As F664_4_R1_PRINT_SELECTRow
            Return CType(Me.NewRow,F664_4_R1_PRINT_SELECTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New F664_4_R1_PRINT_SELECTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(F664_4_R1_PRINT_SELECTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.F664_4_R1_PRINT_SELECTRowChangedEvent) Is Nothing) Then
                RaiseEvent F664_4_R1_PRINT_SELECTRowChanged(Me, New F664_4_R1_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R1_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.F664_4_R1_PRINT_SELECTRowChangingEvent) Is Nothing) Then
                RaiseEvent F664_4_R1_PRINT_SELECTRowChanging(Me, New F664_4_R1_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R1_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.F664_4_R1_PRINT_SELECTRowDeletedEvent) Is Nothing) Then
                RaiseEvent F664_4_R1_PRINT_SELECTRowDeleted(Me, New F664_4_R1_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R1_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.F664_4_R1_PRINT_SELECTRowDeletingEvent) Is Nothing) Then
                RaiseEvent F664_4_R1_PRINT_SELECTRowDeleting(Me, New F664_4_R1_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R1_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveF664_4_R1_PRINT_SELECTRow(ByVal row As F664_4_R1_PRINT_SELECTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As MOTCH664_010119_DS = New MOTCH664_010119_DS()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "F664_4_R1_PRINT_SELECTDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class F664_4_R2_PRINT_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of F664_4_R2_PRINT_SELECTRow)
        
        Private columnBANK_ID As Global.System.Data.DataColumn
        
        Private columnYEAR As Global.System.Data.DataColumn
        
        Private columnMONTH As Global.System.Data.DataColumn
        
        Private columnN_DEC As Global.System.Data.DataColumn
        
        Private columnKSTR As Global.System.Data.DataColumn
        
        Private columnKVAL As Global.System.Data.DataColumn
        
        Private columnNAMES As Global.System.Data.DataColumn
        
        Private columnKODOP As Global.System.Data.DataColumn
        
        Private columnSUM_IN As Global.System.Data.DataColumn
        
        Private columnSUM_OUT As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnUID_LOGIN As Global.System.Data.DataColumn
        
        Private columnUID_NAME As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "F664_4_R2_PRINT_SELECT"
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
        Public ReadOnly Property N_DECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_DEC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KSTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKSTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KVALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KODOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKODOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_INColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_OUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UID_LOGINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID_LOGIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UID_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As F664_4_R2_PRINT_SELECTRow
            Get
                Return CType(Me.Rows(index),F664_4_R2_PRINT_SELECTRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R2_PRINT_SELECTRowChanging As F664_4_R2_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R2_PRINT_SELECTRowChanged As F664_4_R2_PRINT_SELECTRowChangeEventHandler
        
    End Class
    
End Class
