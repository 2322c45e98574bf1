Partial Public Class VBK_KREDIT_138I_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CRP_VBK_CONFIRM_138DataTable
        Inherits Global.System.Data.TypedTableBase(Of CRP_VBK_CONFIRM_138Row)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event CRP_VBK_CONFIRM_138RowDeleting As CRP_VBK_CONFIRM_138RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event CRP_VBK_CONFIRM_138RowDeleted As CRP_VBK_CONFIRM_138RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddCRP_VBK_CONFIRM_138Row(ByVal row As CRP_VBK_CONFIRM_138Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddCRP_VBK_CONFIRM_138Row( _
                    ByVal NPP_VBK As Integer,  _
                    ByVal SORT_ORDER_VBK As Integer,  _
                    ByVal PD_ID As Integer,  _
                    ByVal N_GTD As String,  _
                    ByVal D_DOC As Date,  _
                    ByVal KODD As String,  _
                    ByVal DIRECTION As String,  _
                    ByVal VALP As String,  _
                    ByVal SUMP As Decimal,  _
                    ByVal SUMP_OZHID As Decimal,  _
                    ByVal VALK As String,  _
                    ByVal SUMK As Decimal,  _
                    ByVal SUMK_OZHID As Decimal,  _
                    ByVal PRIZ_POST As String,  _
                    ByVal D_OZHID As Date,  _
                    ByVal KOR As String,  _
                    ByVal KODS As String,  _
                    ByVal PRIM_VBK As String,  _
                    ByVal PRIM_VBK_265FZ As String,  _
                    ByVal PR_265FZ As String,  _
                    ByVal SUM1_265FZ As Decimal,  _
                    ByVal SUM1_N_265FZ As Decimal,  _
                    ByVal SUM2_265FZ As Decimal,  _
                    ByVal SUM2_N_265FZ As Decimal,  _
                    ByVal TYPE As String,  _
                    ByVal TYPE_DR_PS As String,  _
                    ByVal REGNB As String,  _
                    ByVal D_KOR As Date,  _
                    ByVal PR_911 As String,  _
                    ByVal PR_134 As String,  _
                    ByVal PRIZ_138 As String,  _
                    ByVal SORT_ORDER_DT_BEFORE_PD As Integer,  _
                    ByVal SORT_ORDER_DT_N_GTD As String,  _
                    ByVal PS_THIRD_PARTY_NPP As Integer,  _
                    ByVal PS_THIRD_PARTY_KODS As String) As CRP_VBK_CONFIRM_138Row
            Dim rowCRP_VBK_CONFIRM_138Row As CRP_VBK_CONFIRM_138Row = CType(Me.NewRow,CRP_VBK_CONFIRM_138Row)
            Dim columnValuesArray() As Object = New Object() {NPP_VBK, SORT_ORDER_VBK, PD_ID, N_GTD, D_DOC, KODD, DIRECTION, VALP, SUMP, SUMP_OZHID, VALK, SUMK, SUMK_OZHID, PRIZ_POST, D_OZHID, KOR, KODS, PRIM_VBK, PRIM_VBK_265FZ, PR_265FZ, SUM1_265FZ, SUM1_N_265FZ, SUM2_265FZ, SUM2_N_265FZ, TYPE, TYPE_DR_PS, REGNB, D_KOR, PR_911, PR_134, PRIZ_138, SORT_ORDER_DT_BEFORE_PD, SORT_ORDER_DT_N_GTD, PS_THIRD_PARTY_NPP, PS_THIRD_PARTY_KODS}
            rowCRP_VBK_CONFIRM_138Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowCRP_VBK_CONFIRM_138Row)
            Return rowCRP_VBK_CONFIRM_138Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CRP_VBK_CONFIRM_138DataTable = CType(MyBase.Clone,CRP_VBK_CONFIRM_138DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CRP_VBK_CONFIRM_138DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNPP_VBK = MyBase.Columns("NPP_VBK")
            Me.columnSORT_ORDER_VBK = MyBase.Columns("SORT_ORDER_VBK")
            Me.columnPD_ID = MyBase.Columns("PD_ID")
            Me.columnN_GTD = MyBase.Columns("N_GTD")
            Me.columnD_DOC = MyBase.Columns("D_DOC")
            Me.columnKODD = MyBase.Columns("KODD")
            Me.columnDIRECTION = MyBase.Columns("DIRECTION")
            Me.columnVALP = MyBase.Columns("VALP")
            Me.columnSUMP = MyBase.Columns("SUMP")
            Me.columnSUMP_OZHID = MyBase.Columns("SUMP_OZHID")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnSUMK_OZHID = MyBase.Columns("SUMK_OZHID")
            Me.columnPRIZ_POST = MyBase.Columns("PRIZ_POST")
            Me.columnD_OZHID = MyBase.Columns("D_OZHID")
            Me.columnKOR = MyBase.Columns("KOR")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnPRIM_VBK = MyBase.Columns("PRIM_VBK")
            Me.columnPRIM_VBK_265FZ = MyBase.Columns("PRIM_VBK_265FZ")
            Me.columnPR_265FZ = MyBase.Columns("PR_265FZ")
            Me.columnSUM1_265FZ = MyBase.Columns("SUM1_265FZ")
            Me.columnSUM1_N_265FZ = MyBase.Columns("SUM1_N_265FZ")
            Me.columnSUM2_265FZ = MyBase.Columns("SUM2_265FZ")
            Me.columnSUM2_N_265FZ = MyBase.Columns("SUM2_N_265FZ")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnTYPE_DR_PS = MyBase.Columns("TYPE_DR_PS")
            Me.columnREGNB = MyBase.Columns("REGNB")
            Me.columnD_KOR = MyBase.Columns("D_KOR")
            Me.columnPR_911 = MyBase.Columns("PR_911")
            Me.columnPR_134 = MyBase.Columns("PR_134")
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnSORT_ORDER_DT_BEFORE_PD = MyBase.Columns("SORT_ORDER_DT_BEFORE_PD")
            Me.columnSORT_ORDER_DT_N_GTD = MyBase.Columns("SORT_ORDER_DT_N_GTD")
            Me.columnPS_THIRD_PARTY_NPP = MyBase.Columns("PS_THIRD_PARTY_NPP")
            Me.columnPS_THIRD_PARTY_KODS = MyBase.Columns("PS_THIRD_PARTY_KODS")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNPP_VBK = New Global.System.Data.DataColumn("NPP_VBK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP_VBK)
            Me.columnSORT_ORDER_VBK = New Global.System.Data.DataColumn("SORT_ORDER_VBK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSORT_ORDER_VBK)
            Me.columnPD_ID = New Global.System.Data.DataColumn("PD_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPD_ID)
            Me.columnN_GTD = New Global.System.Data.DataColumn("N_GTD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_GTD)
            Me.columnD_DOC = New Global.System.Data.DataColumn("D_DOC", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_DOC)
            Me.columnKODD = New Global.System.Data.DataColumn("KODD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODD)
            Me.columnDIRECTION = New Global.System.Data.DataColumn("DIRECTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIRECTION)
            Me.columnVALP = New Global.System.Data.DataColumn("VALP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALP)
            Me.columnSUMP = New Global.System.Data.DataColumn("SUMP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMP)
            Me.columnSUMP_OZHID = New Global.System.Data.DataColumn("SUMP_OZHID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMP_OZHID)
            Me.columnVALK = New Global.System.Data.DataColumn("VALK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK)
            Me.columnSUMK = New Global.System.Data.DataColumn("SUMK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK)
            Me.columnSUMK_OZHID = New Global.System.Data.DataColumn("SUMK_OZHID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK_OZHID)
            Me.columnPRIZ_POST = New Global.System.Data.DataColumn("PRIZ_POST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_POST)
            Me.columnD_OZHID = New Global.System.Data.DataColumn("D_OZHID", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_OZHID)
            Me.columnKOR = New Global.System.Data.DataColumn("KOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOR)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS)
            Me.columnPRIM_VBK = New Global.System.Data.DataColumn("PRIM_VBK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_VBK)
            Me.columnPRIM_VBK_265FZ = New Global.System.Data.DataColumn("PRIM_VBK_265FZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_VBK_265FZ)
            Me.columnPR_265FZ = New Global.System.Data.DataColumn("PR_265FZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_265FZ)
            Me.columnSUM1_265FZ = New Global.System.Data.DataColumn("SUM1_265FZ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM1_265FZ)
            Me.columnSUM1_N_265FZ = New Global.System.Data.DataColumn("SUM1_N_265FZ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM1_N_265FZ)
            Me.columnSUM2_265FZ = New Global.System.Data.DataColumn("SUM2_265FZ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM2_265FZ)
            Me.columnSUM2_N_265FZ = New Global.System.Data.DataColumn("SUM2_N_265FZ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM2_N_265FZ)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnTYPE_DR_PS = New Global.System.Data.DataColumn("TYPE_DR_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE_DR_PS)
            Me.columnREGNB = New Global.System.Data.DataColumn("REGNB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGNB)
            Me.columnD_KOR = New Global.System.Data.DataColumn("D_KOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_KOR)
            Me.columnPR_911 = New Global.System.Data.DataColumn("PR_911", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_911)
            Me.columnPR_134 = New Global.System.Data.DataColumn("PR_134", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_134)
            Me.columnPRIZ_138 = New Global.System.Data.DataColumn("PRIZ_138", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_138)
            Me.columnSORT_ORDER_DT_BEFORE_PD = New Global.System.Data.DataColumn("SORT_ORDER_DT_BEFORE_PD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSORT_ORDER_DT_BEFORE_PD)
            Me.columnSORT_ORDER_DT_N_GTD = New Global.System.Data.DataColumn("SORT_ORDER_DT_N_GTD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSORT_ORDER_DT_N_GTD)
            Me.columnPS_THIRD_PARTY_NPP = New Global.System.Data.DataColumn("PS_THIRD_PARTY_NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_THIRD_PARTY_NPP)
            Me.columnPS_THIRD_PARTY_KODS = New Global.System.Data.DataColumn("PS_THIRD_PARTY_KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_THIRD_PARTY_KODS)
            Me.columnNPP_VBK.ReadOnly = true
            Me.columnSORT_ORDER_VBK.ReadOnly = true
            Me.columnPD_ID.ReadOnly = true
            Me.columnN_GTD.ReadOnly = true
            Me.columnN_GTD.MaxLength = 100
            Me.columnD_DOC.ReadOnly = true
            Me.columnKODD.ReadOnly = true
            Me.columnKODD.MaxLength = 5
            Me.columnDIRECTION.ReadOnly = true
            Me.columnDIRECTION.MaxLength = 1
            Me.columnVALP.ReadOnly = true
            Me.columnVALP.MaxLength = 3
            Me.columnSUMP.ReadOnly = true
            Me.columnSUMP_OZHID.ReadOnly = true
            Me.columnVALK.ReadOnly = true
            Me.columnVALK.MaxLength = 3
            Me.columnSUMK.ReadOnly = true
            Me.columnSUMK_OZHID.ReadOnly = true
            Me.columnPRIZ_POST.ReadOnly = true
            Me.columnPRIZ_POST.MaxLength = 1
            Me.columnD_OZHID.ReadOnly = true
            Me.columnKOR.ReadOnly = true
            Me.columnKOR.MaxLength = 30
            Me.columnKODS.ReadOnly = true
            Me.columnKODS.MaxLength = 2147483647
            Me.columnPRIM_VBK.ReadOnly = true
            Me.columnPRIM_VBK.MaxLength = 700
            Me.columnPRIM_VBK_265FZ.ReadOnly = true
            Me.columnPRIM_VBK_265FZ.MaxLength = 200
            Me.columnPR_265FZ.ReadOnly = true
            Me.columnPR_265FZ.MaxLength = 2
            Me.columnSUM1_265FZ.ReadOnly = true
            Me.columnSUM1_N_265FZ.ReadOnly = true
            Me.columnSUM2_265FZ.ReadOnly = true
            Me.columnSUM2_N_265FZ.ReadOnly = true
            Me.columnTYPE.ReadOnly = true
            Me.columnTYPE.MaxLength = 1
            Me.columnTYPE_DR_PS.ReadOnly = true
            Me.columnTYPE_DR_PS.MaxLength = 1
            Me.columnREGNB.ReadOnly = true
            Me.columnREGNB.MaxLength = 9
            Me.columnD_KOR.ReadOnly = true
            Me.columnPR_911.ReadOnly = true
            Me.columnPR_911.MaxLength = 1
            Me.columnPR_134.ReadOnly = true
            Me.columnPR_134.MaxLength = 1
            Me.columnPRIZ_138.ReadOnly = true
            Me.columnPRIZ_138.MaxLength = 1
            Me.columnSORT_ORDER_DT_BEFORE_PD.ReadOnly = true
            Me.columnSORT_ORDER_DT_N_GTD.ReadOnly = true
            Me.columnSORT_ORDER_DT_N_GTD.MaxLength = 100
            Me.columnPS_THIRD_PARTY_NPP.ReadOnly = true
            Me.columnPS_THIRD_PARTY_KODS.ReadOnly = true
            Me.columnPS_THIRD_PARTY_KODS.MaxLength = 3
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewCRP_VBK_CONFIRM_138Row() As CRP_VBK_CONFIRM_138Row
            Return CType(Me.NewRow,CRP_VBK_CONFIRM_138Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CRP_VBK_CONFIRM_138Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CRP_VBK_CONFIRM_138Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CRP_VBK_CONFIRM_138RowChangedEvent) Is Nothing) Then
                RaiseEvent CRP_VBK_CONFIRM_138RowChanged(Me, New CRP_VBK_CONFIRM_138RowChangeEvent(CType(e.Row,CRP_VBK_CONFIRM_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CRP_VBK_CONFIRM_138RowChangingEvent) Is Nothing) Then
                RaiseEvent CRP_VBK_CONFIRM_138RowChanging(Me, New CRP_VBK_CONFIRM_138RowChangeEvent(CType(e.Row,CRP_VBK_CONFIRM_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CRP_VBK_CONFIRM_138RowDeletedEvent) Is Nothing) Then
                RaiseEvent CRP_VBK_CONFIRM_138RowDeleted(Me, New CRP_VBK_CONFIRM_138RowChangeEvent(CType(e.Row,CRP_VBK_CONFIRM_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CRP_VBK_CONFIRM_138RowDeletingEvent) Is Nothing) Then
                RaiseEvent CRP_VBK_CONFIRM_138RowDeleting(Me, New CRP_VBK_CONFIRM_138RowChangeEvent(CType(e.Row,CRP_VBK_CONFIRM_138Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveCRP_VBK_CONFIRM_138Row(ByVal row As CRP_VBK_CONFIRM_138Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As VBK_KREDIT_138I_181I_DS = New VBK_KREDIT_138I_181I_DS()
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
            attribute2.FixedValue = "CRP_VBK_CONFIRM_138DataTable"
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
    Partial Public Class UK_THIRD_PARTY_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of UK_THIRD_PARTY_SELECTRow)
        
        Private columnBANK_ID As Global.System.Data.DataColumn
        
        Private columnRESIDENT_ID As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnPS_THIRD_PARTY_ID As Global.System.Data.DataColumn
        
        Private columnTHIRD_PARTY_ID As Global.System.Data.DataColumn
        
        Private columnNPP As Global.System.Data.DataColumn
        
        Private columnNAME As Global.System.Data.DataColumn
        
        Private columnINN As Global.System.Data.DataColumn
        
        Private columnKODS As Global.System.Data.DataColumn
        
        Private columnPRIM As Global.System.Data.DataColumn
        
        Private columnDKOR As Global.System.Data.DataColumn
        
        Private columnUNI_ID As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event UK_THIRD_PARTY_SELECTRowChanging As UK_THIRD_PARTY_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event UK_THIRD_PARTY_SELECTRowChanged As UK_THIRD_PARTY_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event UK_THIRD_PARTY_SELECTRowDeleting As UK_THIRD_PARTY_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event UK_THIRD_PARTY_SELECTRowDeleted As UK_THIRD_PARTY_SELECTRowChangeEventHandler
        
    End Class
    
End Class
