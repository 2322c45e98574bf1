Partial Public Class DOGOVOR_KR_REPORT_DS
    Inherits Global.System.Data.DataSet

    Partial Public Class DOGOVOR_SELECT_LIST_PSDataTable
        Inherits Global.System.Data.TypedTableBase(Of DOGOVOR_SELECT_LIST_PSRow)

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Private Sub InitClass()
            columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnBANK_ID)
            columnRESIDENT_ID = New Global.System.Data.DataColumn("RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnRESIDENT_ID)
            columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnPS_ID)
            columnN_PS = New Global.System.Data.DataColumn("N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnN_PS)
            columnDKOR = New Global.System.Data.DataColumn("DKOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnDKOR)
            columnN_PS_OLD = New Global.System.Data.DataColumn("N_PS_OLD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnN_PS_OLD)
            columnN_PS_DR = New Global.System.Data.DataColumn("N_PS_DR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnN_PS_DR)
            columnD_CLOSE = New Global.System.Data.DataColumn("D_CLOSE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_CLOSE)
            columnO_CLOSE = New Global.System.Data.DataColumn("O_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnO_CLOSE)
            columnF2_R61_G1___F2_R8_1_G1 = New Global.System.Data.DataColumn("F2_R61_G1___F2_R8_1_G1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R61_G1___F2_R8_1_G1)
            columnF2_R61_G2___F2_R8_1_G2 = New Global.System.Data.DataColumn("F2_R61_G2___F2_R8_1_G2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R61_G2___F2_R8_1_G2)
            columnF2_R61_G3___F2_R8_1_G3 = New Global.System.Data.DataColumn("F2_R61_G3___F2_R8_1_G3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R61_G3___F2_R8_1_G3)
            columnF2_R61_G4___F2_R8_1_G4 = New Global.System.Data.DataColumn("F2_R61_G4___F2_R8_1_G4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R61_G4___F2_R8_1_G4)
            columnF2_R62_G1___F2_R8_3_G1 = New Global.System.Data.DataColumn("F2_R62_G1___F2_R8_3_G1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R62_G1___F2_R8_3_G1)
            columnF2_R62_G2___F2_R8_3_G2 = New Global.System.Data.DataColumn("F2_R62_G2___F2_R8_3_G2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R62_G2___F2_R8_3_G2)
            columnF2_R63_USL = New Global.System.Data.DataColumn("F2_R63_USL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R63_USL)
            columnF2_R64_USL = New Global.System.Data.DataColumn("F2_R64_USL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R64_USL)
            columnF2_R65_MFK = New Global.System.Data.DataColumn("F2_R65_MFK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R65_MFK)
            columnF2_R65_EBRR = New Global.System.Data.DataColumn("F2_R65_EBRR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R65_EBRR)
            columnF2_R65_MB = New Global.System.Data.DataColumn("F2_R65_MB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R65_MB)
            columnF2_R65_DMFO = New Global.System.Data.DataColumn("F2_R65_DMFO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R65_DMFO)
            columnF2_R65_KRED = New Global.System.Data.DataColumn("F2_R65_KRED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R65_KRED)
            columnF2_R66_INVEST___F2_R9_3_INVEST = New Global.System.Data.DataColumn("F2_R66_INVEST___F2_R9_3_INVEST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R66_INVEST___F2_R9_3_INVEST)
            columnF2_R67_SUM___F2_R9_4_SUM = New Global.System.Data.DataColumn("F2_R67_SUM___F2_R9_4_SUM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R67_SUM___F2_R9_4_SUM)
            columnUPOLNOMR_ID1 = New Global.System.Data.DataColumn("UPOLNOMR_ID1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnUPOLNOMR_ID1)
            columnD_UPOLNOMR1 = New Global.System.Data.DataColumn("D_UPOLNOMR1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_UPOLNOMR1)
            columnUPOLNOMR_ID2 = New Global.System.Data.DataColumn("UPOLNOMR_ID2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnUPOLNOMR_ID2)
            columnD_UPOLNOMR2 = New Global.System.Data.DataColumn("D_UPOLNOMR2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_UPOLNOMR2)
            columnUPOLNOMB_ID = New Global.System.Data.DataColumn("UPOLNOMB_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnUPOLNOMB_ID)
            columnD_UPOLNOMB = New Global.System.Data.DataColumn("D_UPOLNOMB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_UPOLNOMB)
            columnDEL_FLAG = New Global.System.Data.DataColumn("DEL_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnDEL_FLAG)
            columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnPRIM)
            columnD_PS = New Global.System.Data.DataColumn("D_PS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_PS)
            columnF1_R61_USL = New Global.System.Data.DataColumn("F1_R61_USL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF1_R61_USL)
            columnF1_R62_SROK = New Global.System.Data.DataColumn("F1_R62_SROK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF1_R62_SROK)
            columnF1_R63_D_LIST2 = New Global.System.Data.DataColumn("F1_R63_D_LIST2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF1_R63_D_LIST2)
            columnD_LOAD = New Global.System.Data.DataColumn("D_LOAD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_LOAD)
            columnD_AUTHORISE = New Global.System.Data.DataColumn("D_AUTHORISE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_AUTHORISE)
            columnNAMER = New Global.System.Data.DataColumn("NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnNAMER)
            columnINN = New Global.System.Data.DataColumn("INN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnINN)
            columnKPP = New Global.System.Data.DataColumn("KPP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnKPP)
            columnOGRN = New Global.System.Data.DataColumn("OGRN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnOGRN)
            columnDGR = New Global.System.Data.DataColumn("DGR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnDGR)
            columnSUB = New Global.System.Data.DataColumn("SUB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            columnSUB.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "SUBColumn")
            columnSUB.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnSUB")
            columnSUB.ExtendedProperties.Add("Generator_UserColumnName", "SUB")
            MyBase.Columns.Add(columnSUB)
            columnREGION = New Global.System.Data.DataColumn("REGION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            columnREGION.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "REGIONColumn")
            columnREGION.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnREGION")
            columnREGION.ExtendedProperties.Add("Generator_UserColumnName", "REGION")
            MyBase.Columns.Add(columnREGION)
            columnCITY = New Global.System.Data.DataColumn("CITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnCITY)
            columnPUNKT = New Global.System.Data.DataColumn("PUNKT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnPUNKT)
            columnSTREET = New Global.System.Data.DataColumn("STREET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnSTREET)
            columnHOUSE = New Global.System.Data.DataColumn("HOUSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnHOUSE)
            columnKORPUS = New Global.System.Data.DataColumn("KORPUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnKORPUS)
            columnOFFICE = New Global.System.Data.DataColumn("OFFICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnOFFICE)
            columnVID_USLUG = New Global.System.Data.DataColumn("VID_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnVID_USLUG)
            columnMIGRATE_SURROGAT_P = New Global.System.Data.DataColumn("MIGRATE_SURROGAT_P", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnMIGRATE_SURROGAT_P)
            columnMIGRATE_SURROGAT_K = New Global.System.Data.DataColumn("MIGRATE_SURROGAT_K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnMIGRATE_SURROGAT_K)
            columnUNI_ID = New Global.System.Data.DataColumn("UNI_ID", GetType(Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnUNI_ID)
            columnEVENTKOR = New Global.System.Data.DataColumn("EVENTKOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnEVENTKOR)
            columnD_CLOSE_DR = New Global.System.Data.DataColumn("D_CLOSE_DR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_CLOSE_DR)
            columnSALDO_SUMK_DR = New Global.System.Data.DataColumn("SALDO_SUMK_DR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnSALDO_SUMK_DR)
            columnSALDO_VALK_DR = New Global.System.Data.DataColumn("SALDO_VALK_DR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnSALDO_VALK_DR)
            columnD_PRED = New Global.System.Data.DataColumn("D_PRED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_PRED)
            columnD_UNLOAD_SELNEZO = New Global.System.Data.DataColumn("D_UNLOAD_SELNEZO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_UNLOAD_SELNEZO)
            columnDOG_ID = New Global.System.Data.DataColumn("DOG_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnDOG_ID)
            columnDOG_NPP = New Global.System.Data.DataColumn("DOG_NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnDOG_NPP)
            columnF2_R62_G3_DATE___F2_R8_3_G3_DATE = New Global.System.Data.DataColumn("F2_R62_G3_DATE___F2_R8_3_G3_DATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R62_G3_DATE___F2_R8_3_G3_DATE)
            columnPR_CLOSE = New Global.System.Data.DataColumn("PR_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnPR_CLOSE)
            columnD_REC_SEND_FTS = New Global.System.Data.DataColumn("D_REC_SEND_FTS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_REC_SEND_FTS)
            columnPRIM_REC_SEND_FTS = New Global.System.Data.DataColumn("PRIM_REC_SEND_FTS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnPRIM_REC_SEND_FTS)
            columnTYPE_DOC_PRED = New Global.System.Data.DataColumn("TYPE_DOC_PRED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnTYPE_DOC_PRED)
            columnDATE_DOC_PRED = New Global.System.Data.DataColumn("DATE_DOC_PRED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnDATE_DOC_PRED)
            columnTYPE_PS_NAPRAV = New Global.System.Data.DataColumn("TYPE_PS_NAPRAV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnTYPE_PS_NAPRAV)
            columnDATE_PS_NAPRAV = New Global.System.Data.DataColumn("DATE_PS_NAPRAV", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnDATE_PS_NAPRAV)
            columnF2_R8_2 = New Global.System.Data.DataColumn("F2_R8_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R8_2)
            columnF2_R9_1_1 = New Global.System.Data.DataColumn("F2_R9_1_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R9_1_1)
            columnF2_R9_1_2 = New Global.System.Data.DataColumn("F2_R9_1_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF2_R9_1_2)
            columnD_OFORM_PEREVOD = New Global.System.Data.DataColumn("D_OFORM_PEREVOD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_OFORM_PEREVOD)
            columnF1_VBK_R7_2_1_PRIZ = New Global.System.Data.DataColumn("F1_VBK_R7_2_1_PRIZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF1_VBK_R7_2_1_PRIZ)
            columnF1_VBK_R7_2_2_DAYS = New Global.System.Data.DataColumn("F1_VBK_R7_2_2_DAYS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF1_VBK_R7_2_2_DAYS)
            columnNAMEB_OFORM = New Global.System.Data.DataColumn("NAMEB_OFORM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnNAMEB_OFORM)
            columnPRIZ_138 = New Global.System.Data.DataColumn("PRIZ_138", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnPRIZ_138)
            columnN_RAZR = New Global.System.Data.DataColumn("N_RAZR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnN_RAZR)
            columnD_RAZR = New Global.System.Data.DataColumn("D_RAZR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_RAZR)
            columnVALK_RAZR = New Global.System.Data.DataColumn("VALK_RAZR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnVALK_RAZR)
            columnSUMK_RAZR = New Global.System.Data.DataColumn("SUMK_RAZR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnSUMK_RAZR)
            columnD_END_RAZR = New Global.System.Data.DataColumn("D_END_RAZR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_END_RAZR)
            columnSRC_LOAD = New Global.System.Data.DataColumn("SRC_LOAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnSRC_LOAD)
            columnPRIZ_NOT_USE = New Global.System.Data.DataColumn("PRIZ_NOT_USE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnPRIZ_NOT_USE)
            columnD_PRED_PROJECT_DOG = New Global.System.Data.DataColumn("D_PRED_PROJECT_DOG", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_PRED_PROJECT_DOG)
            columnD_PRED_SIGNED_DOG = New Global.System.Data.DataColumn("D_PRED_SIGNED_DOG", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_PRED_SIGNED_DOG)
            columnTYPE_LOAD = New Global.System.Data.DataColumn("TYPE_LOAD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnTYPE_LOAD)
            columnU_ISB_ID = New Global.System.Data.DataColumn("U_ISB_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnU_ISB_ID)
            columnPR_SALDO = New Global.System.Data.DataColumn("PR_SALDO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnPR_SALDO)
            columnP_NAMER = New Global.System.Data.DataColumn("P_NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_NAMER)
            columnP_SUB = New Global.System.Data.DataColumn("P_SUB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_SUB)
            columnP_REGION = New Global.System.Data.DataColumn("P_REGION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_REGION)
            columnP_CITY = New Global.System.Data.DataColumn("P_CITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_CITY)
            columnP_PUNKT = New Global.System.Data.DataColumn("P_PUNKT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_PUNKT)
            columnP_STREET = New Global.System.Data.DataColumn("P_STREET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_STREET)
            columnP_HOUSE = New Global.System.Data.DataColumn("P_HOUSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_HOUSE)
            columnP_KORPUS = New Global.System.Data.DataColumn("P_KORPUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_KORPUS)
            columnP_OFFICE = New Global.System.Data.DataColumn("P_OFFICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_OFFICE)
            columnP_OGRN = New Global.System.Data.DataColumn("P_OGRN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_OGRN)
            columnP_DGR = New Global.System.Data.DataColumn("P_DGR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_DGR)
            columnP_INN = New Global.System.Data.DataColumn("P_INN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_INN)
            columnP_KPP = New Global.System.Data.DataColumn("P_KPP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_KPP)
            columnP_DOCUMENT_NUMBER = New Global.System.Data.DataColumn("P_DOCUMENT_NUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_DOCUMENT_NUMBER)
            columnP_DOCUMENT_DATE = New Global.System.Data.DataColumn("P_DOCUMENT_DATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_DOCUMENT_DATE)
            columnF1_7_2_KOD_DAYS = New Global.System.Data.DataColumn("F1_7_2_KOD_DAYS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnF1_7_2_KOD_DAYS)
            columnMIGRATE_NOMER_IZM = New Global.System.Data.DataColumn("MIGRATE_NOMER_IZM", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnMIGRATE_NOMER_IZM)
            columnP_PRIZ_CREDITOR = New Global.System.Data.DataColumn("P_PRIZ_CREDITOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnP_PRIZ_CREDITOR)
            columnN_KONTR_DOG = New Global.System.Data.DataColumn("N_KONTR_DOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnN_KONTR_DOG)
            columnD_KONTR_DOG = New Global.System.Data.DataColumn("D_KONTR_DOG", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_KONTR_DOG)
            columnKVALK_DOG = New Global.System.Data.DataColumn("KVALK_DOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnKVALK_DOG)
            columnSUMK_DOG = New Global.System.Data.DataColumn("SUMK_DOG", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnSUMK_DOG)
            columnD_END_DOG = New Global.System.Data.DataColumn("D_END_DOG", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_END_DOG)
            columnR3_G7_DOG = New Global.System.Data.DataColumn("R3_G7_DOG", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnR3_G7_DOG)
            columnVID_USLUG_DOG = New Global.System.Data.DataColumn("VID_USLUG_DOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnVID_USLUG_DOG)
            columnNAMEP = New Global.System.Data.DataColumn("NAMEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnNAMEP)
            columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnKODS)
            columnN_PS_MOD = New Global.System.Data.DataColumn("N_PS_MOD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnN_PS_MOD)
            columnD_PS_MOD = New Global.System.Data.DataColumn("D_PS_MOD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnD_PS_MOD)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {columnBANK_ID, columnRESIDENT_ID, columnPS_ID}, True))
            columnBANK_ID.AllowDBNull = False
            columnRESIDENT_ID.AllowDBNull = False
            columnPS_ID.AllowDBNull = False
            columnN_PS.AllowDBNull = False
            columnN_PS.MaxLength = 22
            columnDKOR.AllowDBNull = False
            columnN_PS_OLD.MaxLength = 100
            columnN_PS_DR.MaxLength = 22
            columnO_CLOSE.MaxLength = 50
            columnF2_R61_G1___F2_R8_1_G1.MaxLength = 250
            columnF2_R61_G2___F2_R8_1_G2.MaxLength = 6
            columnF2_R61_G3___F2_R8_1_G3.MaxLength = 3000
            columnF2_R61_G4___F2_R8_1_G4.MaxLength = 250
            columnF2_R62_G1___F2_R8_3_G1.MaxLength = 3
            columnF2_R63_USL.MaxLength = 3000
            columnF2_R64_USL.MaxLength = 3000
            columnF2_R65_MFK.MaxLength = 1
            columnF2_R65_EBRR.MaxLength = 1
            columnF2_R65_MB.MaxLength = 1
            columnF2_R65_DMFO.MaxLength = 1
            columnF2_R65_KRED.MaxLength = 1
            columnF2_R66_INVEST___F2_R9_3_INVEST.MaxLength = 1
            columnDEL_FLAG.MaxLength = 1
            columnPRIM.MaxLength = 500
            columnF1_R61_USL.MaxLength = 3000
            columnF1_R62_SROK.MaxLength = 4
            columnNAMER.MaxLength = 300
            columnINN.MaxLength = 12
            columnKPP.MaxLength = 9
            columnOGRN.MaxLength = 15
            columnSUB.MaxLength = 250
            columnREGION.MaxLength = 250
            columnCITY.MaxLength = 250
            columnPUNKT.MaxLength = 250
            columnSTREET.MaxLength = 250
            columnHOUSE.MaxLength = 100
            columnKORPUS.MaxLength = 100
            columnOFFICE.MaxLength = 100
            columnVID_USLUG.MaxLength = 7
            columnMIGRATE_SURROGAT_P.MaxLength = 25
            columnMIGRATE_SURROGAT_K.MaxLength = 25
            columnEVENTKOR.MaxLength = 50
            columnSALDO_VALK_DR.MaxLength = 3
            columnDOG_ID.AllowDBNull = False
            columnDOG_NPP.AllowDBNull = False
            columnPR_CLOSE.MaxLength = 1
            columnPRIM_REC_SEND_FTS.MaxLength = 50
            columnTYPE_DOC_PRED.MaxLength = 1
            columnTYPE_PS_NAPRAV.MaxLength = 1
            columnF2_R8_2.MaxLength = 3000
            columnF2_R9_1_1.MaxLength = 1
            columnF2_R9_1_2.MaxLength = 1
            columnF1_VBK_R7_2_1_PRIZ.MaxLength = 1
            columnNAMEB_OFORM.MaxLength = 300
            columnPRIZ_138.AllowDBNull = False
            columnPRIZ_138.MaxLength = 1
            columnN_RAZR.MaxLength = 100
            columnVALK_RAZR.MaxLength = 3
            columnSRC_LOAD.MaxLength = 30
            columnPRIZ_NOT_USE.MaxLength = 1
            columnU_ISB_ID.AllowDBNull = False
            columnU_ISB_ID.MaxLength = 40
            columnPR_SALDO.MaxLength = 1
            columnP_NAMER.MaxLength = 300
            columnP_SUB.MaxLength = 250
            columnP_REGION.MaxLength = 250
            columnP_CITY.MaxLength = 250
            columnP_PUNKT.MaxLength = 250
            columnP_STREET.MaxLength = 250
            columnP_HOUSE.MaxLength = 100
            columnP_KORPUS.MaxLength = 100
            columnP_OFFICE.MaxLength = 100
            columnP_OGRN.MaxLength = 15
            columnP_INN.MaxLength = 12
            columnP_KPP.MaxLength = 9
            columnP_DOCUMENT_NUMBER.MaxLength = 100
            columnP_PRIZ_CREDITOR.MaxLength = 1
            columnN_KONTR_DOG.AllowDBNull = False
            columnN_KONTR_DOG.MaxLength = 100
            columnD_KONTR_DOG.AllowDBNull = False
            columnKVALK_DOG.AllowDBNull = False
            columnKVALK_DOG.MaxLength = 3
            columnSUMK_DOG.AllowDBNull = False
            columnVID_USLUG_DOG.MaxLength = 7
            columnNAMEP.AllowDBNull = False
            columnNAMEP.MaxLength = 300
            columnKODS.AllowDBNull = False
            columnKODS.MaxLength = 3
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Function NewDOGOVOR_SELECT_LIST_PSRow() As DOGOVOR_SELECT_LIST_PSRow
            Return CType(Me.NewRow, DOGOVOR_SELECT_LIST_PSRow)
        End Function

    End Class

End Class
