Option Strict Off
Option Explicit On

Partial Public Class PS_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class VIOLATIONS_173_19_1_2_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of VIOLATIONS_173_19_1_2_SELECTRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VIOLATIONS_173_19_1_2_SELECTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.VIOLATIONS_173_19_1_2_SELECTRowChangedEvent) Is Nothing) Then
                RaiseEvent VIOLATIONS_173_19_1_2_SELECTRowChanged(Me, New VIOLATIONS_173_19_1_2_SELECTRowChangeEvent(CType(e.Row,VIOLATIONS_173_19_1_2_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.VIOLATIONS_173_19_1_2_SELECTRowChangingEvent) Is Nothing) Then
                RaiseEvent VIOLATIONS_173_19_1_2_SELECTRowChanging(Me, New VIOLATIONS_173_19_1_2_SELECTRowChangeEvent(CType(e.Row,VIOLATIONS_173_19_1_2_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.VIOLATIONS_173_19_1_2_SELECTRowDeletedEvent) Is Nothing) Then
                RaiseEvent VIOLATIONS_173_19_1_2_SELECTRowDeleted(Me, New VIOLATIONS_173_19_1_2_SELECTRowChangeEvent(CType(e.Row,VIOLATIONS_173_19_1_2_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.VIOLATIONS_173_19_1_2_SELECTRowDeletingEvent) Is Nothing) Then
                RaiseEvent VIOLATIONS_173_19_1_2_SELECTRowDeleting(Me, New VIOLATIONS_173_19_1_2_SELECTRowChangeEvent(CType(e.Row,VIOLATIONS_173_19_1_2_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveVIOLATIONS_173_19_1_2_SELECTRow(ByVal row As VIOLATIONS_173_19_1_2_SELECTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PS_REPORT_DS = New PS_REPORT_DS()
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
            attribute2.FixedValue = "VIOLATIONS_173_19_1_2_SELECTDataTable"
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
    Partial Public Class PS_SELECT_BY_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of PS_SELECT_BY_IDRow)
        
        Private columnBANK_ID As Global.System.Data.DataColumn
        
        Private columnRESIDENT_ID As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnPARTNER_ID As Global.System.Data.DataColumn
        
        Private columnN_PS As Global.System.Data.DataColumn
        
        Private columnIS_CONTRACT As Global.System.Data.DataColumn
        
        Private columnD_PS As Global.System.Data.DataColumn
        
        Private columnDKOR As Global.System.Data.DataColumn
        
        Private columnN_PS_OLD As Global.System.Data.DataColumn
        
        Private columnN_PS_DR As Global.System.Data.DataColumn
        
        Private columnN_PS_MOD As Global.System.Data.DataColumn
        
        Private columnD_PS_MOD As Global.System.Data.DataColumn
        
        Private columnD_CLOSE As Global.System.Data.DataColumn
        
        Private columnO_CLOSE As Global.System.Data.DataColumn
        
        Private columnF2_R61_G1___F2_R8_1_G1 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G2___F2_R8_1_G2 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G3___F2_R8_1_G3 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G4___F2_R8_1_G4 As Global.System.Data.DataColumn
        
        Private columnF2_R62_G1___F2_R8_3_G1 As Global.System.Data.DataColumn
        
        Private columnF2_R62_G2___F2_R8_3_G2 As Global.System.Data.DataColumn
        
        Private columnF2_R63_USL As Global.System.Data.DataColumn
        
        Private columnF2_R64_USL As Global.System.Data.DataColumn
        
        Private columnF2_R65_MFK As Global.System.Data.DataColumn
        
        Private columnF2_R65_EBRR As Global.System.Data.DataColumn
        
        Private columnF2_R65_MB As Global.System.Data.DataColumn
        
        Private columnF2_R65_DMFO As Global.System.Data.DataColumn
        
        Private columnF2_R65_KRED As Global.System.Data.DataColumn
        
        Private columnF2_R66_INVEST___F2_R9_3_INVEST As Global.System.Data.DataColumn
        
        Private columnF2_R67_SUM___F2_R9_4_SUM As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR_ID1 As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMR1 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR_ID2 As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMR2 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB_ID As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMB As Global.System.Data.DataColumn
        
        Private columnDEL_FLAG As Global.System.Data.DataColumn
        
        Private columnPRIM As Global.System.Data.DataColumn
        
        Private columnF1_R61_USL As Global.System.Data.DataColumn
        
        Private columnF1_R62_SROK As Global.System.Data.DataColumn
        
        Private columnF1_R63_D_LIST2 As Global.System.Data.DataColumn
        
        Private columnD_LOAD As Global.System.Data.DataColumn
        
        Private columnD_AUTHORISE As Global.System.Data.DataColumn
        
        Private columnNAMER As Global.System.Data.DataColumn
        
        Private columnINN As Global.System.Data.DataColumn
        
        Private columnKPP As Global.System.Data.DataColumn
        
        Private columnOGRN As Global.System.Data.DataColumn
        
        Private columnDGR As Global.System.Data.DataColumn
        
        Private columnSUB As Global.System.Data.DataColumn
        
        Private columnREGION As Global.System.Data.DataColumn
        
        Private columnCITY As Global.System.Data.DataColumn
        
        Private columnPUNKT As Global.System.Data.DataColumn
        
        Private columnSTREET As Global.System.Data.DataColumn
        
        Private columnHOUSE As Global.System.Data.DataColumn
        
        Private columnKORPUS As Global.System.Data.DataColumn
        
        Private columnOFFICE As Global.System.Data.DataColumn
        
        Private columnVID_USLUG As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT_P As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT_K As Global.System.Data.DataColumn
        
        Private columnUNI_ID As Global.System.Data.DataColumn
        
        Private columnEVENTKOR As Global.System.Data.DataColumn
        
        Private columnD_CLOSE_DR As Global.System.Data.DataColumn
        
        Private columnSALDO_SUMK_DR As Global.System.Data.DataColumn
        
        Private columnSALDO_VALK_DR As Global.System.Data.DataColumn
        
        Private columnD_PRED As Global.System.Data.DataColumn
        
        Private columnD_UNLOAD_SELNEZO As Global.System.Data.DataColumn
        
        Private columnDOG_ID As Global.System.Data.DataColumn
        
        Private columnDOG_NPP As Global.System.Data.DataColumn
        
        Private columnF2_R62_G3_DATE___F2_R8_3_G3_DATE As Global.System.Data.DataColumn
        
        Private columnPR_CLOSE As Global.System.Data.DataColumn
        
        Private columnD_REC_SEND_FTS As Global.System.Data.DataColumn
        
        Private columnPRIM_REC_SEND_FTS As Global.System.Data.DataColumn
        
        Private columnTYPE_DOC_PRED As Global.System.Data.DataColumn
        
        Private columnDATE_DOC_PRED As Global.System.Data.DataColumn
        
        Private columnTYPE_PS_NAPRAV As Global.System.Data.DataColumn
        
        Private columnDATE_PS_NAPRAV As Global.System.Data.DataColumn
        
        Private columnF2_R8_2 As Global.System.Data.DataColumn
        
        Private columnF2_R9_1_1 As Global.System.Data.DataColumn
        
        Private columnF2_R9_1_2 As Global.System.Data.DataColumn
        
        Private columnD_OFORM_PEREVOD As Global.System.Data.DataColumn
        
        Private columnF1_VBK_R7_2_1_PRIZ As Global.System.Data.DataColumn
        
        Private columnF1_VBK_R7_2_2_DAYS As Global.System.Data.DataColumn
        
        Private columnNAMEB_OFORM As Global.System.Data.DataColumn
        
        Private columnN_KONTR As Global.System.Data.DataColumn
        
        Private columnD_KONTR As Global.System.Data.DataColumn
        
        Private columnN_DOPSOGL As Global.System.Data.DataColumn
        
        Private columnD_DOPSOGL As Global.System.Data.DataColumn
        
        Private columnKVALK As Global.System.Data.DataColumn
        
        Private columnSUMK As Global.System.Data.DataColumn
        
        Private columnDOGOVOR_SUMK_CR As Global.System.Data.DataColumn
        
        Private columnD_BEGIN As Global.System.Data.DataColumn
        
        Private columnD_BEGIN_FIRST As Global.System.Data.DataColumn
        
        Private columnD_END As Global.System.Data.DataColumn
        
        Private columnR3_G7 As Global.System.Data.DataColumn
        
        Private columnF1_R3_G8 As Global.System.Data.DataColumn
        
        Private columnF1_R3_G9 As Global.System.Data.DataColumn
        
        Private columnF1_R3_G10 As Global.System.Data.DataColumn
        
        Private columnF2_R3_G8 As Global.System.Data.DataColumn
        
        Private columnF2_R3_G9 As Global.System.Data.DataColumn
        
        Private columnF2_R3_G10___F2_R3_1_G9 As Global.System.Data.DataColumn
        
        Private columnCHECK_321P As Global.System.Data.DataColumn
        
        Private columnBANK_ID1 As Global.System.Data.DataColumn
        
        Private columnRESIDENT_ID1 As Global.System.Data.DataColumn
        
        Private columnPARTNER_ID1 As Global.System.Data.DataColumn
        
        Private columnNAMEP As Global.System.Data.DataColumn
        
        Private columnKODS As Global.System.Data.DataColumn
        
        Private columnINN1 As Global.System.Data.DataColumn
        
        Private columnADRES As Global.System.Data.DataColumn
        
        Private columnTYPE As Global.System.Data.DataColumn
        
        Private columnREGION1 As Global.System.Data.DataColumn
        
        Private columnPUNKT1 As Global.System.Data.DataColumn
        
        Private columnSTREET1 As Global.System.Data.DataColumn
        
        Private columnHOUSE1 As Global.System.Data.DataColumn
        
        Private columnKORPUS1 As Global.System.Data.DataColumn
        
        Private columnOFFICE1 As Global.System.Data.DataColumn
        
        Private columnOGRNIP As Global.System.Data.DataColumn
        
        Private columnKIO As Global.System.Data.DataColumn
        
        Private columnOKATO As Global.System.Data.DataColumn
        
        Private columnDGR1 As Global.System.Data.DataColumn
        
        Private columnOKPO As Global.System.Data.DataColumn
        
        Private columnOKATO_LOC As Global.System.Data.DataColumn
        
        Private columnCHECK321P As Global.System.Data.DataColumn
        
        Private columnKODCN0 As Global.System.Data.DataColumn
        
        Private columnADRESS_R0 As Global.System.Data.DataColumn
        
        Private columnADRESS_G0 As Global.System.Data.DataColumn
        
        Private columnADRESS_U0 As Global.System.Data.DataColumn
        
        Private columnADRESS_D0 As Global.System.Data.DataColumn
        
        Private columnADRESS_K0 As Global.System.Data.DataColumn
        
        Private columnADRESS_O0 As Global.System.Data.DataColumn
        
        Private columnKD0 As Global.System.Data.DataColumn
        
        Private columnSD0 As Global.System.Data.DataColumn
        
        Private columnVD01 As Global.System.Data.DataColumn
        
        Private columnVD02 As Global.System.Data.DataColumn
        
        Private columnVD03 As Global.System.Data.DataColumn
        
        Private columnVD04 As Global.System.Data.DataColumn
        
        Private columnVD05 As Global.System.Data.DataColumn
        
        Private columnVD06 As Global.System.Data.DataColumn
        
        Private columnVD07 As Global.System.Data.DataColumn
        
        Private columnMC_01 As Global.System.Data.DataColumn
        
        Private columnMC_02 As Global.System.Data.DataColumn
        
        Private columnMC_03 As Global.System.Data.DataColumn
        
        Private columnGR0 As Global.System.Data.DataColumn
        
        Private columnBP_0 As Global.System.Data.DataColumn
        
        Private columnDEL_FLAG1 As Global.System.Data.DataColumn
        
        Private columnPR_CLOSE1 As Global.System.Data.DataColumn
        
        Private columnPRIZ_AFFILIATED As Global.System.Data.DataColumn
        
        Private columnDKOR1 As Global.System.Data.DataColumn
        
        Private columnNAMES As Global.System.Data.DataColumn
        
        Private columnTELEX As Global.System.Data.DataColumn
        
        Private columnVALK_00130 As Global.System.Data.DataColumn
        
        Private columnSUMK_00130 As Global.System.Data.DataColumn
        
        Private columnN_PS_MOD_LAST As Global.System.Data.DataColumn
        
        Private columnD_PS_MOD_LAST As Global.System.Data.DataColumn
        
        Private columnD_SIGN_PEREOF_LAST As Global.System.Data.DataColumn
        
        Private columnD_PRED_PEREOF_LAST As Global.System.Data.DataColumn
        
        Private columnN_DOC_PEREOF_LAST As Global.System.Data.DataColumn
        
        Private columnN_RAZR As Global.System.Data.DataColumn
        
        Private columnD_RAZR As Global.System.Data.DataColumn
        
        Private columnVALK_RAZR As Global.System.Data.DataColumn
        
        Private columnSUMK_RAZR As Global.System.Data.DataColumn
        
        Private columnD_END_RAZR As Global.System.Data.DataColumn
        
        Private columnPRIZ_138 As Global.System.Data.DataColumn
        
        Private columnPRIZ_NOT_USE As Global.System.Data.DataColumn
        
        Private columnD_PRED_PROJECT_DOG As Global.System.Data.DataColumn
        
        Private columnD_PRED_SIGNED_DOG As Global.System.Data.DataColumn
        
        Private columnPS_INN As Global.System.Data.DataColumn
        
        Private columnPR_SALDO As Global.System.Data.DataColumn
        
        Private columnU_ISB_ID As Global.System.Data.DataColumn
        
        Private columnP_PRIZ_CREDITOR As Global.System.Data.DataColumn
        
        Private columnP_NAMER As Global.System.Data.DataColumn
        
        Private columnP_SUB As Global.System.Data.DataColumn
        
        Private columnP_REGION As Global.System.Data.DataColumn
        
        Private columnP_CITY As Global.System.Data.DataColumn
        
        Private columnP_PUNKT As Global.System.Data.DataColumn
        
        Private columnP_STREET As Global.System.Data.DataColumn
        
        Private columnP_HOUSE As Global.System.Data.DataColumn
        
        Private columnP_KORPUS As Global.System.Data.DataColumn
        
        Private columnP_OFFICE As Global.System.Data.DataColumn
        
        Private columnP_OGRN As Global.System.Data.DataColumn
        
        Private columnP_DGR As Global.System.Data.DataColumn
        
        Private columnP_INN As Global.System.Data.DataColumn
        
        Private columnP_KPP As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_NUMBER As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_DATE As Global.System.Data.DataColumn
        
        Private columnP_PRIZ_CREDITOR_PRINT As Global.System.Data.DataColumn
        
        Private columnP_NAMER_PRINT As Global.System.Data.DataColumn
        
        Private columnP_SUB_PRINT As Global.System.Data.DataColumn
        
        Private columnP_REGION_PRINT As Global.System.Data.DataColumn
        
        Private columnP_CITY_PRINT As Global.System.Data.DataColumn
        
        Private columnP_PUNKT_PRINT As Global.System.Data.DataColumn
        
        Private columnP_STREET_PRINT As Global.System.Data.DataColumn
        
        Private columnP_HOUSE_PRINT As Global.System.Data.DataColumn
        
        Private columnP_KORPUS_PRINT As Global.System.Data.DataColumn
        
        Private columnP_OFFICE_PRINT As Global.System.Data.DataColumn
        
        Private columnP_OGRN_PRINT As Global.System.Data.DataColumn
        
        Private columnP_DGR_PRINT As Global.System.Data.DataColumn
        
        Private columnP_INN_PRINT As Global.System.Data.DataColumn
        
        Private columnP_KPP_PRINT As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_NUMBER_PRINT As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_DATE_PRINT As Global.System.Data.DataColumn
        
        Private columnF1_7_2_KOD_DAYS As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PS_SELECT_BY_ID"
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
        Public ReadOnly Property BANK_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANK_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property RESIDENT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRESIDENT_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PS_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PARTNER_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARTNER_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IS_CONTRACTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIS_CONTRACT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DKORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDKOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PS_OLDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS_OLD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PS_DRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS_DR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PS_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PS_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PS_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_CLOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_CLOSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property O_CLOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnO_CLOSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G1___F2_R8_1_G1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G1___F2_R8_1_G1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G2___F2_R8_1_G2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G2___F2_R8_1_G2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G3___F2_R8_1_G3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G3___F2_R8_1_G3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G4___F2_R8_1_G4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G4___F2_R8_1_G4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R62_G1___F2_R8_3_G1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R62_G1___F2_R8_3_G1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R62_G2___F2_R8_3_G2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R62_G2___F2_R8_3_G2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R63_USLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R63_USL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R64_USLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R64_USL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R65_MFKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R65_MFK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R65_EBRRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R65_EBRR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R65_MBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R65_MB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R65_DMFOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R65_DMFO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R65_KREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R65_KRED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R66_INVEST___F2_R9_3_INVESTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R66_INVEST___F2_R9_3_INVEST
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_BY_IDRowChanging As PS_SELECT_BY_IDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_BY_IDRowChanged As PS_SELECT_BY_IDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_BY_IDRowDeleting As PS_SELECT_BY_IDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_BY_IDRowDeleted As PS_SELECT_BY_IDRowChangeEventHandler
        
    End Class
    
End Class
