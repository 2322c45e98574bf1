Partial Public Class PS_Contract_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RAZRESH_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of RAZRESH_SELECTRow)
        
        Private columnBANK_ID As Global.System.Data.DataColumn
        
        Private columnRESIDENT_ID As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnRAZR_ID As Global.System.Data.DataColumn
        
        Private columnN_RAZR As Global.System.Data.DataColumn
        
        Private columnD_RAZR As Global.System.Data.DataColumn
        
        Private columnSUM_RAZR As Global.System.Data.DataColumn
        
        Private columnKODS As Global.System.Data.DataColumn
        
        Private columnD_END As Global.System.Data.DataColumn
        
        Private columnDEL_FLAG As Global.System.Data.DataColumn
        
        Private columnVALK As Global.System.Data.DataColumn
        
        Private columnUNI_ID As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RAZRESH_SELECTRowChanging As RAZRESH_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RAZRESH_SELECTRowChanged As RAZRESH_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RAZRESH_SELECTRowDeleting As RAZRESH_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RAZRESH_SELECTRowDeleted As RAZRESH_SELECTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RAZRESH_SELECTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnRESIDENT_ID = MyBase.Columns("RESIDENT_ID")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnRAZR_ID = MyBase.Columns("RAZR_ID")
            Me.columnN_RAZR = MyBase.Columns("N_RAZR")
            Me.columnD_RAZR = MyBase.Columns("D_RAZR")
            Me.columnSUM_RAZR = MyBase.Columns("SUM_RAZR")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnD_END = MyBase.Columns("D_END")
            Me.columnDEL_FLAG = MyBase.Columns("DEL_FLAG")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnMIGRATE_SURROGAT = MyBase.Columns("MIGRATE_SURROGAT")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANK_ID)
            Me.columnRESIDENT_ID = New Global.System.Data.DataColumn("RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESIDENT_ID)
            Me.columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_ID)
            Me.columnRAZR_ID = New Global.System.Data.DataColumn("RAZR_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRAZR_ID)
            Me.columnN_RAZR = New Global.System.Data.DataColumn("N_RAZR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_RAZR)
            Me.columnD_RAZR = New Global.System.Data.DataColumn("D_RAZR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_RAZR)
            Me.columnSUM_RAZR = New Global.System.Data.DataColumn("SUM_RAZR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_RAZR)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS)
            Me.columnD_END = New Global.System.Data.DataColumn("D_END", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_END)
            Me.columnDEL_FLAG = New Global.System.Data.DataColumn("DEL_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEL_FLAG)
            Me.columnVALK = New Global.System.Data.DataColumn("VALK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK)
            Me.columnUNI_ID = New Global.System.Data.DataColumn("UNI_ID", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNI_ID)
            Me.columnMIGRATE_SURROGAT = New Global.System.Data.DataColumn("MIGRATE_SURROGAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIGRATE_SURROGAT)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnBANK_ID, Me.columnRESIDENT_ID, Me.columnPS_ID, Me.columnRAZR_ID}, true))
            Me.columnBANK_ID.AllowDBNull = false
            Me.columnRESIDENT_ID.AllowDBNull = false
            Me.columnPS_ID.AllowDBNull = false
            Me.columnRAZR_ID.AllowDBNull = false
            Me.columnN_RAZR.AllowDBNull = false
            Me.columnN_RAZR.MaxLength = 100
            Me.columnD_RAZR.AllowDBNull = false
            Me.columnSUM_RAZR.AllowDBNull = false
            Me.columnKODS.MaxLength = 3
            Me.columnD_END.AllowDBNull = false
            Me.columnDEL_FLAG.MaxLength = 1
            Me.columnVALK.AllowDBNull = false
            Me.columnVALK.MaxLength = 3
            Me.columnMIGRATE_SURROGAT.MaxLength = 25
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewRAZRESH_SELECTRow() As RAZRESH_SELECTRow
            Return CType(Me.NewRow,RAZRESH_SELECTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RAZRESH_SELECTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RAZRESH_SELECTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RAZRESH_SELECTRowChangedEvent) Is Nothing) Then
                RaiseEvent RAZRESH_SELECTRowChanged(Me, New RAZRESH_SELECTRowChangeEvent(CType(e.Row,RAZRESH_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RAZRESH_SELECTRowChangingEvent) Is Nothing) Then
                RaiseEvent RAZRESH_SELECTRowChanging(Me, New RAZRESH_SELECTRowChangeEvent(CType(e.Row,RAZRESH_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RAZRESH_SELECTRowDeletedEvent) Is Nothing) Then
                RaiseEvent RAZRESH_SELECTRowDeleted(Me, New RAZRESH_SELECTRowChangeEvent(CType(e.Row,RAZRESH_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RAZRESH_SELECTRowDeletingEvent) Is Nothing) Then
                RaiseEvent RAZRESH_SELECTRowDeleting(Me, New RAZRESH_SELECTRowChangeEvent(CType(e.Row,RAZRESH_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveRAZRESH_SELECTRow(ByVal row As RAZRESH_SELECTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PS_Contract_DS = New PS_Contract_DS()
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
            attribute2.FixedValue = "RAZRESH_SELECTDataTable"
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
    Partial Public Class PS_SELECT_PRINTRow
        Inherits Global.System.Data.DataRow
        
        Private tablePS_SELECT_PRINT As PS_SELECT_PRINTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePS_SELECT_PRINT = CType(Me.Table,PS_SELECT_PRINTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEB() As String
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.NAMEBColumn),String)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.NAMEBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEB_S() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.NAMEB_SColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEB_S' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.NAMEB_SColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BANK_ID() As Integer
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.BANK_IDColumn),Integer)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.BANK_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property RESIDENT_ID() As Integer
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.RESIDENT_IDColumn),Integer)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.RESIDENT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS_ID() As Integer
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.PS_IDColumn),Integer)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.PS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS() As String
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.N_PSColumn),String)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DKOR() As Date
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.DKORColumn),Date)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.DKORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS_OLD() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.N_PS_OLDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS_OLD' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.N_PS_OLDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS_DR() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.N_PS_DRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS_DR' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.N_PS_DRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_CLOSE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_CLOSEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_CLOSE' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property O_CLOSE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.O_CLOSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'O_CLOSE' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.O_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R61_G1___F2_R8_1_G1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R61_G1___F2_R8_1_G1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R61_G1___F2_R8_1_G1' в таблице 'PS_SELECT_PRINT' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R61_G1___F2_R8_1_G1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R61_G2___F2_R8_1_G2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R61_G2___F2_R8_1_G2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R61_G2___F2_R8_1_G2' в таблице 'PS_SELECT_PRINT' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R61_G2___F2_R8_1_G2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R61_G3___F2_R8_1_G3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R61_G3___F2_R8_1_G3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R61_G3___F2_R8_1_G3' в таблице 'PS_SELECT_PRINT' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R61_G3___F2_R8_1_G3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R61_G4___F2_R8_1_G4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R61_G4___F2_R8_1_G4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R61_G4___F2_R8_1_G4' в таблице 'PS_SELECT_PRINT' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R61_G4___F2_R8_1_G4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R62_G1___F2_R8_3_G1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R62_G1___F2_R8_3_G1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R62_G1___F2_R8_3_G1' в таблице 'PS_SELECT_PRINT' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R62_G1___F2_R8_3_G1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R62_G2___F2_R8_3_G2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R62_G2___F2_R8_3_G2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R62_G2___F2_R8_3_G2' в таблице 'PS_SELECT_PRINT' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R62_G2___F2_R8_3_G2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R63_USL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R63_USLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R63_USL' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R63_USLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R64_USL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R64_USLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R64_USL' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R64_USLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_MFK() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R65_MFKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_MFK' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R65_MFKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_EBRR() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R65_EBRRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_EBRR' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R65_EBRRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_MB() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R65_MBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_MB' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R65_MBColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
