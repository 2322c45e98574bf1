Option Strict Off
Option Explicit On


Partial Public Class PS_Credit_138I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ZAIM_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of ZAIM_SELECTRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ZAIM_SELECTRowChangedEvent) Is Nothing) Then
                RaiseEvent ZAIM_SELECTRowChanged(Me, New ZAIM_SELECTRowChangeEvent(CType(e.Row,ZAIM_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ZAIM_SELECTRowChangingEvent) Is Nothing) Then
                RaiseEvent ZAIM_SELECTRowChanging(Me, New ZAIM_SELECTRowChangeEvent(CType(e.Row,ZAIM_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ZAIM_SELECTRowDeletedEvent) Is Nothing) Then
                RaiseEvent ZAIM_SELECTRowDeleted(Me, New ZAIM_SELECTRowChangeEvent(CType(e.Row,ZAIM_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ZAIM_SELECTRowDeletingEvent) Is Nothing) Then
                RaiseEvent ZAIM_SELECTRowDeleting(Me, New ZAIM_SELECTRowChangeEvent(CType(e.Row,ZAIM_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveZAIM_SELECTRow(ByVal row As ZAIM_SELECTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PS_Credit_138I_DS = New PS_Credit_138I_DS()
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
            attribute2.FixedValue = "ZAIM_SELECTDataTable"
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R61_G1___F2_R8_1_G1' в таблице 'PS_SELECT_PRINT' равно D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R61_G2___F2_R8_1_G2' в таблице 'PS_SELECT_PRINT' равно D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R61_G3___F2_R8_1_G3' в таблице 'PS_SELECT_PRINT' равно D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R61_G4___F2_R8_1_G4' в таблице 'PS_SELECT_PRINT' равно D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R62_G1___F2_R8_3_G1' в таблице 'PS_SELECT_PRINT' равно D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R62_G2___F2_R8_3_G2' в таблице 'PS_SELECT_PRINT' равно D"& _ 
                            "BNull.", e)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_DMFO() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R65_DMFOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_DMFO' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R65_DMFOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_KRED() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R65_KREDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_KRED' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R65_KREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R66_INVEST___F2_R9_3_INVEST() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R66_INVEST___F2_R9_3_INVESTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R66_INVEST___F2_R9_3_INVEST' в таблице 'PS_SELECT_PRINT"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R66_INVEST___F2_R9_3_INVESTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R67_SUM___F2_R9_4_SUM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R67_SUM___F2_R9_4_SUMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R67_SUM___F2_R9_4_SUM' в таблице 'PS_SELECT_PRINT' равно"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R67_SUM___F2_R9_4_SUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR_ID1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.UPOLNOMR_ID1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR_ID1' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.UPOLNOMR_ID1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMR1() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_UPOLNOMR1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMR1' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_UPOLNOMR1Column) = value
            End Set
        End Property
        
    End Class
    
End Class
