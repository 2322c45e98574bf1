Partial Public Class DOGOVOR_NOUK_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DOGOVOR_SELECT_BY_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of DOGOVOR_SELECT_BY_IDRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNAMEVID = MyBase.Columns("NAMEVID")
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnRESIDENT_ID = MyBase.Columns("RESIDENT_ID")
            Me.columnDOG_ID = MyBase.Columns("DOG_ID")
            Me.columnDOG_NPP = MyBase.Columns("DOG_NPP")
            Me.columnPARTNER_ID = MyBase.Columns("PARTNER_ID")
            Me.columnIN_PART_BANK_ID = MyBase.Columns("IN_PART_BANK_ID")
            Me.columnVID_KONTR = MyBase.Columns("VID_KONTR")
            Me.columnN_KONTR = MyBase.Columns("N_KONTR")
            Me.columnD_KONTR = MyBase.Columns("D_KONTR")
            Me.columnN_DOPSOGL = MyBase.Columns("N_DOPSOGL")
            Me.columnD_DOPSOGL = MyBase.Columns("D_DOPSOGL")
            Me.columnKVALK = MyBase.Columns("KVALK")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnD_BEGIN = MyBase.Columns("D_BEGIN")
            Me.columnD_END = MyBase.Columns("D_END")
            Me.columnR3_G7 = MyBase.Columns("R3_G7")
            Me.columnF1_R3_G8 = MyBase.Columns("F1_R3_G8")
            Me.columnF1_R3_G9 = MyBase.Columns("F1_R3_G9")
            Me.columnF1_R3_G10 = MyBase.Columns("F1_R3_G10")
            Me.columnF2_R3_G8 = MyBase.Columns("F2_R3_G8")
            Me.columnF2_R3_G9 = MyBase.Columns("F2_R3_G9")
            Me.columnF2_R3_G10___F2_R3_1_G9 = MyBase.Columns("F2_R3_G10___F2_R3_1_G9")
            Me.columnVID_USLUG = MyBase.Columns("VID_USLUG")
            Me.columnKONTR_SROK = MyBase.Columns("KONTR_SROK")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnPRIM_PREDMET = MyBase.Columns("PRIM_PREDMET")
            Me.columnPRIM_FIO_OTV = MyBase.Columns("PRIM_FIO_OTV")
            Me.columnD_LOAD = MyBase.Columns("D_LOAD")
            Me.columnD_UNLOAD_SELNEZO = MyBase.Columns("D_UNLOAD_SELNEZO")
            Me.columnCHECK_321P = MyBase.Columns("CHECK_321P")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnDKOR = MyBase.Columns("DKOR")
            Me.columnMIGRATE_SURROGAT_P = MyBase.Columns("MIGRATE_SURROGAT_P")
            Me.columnMIGRATE_SURROGAT_K = MyBase.Columns("MIGRATE_SURROGAT_K")
            Me.columnDEL_FLAG = MyBase.Columns("DEL_FLAG")
            Me.columnPR_CLOSE = MyBase.Columns("PR_CLOSE")
            Me.columnU_ISB_ID = MyBase.Columns("U_ISB_ID")
            Me.columnD_AUTHORISE = MyBase.Columns("D_AUTHORISE")
            Me.columnPRIZ_PROLONG = MyBase.Columns("PRIZ_PROLONG")
            Me.columnCOMMON_GUID = MyBase.Columns("COMMON_GUID")
            Me.columnNAMEV = MyBase.Columns("NAMEV")
            Me.columnNAMEP = MyBase.Columns("NAMEP")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnIN_PART_KODS = MyBase.Columns("IN_PART_KODS")
            Me.columnPARTNER_ID1 = MyBase.Columns("PARTNER_ID1")
            Me.columnNAMER = MyBase.Columns("NAMER")
            Me.columnNAMEB = MyBase.Columns("NAMEB")
            Me.columnKODS1 = MyBase.Columns("KODS1")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnD_PS = MyBase.Columns("D_PS")
            Me.columnD_CLOSE = MyBase.Columns("D_CLOSE")
            Me.columnPR_LAST = MyBase.Columns("PR_LAST")
            Me.columnPR_READY_SELECT = MyBase.Columns("PR_READY_SELECT")
            Me.columnPR_PS_CLOSE = MyBase.Columns("PR_PS_CLOSE")
            Me.columnPR_CLOSE1 = MyBase.Columns("PR_CLOSE1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNAMEVID = New Global.System.Data.DataColumn("NAMEVID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEVID)
            Me.columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANK_ID)
            Me.columnRESIDENT_ID = New Global.System.Data.DataColumn("RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESIDENT_ID)
            Me.columnDOG_ID = New Global.System.Data.DataColumn("DOG_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOG_ID)
            Me.columnDOG_NPP = New Global.System.Data.DataColumn("DOG_NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOG_NPP)
            Me.columnPARTNER_ID = New Global.System.Data.DataColumn("PARTNER_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARTNER_ID)
            Me.columnIN_PART_BANK_ID = New Global.System.Data.DataColumn("IN_PART_BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIN_PART_BANK_ID)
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
            Me.columnKVALK = New Global.System.Data.DataColumn("KVALK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVALK)
            Me.columnSUMK = New Global.System.Data.DataColumn("SUMK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK)
            Me.columnD_BEGIN = New Global.System.Data.DataColumn("D_BEGIN", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_BEGIN)
            Me.columnD_END = New Global.System.Data.DataColumn("D_END", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_END)
            Me.columnR3_G7 = New Global.System.Data.DataColumn("R3_G7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR3_G7)
            Me.columnF1_R3_G8 = New Global.System.Data.DataColumn("F1_R3_G8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF1_R3_G8)
            Me.columnF1_R3_G9 = New Global.System.Data.DataColumn("F1_R3_G9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF1_R3_G9)
            Me.columnF1_R3_G10 = New Global.System.Data.DataColumn("F1_R3_G10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF1_R3_G10)
            Me.columnF2_R3_G8 = New Global.System.Data.DataColumn("F2_R3_G8", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R3_G8)
            Me.columnF2_R3_G9 = New Global.System.Data.DataColumn("F2_R3_G9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R3_G9)
            Me.columnF2_R3_G10___F2_R3_1_G9 = New Global.System.Data.DataColumn("F2_R3_G10___F2_R3_1_G9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R3_G10___F2_R3_1_G9)
            Me.columnVID_USLUG = New Global.System.Data.DataColumn("VID_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVID_USLUG)
            Me.columnKONTR_SROK = New Global.System.Data.DataColumn("KONTR_SROK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKONTR_SROK)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM)
            Me.columnPRIM_PREDMET = New Global.System.Data.DataColumn("PRIM_PREDMET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_PREDMET)
            Me.columnPRIM_FIO_OTV = New Global.System.Data.DataColumn("PRIM_FIO_OTV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_FIO_OTV)
            Me.columnD_LOAD = New Global.System.Data.DataColumn("D_LOAD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_LOAD)
            Me.columnD_UNLOAD_SELNEZO = New Global.System.Data.DataColumn("D_UNLOAD_SELNEZO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_UNLOAD_SELNEZO)
            Me.columnCHECK_321P = New Global.System.Data.DataColumn("CHECK_321P", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECK_321P)
            Me.columnUNI_ID = New Global.System.Data.DataColumn("UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNI_ID)
            Me.columnDKOR = New Global.System.Data.DataColumn("DKOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDKOR)
            Me.columnMIGRATE_SURROGAT_P = New Global.System.Data.DataColumn("MIGRATE_SURROGAT_P", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIGRATE_SURROGAT_P)
            Me.columnMIGRATE_SURROGAT_K = New Global.System.Data.DataColumn("MIGRATE_SURROGAT_K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIGRATE_SURROGAT_K)
            Me.columnDEL_FLAG = New Global.System.Data.DataColumn("DEL_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEL_FLAG)
            Me.columnPR_CLOSE = New Global.System.Data.DataColumn("PR_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_CLOSE)
            Me.columnU_ISB_ID = New Global.System.Data.DataColumn("U_ISB_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnU_ISB_ID)
            Me.columnD_AUTHORISE = New Global.System.Data.DataColumn("D_AUTHORISE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_AUTHORISE)
            Me.columnPRIZ_PROLONG = New Global.System.Data.DataColumn("PRIZ_PROLONG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_PROLONG)
            Me.columnCOMMON_GUID = New Global.System.Data.DataColumn("COMMON_GUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMMON_GUID)
            Me.columnNAMEV = New Global.System.Data.DataColumn("NAMEV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEV)
            Me.columnNAMEP = New Global.System.Data.DataColumn("NAMEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEP)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS)
            Me.columnIN_PART_KODS = New Global.System.Data.DataColumn("IN_PART_KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIN_PART_KODS)
            Me.columnPARTNER_ID1 = New Global.System.Data.DataColumn("PARTNER_ID1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARTNER_ID1)
            Me.columnNAMER = New Global.System.Data.DataColumn("NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMER)
            Me.columnNAMEB = New Global.System.Data.DataColumn("NAMEB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEB)
            Me.columnKODS1 = New Global.System.Data.DataColumn("KODS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS1)
            Me.columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_ID)
            Me.columnN_PS = New Global.System.Data.DataColumn("N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS)
            Me.columnD_PS = New Global.System.Data.DataColumn("D_PS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PS)
            Me.columnD_CLOSE = New Global.System.Data.DataColumn("D_CLOSE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_CLOSE)
            Me.columnPR_LAST = New Global.System.Data.DataColumn("PR_LAST", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_LAST)
            Me.columnPR_READY_SELECT = New Global.System.Data.DataColumn("PR_READY_SELECT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_READY_SELECT)
            Me.columnPR_PS_CLOSE = New Global.System.Data.DataColumn("PR_PS_CLOSE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_PS_CLOSE)
            Me.columnPR_CLOSE1 = New Global.System.Data.DataColumn("PR_CLOSE1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_CLOSE1)
            Me.columnNAMEVID.ReadOnly = true
            Me.columnNAMEVID.MaxLength = 504
            Me.columnBANK_ID.AllowDBNull = false
            Me.columnRESIDENT_ID.AllowDBNull = false
            Me.columnDOG_ID.AllowDBNull = false
            Me.columnDOG_NPP.AllowDBNull = false
            Me.columnPARTNER_ID.AllowDBNull = false
            Me.columnVID_KONTR.AllowDBNull = false
            Me.columnVID_KONTR.MaxLength = 3
            Me.columnN_KONTR.AllowDBNull = false
            Me.columnN_KONTR.MaxLength = 100
            Me.columnD_KONTR.AllowDBNull = false
            Me.columnN_DOPSOGL.MaxLength = 100
            Me.columnKVALK.AllowDBNull = false
            Me.columnKVALK.MaxLength = 3
            Me.columnSUMK.AllowDBNull = false
            Me.columnF1_R3_G8.MaxLength = 1
            Me.columnF1_R3_G9.MaxLength = 1
            Me.columnF1_R3_G10.MaxLength = 1
            Me.columnF2_R3_G9.MaxLength = 1
            Me.columnF2_R3_G10___F2_R3_1_G9.MaxLength = 1
            Me.columnVID_USLUG.MaxLength = 7
            Me.columnKONTR_SROK.MaxLength = 4
            Me.columnPRIM.MaxLength = 2000
            Me.columnPRIM_PREDMET.MaxLength = 200
            Me.columnPRIM_FIO_OTV.MaxLength = 100
            Me.columnCHECK_321P.MaxLength = 1
            Me.columnDKOR.AllowDBNull = false
            Me.columnMIGRATE_SURROGAT_P.MaxLength = 25
            Me.columnMIGRATE_SURROGAT_K.MaxLength = 25
            Me.columnDEL_FLAG.MaxLength = 1
            Me.columnPR_CLOSE.MaxLength = 1
            Me.columnU_ISB_ID.AllowDBNull = false
            Me.columnU_ISB_ID.MaxLength = 40
            Me.columnPRIZ_PROLONG.MaxLength = 1
            Me.columnCOMMON_GUID.AllowDBNull = false
            Me.columnCOMMON_GUID.MaxLength = 40
            Me.columnNAMEV.AllowDBNull = false
            Me.columnNAMEV.MaxLength = 100
            Me.columnNAMEP.AllowDBNull = false
            Me.columnNAMEP.MaxLength = 300
            Me.columnKODS.AllowDBNull = false
            Me.columnKODS.MaxLength = 3
            Me.columnIN_PART_KODS.AllowDBNull = false
            Me.columnIN_PART_KODS.MaxLength = 3
            Me.columnPARTNER_ID1.AllowDBNull = false
            Me.columnNAMER.AllowDBNull = false
            Me.columnNAMER.MaxLength = 300
            Me.columnNAMEB.MaxLength = 300
            Me.columnKODS1.MaxLength = 3
            Me.columnN_PS.MaxLength = 22
            Me.columnPR_LAST.ReadOnly = true
            Me.columnPR_READY_SELECT.ReadOnly = true
            Me.columnPR_PS_CLOSE.ReadOnly = true
            Me.columnPR_CLOSE1.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewDOGOVOR_SELECT_BY_IDRow() As DOGOVOR_SELECT_BY_IDRow
            Return CType(Me.NewRow,DOGOVOR_SELECT_BY_IDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DOGOVOR_SELECT_BY_IDRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DOGOVOR_SELECT_BY_IDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DOGOVOR_SELECT_BY_IDRowChangedEvent) Is Nothing) Then
                RaiseEvent DOGOVOR_SELECT_BY_IDRowChanged(Me, New DOGOVOR_SELECT_BY_IDRowChangeEvent(CType(e.Row,DOGOVOR_SELECT_BY_IDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DOGOVOR_SELECT_BY_IDRowChangingEvent) Is Nothing) Then
                RaiseEvent DOGOVOR_SELECT_BY_IDRowChanging(Me, New DOGOVOR_SELECT_BY_IDRowChangeEvent(CType(e.Row,DOGOVOR_SELECT_BY_IDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DOGOVOR_SELECT_BY_IDRowDeletedEvent) Is Nothing) Then
                RaiseEvent DOGOVOR_SELECT_BY_IDRowDeleted(Me, New DOGOVOR_SELECT_BY_IDRowChangeEvent(CType(e.Row,DOGOVOR_SELECT_BY_IDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DOGOVOR_SELECT_BY_IDRowDeletingEvent) Is Nothing) Then
                RaiseEvent DOGOVOR_SELECT_BY_IDRowDeleting(Me, New DOGOVOR_SELECT_BY_IDRowChangeEvent(CType(e.Row,DOGOVOR_SELECT_BY_IDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveDOGOVOR_SELECT_BY_IDRow(ByVal row As DOGOVOR_SELECT_BY_IDRow)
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
            attribute2.FixedValue = "DOGOVOR_SELECT_BY_IDDataTable"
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
    Partial Public Class DOGOVOR_SELECT_LIST_OPLATA_ALLDataTable
        Inherits Global.System.Data.TypedTableBase(Of DOGOVOR_SELECT_LIST_OPLATA_ALLRow)
        
        Private columnREGNB As Global.System.Data.DataColumn
        
        Private columnD_REFER As Global.System.Data.DataColumn
        
        Private columnDIRECTION As Global.System.Data.DataColumn
        
        Private columnKODOP As Global.System.Data.DataColumn
        
        Private columnVALP As Global.System.Data.DataColumn
        
        Private columnSUMP As Global.System.Data.DataColumn
        
        Private columnVALK As Global.System.Data.DataColumn
        
        Private columnSUMK As Global.System.Data.DataColumn
        
        Private columnKODS As Global.System.Data.DataColumn
        
        Private columnPRIZ_OUT As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DOGOVOR_SELECT_LIST_OPLATA_ALL"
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
        Public ReadOnly Property REGNBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGNB
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_LIST_OPLATA_ALLRowChanging As DOGOVOR_SELECT_LIST_OPLATA_ALLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_LIST_OPLATA_ALLRowChanged As DOGOVOR_SELECT_LIST_OPLATA_ALLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_LIST_OPLATA_ALLRowDeleting As DOGOVOR_SELECT_LIST_OPLATA_ALLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_LIST_OPLATA_ALLRowDeleted As DOGOVOR_SELECT_LIST_OPLATA_ALLRowChangeEventHandler
        
    End Class
    
End Class
