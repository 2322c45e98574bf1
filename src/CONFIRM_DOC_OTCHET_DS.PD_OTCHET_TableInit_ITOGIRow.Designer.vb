Option Strict Off
Option Explicit On

Partial Public Class CONFIRM_DOC_OTCHET_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_CONFIRM_SELECT_PD_OTCHETDataTable
        Inherits Global.System.Data.TypedTableBase(Of SPR_CONFIRM_SELECT_PD_OTCHETRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnRESIDENT_ID = New Global.System.Data.DataColumn("RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESIDENT_ID)
            Me.columnNAMER = New Global.System.Data.DataColumn("NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMER)
            Me.columnNAMEP = New Global.System.Data.DataColumn("NAMEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEP)
            Me.columnPD_ID = New Global.System.Data.DataColumn("PD_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPD_ID)
            Me.columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_ID)
            Me.columnDOG_ID = New Global.System.Data.DataColumn("DOG_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOG_ID)
            Me.columnDOG_NPP = New Global.System.Data.DataColumn("DOG_NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOG_NPP)
            Me.columnSPR_ID = New Global.System.Data.DataColumn("SPR_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPR_ID)
            Me.columnNPP = New Global.System.Data.DataColumn("NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP)
            Me.columnD_PRED = New Global.System.Data.DataColumn("D_PRED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED)
            Me.columnD_PRED_BANK = New Global.System.Data.DataColumn("D_PRED_BANK", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED_BANK)
            Me.columnD_DOC = New Global.System.Data.DataColumn("D_DOC", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_DOC)
            Me.columnKODD = New Global.System.Data.DataColumn("KODD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODD)
            Me.columnDIRECTION = New Global.System.Data.DataColumn("DIRECTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIRECTION)
            Me.columnN_GTD = New Global.System.Data.DataColumn("N_GTD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_GTD)
            Me.columnVALP = New Global.System.Data.DataColumn("VALP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALP)
            Me.columnSUMP = New Global.System.Data.DataColumn("SUMP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMP)
            Me.columnVALK = New Global.System.Data.DataColumn("VALK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK)
            Me.columnSUMK = New Global.System.Data.DataColumn("SUMK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK)
            Me.columnSUMK_RASP = New Global.System.Data.DataColumn("SUMK_RASP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK_RASP)
            Me.columnSUMK_OSTATOK = New Global.System.Data.DataColumn("SUMK_OSTATOK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK_OSTATOK)
            Me.columnVID_KONTR = New Global.System.Data.DataColumn("VID_KONTR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVID_KONTR)
            Me.columnN_KONTR = New Global.System.Data.DataColumn("N_KONTR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KONTR)
            Me.columnD_KONTR = New Global.System.Data.DataColumn("D_KONTR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_KONTR)
            Me.columnN_DOPSOGL = New Global.System.Data.DataColumn("N_DOPSOGL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_DOPSOGL)
            Me.columnD_DOPSOGL = New Global.System.Data.DataColumn("D_DOPSOGL", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_DOPSOGL)
            Me.columnD_END = New Global.System.Data.DataColumn("D_END", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_END)
            Me.columnN_PS = New Global.System.Data.DataColumn("N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS)
            Me.columnD_PS = New Global.System.Data.DataColumn("D_PS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PS)
            Me.columnD_CLOSE = New Global.System.Data.DataColumn("D_CLOSE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_CLOSE)
            Me.columnO_CLOSE = New Global.System.Data.DataColumn("O_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnO_CLOSE)
            Me.columnKKURS = New Global.System.Data.DataColumn("KKURS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKKURS)
            Me.columnKOR = New Global.System.Data.DataColumn("KOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOR)
            Me.columnN_KOR = New Global.System.Data.DataColumn("N_KOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KOR)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM)
            Me.columnKONTR_SROK = New Global.System.Data.DataColumn("KONTR_SROK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKONTR_SROK)
            Me.columnPR_NOT_CALC = New Global.System.Data.DataColumn("PR_NOT_CALC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_NOT_CALC)
            Me.columnTYPE_DR_PS = New Global.System.Data.DataColumn("TYPE_DR_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE_DR_PS)
            Me.columnPR_CLOSE = New Global.System.Data.DataColumn("PR_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_CLOSE)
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
            Me.columnPR_DU = New Global.System.Data.DataColumn("PR_DU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_DU)
            Me.columnPR1_DU = New Global.System.Data.DataColumn("PR1_DU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR1_DU)
            Me.columnRESIDENT_ID.AllowDBNull = false
            Me.columnNAMER.AllowDBNull = false
            Me.columnNAMER.MaxLength = 300
            Me.columnNAMEP.MaxLength = 300
            Me.columnPD_ID.AllowDBNull = false
            Me.columnD_DOC.AllowDBNull = false
            Me.columnKODD.AllowDBNull = false
            Me.columnKODD.MaxLength = 4
            Me.columnDIRECTION.MaxLength = 1
            Me.columnN_GTD.MaxLength = 100
            Me.columnVALP.AllowDBNull = false
            Me.columnVALP.MaxLength = 3
            Me.columnSUMP.AllowDBNull = false
            Me.columnVALK.AllowDBNull = false
            Me.columnVALK.MaxLength = 3
            Me.columnSUMK.AllowDBNull = false
            Me.columnSUMK_RASP.ReadOnly = true
            Me.columnSUMK_OSTATOK.ReadOnly = true
            Me.columnVID_KONTR.MaxLength = 3
            Me.columnN_KONTR.MaxLength = 100
            Me.columnN_DOPSOGL.MaxLength = 100
            Me.columnN_PS.MaxLength = 22
            Me.columnO_CLOSE.MaxLength = 50
            Me.columnKOR.MaxLength = 1
            Me.columnTYPE.MaxLength = 1
            Me.columnPRIM.MaxLength = 500
            Me.columnKONTR_SROK.MaxLength = 4
            Me.columnPR_NOT_CALC.MaxLength = 1
            Me.columnTYPE_DR_PS.MaxLength = 1
            Me.columnPR_CLOSE.MaxLength = 1
            Me.columnFIO_BANK.MaxLength = 100
            Me.columnDOL_BANK.MaxLength = 100
            Me.columnFIO_RES_1.MaxLength = 100
            Me.columnDOL_RES_1.MaxLength = 100
            Me.columnFIO_RES_2.MaxLength = 100
            Me.columnDOL_RES_2.MaxLength = 100
            Me.columnPR_DU.MaxLength = 1
            Me.columnPR1_DU.MaxLength = 2
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewSPR_CONFIRM_SELECT_PD_OTCHETRow() As SPR_CONFIRM_SELECT_PD_OTCHETRow
            Return CType(Me.NewRow,SPR_CONFIRM_SELECT_PD_OTCHETRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SPR_CONFIRM_SELECT_PD_OTCHETRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SPR_CONFIRM_SELECT_PD_OTCHETRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SPR_CONFIRM_SELECT_PD_OTCHETRowChanged(Me, New SPR_CONFIRM_SELECT_PD_OTCHETRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_PD_OTCHETRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SPR_CONFIRM_SELECT_PD_OTCHETRowChanging(Me, New SPR_CONFIRM_SELECT_PD_OTCHETRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_PD_OTCHETRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SPR_CONFIRM_SELECT_PD_OTCHETRowDeleted(Me, New SPR_CONFIRM_SELECT_PD_OTCHETRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_PD_OTCHETRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SPR_CONFIRM_SELECT_PD_OTCHETRowDeleting(Me, New SPR_CONFIRM_SELECT_PD_OTCHETRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_PD_OTCHETRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveSPR_CONFIRM_SELECT_PD_OTCHETRow(ByVal row As SPR_CONFIRM_SELECT_PD_OTCHETRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As CONFIRM_DOC_OTCHET_DS = New CONFIRM_DOC_OTCHET_DS()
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
            attribute2.FixedValue = "SPR_CONFIRM_SELECT_PD_OTCHETDataTable"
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
    Public Class OTCHET_SPR_CONFIRM_ITOGIRow
        Inherits Global.System.Data.DataRow
        
        Private tableOTCHET_SPR_CONFIRM_ITOGI As OTCHET_SPR_CONFIRM_ITOGIDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOTCHET_SPR_CONFIRM_ITOGI = CType(Me.Table,OTCHET_SPR_CONFIRM_ITOGIDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODVAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_SPR_CONFIRM_ITOGI.KODVALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODVAL' в таблице 'OTCHET_SPR_CONFIRM_ITOGI' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_SPR_CONFIRM_ITOGI.KODVALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMMA_VALP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_SPR_CONFIRM_ITOGI.SUMMA_VALPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMMA_VALP' в таблице 'OTCHET_SPR_CONFIRM_ITOGI' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_SPR_CONFIRM_ITOGI.SUMMA_VALPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMMA_VALK() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOTCHET_SPR_CONFIRM_ITOGI.SUMMA_VALKColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMMA_VALK' в таблице 'OTCHET_SPR_CONFIRM_ITOGI' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOTCHET_SPR_CONFIRM_ITOGI.SUMMA_VALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsKODVALNull() As Boolean
            Return Me.IsNull(Me.tableOTCHET_SPR_CONFIRM_ITOGI.KODVALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetKODVALNull()
            Me(Me.tableOTCHET_SPR_CONFIRM_ITOGI.KODVALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsSUMMA_VALPNull() As Boolean
            Return Me.IsNull(Me.tableOTCHET_SPR_CONFIRM_ITOGI.SUMMA_VALPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetSUMMA_VALPNull()
            Me(Me.tableOTCHET_SPR_CONFIRM_ITOGI.SUMMA_VALPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsSUMMA_VALKNull() As Boolean
            Return Me.IsNull(Me.tableOTCHET_SPR_CONFIRM_ITOGI.SUMMA_VALKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetSUMMA_VALKNull()
            Me(Me.tableOTCHET_SPR_CONFIRM_ITOGI.SUMMA_VALKColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SPR_CONFIRM_SELECT_PD_OTCHETRow
        Inherits Global.System.Data.DataRow
        
        Private tableSPR_CONFIRM_SELECT_PD_OTCHET As SPR_CONFIRM_SELECT_PD_OTCHETDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSPR_CONFIRM_SELECT_PD_OTCHET = CType(Me.Table,SPR_CONFIRM_SELECT_PD_OTCHETDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property RESIDENT_ID() As Integer
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.RESIDENT_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.RESIDENT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMER() As String
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.NAMERColumn),String)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.NAMERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.NAMEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEP' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.NAMEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PD_ID() As Integer
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.PD_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.PD_IDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
