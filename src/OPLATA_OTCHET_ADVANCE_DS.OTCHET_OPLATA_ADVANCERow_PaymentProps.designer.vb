Partial Public Class OPLATA_OTCHET_ADVANCE_DS
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class OTCHET_OPLATA_ADVANCEDataTable
        Inherits Global.System.Data.TypedTableBase(Of OTCHET_OPLATA_ADVANCERow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As OPLATA_OTCHET_ADVANCE_DS = New OPLATA_OTCHET_ADVANCE_DS()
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
            attribute2.FixedValue = "OTCHET_OPLATA_ADVANCEDataTable"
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
    Partial Public Class OTCHET_OPLATA_ADVANCERow
        Inherits Global.System.Data.DataRow
        
        Private tableOTCHET_OPLATA_ADVANCE As OTCHET_OPLATA_ADVANCEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOTCHET_OPLATA_ADVANCE = CType(Me.Table,OTCHET_OPLATA_ADVANCEDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMER() As String
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.NAMERColumn),String)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.NAMERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS' в таблице 'OTCHET_OPLATA_ADVANCE' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KONTR_DOGOVOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.N_KONTR_DOGOVORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KONTR_DOGOVOR' в таблице 'OTCHET_OPLATA_ADVANCE'"& _ 
                            " равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.N_KONTR_DOGOVORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_DOPSOGL() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.N_DOPSOGLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DOPSOGL' в таблице 'OTCHET_OPLATA_ADVANCE' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.N_DOPSOGLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_SCHET() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.N_SCHETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_SCHET' в таблице 'OTCHET_OPLATA_ADVANCE' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.N_SCHETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BANK_ID() As Integer
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.BANK_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.BANK_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property RESIDENT_ID() As Integer
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.RESIDENT_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.RESIDENT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OPL_ID() As Integer
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.OPL_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.OPL_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DIRECTION() As String
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.DIRECTIONColumn),String)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.DIRECTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.SCHET_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET_ID' в таблице 'OTCHET_OPLATA_ADVANCE' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.SCHET_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODOP() As String
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.KODOPColumn),String)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.KODOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALP() As String
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.VALPColumn),String)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.VALPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMP() As Decimal
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.SUMPColumn),Decimal)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.SUMPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK() As String
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.VALKColumn),String)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.VALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK() As Decimal
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.SUMKColumn),Decimal)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.SUMKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KKURS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.KKURSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KKURS' в таблице 'OTCHET_OPLATA_ADVANCE' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.KKURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODS() As String
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.KODSColumn),String)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.KODSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.PS_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS_ID' в таблице 'OTCHET_OPLATA_ADVANCE' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.PS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS_OLD() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.N_PS_OLDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS_OLD' в таблице 'OTCHET_OPLATA_ADVANCE' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.N_PS_OLDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PLAT() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.D_PLATColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PLAT' в таблице 'OTCHET_OPLATA_ADVANCE' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.D_PLATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PLAT() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.N_PLATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PLAT' в таблице 'OTCHET_OPLATA_ADVANCE' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.N_PLATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_REFER() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.D_REFERColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_REFER' в таблице 'OTCHET_OPLATA_ADVANCE' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.D_REFERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_REFER() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.N_REFERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_REFER' в таблице 'OTCHET_OPLATA_ADVANCE' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.N_REFERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KONTR() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.N_KONTRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KONTR' в таблице 'OTCHET_OPLATA_ADVANCE' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.N_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_OUT() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.PRIZ_OUTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_OUT' в таблице 'OTCHET_OPLATA_ADVANCE' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.PRIZ_OUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'OTCHET_OPLATA_ADVANCE' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DKOR() As Date
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.DKORColumn),Date)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.DKORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DEL_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.DEL_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DEL_FLAG' в таблице 'OTCHET_OPLATA_ADVANCE' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.DEL_FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE' в таблице 'OTCHET_OPLATA_ADVANCE' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE_99010() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.TYPE_99010Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_99010' в таблице 'OTCHET_OPLATA_ADVANCE' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.TYPE_99010Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODS_IN_BANK() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.KODS_IN_BANKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODS_IN_BANK' в таблице 'OTCHET_OPLATA_ADVANCE' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.KODS_IN_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP() As Integer
            Get
                Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.NPPColumn),Integer)
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PARTNER_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.PARTNER_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PARTNER_ID' в таблице 'OTCHET_OPLATA_ADVANCE' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.PARTNER_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART_BANK_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_OPLATA_ADVANCE.IN_PART_BANK_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART_BANK_ID' в таблице 'OTCHET_OPLATA_ADVANCE' "& _ 
                            "равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_OPLATA_ADVANCE.IN_PART_BANK_IDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
