' Defines a typed DataSet holding two tables: PS_SALDO_138, whose thirteen string, date, decimal
' and integer columns are built with their limits in InitClass, and PS_SELECT_BY_ID, which is
' either built fresh or copies settings from another table. The private column fields are the
' table's cached handles to its columns: InitClass creates them, and InitVars looks them up again
' by name after a Clone. Rows enter through NewPS_SALDO_138Row or AddPS_SALDO_138Row, and the base
' DataTable change notifications are passed on as typed events. A shared schema provider builds an
' XML type for the table and adds the dataset schema to a schema set at most once per identical
' schema.
Partial Class VBK_CONTRACT_138I_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SALDO_138DataTable
        Inherits Global.System.Data.TypedTableBase(Of PS_SALDO_138Row)
        
        ''' <summary>
        ''' Each field points at a column of this table instance; InitClass assigns them on creation
        ''' and InitVars must reassign them whenever the columns collection is rebuilt, or they
        ''' would refer to another table's columns.
        ''' </summary>
        Private columnNAMER As Global.System.Data.DataColumn
        
        Private columnN_PS As Global.System.Data.DataColumn
        
        Private columnD_CLOSE As Global.System.Data.DataColumn
        
        Private columnD_CALC_G1 As Global.System.Data.DataColumn
        
        Private columnKVALK_G2 As Global.System.Data.DataColumn
        
        Private columnSUM_OPL_G3 As Global.System.Data.DataColumn
        
        Private columnSUM_OPL_G4 As Global.System.Data.DataColumn
        
        Private columnSUM_PD_G5 As Global.System.Data.DataColumn
        
        Private columnSUM_PD_G6 As Global.System.Data.DataColumn
        
        Private columnSUM_PD_G7 As Global.System.Data.DataColumn
        
        Private columnSUM_PD_G8 As Global.System.Data.DataColumn
        
        Private columnSUM_SALDO As Global.System.Data.DataColumn
        
        Private columnSORT_ORDER As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Raised from OnRowDeleted after the base processing, and only while at least one handler
        ''' is attached.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SALDO_138RowDeleted As PS_SALDO_138RowChangeEventHandler
        
        ''' <summary>
        ''' The row should come from NewPS_SALDO_138Row on this same table, because
        ''' DataRowCollection.Add rejects a row that belongs to another table or is already in this
        ''' one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddPS_SALDO_138Row(ByVal row As PS_SALDO_138Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddPS_SALDO_138Row( _
                    ByVal NAMER As String,  _
                    ByVal N_PS As String,  _
                    ByVal D_CLOSE As Date,  _
                    ByVal D_CALC_G1 As Date,  _
                    ByVal KVALK_G2 As String,  _
                    ByVal SUM_OPL_G3 As Decimal,  _
                    ByVal SUM_OPL_G4 As Decimal,  _
                    ByVal SUM_PD_G5 As Decimal,  _
                    ByVal SUM_PD_G6 As Decimal,  _
                    ByVal SUM_PD_G7 As Decimal,  _
                    ByVal SUM_PD_G8 As Decimal,  _
                    ByVal SUM_SALDO As Decimal,  _
                    ByVal SORT_ORDER As Integer) As PS_SALDO_138Row
            ' NewRow goes through NewRowFromBuilder, so the result is always a PS_SALDO_138Row and
            ' the cast cannot fail.
            Dim rowPS_SALDO_138Row As PS_SALDO_138Row = CType(Me.NewRow,PS_SALDO_138Row)
            ' Array positions map to column ordinals in the order InitClass added the columns, so
            ' index 0 fills NAMER, index 11 fills SUM_SALDO and index 12 fills SORT_ORDER;
            ' reordering either list would put values into the wrong columns or fail the type
            ' conversion.
            Dim columnValuesArray() As Object = New Object() {NAMER, N_PS, D_CLOSE, D_CALC_G1, KVALK_G2, SUM_OPL_G3, SUM_OPL_G4, SUM_PD_G5, SUM_PD_G6, SUM_PD_G7, SUM_PD_G8, SUM_SALDO, SORT_ORDER}
            ' N_PS disallows nulls, so a row built with no N_PS value is refused no later than the
            ' Add below, and the MaxLength limits from InitClass apply to the strings assigned
            ' here.
            rowPS_SALDO_138Row.ItemArray = columnValuesArray
            ' The row is attached before it is returned, so the caller receives a row that is
            ' already part of the table and counted in Rows.
            Me.Rows.Add(rowPS_SALDO_138Row)
            Return rowPS_SALDO_138Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone creates the copy through CreateInstance, which is why the cast to the
            ' typed table holds.
            Dim cln As PS_SALDO_138DataTable = CType(MyBase.Clone,PS_SALDO_138DataTable)
            ' Rebinds the clone's column fields to the clone's own columns; without this its typed
            ' accessors could point at columns of the source table.
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets Clone, Copy and similar base operations produce this typed class instead of a
            ' plain DataTable.
            Return New PS_SALDO_138DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            ' Lookups are by exact column name, and the string indexer yields Nothing for an
            ' unknown name, so these names must stay in step with InitClass.
            Me.columnNAMER = MyBase.Columns("NAMER")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnD_CLOSE = MyBase.Columns("D_CLOSE")
            Me.columnD_CALC_G1 = MyBase.Columns("D_CALC_G1")
            Me.columnKVALK_G2 = MyBase.Columns("KVALK_G2")
            Me.columnSUM_OPL_G3 = MyBase.Columns("SUM_OPL_G3")
            Me.columnSUM_OPL_G4 = MyBase.Columns("SUM_OPL_G4")
            Me.columnSUM_PD_G5 = MyBase.Columns("SUM_PD_G5")
            Me.columnSUM_PD_G6 = MyBase.Columns("SUM_PD_G6")
            Me.columnSUM_PD_G7 = MyBase.Columns("SUM_PD_G7")
            Me.columnSUM_PD_G8 = MyBase.Columns("SUM_PD_G8")
            Me.columnSUM_SALDO = MyBase.Columns("SUM_SALDO")
            Me.columnSORT_ORDER = MyBase.Columns("SORT_ORDER")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            ' Each column is created with a CLR type, no expression and element mapping for XML,
            ' then added straight away; the order of the Add calls fixes the ordinals that
            ' AddPS_SALDO_138Row relies on.
            Me.columnNAMER = New Global.System.Data.DataColumn("NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMER)
            Me.columnN_PS = New Global.System.Data.DataColumn("N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS)
            Me.columnD_CLOSE = New Global.System.Data.DataColumn("D_CLOSE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_CLOSE)
            Me.columnD_CALC_G1 = New Global.System.Data.DataColumn("D_CALC_G1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_CALC_G1)
            Me.columnKVALK_G2 = New Global.System.Data.DataColumn("KVALK_G2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVALK_G2)
            Me.columnSUM_OPL_G3 = New Global.System.Data.DataColumn("SUM_OPL_G3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OPL_G3)
            Me.columnSUM_OPL_G4 = New Global.System.Data.DataColumn("SUM_OPL_G4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OPL_G4)
            Me.columnSUM_PD_G5 = New Global.System.Data.DataColumn("SUM_PD_G5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PD_G5)
            Me.columnSUM_PD_G6 = New Global.System.Data.DataColumn("SUM_PD_G6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PD_G6)
            Me.columnSUM_PD_G7 = New Global.System.Data.DataColumn("SUM_PD_G7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PD_G7)
            Me.columnSUM_PD_G8 = New Global.System.Data.DataColumn("SUM_PD_G8", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PD_G8)
            Me.columnSUM_SALDO = New Global.System.Data.DataColumn("SUM_SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_SALDO)
            Me.columnSORT_ORDER = New Global.System.Data.DataColumn("SORT_ORDER", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSORT_ORDER)
            ' String limits: NAMER up to 300 characters, N_PS up to 22 and required, KVALK_G2 up
            ' to 3, so assigning "ABCD" to KVALK_G2 throws instead of truncating.
            Me.columnNAMER.MaxLength = 300
            Me.columnN_PS.AllowDBNull = false
            Me.columnN_PS.MaxLength = 22
            ' D_CALC_G1 and SORT_ORDER are read-only, so editing them on a row that already holds
            ' stored values raises ReadOnlyException; they are meant to be set only when the row
            ' is first filled.
            Me.columnD_CALC_G1.ReadOnly = true
            Me.columnKVALK_G2.MaxLength = 3
            Me.columnSORT_ORDER.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewPS_SALDO_138Row() As PS_SALDO_138Row
            ' The row is detached: it has the table's schema but is not in Rows until passed to
            ' AddPS_SALDO_138Row.
            Return CType(Me.NewRow,PS_SALDO_138Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row the base table creates goes through here, which is what makes the casts in
            ' NewPS_SALDO_138Row and the event relays valid.
            Return New PS_SALDO_138Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PS_SALDO_138Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so untyped RowChanged subscribers see the change before
            ' typed subscribers; the typed event is raised only when its handler list is
            ' non-empty.
            MyBase.OnRowChanged(e)
            If (Not (Me.PS_SALDO_138RowChangedEvent) Is Nothing) Then
                RaiseEvent PS_SALDO_138RowChanged(Me, New PS_SALDO_138RowChangeEvent(CType(e.Row,PS_SALDO_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Relays the notification that comes before a change is committed, so at this point
            ' the row still holds its earlier values.
            MyBase.OnRowChanging(e)
            If (Not (Me.PS_SALDO_138RowChangingEvent) Is Nothing) Then
                RaiseEvent PS_SALDO_138RowChanging(Me, New PS_SALDO_138RowChangeEvent(CType(e.Row,PS_SALDO_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is already marked deleted here, so handlers reading its current values get
            ' DeletedRowInaccessibleException; only original versions remain readable.
            MyBase.OnRowDeleted(e)
            If (Not (Me.PS_SALDO_138RowDeletedEvent) Is Nothing) Then
                RaiseEvent PS_SALDO_138RowDeleted(Me, New PS_SALDO_138RowChangeEvent(CType(e.Row,PS_SALDO_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before the deletion takes effect, so the row's values can still be read
            ' normally.
            MyBase.OnRowDeleting(e)
            If (Not (Me.PS_SALDO_138RowDeletingEvent) Is Nothing) Then
                RaiseEvent PS_SALDO_138RowDeleting(Me, New PS_SALDO_138RowChangeEvent(CType(e.Row,PS_SALDO_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemovePS_SALDO_138Row(ByVal row As PS_SALDO_138Row)
            ' Remove drops the row from the collection outright, unlike Delete, so no
            ' deleted-state row remains for a later update to process.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' The XML type built here is a sequence of any number of XML Schema elements followed
            ' by one diffgram element, tagged with fixed attributes giving the dataset namespace
            ' and the table type name.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As VBK_CONTRACT_138I_181I_DS = New VBK_CONTRACT_138I_181I_DS()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaParticle represents an unbounded maxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one diffgram element.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "PS_SALDO_138DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The schema of a fresh, empty dataset is what gets registered, so it describes
            ' structure only and carries no instance data.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' If the set already holds schemas for the same target namespace, each one is
            ' serialized and compared byte for byte with this one, so an identical schema is never
            ' added twice.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' s1 is written once and keeps the reference bytes for every comparison in the
                    ' loop.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 lets one stream be reused for each candidate schema
                        ' without bytes left over from the previous one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is checked first as a cheap filter; for example, lengths
                        ' 812 and 790 skip the byte loop entirely.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' ReadByte advances both streams together and the loop stops at the
                            ' first differing byte, so s1 reaches its end only when every byte
                            ' matched.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' A full match means the schema is already in the set, so the type is
                            ' returned without calling xs.Add.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams on the early return, after a normal
                    ' loop exit and on an exception alike.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no schema with this target namespace exists or none of the existing
            ' ones matched byte for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PS_SELECT_BY_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of PS_SELECT_BY_IDRow)
        
        ''' <summary>
        ''' The table name is set before the columns are built, and InitClass runs between BeginInit
        ''' and EndInit so the column setup is applied as one initialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PS_SELECT_BY_ID"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing table but no columns or rows; the source
        ''' must belong to a DataSet, because its settings are compared with that DataSet's.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source overrides its
            ' DataSet's value, so otherwise this table keeps taking them from whichever DataSet it
            ' joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names through ToString rather than by object
            ' reference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, because they have no
            ' DataSet-level value to fall back on.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
    End Class
    
End Class
