Option Strict Off
Option Explicit On

Partial Public Class VBK_CONTRACT_138I_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CRP_VBK_OPLATA_138DataTable
        Inherits Global.System.Data.TypedTableBase(Of CRP_VBK_OPLATA_138Row)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event CRP_VBK_OPLATA_138RowDeleted As CRP_VBK_OPLATA_138RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddCRP_VBK_OPLATA_138Row(ByVal row As CRP_VBK_OPLATA_138Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddCRP_VBK_OPLATA_138Row( _
                    ByVal NPP_VBK As Integer,  _
                    ByVal SORT_ORDER As Integer,  _
                    ByVal OPL_ID As Integer,  _
                    ByVal D_REFER As Date,  _
                    ByVal DIRECTION As String,  _
                    ByVal KODOP As String,  _
                    ByVal VALP As String,  _
                    ByVal SUMP As Decimal,  _
                    ByVal VALK As String,  _
                    ByVal SUMK As Decimal,  _
                    ByVal D_AVANS As Date,  _
                    ByVal D_OZHID As Date,  _
                    ByVal KODS As String,  _
                    ByVal KOR As String,  _
                    ByVal N_KOR As Integer,  _
                    ByVal KODS_IN_BANK As String,  _
                    ByVal PRIM As String,  _
                    ByVal TYPE_35010_35020 As String,  _
                    ByVal TYPE_99010 As String,  _
                    ByVal PRIZ_138 As String,  _
                    ByVal REGNB As String,  _
                    ByVal DKOR As Date,  _
                    ByVal FIXPL As Integer,  _
                    ByVal PR_PRED_DOC As String,  _
                    ByVal KOD_VAL As String,  _
                    ByVal PS_THIRD_PARTY_NPP As Integer,  _
                    ByVal PS_THIRD_PARTY_KODS As String,  _
                    ByVal ZARUBEZH_SCHET_KODS As String,  _
                    ByVal ZARUBEZH_SCHET_NAMEB As String,  _
                    ByVal ZARUBEZH_SCHET_SWIFT_HP As String,  _
                    ByVal ZARUBEZH_SCHET_N_SCHET As String,  _
                    ByVal VID_USLUG As String) As CRP_VBK_OPLATA_138Row
            Dim rowCRP_VBK_OPLATA_138Row As CRP_VBK_OPLATA_138Row = CType(Me.NewRow,CRP_VBK_OPLATA_138Row)
            Dim columnValuesArray() As Object = New Object() {NPP_VBK, SORT_ORDER, OPL_ID, D_REFER, DIRECTION, KODOP, VALP, SUMP, VALK, SUMK, D_AVANS, D_OZHID, KODS, KOR, N_KOR, KODS_IN_BANK, PRIM, TYPE_35010_35020, TYPE_99010, PRIZ_138, REGNB, DKOR, FIXPL, PR_PRED_DOC, KOD_VAL, PS_THIRD_PARTY_NPP, PS_THIRD_PARTY_KODS, ZARUBEZH_SCHET_KODS, ZARUBEZH_SCHET_NAMEB, ZARUBEZH_SCHET_SWIFT_HP, ZARUBEZH_SCHET_N_SCHET, VID_USLUG}
            rowCRP_VBK_OPLATA_138Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowCRP_VBK_OPLATA_138Row)
            Return rowCRP_VBK_OPLATA_138Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CRP_VBK_OPLATA_138DataTable = CType(MyBase.Clone,CRP_VBK_OPLATA_138DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CRP_VBK_OPLATA_138DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNPP_VBK = MyBase.Columns("NPP_VBK")
            Me.columnSORT_ORDER = MyBase.Columns("SORT_ORDER")
            Me.columnOPL_ID = MyBase.Columns("OPL_ID")
            Me.columnD_REFER = MyBase.Columns("D_REFER")
            Me.columnDIRECTION = MyBase.Columns("DIRECTION")
            Me.columnKODOP = MyBase.Columns("KODOP")
            Me.columnVALP = MyBase.Columns("VALP")
            Me.columnSUMP = MyBase.Columns("SUMP")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnD_AVANS = MyBase.Columns("D_AVANS")
            Me.columnD_OZHID = MyBase.Columns("D_OZHID")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnKOR = MyBase.Columns("KOR")
            Me.columnN_KOR = MyBase.Columns("N_KOR")
            Me.columnKODS_IN_BANK = MyBase.Columns("KODS_IN_BANK")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnTYPE_35010_35020 = MyBase.Columns("TYPE_35010_35020")
            Me.columnTYPE_99010 = MyBase.Columns("TYPE_99010")
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnREGNB = MyBase.Columns("REGNB")
            Me.columnDKOR = MyBase.Columns("DKOR")
            Me.columnFIXPL = MyBase.Columns("FIXPL")
            Me.columnPR_PRED_DOC = MyBase.Columns("PR_PRED_DOC")
            Me.columnKOD_VAL = MyBase.Columns("KOD_VAL")
            Me.columnPS_THIRD_PARTY_NPP = MyBase.Columns("PS_THIRD_PARTY_NPP")
            Me.columnPS_THIRD_PARTY_KODS = MyBase.Columns("PS_THIRD_PARTY_KODS")
            Me.columnZARUBEZH_SCHET_KODS = MyBase.Columns("ZARUBEZH_SCHET_KODS")
            Me.columnZARUBEZH_SCHET_NAMEB = MyBase.Columns("ZARUBEZH_SCHET_NAMEB")
            Me.columnZARUBEZH_SCHET_SWIFT_HP = MyBase.Columns("ZARUBEZH_SCHET_SWIFT_HP")
            Me.columnZARUBEZH_SCHET_N_SCHET = MyBase.Columns("ZARUBEZH_SCHET_N_SCHET")
            Me.columnVID_USLUG = MyBase.Columns("VID_USLUG")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNPP_VBK = New Global.System.Data.DataColumn("NPP_VBK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP_VBK)
            Me.columnSORT_ORDER = New Global.System.Data.DataColumn("SORT_ORDER", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSORT_ORDER)
            Me.columnOPL_ID = New Global.System.Data.DataColumn("OPL_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPL_ID)
            Me.columnD_REFER = New Global.System.Data.DataColumn("D_REFER", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_REFER)
            Me.columnDIRECTION = New Global.System.Data.DataColumn("DIRECTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIRECTION)
            Me.columnKODOP = New Global.System.Data.DataColumn("KODOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODOP)
            Me.columnVALP = New Global.System.Data.DataColumn("VALP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALP)
            Me.columnSUMP = New Global.System.Data.DataColumn("SUMP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMP)
            Me.columnVALK = New Global.System.Data.DataColumn("VALK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK)
            Me.columnSUMK = New Global.System.Data.DataColumn("SUMK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK)
            Me.columnD_AVANS = New Global.System.Data.DataColumn("D_AVANS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_AVANS)
            Me.columnD_OZHID = New Global.System.Data.DataColumn("D_OZHID", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_OZHID)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS)
            Me.columnKOR = New Global.System.Data.DataColumn("KOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOR)
            Me.columnN_KOR = New Global.System.Data.DataColumn("N_KOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KOR)
            Me.columnKODS_IN_BANK = New Global.System.Data.DataColumn("KODS_IN_BANK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS_IN_BANK)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM)
            Me.columnTYPE_35010_35020 = New Global.System.Data.DataColumn("TYPE_35010_35020", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE_35010_35020)
            Me.columnTYPE_99010 = New Global.System.Data.DataColumn("TYPE_99010", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE_99010)
            Me.columnPRIZ_138 = New Global.System.Data.DataColumn("PRIZ_138", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_138)
            Me.columnREGNB = New Global.System.Data.DataColumn("REGNB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGNB)
            Me.columnDKOR = New Global.System.Data.DataColumn("DKOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDKOR)
            Me.columnFIXPL = New Global.System.Data.DataColumn("FIXPL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIXPL)
            Me.columnPR_PRED_DOC = New Global.System.Data.DataColumn("PR_PRED_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_PRED_DOC)
            Me.columnKOD_VAL = New Global.System.Data.DataColumn("KOD_VAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOD_VAL)
            Me.columnPS_THIRD_PARTY_NPP = New Global.System.Data.DataColumn("PS_THIRD_PARTY_NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_THIRD_PARTY_NPP)
            Me.columnPS_THIRD_PARTY_KODS = New Global.System.Data.DataColumn("PS_THIRD_PARTY_KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_THIRD_PARTY_KODS)
            Me.columnZARUBEZH_SCHET_KODS = New Global.System.Data.DataColumn("ZARUBEZH_SCHET_KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZARUBEZH_SCHET_KODS)
            Me.columnZARUBEZH_SCHET_NAMEB = New Global.System.Data.DataColumn("ZARUBEZH_SCHET_NAMEB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZARUBEZH_SCHET_NAMEB)
            Me.columnZARUBEZH_SCHET_SWIFT_HP = New Global.System.Data.DataColumn("ZARUBEZH_SCHET_SWIFT_HP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZARUBEZH_SCHET_SWIFT_HP)
            Me.columnZARUBEZH_SCHET_N_SCHET = New Global.System.Data.DataColumn("ZARUBEZH_SCHET_N_SCHET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZARUBEZH_SCHET_N_SCHET)
            Me.columnVID_USLUG = New Global.System.Data.DataColumn("VID_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVID_USLUG)
            Me.columnNPP_VBK.ReadOnly = true
            Me.columnSORT_ORDER.ReadOnly = true
            Me.columnOPL_ID.ReadOnly = true
            Me.columnD_REFER.ReadOnly = true
            Me.columnDIRECTION.ReadOnly = true
            Me.columnDIRECTION.MaxLength = 1
            Me.columnKODOP.ReadOnly = true
            Me.columnKODOP.MaxLength = 5
            Me.columnVALP.ReadOnly = true
            Me.columnVALP.MaxLength = 3
            Me.columnSUMP.ReadOnly = true
            Me.columnVALK.ReadOnly = true
            Me.columnVALK.MaxLength = 3
            Me.columnSUMK.ReadOnly = true
            Me.columnD_AVANS.ReadOnly = true
            Me.columnD_OZHID.ReadOnly = true
            Me.columnKODS.ReadOnly = true
            Me.columnKODS.MaxLength = 3
            Me.columnKOR.ReadOnly = true
            Me.columnKOR.MaxLength = 1
            Me.columnN_KOR.ReadOnly = true
            Me.columnKODS_IN_BANK.ReadOnly = true
            Me.columnKODS_IN_BANK.MaxLength = 3
            Me.columnPRIM.ReadOnly = true
            Me.columnPRIM.MaxLength = 700
            Me.columnTYPE_35010_35020.ReadOnly = true
            Me.columnTYPE_35010_35020.MaxLength = 1
            Me.columnTYPE_99010.ReadOnly = true
            Me.columnTYPE_99010.MaxLength = 1
            Me.columnPRIZ_138.ReadOnly = true
            Me.columnPRIZ_138.MaxLength = 1
            Me.columnREGNB.ReadOnly = true
            Me.columnREGNB.MaxLength = 9
            Me.columnDKOR.ReadOnly = true
            Me.columnFIXPL.ReadOnly = true
            Me.columnPR_PRED_DOC.ReadOnly = true
            Me.columnPR_PRED_DOC.MaxLength = 1
            Me.columnKOD_VAL.ReadOnly = true
            Me.columnKOD_VAL.MaxLength = 3
            Me.columnPS_THIRD_PARTY_NPP.ReadOnly = true
            Me.columnPS_THIRD_PARTY_KODS.ReadOnly = true
            Me.columnPS_THIRD_PARTY_KODS.MaxLength = 3
            Me.columnZARUBEZH_SCHET_KODS.ReadOnly = true
            Me.columnZARUBEZH_SCHET_KODS.MaxLength = 3
            Me.columnZARUBEZH_SCHET_NAMEB.ReadOnly = true
            Me.columnZARUBEZH_SCHET_NAMEB.MaxLength = 300
            Me.columnZARUBEZH_SCHET_SWIFT_HP.ReadOnly = true
            Me.columnZARUBEZH_SCHET_SWIFT_HP.MaxLength = 11
            Me.columnZARUBEZH_SCHET_N_SCHET.ReadOnly = true
            Me.columnZARUBEZH_SCHET_N_SCHET.MaxLength = 50
            Me.columnVID_USLUG.ReadOnly = true
            Me.columnVID_USLUG.MaxLength = 7
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewCRP_VBK_OPLATA_138Row() As CRP_VBK_OPLATA_138Row
            Return CType(Me.NewRow,CRP_VBK_OPLATA_138Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CRP_VBK_OPLATA_138Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CRP_VBK_OPLATA_138Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CRP_VBK_OPLATA_138RowChangedEvent) Is Nothing) Then
                RaiseEvent CRP_VBK_OPLATA_138RowChanged(Me, New CRP_VBK_OPLATA_138RowChangeEvent(CType(e.Row,CRP_VBK_OPLATA_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CRP_VBK_OPLATA_138RowChangingEvent) Is Nothing) Then
                RaiseEvent CRP_VBK_OPLATA_138RowChanging(Me, New CRP_VBK_OPLATA_138RowChangeEvent(CType(e.Row,CRP_VBK_OPLATA_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CRP_VBK_OPLATA_138RowDeletedEvent) Is Nothing) Then
                RaiseEvent CRP_VBK_OPLATA_138RowDeleted(Me, New CRP_VBK_OPLATA_138RowChangeEvent(CType(e.Row,CRP_VBK_OPLATA_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CRP_VBK_OPLATA_138RowDeletingEvent) Is Nothing) Then
                RaiseEvent CRP_VBK_OPLATA_138RowDeleting(Me, New CRP_VBK_OPLATA_138RowChangeEvent(CType(e.Row,CRP_VBK_OPLATA_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveCRP_VBK_OPLATA_138Row(ByVal row As CRP_VBK_OPLATA_138Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As VBK_CONTRACT_138I_181I_DS = New VBK_CONTRACT_138I_181I_DS()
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
            attribute2.FixedValue = "CRP_VBK_OPLATA_138DataTable"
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
    Partial Public Class CRP_VBK_CONFIRM_138DataTable
        Inherits Global.System.Data.TypedTableBase(Of CRP_VBK_CONFIRM_138Row)
        
        Private columnNPP_VBK As Global.System.Data.DataColumn
        
        Private columnSORT_ORDER_VBK As Global.System.Data.DataColumn
        
        Private columnPD_ID As Global.System.Data.DataColumn
        
        Private columnN_GTD As Global.System.Data.DataColumn
        
        Private columnD_DOC As Global.System.Data.DataColumn
        
        Private columnKODD As Global.System.Data.DataColumn
        
        Private columnDIRECTION As Global.System.Data.DataColumn
        
        Private columnVALP As Global.System.Data.DataColumn
        
        Private columnSUMP As Global.System.Data.DataColumn
        
        Private columnSUMP_OZHID As Global.System.Data.DataColumn
        
        Private columnVALK As Global.System.Data.DataColumn
        
        Private columnSUMK As Global.System.Data.DataColumn
        
        Private columnSUMK_OZHID As Global.System.Data.DataColumn
        
        Private columnPRIZ_POST As Global.System.Data.DataColumn
        
        Private columnD_OZHID As Global.System.Data.DataColumn
        
        Private columnKOR As Global.System.Data.DataColumn
        
        Private columnKODS As Global.System.Data.DataColumn
        
        Private columnPRIM_VBK As Global.System.Data.DataColumn
        
        Private columnPRIM_VBK_265FZ As Global.System.Data.DataColumn
        
        Private columnPR_265FZ As Global.System.Data.DataColumn
        
        Private columnSUM1_265FZ As Global.System.Data.DataColumn
        
        Private columnSUM1_N_265FZ As Global.System.Data.DataColumn
        
        Private columnSUM2_265FZ As Global.System.Data.DataColumn
        
        Private columnSUM2_N_265FZ As Global.System.Data.DataColumn
        
        Private columnTYPE As Global.System.Data.DataColumn
        
        Private columnTYPE_DR_PS As Global.System.Data.DataColumn
        
        Private columnREGNB As Global.System.Data.DataColumn
        
        Private columnDKOR As Global.System.Data.DataColumn
        
        Private columnPR_911 As Global.System.Data.DataColumn
        
        Private columnPR_134 As Global.System.Data.DataColumn
        
        Private columnPRIZ_138 As Global.System.Data.DataColumn
        
        Private columnSORT_ORDER_DT_BEFORE_PD As Global.System.Data.DataColumn
        
        Private columnSORT_ORDER_DT_N_GTD As Global.System.Data.DataColumn
        
        Private columnPS_THIRD_PARTY_NPP As Global.System.Data.DataColumn
        
        Private columnPS_THIRD_PARTY_KODS As Global.System.Data.DataColumn
        
        Private columnKOR_VBK As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CRP_VBK_CONFIRM_138"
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
        
    End Class
    
End Class
