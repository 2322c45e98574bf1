Option Strict Off
Option Explicit On

Partial Public Class SPR_VAL_OPR_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_VAL_OPR_SELECT_BY_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of SPR_VAL_OPR_SELECT_BY_IDRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANK_ID)
            Me.columnRESIDENT_ID = New Global.System.Data.DataColumn("RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESIDENT_ID)
            Me.columnVO_ID = New Global.System.Data.DataColumn("VO_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVO_ID)
            Me.columnSPR_ID = New Global.System.Data.DataColumn("SPR_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPR_ID)
            Me.columnD_PRED = New Global.System.Data.DataColumn("D_PRED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED)
            Me.columnNPP = New Global.System.Data.DataColumn("NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP)
            Me.columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_ID)
            Me.columnN_UVED = New Global.System.Data.DataColumn("N_UVED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_UVED)
            Me.columnSCHET_ID = New Global.System.Data.DataColumn("SCHET_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCHET_ID)
            Me.columnD_SPR = New Global.System.Data.DataColumn("D_SPR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_SPR)
            Me.columnDIRECTION = New Global.System.Data.DataColumn("DIRECTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIRECTION)
            Me.columnKODOP = New Global.System.Data.DataColumn("KODOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODOP)
            Me.columnVALP = New Global.System.Data.DataColumn("VALP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALP)
            Me.columnSUMP = New Global.System.Data.DataColumn("SUMP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMP)
            Me.columnD_ZA = New Global.System.Data.DataColumn("D_ZA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_ZA)
            Me.columnN_ZA = New Global.System.Data.DataColumn("N_ZA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_ZA)
            Me.columnSUMK = New Global.System.Data.DataColumn("SUMK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK)
            Me.columnKKURS = New Global.System.Data.DataColumn("KKURS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKKURS)
            Me.columnDKOR = New Global.System.Data.DataColumn("DKOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDKOR)
            Me.columnDEL_FLAG = New Global.System.Data.DataColumn("DEL_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEL_FLAG)
            Me.columnVALK = New Global.System.Data.DataColumn("VALK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK)
            Me.columnN_SCHET = New Global.System.Data.DataColumn("N_SCHET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_SCHET)
            Me.columnN_PS = New Global.System.Data.DataColumn("N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM)
            Me.columnD_PRED_BANK = New Global.System.Data.DataColumn("D_PRED_BANK", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED_BANK)
            Me.columnFIO_BANK = New Global.System.Data.DataColumn("FIO_BANK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIO_BANK)
            Me.columnDOL_BANK = New Global.System.Data.DataColumn("DOL_BANK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOL_BANK)
            Me.columnFIO_RES_1 = New Global.System.Data.DataColumn("FIO_RES_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIO_RES_1)
            Me.columnDOL_RES_1 = New Global.System.Data.DataColumn("DOL_RES_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOL_RES_1)
            Me.columnFIO_RES_2 = New Global.System.Data.DataColumn("FIO_RES_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIO_RES_2)
            Me.columnDOL_RES_2 = New Global.System.Data.DataColumn("DOL_RES_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOL_RES_2)
            Me.columnD_LOAD = New Global.System.Data.DataColumn("D_LOAD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_LOAD)
            Me.columnD_AUTHORISE = New Global.System.Data.DataColumn("D_AUTHORISE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_AUTHORISE)
            Me.columnSPR_ID_SELNEZO = New Global.System.Data.DataColumn("SPR_ID_SELNEZO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPR_ID_SELNEZO)
            Me.columnNPP_SELNEZO = New Global.System.Data.DataColumn("NPP_SELNEZO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP_SELNEZO)
            Me.columnUNI_ID = New Global.System.Data.DataColumn("UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNI_ID)
            Me.columnPR_CLOSE = New Global.System.Data.DataColumn("PR_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_CLOSE)
            Me.columnPRIZ_138 = New Global.System.Data.DataColumn("PRIZ_138", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_138)
            Me.columnKODS_IN_BANK = New Global.System.Data.DataColumn("KODS_IN_BANK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS_IN_BANK)
            Me.columnKOR = New Global.System.Data.DataColumn("KOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOR)
            Me.columnD_OZHID = New Global.System.Data.DataColumn("D_OZHID", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_OZHID)
            Me.columnD_IZM_FOR_KOR = New Global.System.Data.DataColumn("D_IZM_FOR_KOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_IZM_FOR_KOR)
            Me.columnD_SPR_DR_BANK = New Global.System.Data.DataColumn("D_SPR_DR_BANK", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_SPR_DR_BANK)
            Me.columnD_UVED = New Global.System.Data.DataColumn("D_UVED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_UVED)
            Me.columnN_DOG = New Global.System.Data.DataColumn("N_DOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_DOG)
            Me.columnD_DOG = New Global.System.Data.DataColumn("D_DOG", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_DOG)
            Me.columnD_ACCEPT = New Global.System.Data.DataColumn("D_ACCEPT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_ACCEPT)
            Me.columnPRIZ_BCARD = New Global.System.Data.DataColumn("PRIZ_BCARD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_BCARD)
            Me.columnN_KOR = New Global.System.Data.DataColumn("N_KOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KOR)
            Me.columnD_AVANS = New Global.System.Data.DataColumn("D_AVANS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_AVANS)
            Me.columnSPR_GUID = New Global.System.Data.DataColumn("SPR_GUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPR_GUID)
            Me.columnU_ISB_ID = New Global.System.Data.DataColumn("U_ISB_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnU_ISB_ID)
            Me.columnPR_PRED_DOC = New Global.System.Data.DataColumn("PR_PRED_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_PRED_DOC)
            Me.columnNAMEB = New Global.System.Data.DataColumn("NAMEB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEB)
            Me.columnNAMEB_S = New Global.System.Data.DataColumn("NAMEB_S", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEB_S)
            Me.columnNAMEB_B = New Global.System.Data.DataColumn("NAMEB_B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEB_B)
            Me.columnNAMER = New Global.System.Data.DataColumn("NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMER)
            Me.columnN_PS1 = New Global.System.Data.DataColumn("N_PS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS1)
            Me.columnNAMER_B = New Global.System.Data.DataColumn("NAMER_B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMER_B)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnBANK_ID, Me.columnRESIDENT_ID, Me.columnVO_ID}, true))
            Me.columnBANK_ID.AllowDBNull = false
            Me.columnRESIDENT_ID.AllowDBNull = false
            Me.columnVO_ID.AllowDBNull = false
            Me.columnSPR_ID.AllowDBNull = false
            Me.columnD_PRED.AllowDBNull = false
            Me.columnNPP.AllowDBNull = false
            Me.columnN_UVED.MaxLength = 100
            Me.columnD_SPR.AllowDBNull = false
            Me.columnDIRECTION.AllowDBNull = false
            Me.columnDIRECTION.MaxLength = 1
            Me.columnKODOP.AllowDBNull = false
            Me.columnKODOP.MaxLength = 5
            Me.columnVALP.AllowDBNull = false
            Me.columnVALP.MaxLength = 3
            Me.columnSUMP.AllowDBNull = false
            Me.columnN_ZA.MaxLength = 50
            Me.columnSUMK.AllowDBNull = false
            Me.columnDKOR.AllowDBNull = false
            Me.columnDEL_FLAG.MaxLength = 1
            Me.columnVALK.AllowDBNull = false
            Me.columnVALK.MaxLength = 3
            Me.columnN_SCHET.MaxLength = 50
            Me.columnN_PS.MaxLength = 22
            Me.columnPRIM.MaxLength = 500
            Me.columnFIO_BANK.MaxLength = 100
            Me.columnDOL_BANK.MaxLength = 100
            Me.columnFIO_RES_1.MaxLength = 100
            Me.columnDOL_RES_1.MaxLength = 100
            Me.columnFIO_RES_2.MaxLength = 100
            Me.columnDOL_RES_2.MaxLength = 100
            Me.columnPR_CLOSE.MaxLength = 1
            Me.columnPRIZ_138.AllowDBNull = false
            Me.columnPRIZ_138.MaxLength = 1
            Me.columnKODS_IN_BANK.MaxLength = 3
            Me.columnKOR.MaxLength = 1
            Me.columnN_DOG.MaxLength = 100
            Me.columnPRIZ_BCARD.MaxLength = 1
            Me.columnSPR_GUID.MaxLength = 40
            Me.columnU_ISB_ID.AllowDBNull = false
            Me.columnU_ISB_ID.MaxLength = 40
            Me.columnPR_PRED_DOC.MaxLength = 1
            Me.columnNAMEB.AllowDBNull = false
            Me.columnNAMEB.MaxLength = 300
            Me.columnNAMEB_S.MaxLength = 300
            Me.columnNAMEB_B.MaxLength = 300
            Me.columnNAMER.AllowDBNull = false
            Me.columnNAMER.MaxLength = 300
            Me.columnN_PS1.MaxLength = 22
            Me.columnNAMER_B.MaxLength = 300
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewSPR_VAL_OPR_SELECT_BY_IDRow() As SPR_VAL_OPR_SELECT_BY_IDRow
            Return CType(Me.NewRow,SPR_VAL_OPR_SELECT_BY_IDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SPR_VAL_OPR_SELECT_BY_IDRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SPR_VAL_OPR_SELECT_BY_IDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SPR_VAL_OPR_SELECT_BY_IDRowChanged(Me, New SPR_VAL_OPR_SELECT_BY_IDRowChangeEvent(CType(e.Row,SPR_VAL_OPR_SELECT_BY_IDRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SPR_VAL_OPR_SELECT_BY_IDRowChanging(Me, New SPR_VAL_OPR_SELECT_BY_IDRowChangeEvent(CType(e.Row,SPR_VAL_OPR_SELECT_BY_IDRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SPR_VAL_OPR_SELECT_BY_IDRowDeleted(Me, New SPR_VAL_OPR_SELECT_BY_IDRowChangeEvent(CType(e.Row,SPR_VAL_OPR_SELECT_BY_IDRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SPR_VAL_OPR_SELECT_BY_IDRowDeleting(Me, New SPR_VAL_OPR_SELECT_BY_IDRowChangeEvent(CType(e.Row,SPR_VAL_OPR_SELECT_BY_IDRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveSPR_VAL_OPR_SELECT_BY_IDRow(ByVal row As SPR_VAL_OPR_SELECT_BY_IDRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As SPR_VAL_OPR_DS = New SPR_VAL_OPR_DS()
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
            attribute2.FixedValue = "SPR_VAL_OPR_SELECT_BY_IDDataTable"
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
    Partial Public Class SPR_VAL_OPR_SELECT_SIGNDataTable
        Inherits Global.System.Data.TypedTableBase(Of SPR_VAL_OPR_SELECT_SIGNRow)
        
        Private columnFIO_BANK As Global.System.Data.DataColumn
        
        Private columnDOL_BANK As Global.System.Data.DataColumn
        
        Private columnFIO_RES_1 As Global.System.Data.DataColumn
        
        Private columnDOL_RES_1 As Global.System.Data.DataColumn
        
        Private columnFIO_RES_2 As Global.System.Data.DataColumn
        
        Private columnDOL_RES_2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SPR_VAL_OPR_SELECT_SIGN"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FIO_BANKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIO_BANK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOL_BANKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOL_BANK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FIO_RES_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIO_RES_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOL_RES_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOL_RES_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FIO_RES_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIO_RES_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOL_RES_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOL_RES_2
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SPR_VAL_OPR_SELECT_SIGNRow
            Get
                Return CType(Me.Rows(index),SPR_VAL_OPR_SELECT_SIGNRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SPR_VAL_OPR_SELECT_SIGNRowChanging As SPR_VAL_OPR_SELECT_SIGNRowChangeEventHandler
        
    End Class
    
End Class
