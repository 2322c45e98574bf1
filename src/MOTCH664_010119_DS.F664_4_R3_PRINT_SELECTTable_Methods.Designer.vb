Partial Public Class MOTCH664_010119_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class F664_4_R3_PRINT_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of F664_4_R3_PRINT_SELECTRow)
        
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
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnUID_LOGIN As Global.System.Data.DataColumn
        
        Private columnUID_NAME As Global.System.Data.DataColumn
        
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As F664_4_R3_PRINT_SELECTRow
            Get
                Return CType(Me.Rows(index),F664_4_R3_PRINT_SELECTRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R3_PRINT_SELECTRowChanging As F664_4_R3_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R3_PRINT_SELECTRowChanged As F664_4_R3_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R3_PRINT_SELECTRowDeleting As F664_4_R3_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R3_PRINT_SELECTRowDeleted As F664_4_R3_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddF664_4_R3_PRINT_SELECTRow(ByVal row As F664_4_R3_PRINT_SELECTRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddF664_4_R3_PRINT_SELECTRow( _
                    ByVal BANK_ID As Integer,  _
                    ByVal YEAR As String,  _
                    ByVal MONTH As String,  _
                    ByVal N_DEC As Integer,  _
                    ByVal NPP As Integer,  _
                    ByVal KODOP As String,  _
                    ByVal KVAL_1 As String,  _
                    ByVal KVAL_2 As String,  _
                    ByVal KVAL_3 As String,  _
                    ByVal NAMEV_1 As String,  _
                    ByVal NAMEV_2 As String,  _
                    ByVal NAMEV_3 As String,  _
                    ByVal SUM_IN_1 As Decimal,  _
                    ByVal SUM_IN_2 As Decimal,  _
                    ByVal SUM_IN_3 As Decimal,  _
                    ByVal SUM_OUT_1 As Decimal,  _
                    ByVal SUM_OUT_2 As Decimal,  _
                    ByVal SUM_OUT_3 As Decimal,  _
                    ByVal TOTAL_SUM_IN_1 As Decimal,  _
                    ByVal TOTAL_SUM_IN_2 As Decimal,  _
                    ByVal TOTAL_SUM_IN_3 As Decimal,  _
                    ByVal TOTAL_SUM_OUT_1 As Decimal,  _
                    ByVal TOTAL_SUM_OUT_2 As Decimal,  _
                    ByVal TOTAL_SUM_OUT_3 As Decimal,  _
                    ByVal UID As Integer,  _
                    ByVal UID_LOGIN As String,  _
                    ByVal UID_NAME As String) As F664_4_R3_PRINT_SELECTRow
            Dim rowF664_4_R3_PRINT_SELECTRow As F664_4_R3_PRINT_SELECTRow = CType(Me.NewRow,F664_4_R3_PRINT_SELECTRow)
            Dim columnValuesArray() As Object = New Object() {BANK_ID, YEAR, MONTH, N_DEC, NPP, KODOP, KVAL_1, KVAL_2, KVAL_3, NAMEV_1, NAMEV_2, NAMEV_3, SUM_IN_1, SUM_IN_2, SUM_IN_3, SUM_OUT_1, SUM_OUT_2, SUM_OUT_3, TOTAL_SUM_IN_1, TOTAL_SUM_IN_2, TOTAL_SUM_IN_3, TOTAL_SUM_OUT_1, TOTAL_SUM_OUT_2, TOTAL_SUM_OUT_3, UID, UID_LOGIN, UID_NAME}
            rowF664_4_R3_PRINT_SELECTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowF664_4_R3_PRINT_SELECTRow)
            Return rowF664_4_R3_PRINT_SELECTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As F664_4_R3_PRINT_SELECTDataTable = CType(MyBase.Clone,F664_4_R3_PRINT_SELECTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New F664_4_R3_PRINT_SELECTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnYEAR = MyBase.Columns("YEAR")
            Me.columnMONTH = MyBase.Columns("MONTH")
            Me.columnN_DEC = MyBase.Columns("N_DEC")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnKODOP = MyBase.Columns("KODOP")
            Me.columnKVAL_1 = MyBase.Columns("KVAL_1")
            Me.columnKVAL_2 = MyBase.Columns("KVAL_2")
            Me.columnKVAL_3 = MyBase.Columns("KVAL_3")
            Me.columnNAMEV_1 = MyBase.Columns("NAMEV_1")
            Me.columnNAMEV_2 = MyBase.Columns("NAMEV_2")
            Me.columnNAMEV_3 = MyBase.Columns("NAMEV_3")
            Me.columnSUM_IN_1 = MyBase.Columns("SUM_IN_1")
            Me.columnSUM_IN_2 = MyBase.Columns("SUM_IN_2")
            Me.columnSUM_IN_3 = MyBase.Columns("SUM_IN_3")
            Me.columnSUM_OUT_1 = MyBase.Columns("SUM_OUT_1")
            Me.columnSUM_OUT_2 = MyBase.Columns("SUM_OUT_2")
            Me.columnSUM_OUT_3 = MyBase.Columns("SUM_OUT_3")
            Me.columnTOTAL_SUM_IN_1 = MyBase.Columns("TOTAL_SUM_IN_1")
            Me.columnTOTAL_SUM_IN_2 = MyBase.Columns("TOTAL_SUM_IN_2")
            Me.columnTOTAL_SUM_IN_3 = MyBase.Columns("TOTAL_SUM_IN_3")
            Me.columnTOTAL_SUM_OUT_1 = MyBase.Columns("TOTAL_SUM_OUT_1")
            Me.columnTOTAL_SUM_OUT_2 = MyBase.Columns("TOTAL_SUM_OUT_2")
            Me.columnTOTAL_SUM_OUT_3 = MyBase.Columns("TOTAL_SUM_OUT_3")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnUID_LOGIN = MyBase.Columns("UID_LOGIN")
            Me.columnUID_NAME = MyBase.Columns("UID_NAME")
        End Sub
        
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
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnUID_LOGIN = New Global.System.Data.DataColumn("UID_LOGIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID_LOGIN)
            Me.columnUID_NAME = New Global.System.Data.DataColumn("UID_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID_NAME)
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
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewF664_4_R3_PRINT_SELECTRow() As F664_4_R3_PRINT_SELECTRow
            Return CType(Me.NewRow,F664_4_R3_PRINT_SELECTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New F664_4_R3_PRINT_SELECTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(F664_4_R3_PRINT_SELECTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.F664_4_R3_PRINT_SELECTRowChangedEvent) Is Nothing) Then
                RaiseEvent F664_4_R3_PRINT_SELECTRowChanged(Me, New F664_4_R3_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R3_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.F664_4_R3_PRINT_SELECTRowChangingEvent) Is Nothing) Then
                RaiseEvent F664_4_R3_PRINT_SELECTRowChanging(Me, New F664_4_R3_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R3_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.F664_4_R3_PRINT_SELECTRowDeletedEvent) Is Nothing) Then
                RaiseEvent F664_4_R3_PRINT_SELECTRowDeleted(Me, New F664_4_R3_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R3_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.F664_4_R3_PRINT_SELECTRowDeletingEvent) Is Nothing) Then
                RaiseEvent F664_4_R3_PRINT_SELECTRowDeleting(Me, New F664_4_R3_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R3_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveF664_4_R3_PRINT_SELECTRow(ByVal row As F664_4_R3_PRINT_SELECTRow)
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
            attribute2.FixedValue = "F664_4_R3_PRINT_SELECTDataTable"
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
    
End Class
