Partial Public Class DOGOVOR_KR_NOUK_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DOGOVOR_LIST_ZADOLDataTable
        Inherits Global.System.Data.TypedTableBase(Of DOGOVOR_LIST_ZADOLRow)
        
        Private columnDOG_ID As Global.System.Data.DataColumn
        
        Private columnNAMER As Global.System.Data.DataColumn
        
        Private columnNAMER_S As Global.System.Data.DataColumn
        
        Private columnNAMEP As Global.System.Data.DataColumn
        
        Private columnN_KONTR As Global.System.Data.DataColumn
        
        Private columnD_KONTR As Global.System.Data.DataColumn
        
        Private columnD_END As Global.System.Data.DataColumn
        
        Private columnKVALK As Global.System.Data.DataColumn
        
        Private columnVID_KONTR As Global.System.Data.DataColumn
        
        Private columnSUM_R7_3 As Global.System.Data.DataColumn
        
        Private columnSUM_R7_3_DATE As Global.System.Data.DataColumn
        
        Private columnSUM_IZM_VALK_PLUS As Global.System.Data.DataColumn
        
        Private columnSUM_IZM_VALK_MINUS As Global.System.Data.DataColumn
        
        Private columnSUM_OPL_G3 As Global.System.Data.DataColumn
        
        Private columnSUM_OPL_G4 As Global.System.Data.DataColumn
        
        Private columnSUM_PD_G5 As Global.System.Data.DataColumn
        
        Private columnSUM_PD_G6 As Global.System.Data.DataColumn
        
        Private columnSUM_ZADOL As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_LIST_ZADOLRowChanging As DOGOVOR_LIST_ZADOLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_LIST_ZADOLRowChanged As DOGOVOR_LIST_ZADOLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_LIST_ZADOLRowDeleting As DOGOVOR_LIST_ZADOLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_LIST_ZADOLRowDeleted As DOGOVOR_LIST_ZADOLRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnDOG_ID = New Global.System.Data.DataColumn("DOG_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOG_ID)
            Me.columnNAMER = New Global.System.Data.DataColumn("NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMER)
            Me.columnNAMER_S = New Global.System.Data.DataColumn("NAMER_S", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMER_S)
            Me.columnNAMEP = New Global.System.Data.DataColumn("NAMEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEP)
            Me.columnN_KONTR = New Global.System.Data.DataColumn("N_KONTR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KONTR)
            Me.columnD_KONTR = New Global.System.Data.DataColumn("D_KONTR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_KONTR)
            Me.columnD_END = New Global.System.Data.DataColumn("D_END", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_END)
            Me.columnKVALK = New Global.System.Data.DataColumn("KVALK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVALK)
            Me.columnVID_KONTR = New Global.System.Data.DataColumn("VID_KONTR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVID_KONTR)
            Me.columnSUM_R7_3 = New Global.System.Data.DataColumn("SUM_R7_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_R7_3)
            Me.columnSUM_R7_3_DATE = New Global.System.Data.DataColumn("SUM_R7_3_DATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_R7_3_DATE)
            Me.columnSUM_IZM_VALK_PLUS = New Global.System.Data.DataColumn("SUM_IZM_VALK_PLUS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IZM_VALK_PLUS)
            Me.columnSUM_IZM_VALK_MINUS = New Global.System.Data.DataColumn("SUM_IZM_VALK_MINUS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IZM_VALK_MINUS)
            Me.columnSUM_OPL_G3 = New Global.System.Data.DataColumn("SUM_OPL_G3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OPL_G3)
            Me.columnSUM_OPL_G4 = New Global.System.Data.DataColumn("SUM_OPL_G4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OPL_G4)
            Me.columnSUM_PD_G5 = New Global.System.Data.DataColumn("SUM_PD_G5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PD_G5)
            Me.columnSUM_PD_G6 = New Global.System.Data.DataColumn("SUM_PD_G6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PD_G6)
            Me.columnSUM_ZADOL = New Global.System.Data.DataColumn("SUM_ZADOL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_ZADOL)
            Me.columnDOG_ID.AllowDBNull = false
            Me.columnNAMER.AllowDBNull = false
            Me.columnNAMER.MaxLength = 300
            Me.columnNAMER_S.MaxLength = 300
            Me.columnNAMEP.AllowDBNull = false
            Me.columnNAMEP.MaxLength = 300
            Me.columnN_KONTR.AllowDBNull = false
            Me.columnN_KONTR.MaxLength = 100
            Me.columnD_KONTR.AllowDBNull = false
            Me.columnKVALK.MaxLength = 3
            Me.columnVID_KONTR.MaxLength = 3
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewDOGOVOR_LIST_ZADOLRow() As DOGOVOR_LIST_ZADOLRow
            Return CType(Me.NewRow,DOGOVOR_LIST_ZADOLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DOGOVOR_LIST_ZADOLRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DOGOVOR_LIST_ZADOLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DOGOVOR_LIST_ZADOLRowChangedEvent) Is Nothing) Then
                RaiseEvent DOGOVOR_LIST_ZADOLRowChanged(Me, New DOGOVOR_LIST_ZADOLRowChangeEvent(CType(e.Row,DOGOVOR_LIST_ZADOLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DOGOVOR_LIST_ZADOLRowChangingEvent) Is Nothing) Then
                RaiseEvent DOGOVOR_LIST_ZADOLRowChanging(Me, New DOGOVOR_LIST_ZADOLRowChangeEvent(CType(e.Row,DOGOVOR_LIST_ZADOLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DOGOVOR_LIST_ZADOLRowDeletedEvent) Is Nothing) Then
                RaiseEvent DOGOVOR_LIST_ZADOLRowDeleted(Me, New DOGOVOR_LIST_ZADOLRowChangeEvent(CType(e.Row,DOGOVOR_LIST_ZADOLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DOGOVOR_LIST_ZADOLRowDeletingEvent) Is Nothing) Then
                RaiseEvent DOGOVOR_LIST_ZADOLRowDeleting(Me, New DOGOVOR_LIST_ZADOLRowChangeEvent(CType(e.Row,DOGOVOR_LIST_ZADOLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveDOGOVOR_LIST_ZADOLRow(ByVal row As DOGOVOR_LIST_ZADOLRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DOGOVOR_KR_NOUK_REPORT_DS = New DOGOVOR_KR_NOUK_REPORT_DS()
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
            attribute2.FixedValue = "DOGOVOR_LIST_ZADOLDataTable"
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
    Partial Public Class DOGOVOR_SELECT_BY_IDRow
        Inherits Global.System.Data.DataRow
        
        Private tableDOGOVOR_SELECT_BY_ID As DOGOVOR_SELECT_BY_IDDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDOGOVOR_SELECT_BY_ID = CType(Me.Table,DOGOVOR_SELECT_BY_IDDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEVID() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.NAMEVIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEVID' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.NAMEVIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BANK_ID() As Integer
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.BANK_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.BANK_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property RESIDENT_ID() As Integer
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.RESIDENT_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.RESIDENT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_ID() As Integer
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.DOG_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.DOG_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_NPP() As Integer
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.DOG_NPPColumn),Integer)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.DOG_NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PARTNER_ID() As Integer
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.PARTNER_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.PARTNER_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART_BANK_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.IN_PART_BANK_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART_BANK_ID' в таблице 'DOGOVOR_SELECT_BY_ID' " &
                            "равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.IN_PART_BANK_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VID_KONTR() As String
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.VID_KONTRColumn),String)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.VID_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KONTR() As String
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.N_KONTRColumn),String)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.N_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_KONTR() As Date
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.D_KONTRColumn),Date)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.D_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_DOPSOGL() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.N_DOPSOGLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DOPSOGL' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.N_DOPSOGLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_DOPSOGL() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.D_DOPSOGLColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_DOPSOGL' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.D_DOPSOGLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KVALK() As String
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.KVALKColumn),String)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.KVALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK() As Decimal
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.SUMKColumn),Decimal)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.SUMKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_BEGIN() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.D_BEGINColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_BEGIN' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.D_BEGINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_END() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.D_ENDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_END' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.D_ENDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property R3_G7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.R3_G7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'R3_G7' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.R3_G7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R3_G8() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.F1_R3_G8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R3_G8' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.F1_R3_G8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R3_G9() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.F1_R3_G9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R3_G9' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.F1_R3_G9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R3_G10() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.F1_R3_G10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R3_G10' в таблице 'DOGOVOR_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.F1_R3_G10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R3_G8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.F2_R3_G8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R3_G8' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.F2_R3_G8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R3_G9() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.F2_R3_G9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R3_G9' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.F2_R3_G9Column) = value
            End Set
        End Property
        
    End Class
    
End Class
