Partial Public Class DOGOVOR_KR_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DOGOVOR_SELECT_LIST_OPLATADataTable
        Inherits Global.System.Data.TypedTableBase(Of DOGOVOR_SELECT_LIST_OPLATARow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DOGOVOR_SELECT_LIST_OPLATADataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnRESIDENT_ID = MyBase.Columns("RESIDENT_ID")
            Me.columnOPL_ID = MyBase.Columns("OPL_ID")
            Me.columnDIRECTION = MyBase.Columns("DIRECTION")
            Me.columnSCHET_ID = MyBase.Columns("SCHET_ID")
            Me.columnKODOP = MyBase.Columns("KODOP")
            Me.columnVALP = MyBase.Columns("VALP")
            Me.columnSUMP = MyBase.Columns("SUMP")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnKKURS = MyBase.Columns("KKURS")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnN_PS_OLD = MyBase.Columns("N_PS_OLD")
            Me.columnD_PLAT = MyBase.Columns("D_PLAT")
            Me.columnN_PLAT = MyBase.Columns("N_PLAT")
            Me.columnD_REFER = MyBase.Columns("D_REFER")
            Me.columnN_REFER = MyBase.Columns("N_REFER")
            Me.columnN_KONTR = MyBase.Columns("N_KONTR")
            Me.columnPRIZ_OUT = MyBase.Columns("PRIZ_OUT")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnDKOR = MyBase.Columns("DKOR")
            Me.columnDEL_FLAG = MyBase.Columns("DEL_FLAG")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnTYPE_99010 = MyBase.Columns("TYPE_99010")
            Me.columnKODS_IN_BANK = MyBase.Columns("KODS_IN_BANK")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnPARTNER_ID = MyBase.Columns("PARTNER_ID")
            Me.columnIN_PART_BANK_ID = MyBase.Columns("IN_PART_BANK_ID")
            Me.columnD_LOAD = MyBase.Columns("D_LOAD")
            Me.columnD_AUTHORISE = MyBase.Columns("D_AUTHORISE")
            Me.columnD_VAL = MyBase.Columns("D_VAL")
            Me.columnKOD_VAL = MyBase.Columns("KOD_VAL")
            Me.columnSUM_VAL = MyBase.Columns("SUM_VAL")
            Me.columnVID_USLUG = MyBase.Columns("VID_USLUG")
            Me.columnVID_DIRECTION = MyBase.Columns("VID_DIRECTION")
            Me.columnPRIM_USLUG = MyBase.Columns("PRIM_USLUG")
            Me.columnPRIM_BANK = MyBase.Columns("PRIM_BANK")
            Me.columnU_ISB_ID = MyBase.Columns("U_ISB_ID")
            Me.columnD_REFER_FIRST = MyBase.Columns("D_REFER_FIRST")
            Me.columnDIRECTION_FIRST = MyBase.Columns("DIRECTION_FIRST")
            Me.columnBIK_UPOLNOMB = MyBase.Columns("BIK_UPOLNOMB")
            Me.columnD_SPR_PRED = MyBase.Columns("D_SPR_PRED")
            Me.columnMIGRATE_SURROGAT = MyBase.Columns("MIGRATE_SURROGAT")
            Me.columnMIGRATE_SURROGAT_N = MyBase.Columns("MIGRATE_SURROGAT_N")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnBUILD_NAME_USLUG = MyBase.Columns("BUILD_NAME_USLUG")
            Me.columnBUILD_PLACE_USLUG = MyBase.Columns("BUILD_PLACE_USLUG")
            Me.columnKOD_IO_USLUG = MyBase.Columns("KOD_IO_USLUG")
            Me.columnD_UNLOAD_SELNEZO = MyBase.Columns("D_UNLOAD_SELNEZO")
            Me.columnDOG_ID = MyBase.Columns("DOG_ID")
            Me.columnDOG_NPP = MyBase.Columns("DOG_NPP")
            Me.columnKONTR_SROK = MyBase.Columns("KONTR_SROK")
            Me.columnPR_CLOSE = MyBase.Columns("PR_CLOSE")
            Me.columnPRIM_IN_PART_BANK_USLUG = MyBase.Columns("PRIM_IN_PART_BANK_USLUG")
            Me.columnF402_KODOP = MyBase.Columns("F402_KODOP")
            Me.columnPRIM_KODS = MyBase.Columns("PRIM_KODS")
            Me.columnPRIM_GOAL = MyBase.Columns("PRIM_GOAL")
            Me.columnNPP_VBK = MyBase.Columns("NPP_VBK")
            Me.columnD_OZHID = MyBase.Columns("D_OZHID")
            Me.columnKOR = MyBase.Columns("KOR")
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnVALS = MyBase.Columns("VALS")
            Me.columnSUMS = MyBase.Columns("SUMS")
            Me.columnD_IZM_FOR_KOR = MyBase.Columns("D_IZM_FOR_KOR")
            Me.columnD_SPR_DR_BANK = MyBase.Columns("D_SPR_DR_BANK")
            Me.columnD_KONTR = MyBase.Columns("D_KONTR")
            Me.columnPRIZ_FIX = MyBase.Columns("PRIZ_FIX")
            Me.columnFIO_OPER = MyBase.Columns("FIO_OPER")
            Me.columnD_ACCEPT = MyBase.Columns("D_ACCEPT")
            Me.columnPRIZ_BCARD = MyBase.Columns("PRIZ_BCARD")
            Me.columnPRIM_KODS_DOLG = MyBase.Columns("PRIM_KODS_DOLG")
            Me.columnPRIM_INN_DOLG = MyBase.Columns("PRIM_INN_DOLG")
            Me.columnPRIM_NAME_DOLG = MyBase.Columns("PRIM_NAME_DOLG")
            Me.columnN_KOR = MyBase.Columns("N_KOR")
            Me.columnD_AVANS = MyBase.Columns("D_AVANS")
            Me.columnKODOP_FIRST = MyBase.Columns("KODOP_FIRST")
            Me.columnPR_NO_DOCUMENTS = MyBase.Columns("PR_NO_DOCUMENTS")
            Me.columnPR_PRED_DOC = MyBase.Columns("PR_PRED_DOC")
            Me.columnVALP_BAK = MyBase.Columns("VALP_BAK")
            Me.columnSUMP_BAK = MyBase.Columns("SUMP_BAK")
            Me.columnPRIZ_REASON_KOR = MyBase.Columns("PRIZ_REASON_KOR")
            Me.columnPLAT_GUID = MyBase.Columns("PLAT_GUID")
            Me.columnD_VAL_PROD = MyBase.Columns("D_VAL_PROD")
            Me.columnSUM_VAL_PROD = MyBase.Columns("SUM_VAL_PROD")
            Me.columnCOUNT_DAYS_VAL_PROD = MyBase.Columns("COUNT_DAYS_VAL_PROD")
            Me.columnPERCENT_VAL_PROD = MyBase.Columns("PERCENT_VAL_PROD")
            Me.columnNOT_VAL_PROD = MyBase.Columns("NOT_VAL_PROD")
            Me.columnN_SCHET = MyBase.Columns("N_SCHET")
            Me.columnKODV = MyBase.Columns("KODV")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnD_PS = MyBase.Columns("D_PS")
            Me.columnN_KONTR_DOG = MyBase.Columns("N_KONTR_DOG")
            Me.columnD_KONTR_DOG = MyBase.Columns("D_KONTR_DOG")
            Me.columnN_DOPSOGL = MyBase.Columns("N_DOPSOGL")
            Me.columnD_DOPSOGL = MyBase.Columns("D_DOPSOGL")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANK_ID)
            Me.columnRESIDENT_ID = New Global.System.Data.DataColumn("RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESIDENT_ID)
            Me.columnOPL_ID = New Global.System.Data.DataColumn("OPL_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPL_ID)
            Me.columnDIRECTION = New Global.System.Data.DataColumn("DIRECTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIRECTION)
            Me.columnSCHET_ID = New Global.System.Data.DataColumn("SCHET_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCHET_ID)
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
            Me.columnKKURS = New Global.System.Data.DataColumn("KKURS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKKURS)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS)
            Me.columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_ID)
            Me.columnN_PS_OLD = New Global.System.Data.DataColumn("N_PS_OLD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS_OLD)
            Me.columnD_PLAT = New Global.System.Data.DataColumn("D_PLAT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PLAT)
            Me.columnN_PLAT = New Global.System.Data.DataColumn("N_PLAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PLAT)
            Me.columnD_REFER = New Global.System.Data.DataColumn("D_REFER", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_REFER)
            Me.columnN_REFER = New Global.System.Data.DataColumn("N_REFER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_REFER)
            Me.columnN_KONTR = New Global.System.Data.DataColumn("N_KONTR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KONTR)
            Me.columnPRIZ_OUT = New Global.System.Data.DataColumn("PRIZ_OUT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_OUT)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM)
            Me.columnDKOR = New Global.System.Data.DataColumn("DKOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDKOR)
            Me.columnDEL_FLAG = New Global.System.Data.DataColumn("DEL_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEL_FLAG)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnTYPE_99010 = New Global.System.Data.DataColumn("TYPE_99010", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE_99010)
            Me.columnKODS_IN_BANK = New Global.System.Data.DataColumn("KODS_IN_BANK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS_IN_BANK)
            Me.columnNPP = New Global.System.Data.DataColumn("NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP)
            Me.columnPARTNER_ID = New Global.System.Data.DataColumn("PARTNER_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARTNER_ID)
            Me.columnIN_PART_BANK_ID = New Global.System.Data.DataColumn("IN_PART_BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIN_PART_BANK_ID)
            Me.columnD_LOAD = New Global.System.Data.DataColumn("D_LOAD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_LOAD)
            Me.columnD_AUTHORISE = New Global.System.Data.DataColumn("D_AUTHORISE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_AUTHORISE)
            Me.columnD_VAL = New Global.System.Data.DataColumn("D_VAL", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_VAL)
            Me.columnKOD_VAL = New Global.System.Data.DataColumn("KOD_VAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOD_VAL)
            Me.columnSUM_VAL = New Global.System.Data.DataColumn("SUM_VAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_VAL)
            Me.columnVID_USLUG = New Global.System.Data.DataColumn("VID_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVID_USLUG)
            Me.columnVID_DIRECTION = New Global.System.Data.DataColumn("VID_DIRECTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVID_DIRECTION)
            Me.columnPRIM_USLUG = New Global.System.Data.DataColumn("PRIM_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_USLUG)
            Me.columnPRIM_BANK = New Global.System.Data.DataColumn("PRIM_BANK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_BANK)
            Me.columnU_ISB_ID = New Global.System.Data.DataColumn("U_ISB_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnU_ISB_ID)
            Me.columnD_REFER_FIRST = New Global.System.Data.DataColumn("D_REFER_FIRST", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_REFER_FIRST)
            Me.columnDIRECTION_FIRST = New Global.System.Data.DataColumn("DIRECTION_FIRST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIRECTION_FIRST)
            Me.columnBIK_UPOLNOMB = New Global.System.Data.DataColumn("BIK_UPOLNOMB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBIK_UPOLNOMB)
            Me.columnD_SPR_PRED = New Global.System.Data.DataColumn("D_SPR_PRED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_SPR_PRED)
            Me.columnMIGRATE_SURROGAT = New Global.System.Data.DataColumn("MIGRATE_SURROGAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIGRATE_SURROGAT)
            Me.columnMIGRATE_SURROGAT_N = New Global.System.Data.DataColumn("MIGRATE_SURROGAT_N", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIGRATE_SURROGAT_N)
            Me.columnUNI_ID = New Global.System.Data.DataColumn("UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNI_ID)
            Me.columnBUILD_NAME_USLUG = New Global.System.Data.DataColumn("BUILD_NAME_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUILD_NAME_USLUG)
            Me.columnBUILD_PLACE_USLUG = New Global.System.Data.DataColumn("BUILD_PLACE_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUILD_PLACE_USLUG)
            Me.columnKOD_IO_USLUG = New Global.System.Data.DataColumn("KOD_IO_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOD_IO_USLUG)
            Me.columnD_UNLOAD_SELNEZO = New Global.System.Data.DataColumn("D_UNLOAD_SELNEZO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_UNLOAD_SELNEZO)
            Me.columnDOG_ID = New Global.System.Data.DataColumn("DOG_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOG_ID)
            Me.columnDOG_NPP = New Global.System.Data.DataColumn("DOG_NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOG_NPP)
            Me.columnKONTR_SROK = New Global.System.Data.DataColumn("KONTR_SROK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKONTR_SROK)
            Me.columnPR_CLOSE = New Global.System.Data.DataColumn("PR_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_CLOSE)
            Me.columnPRIM_IN_PART_BANK_USLUG = New Global.System.Data.DataColumn("PRIM_IN_PART_BANK_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_IN_PART_BANK_USLUG)
            Me.columnF402_KODOP = New Global.System.Data.DataColumn("F402_KODOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF402_KODOP)
            Me.columnPRIM_KODS = New Global.System.Data.DataColumn("PRIM_KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_KODS)
            Me.columnPRIM_GOAL = New Global.System.Data.DataColumn("PRIM_GOAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_GOAL)
            Me.columnNPP_VBK = New Global.System.Data.DataColumn("NPP_VBK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP_VBK)
            Me.columnD_OZHID = New Global.System.Data.DataColumn("D_OZHID", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_OZHID)
            Me.columnKOR = New Global.System.Data.DataColumn("KOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOR)
            Me.columnPRIZ_138 = New Global.System.Data.DataColumn("PRIZ_138", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_138)
            Me.columnVALS = New Global.System.Data.DataColumn("VALS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALS)
            Me.columnSUMS = New Global.System.Data.DataColumn("SUMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMS)
            Me.columnD_IZM_FOR_KOR = New Global.System.Data.DataColumn("D_IZM_FOR_KOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_IZM_FOR_KOR)
            Me.columnD_SPR_DR_BANK = New Global.System.Data.DataColumn("D_SPR_DR_BANK", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_SPR_DR_BANK)
            Me.columnD_KONTR = New Global.System.Data.DataColumn("D_KONTR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_KONTR)
            Me.columnPRIZ_FIX = New Global.System.Data.DataColumn("PRIZ_FIX", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_FIX)
            Me.columnFIO_OPER = New Global.System.Data.DataColumn("FIO_OPER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIO_OPER)
            Me.columnD_ACCEPT = New Global.System.Data.DataColumn("D_ACCEPT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_ACCEPT)
            Me.columnPRIZ_BCARD = New Global.System.Data.DataColumn("PRIZ_BCARD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_BCARD)
            Me.columnPRIM_KODS_DOLG = New Global.System.Data.DataColumn("PRIM_KODS_DOLG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_KODS_DOLG)
            Me.columnPRIM_INN_DOLG = New Global.System.Data.DataColumn("PRIM_INN_DOLG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_INN_DOLG)
            Me.columnPRIM_NAME_DOLG = New Global.System.Data.DataColumn("PRIM_NAME_DOLG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_NAME_DOLG)
            Me.columnN_KOR = New Global.System.Data.DataColumn("N_KOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KOR)
            Me.columnD_AVANS = New Global.System.Data.DataColumn("D_AVANS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_AVANS)
            Me.columnKODOP_FIRST = New Global.System.Data.DataColumn("KODOP_FIRST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODOP_FIRST)
            Me.columnPR_NO_DOCUMENTS = New Global.System.Data.DataColumn("PR_NO_DOCUMENTS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_NO_DOCUMENTS)
            Me.columnPR_PRED_DOC = New Global.System.Data.DataColumn("PR_PRED_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_PRED_DOC)
            Me.columnVALP_BAK = New Global.System.Data.DataColumn("VALP_BAK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALP_BAK)
            Me.columnSUMP_BAK = New Global.System.Data.DataColumn("SUMP_BAK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMP_BAK)
            Me.columnPRIZ_REASON_KOR = New Global.System.Data.DataColumn("PRIZ_REASON_KOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_REASON_KOR)
            Me.columnPLAT_GUID = New Global.System.Data.DataColumn("PLAT_GUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLAT_GUID)
            Me.columnD_VAL_PROD = New Global.System.Data.DataColumn("D_VAL_PROD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_VAL_PROD)
            Me.columnSUM_VAL_PROD = New Global.System.Data.DataColumn("SUM_VAL_PROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_VAL_PROD)
            Me.columnCOUNT_DAYS_VAL_PROD = New Global.System.Data.DataColumn("COUNT_DAYS_VAL_PROD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOUNT_DAYS_VAL_PROD)
            Me.columnPERCENT_VAL_PROD = New Global.System.Data.DataColumn("PERCENT_VAL_PROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERCENT_VAL_PROD)
            Me.columnNOT_VAL_PROD = New Global.System.Data.DataColumn("NOT_VAL_PROD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOT_VAL_PROD)
            Me.columnN_SCHET = New Global.System.Data.DataColumn("N_SCHET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_SCHET)
            Me.columnKODV = New Global.System.Data.DataColumn("KODV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODV)
            Me.columnN_PS = New Global.System.Data.DataColumn("N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS)
            Me.columnD_PS = New Global.System.Data.DataColumn("D_PS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PS)
            Me.columnN_KONTR_DOG = New Global.System.Data.DataColumn("N_KONTR_DOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KONTR_DOG)
            Me.columnD_KONTR_DOG = New Global.System.Data.DataColumn("D_KONTR_DOG", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_KONTR_DOG)
            Me.columnN_DOPSOGL = New Global.System.Data.DataColumn("N_DOPSOGL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_DOPSOGL)
            Me.columnD_DOPSOGL = New Global.System.Data.DataColumn("D_DOPSOGL", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_DOPSOGL)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnBANK_ID, Me.columnRESIDENT_ID, Me.columnOPL_ID}, true))
            Me.columnBANK_ID.AllowDBNull = false
            Me.columnRESIDENT_ID.AllowDBNull = false
            Me.columnOPL_ID.AllowDBNull = false
            Me.columnDIRECTION.AllowDBNull = false
            Me.columnDIRECTION.MaxLength = 1
            Me.columnKODOP.AllowDBNull = false
            Me.columnKODOP.MaxLength = 5
            Me.columnVALP.AllowDBNull = false
            Me.columnVALP.MaxLength = 3
            Me.columnSUMP.AllowDBNull = false
            Me.columnVALK.AllowDBNull = false
            Me.columnVALK.MaxLength = 3
            Me.columnSUMK.AllowDBNull = false
            Me.columnKODS.AllowDBNull = false
            Me.columnKODS.MaxLength = 3
            Me.columnN_PS_OLD.MaxLength = 25
            Me.columnN_PLAT.MaxLength = 100
            Me.columnN_REFER.MaxLength = 100
            Me.columnN_KONTR.MaxLength = 500
            Me.columnPRIZ_OUT.MaxLength = 1
            Me.columnPRIM.MaxLength = 500
            Me.columnDKOR.AllowDBNull = false
            Me.columnDEL_FLAG.MaxLength = 1
            Me.columnTYPE.MaxLength = 1
            Me.columnTYPE_99010.MaxLength = 1
            Me.columnKODS_IN_BANK.MaxLength = 3
            Me.columnNPP.AllowDBNull = false
            Me.columnKOD_VAL.MaxLength = 3
            Me.columnVID_USLUG.MaxLength = 7
            Me.columnVID_DIRECTION.MaxLength = 1
            Me.columnPRIM_USLUG.MaxLength = 500
            Me.columnPRIM_BANK.MaxLength = 500
            Me.columnU_ISB_ID.AllowDBNull = false
            Me.columnU_ISB_ID.MaxLength = 40
            Me.columnDIRECTION_FIRST.MaxLength = 1
            Me.columnBIK_UPOLNOMB.MaxLength = 9
            Me.columnMIGRATE_SURROGAT.MaxLength = 25
            Me.columnMIGRATE_SURROGAT_N.MaxLength = 25
            Me.columnBUILD_NAME_USLUG.MaxLength = 300
            Me.columnBUILD_PLACE_USLUG.MaxLength = 300
            Me.columnKOD_IO_USLUG.MaxLength = 3
            Me.columnKONTR_SROK.MaxLength = 4
            Me.columnPR_CLOSE.MaxLength = 1
            Me.columnPRIM_IN_PART_BANK_USLUG.MaxLength = 150
            Me.columnF402_KODOP.MaxLength = 3
            Me.columnPRIM_KODS.MaxLength = 3
            Me.columnPRIM_GOAL.MaxLength = 300
            Me.columnKOR.MaxLength = 1
            Me.columnPRIZ_138.AllowDBNull = false
            Me.columnPRIZ_138.MaxLength = 1
            Me.columnVALS.MaxLength = 3
            Me.columnPRIZ_FIX.MaxLength = 1
            Me.columnFIO_OPER.MaxLength = 100
            Me.columnPRIZ_BCARD.MaxLength = 1
            Me.columnPRIM_KODS_DOLG.MaxLength = 3
            Me.columnPRIM_INN_DOLG.MaxLength = 12
            Me.columnPRIM_NAME_DOLG.MaxLength = 150
            Me.columnKODOP_FIRST.MaxLength = 5
            Me.columnPR_NO_DOCUMENTS.MaxLength = 1
            Me.columnPR_PRED_DOC.MaxLength = 1
            Me.columnVALP_BAK.MaxLength = 3
            Me.columnPLAT_GUID.MaxLength = 40
            Me.columnN_SCHET.MaxLength = 50
            Me.columnKODV.MaxLength = 3
            Me.columnN_PS.MaxLength = 22
            Me.columnN_KONTR_DOG.MaxLength = 100
            Me.columnN_DOPSOGL.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewDOGOVOR_SELECT_LIST_OPLATARow() As DOGOVOR_SELECT_LIST_OPLATARow
            Return CType(Me.NewRow,DOGOVOR_SELECT_LIST_OPLATARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DOGOVOR_SELECT_LIST_OPLATARow(builder)
        End Function
        
    End Class
    
End Class
