Option Strict Off
Option Explicit On

Partial Public Class MOTCH_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class F665_3_R3_2_PRINT_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of F665_3_R3_2_PRINT_SELECTRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F665_3_R3_2_PRINT_SELECTRowDeleting As F665_3_R3_2_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.F665_3_R3_2_PRINT_SELECTRowDeletingEvent) Is Nothing) Then
                RaiseEvent F665_3_R3_2_PRINT_SELECTRowDeleting(Me, New F665_3_R3_2_PRINT_SELECTRowChangeEvent(CType(e.Row,F665_3_R3_2_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveF665_3_R3_2_PRINT_SELECTRow(ByVal row As F665_3_R3_2_PRINT_SELECTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As MOTCH_181I_DS = New MOTCH_181I_DS()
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
            attribute2.FixedValue = "F665_3_R3_2_PRINT_SELECTDataTable"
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
    Partial Public Class F665_3_R1_PRINT_SELECTRow
        Inherits Global.System.Data.DataRow
        
        Private tableF665_3_R1_PRINT_SELECT As F665_3_R1_PRINT_SELECTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableF665_3_R1_PRINT_SELECT = CType(Me.Table,F665_3_R1_PRINT_SELECTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BANK_ID() As Integer
            Get
                Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.BANK_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.BANK_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property YEAR() As String
            Get
                Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.YEARColumn),String)
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.YEARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MONTH() As String
            Get
                Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.MONTHColumn),String)
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.MONTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP() As Integer
            Get
                Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.NPPColumn),Integer)
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK_1' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK_2' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK_3' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK_4() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK_4' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK_5() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK_5' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK_6() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK_6' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.VALK_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_1' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_2' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_3' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_4() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_4' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_5() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_5' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_6() As String
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_6' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.NAMEV_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1010_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1010_1' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1010_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1010_2' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1010_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1010_3' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1010_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1010_4' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1010_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1010_5' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1010_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1010_6' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1010_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1020_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1020_1' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1020_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1020_2' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1020_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1020_3' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1020_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1020_4' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1020_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1020_5' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1020_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1020_6' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1020_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1021_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1021_1' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1021_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1021_2' в таблице 'F665_3_R1_PRINT_SELECT' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_2Column) = value
            End Set
        End Property
        
    End Class
    
End Class
