Partial Public Class DOGOVOR_NOUK_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_CONFIRM_SELECT_PDDataTable
        Inherits Global.System.Data.TypedTableBase(Of SPR_CONFIRM_SELECT_PDRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SPR_CONFIRM_SELECT_PDRowDeletedEvent) Is Nothing) Then
                RaiseEvent SPR_CONFIRM_SELECT_PDRowDeleted(Me, New SPR_CONFIRM_SELECT_PDRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_PDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SPR_CONFIRM_SELECT_PDRowDeletingEvent) Is Nothing) Then
                RaiseEvent SPR_CONFIRM_SELECT_PDRowDeleting(Me, New SPR_CONFIRM_SELECT_PDRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_PDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveSPR_CONFIRM_SELECT_PDRow(ByVal row As SPR_CONFIRM_SELECT_PDRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DOGOVOR_NOUK_REPORT_DS = New DOGOVOR_NOUK_REPORT_DS()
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
            attribute2.FixedValue = "SPR_CONFIRM_SELECT_PDDataTable"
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEVID' в таблице 'DOGOVOR_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART_BANK_ID' в таблице 'DOGOVOR_SELECT_BY_ID' "& _ 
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DOPSOGL' в таблице 'DOGOVOR_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_DOPSOGL' в таблице 'DOGOVOR_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_BEGIN' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_END' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNul"& _ 
                            "l.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'R3_G7' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNull."& _ 
                            "", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R3_G8' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R3_G9' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R3_G8' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R3_G9' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.F2_R3_G9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R3_G10___F2_R3_1_G9() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.F2_R3_G10___F2_R3_1_G9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R3_G10___F2_R3_1_G9' в таблице 'DOGOVOR_SELECT_BY"& _ 
                            "_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.F2_R3_G10___F2_R3_1_G9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VID_USLUG() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.VID_USLUGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VID_USLUG' в таблице 'DOGOVOR_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.VID_USLUGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KONTR_SROK() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.KONTR_SROKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KONTR_SROK' в таблице 'DOGOVOR_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.KONTR_SROKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_PREDMET() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.PRIM_PREDMETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_PREDMET' в таблице 'DOGOVOR_SELECT_BY_ID' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.PRIM_PREDMETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_FIO_OTV() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.PRIM_FIO_OTVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_FIO_OTV' в таблице 'DOGOVOR_SELECT_BY_ID' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.PRIM_FIO_OTVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_LOAD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.D_LOADColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_LOAD' в таблице 'DOGOVOR_SELECT_BY_ID' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.D_LOADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UNLOAD_SELNEZO() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_BY_ID.D_UNLOAD_SELNEZOColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UNLOAD_SELNEZO' в таблице 'DOGOVOR_SELECT_BY_ID' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_BY_ID.D_UNLOAD_SELNEZOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
