Option Strict Off
Option Explicit On

Partial Public Class VBK_V_II_DETAILS_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLDataTable
        Inherits Global.System.Data.TypedTableBase(Of PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow)
        
        Private columnT_ROW_NUM As Global.System.Data.DataColumn
        
        Private columnT_BANK_ID As Global.System.Data.DataColumn
        
        Private columnT_RESIDENT_ID As Global.System.Data.DataColumn
        
        Private columnT_PS_ID As Global.System.Data.DataColumn
        
        Private columnT_D_OZHID As Global.System.Data.DataColumn
        
        Private columnT_SORT_ORDER As Global.System.Data.DataColumn
        
        Private columnT_D_OZHID_WORK As Global.System.Data.DataColumn
        
        Private columnT_KOD_VAL As Global.System.Data.DataColumn
        
        Private columnT_SUM_OZHID As Global.System.Data.DataColumn
        
        Private columnT_SUM_IN As Global.System.Data.DataColumn
        
        Private columnT_SUM_ISPOLNEN As Global.System.Data.DataColumn
        
        Private columnT_SUM_VIOLATION As Global.System.Data.DataColumn
        
        Private columnT_SUM_VIOLATION_A As Global.System.Data.DataColumn
        
        Private columnT_D_SENT As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChanged As PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowDeleting As PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowDeleted As PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddPS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow(ByVal row As PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddPS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow( _
                    ByVal T_BANK_ID As Integer,  _
                    ByVal T_RESIDENT_ID As Integer,  _
                    ByVal T_PS_ID As Integer,  _
                    ByVal T_D_OZHID As Date,  _
                    ByVal T_SORT_ORDER As Integer,  _
                    ByVal T_D_OZHID_WORK As Date,  _
                    ByVal T_KOD_VAL As String,  _
                    ByVal T_SUM_OZHID As Decimal,  _
                    ByVal T_SUM_IN As Decimal,  _
                    ByVal T_SUM_ISPOLNEN As Decimal,  _
                    ByVal T_SUM_VIOLATION As Decimal,  _
                    ByVal T_SUM_VIOLATION_A As Decimal,  _
                    ByVal T_D_SENT As Date) As PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow
            Dim rowPS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow As PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow = CType(Me.NewRow,PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, T_BANK_ID, T_RESIDENT_ID, T_PS_ID, T_D_OZHID, T_SORT_ORDER, T_D_OZHID_WORK, T_KOD_VAL, T_SUM_OZHID, T_SUM_IN, T_SUM_ISPOLNEN, T_SUM_VIOLATION, T_SUM_VIOLATION_A, T_D_SENT}
            rowPS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow)
            Return rowPS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLDataTable = CType(MyBase.Clone,PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnT_ROW_NUM = MyBase.Columns("T_ROW_NUM")
            Me.columnT_BANK_ID = MyBase.Columns("T_BANK_ID")
            Me.columnT_RESIDENT_ID = MyBase.Columns("T_RESIDENT_ID")
            Me.columnT_PS_ID = MyBase.Columns("T_PS_ID")
            Me.columnT_D_OZHID = MyBase.Columns("T_D_OZHID")
            Me.columnT_SORT_ORDER = MyBase.Columns("T_SORT_ORDER")
            Me.columnT_D_OZHID_WORK = MyBase.Columns("T_D_OZHID_WORK")
            Me.columnT_KOD_VAL = MyBase.Columns("T_KOD_VAL")
            Me.columnT_SUM_OZHID = MyBase.Columns("T_SUM_OZHID")
            Me.columnT_SUM_IN = MyBase.Columns("T_SUM_IN")
            Me.columnT_SUM_ISPOLNEN = MyBase.Columns("T_SUM_ISPOLNEN")
            Me.columnT_SUM_VIOLATION = MyBase.Columns("T_SUM_VIOLATION")
            Me.columnT_SUM_VIOLATION_A = MyBase.Columns("T_SUM_VIOLATION_A")
            Me.columnT_D_SENT = MyBase.Columns("T_D_SENT")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnT_ROW_NUM = New Global.System.Data.DataColumn("T_ROW_NUM", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_ROW_NUM)
            Me.columnT_BANK_ID = New Global.System.Data.DataColumn("T_BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_BANK_ID)
            Me.columnT_RESIDENT_ID = New Global.System.Data.DataColumn("T_RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_RESIDENT_ID)
            Me.columnT_PS_ID = New Global.System.Data.DataColumn("T_PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_PS_ID)
            Me.columnT_D_OZHID = New Global.System.Data.DataColumn("T_D_OZHID", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_D_OZHID)
            Me.columnT_SORT_ORDER = New Global.System.Data.DataColumn("T_SORT_ORDER", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_SORT_ORDER)
            Me.columnT_D_OZHID_WORK = New Global.System.Data.DataColumn("T_D_OZHID_WORK", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_D_OZHID_WORK)
            Me.columnT_KOD_VAL = New Global.System.Data.DataColumn("T_KOD_VAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_KOD_VAL)
            Me.columnT_SUM_OZHID = New Global.System.Data.DataColumn("T_SUM_OZHID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_SUM_OZHID)
            Me.columnT_SUM_IN = New Global.System.Data.DataColumn("T_SUM_IN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_SUM_IN)
            Me.columnT_SUM_ISPOLNEN = New Global.System.Data.DataColumn("T_SUM_ISPOLNEN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_SUM_ISPOLNEN)
            Me.columnT_SUM_VIOLATION = New Global.System.Data.DataColumn("T_SUM_VIOLATION", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_SUM_VIOLATION)
            Me.columnT_SUM_VIOLATION_A = New Global.System.Data.DataColumn("T_SUM_VIOLATION_A", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_SUM_VIOLATION_A)
            Me.columnT_D_SENT = New Global.System.Data.DataColumn("T_D_SENT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_D_SENT)
            Me.columnT_ROW_NUM.AutoIncrement = true
            Me.columnT_ROW_NUM.AllowDBNull = false
            Me.columnT_ROW_NUM.ReadOnly = true
            Me.columnT_BANK_ID.AllowDBNull = false
            Me.columnT_RESIDENT_ID.AllowDBNull = false
            Me.columnT_PS_ID.AllowDBNull = false
            Me.columnT_D_OZHID.AllowDBNull = false
            Me.columnT_SORT_ORDER.AllowDBNull = false
            Me.columnT_D_OZHID_WORK.AllowDBNull = false
            Me.columnT_KOD_VAL.AllowDBNull = false
            Me.columnT_KOD_VAL.MaxLength = 3
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewPS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow() As PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow
            Return CType(Me.NewRow,PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChangedEvent) Is Nothing) Then
                RaiseEvent PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChanged(Me, New PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChangeEvent(CType(e.Row,PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChangingEvent) Is Nothing) Then
                RaiseEvent PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChanging(Me, New PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChangeEvent(CType(e.Row,PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowDeletedEvent) Is Nothing) Then
                RaiseEvent PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowDeleted(Me, New PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChangeEvent(CType(e.Row,PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowDeletingEvent) Is Nothing) Then
                RaiseEvent PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowDeleting(Me, New PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRowChangeEvent(CType(e.Row,PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemovePS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow(ByVal row As PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As VBK_V_II_DETAILS_DS = New VBK_V_II_DETAILS_DS()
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
            attribute2.FixedValue = "PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALLDataTable"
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
    Partial Public Class PS_V_II_G_234_DETAILSDataTable
        Inherits Global.System.Data.TypedTableBase(Of PS_V_II_G_234_DETAILSRow)
        
        Private columnD_OZHID As Global.System.Data.DataColumn
        
        Private columnD_OZHID_WORK As Global.System.Data.DataColumn
        
        Private columnVALK As Global.System.Data.DataColumn
        
        Private columnSUM_PROC As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PS_V_II_G_234_DETAILS"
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
        
    End Class
    
End Class
