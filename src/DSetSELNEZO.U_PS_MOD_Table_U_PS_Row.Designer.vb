Option Strict Off
Option Explicit On

Partial Public Class DSetSELNEZO
    Inherits Global.System.Data.DataSet
    
    Partial Public Class U_PS_MODDataTable
        Inherits Global.System.Data.TypedTableBase(Of U_PS_MODRow)
        
        Private columnPS__N_PS As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnN_PS_MOD As Global.System.Data.DataColumn
        
        Private columnD_PS_MOD As Global.System.Data.DataColumn
        
        Private columnN_DOC_PEREOF As Global.System.Data.DataColumn
        
        Private columnD_SIGN_PEREOF As Global.System.Data.DataColumn
        
        Private columnD_PRED_PEREOF As Global.System.Data.DataColumn
        
        Private columnPRIZ_PEREOF As Global.System.Data.DataColumn
        
        Private columnD_END_PREV As Global.System.Data.DataColumn
        
        Private columnPRIM As Global.System.Data.DataColumn
        
        Private columnUNI_ID As Global.System.Data.DataColumn
        
        Private columnPS__UNI_ID As Global.System.Data.DataColumn
        
        Public Event U_PS_MODRowChanging As U_PS_MODRowChangeEventHandler
        
        Public Event U_PS_MODRowChanged As U_PS_MODRowChangeEventHandler
        
        Public Event U_PS_MODRowDeleting As U_PS_MODRowChangeEventHandler
        
        Public Event U_PS_MODRowDeleted As U_PS_MODRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPS__N_PS = MyBase.Columns("PS__N_PS")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnN_PS_MOD = MyBase.Columns("N_PS_MOD")
            Me.columnD_PS_MOD = MyBase.Columns("D_PS_MOD")
            Me.columnN_DOC_PEREOF = MyBase.Columns("N_DOC_PEREOF")
            Me.columnD_SIGN_PEREOF = MyBase.Columns("D_SIGN_PEREOF")
            Me.columnD_PRED_PEREOF = MyBase.Columns("D_PRED_PEREOF")
            Me.columnPRIZ_PEREOF = MyBase.Columns("PRIZ_PEREOF")
            Me.columnD_END_PREV = MyBase.Columns("D_END_PREV")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnPS__UNI_ID = MyBase.Columns("PS__UNI_ID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPS__N_PS = New Global.System.Data.DataColumn("PS__N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS__N_PS)
            Me.columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_ID)
            Me.columnN_PS_MOD = New Global.System.Data.DataColumn("N_PS_MOD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS_MOD)
            Me.columnD_PS_MOD = New Global.System.Data.DataColumn("D_PS_MOD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PS_MOD)
            Me.columnN_DOC_PEREOF = New Global.System.Data.DataColumn("N_DOC_PEREOF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_DOC_PEREOF)
            Me.columnD_SIGN_PEREOF = New Global.System.Data.DataColumn("D_SIGN_PEREOF", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_SIGN_PEREOF)
            Me.columnD_PRED_PEREOF = New Global.System.Data.DataColumn("D_PRED_PEREOF", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED_PEREOF)
            Me.columnPRIZ_PEREOF = New Global.System.Data.DataColumn("PRIZ_PEREOF", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_PEREOF)
            Me.columnD_END_PREV = New Global.System.Data.DataColumn("D_END_PREV", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_END_PREV)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM)
            Me.columnUNI_ID = New Global.System.Data.DataColumn("UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNI_ID)
            Me.columnPS__UNI_ID = New Global.System.Data.DataColumn("PS__UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS__UNI_ID)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewU_PS_MODRow() As U_PS_MODRow
            Return CType(Me.NewRow,U_PS_MODRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New U_PS_MODRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(U_PS_MODRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.U_PS_MODRowChangedEvent) Is Nothing) Then
                RaiseEvent U_PS_MODRowChanged(Me, New U_PS_MODRowChangeEvent(CType(e.Row,U_PS_MODRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.U_PS_MODRowChangingEvent) Is Nothing) Then
                RaiseEvent U_PS_MODRowChanging(Me, New U_PS_MODRowChangeEvent(CType(e.Row,U_PS_MODRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.U_PS_MODRowDeletedEvent) Is Nothing) Then
                RaiseEvent U_PS_MODRowDeleted(Me, New U_PS_MODRowChangeEvent(CType(e.Row,U_PS_MODRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.U_PS_MODRowDeletingEvent) Is Nothing) Then
                RaiseEvent U_PS_MODRowDeleting(Me, New U_PS_MODRowChangeEvent(CType(e.Row,U_PS_MODRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveU_PS_MODRow(ByVal row As U_PS_MODRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DSetSELNEZO = New DSetSELNEZO()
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
            attribute2.FixedValue = "U_PS_MODDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class U_PSRow
        Inherits Global.System.Data.DataRow
        
        Private tableU_PS As U_PSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableU_PS = CType(Me.Table,U_PSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SELECT_FLAG() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.SELECT_FLAGColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SELECT_FLAG' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.SELECT_FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.PS_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS_ID' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.PS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PS() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_PSColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PS' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KONTR() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.N_KONTRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KONTR' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.N_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_KONTR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_KONTRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_KONTR' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KVALK() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.KVALKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KVALK' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.KVALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALW__NAMEV() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.VALW__NAMEVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALW__NAMEV' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.VALW__NAMEVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.SUMKColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.SUMKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_END() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_ENDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_END' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_ENDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_CLOSE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_CLOSEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_CLOSE' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property O_CLOSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.O_CLOSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'O_CLOSE' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.O_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DKOR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.DKORColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DKOR' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.DKORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property R3_G7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.R3_G7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'R3_G7' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.R3_G7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R3_G8() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F1_R3_G8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R3_G8' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F1_R3_G8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R3_G9() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F1_R3_G9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R3_G9' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F1_R3_G9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R3_G10() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F1_R3_G10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R3_G10' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F1_R3_G10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R3_G8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R3_G8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R3_G8' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R3_G8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R3_G9() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R3_G9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R3_G9' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R3_G9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R3_G10() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R3_G10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R3_G10' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R3_G10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS_OLD() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.N_PS_OLDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS_OLD' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.N_PS_OLDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS_DR() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.N_PS_DRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS_DR' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.N_PS_DRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PS_MOD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_PS_MODColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PS_MOD' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_PS_MODColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
