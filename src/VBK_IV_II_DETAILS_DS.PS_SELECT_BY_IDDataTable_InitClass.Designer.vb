Option Strict Off
Option Explicit On

Partial Public Class VBK_IV_II_DETAILS_DS
    Inherits Global.System.Data.DataSet

    Partial Public Class PS_SELECT_BY_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of PS_SELECT_BY_IDRow)

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Private Sub InitClass()
            Me.columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANK_ID)
            Me.columnRESIDENT_ID = New Global.System.Data.DataColumn("RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESIDENT_ID)
            Me.columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_ID)
            Me.columnPARTNER_ID = New Global.System.Data.DataColumn("PARTNER_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARTNER_ID)
            Me.columnN_PS = New Global.System.Data.DataColumn("N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS)
            Me.columnIS_CONTRACT = New Global.System.Data.DataColumn("IS_CONTRACT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIS_CONTRACT)
            Me.columnD_PS = New Global.System.Data.DataColumn("D_PS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PS)
            Me.columnDKOR = New Global.System.Data.DataColumn("DKOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDKOR)
            Me.columnN_PS_OLD = New Global.System.Data.DataColumn("N_PS_OLD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS_OLD)
            Me.columnN_PS_DR = New Global.System.Data.DataColumn("N_PS_DR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS_DR)
            Me.columnN_PS_MOD = New Global.System.Data.DataColumn("N_PS_MOD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS_MOD)
            Me.columnD_PS_MOD = New Global.System.Data.DataColumn("D_PS_MOD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PS_MOD)
            Me.columnD_CLOSE = New Global.System.Data.DataColumn("D_CLOSE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_CLOSE)
            Me.columnO_CLOSE = New Global.System.Data.DataColumn("O_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnO_CLOSE)
            Me.columnF2_R61_G1___F2_R8_1_G1 = New Global.System.Data.DataColumn("F2_R61_G1___F2_R8_1_G1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R61_G1___F2_R8_1_G1)
            Me.columnF2_R61_G2___F2_R8_1_G2 = New Global.System.Data.DataColumn("F2_R61_G2___F2_R8_1_G2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R61_G2___F2_R8_1_G2)
            Me.columnF2_R61_G3___F2_R8_1_G3 = New Global.System.Data.DataColumn("F2_R61_G3___F2_R8_1_G3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R61_G3___F2_R8_1_G3)
            Me.columnF2_R61_G4___F2_R8_1_G4 = New Global.System.Data.DataColumn("F2_R61_G4___F2_R8_1_G4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R61_G4___F2_R8_1_G4)
            Me.columnF2_R62_G1___F2_R8_3_G1 = New Global.System.Data.DataColumn("F2_R62_G1___F2_R8_3_G1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R62_G1___F2_R8_3_G1)
            Me.columnF2_R62_G2___F2_R8_3_G2 = New Global.System.Data.DataColumn("F2_R62_G2___F2_R8_3_G2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R62_G2___F2_R8_3_G2)
            Me.columnF2_R63_USL = New Global.System.Data.DataColumn("F2_R63_USL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R63_USL)
            Me.columnF2_R64_USL = New Global.System.Data.DataColumn("F2_R64_USL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R64_USL)
            Me.columnF2_R65_MFK = New Global.System.Data.DataColumn("F2_R65_MFK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R65_MFK)
            Me.columnF2_R65_EBRR = New Global.System.Data.DataColumn("F2_R65_EBRR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R65_EBRR)
            Me.columnF2_R65_MB = New Global.System.Data.DataColumn("F2_R65_MB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R65_MB)
            Me.columnF2_R65_DMFO = New Global.System.Data.DataColumn("F2_R65_DMFO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R65_DMFO)
            Me.columnF2_R65_KRED = New Global.System.Data.DataColumn("F2_R65_KRED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R65_KRED)
            Me.columnF2_R66_INVEST___F2_R9_3_INVEST = New Global.System.Data.DataColumn("F2_R66_INVEST___F2_R9_3_INVEST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R66_INVEST___F2_R9_3_INVEST)
            Me.columnF2_R67_SUM___F2_R9_4_SUM = New Global.System.Data.DataColumn("F2_R67_SUM___F2_R9_4_SUM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R67_SUM___F2_R9_4_SUM)
            Me.columnUPOLNOMR_ID1 = New Global.System.Data.DataColumn("UPOLNOMR_ID1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMR_ID1)
            Me.columnD_UPOLNOMR1 = New Global.System.Data.DataColumn("D_UPOLNOMR1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_UPOLNOMR1)
            Me.columnUPOLNOMR_ID2 = New Global.System.Data.DataColumn("UPOLNOMR_ID2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMR_ID2)
            Me.columnD_UPOLNOMR2 = New Global.System.Data.DataColumn("D_UPOLNOMR2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_UPOLNOMR2)
            Me.columnUPOLNOMB_ID = New Global.System.Data.DataColumn("UPOLNOMB_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMB_ID)
            Me.columnD_UPOLNOMB = New Global.System.Data.DataColumn("D_UPOLNOMB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_UPOLNOMB)
            Me.columnDEL_FLAG = New Global.System.Data.DataColumn("DEL_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEL_FLAG)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM)
            Me.columnF1_R61_USL = New Global.System.Data.DataColumn("F1_R61_USL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF1_R61_USL)
            Me.columnF1_R62_SROK = New Global.System.Data.DataColumn("F1_R62_SROK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF1_R62_SROK)
            Me.columnF1_R63_D_LIST2 = New Global.System.Data.DataColumn("F1_R63_D_LIST2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF1_R63_D_LIST2)
            Me.columnD_LOAD = New Global.System.Data.DataColumn("D_LOAD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_LOAD)
            Me.columnD_AUTHORISE = New Global.System.Data.DataColumn("D_AUTHORISE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_AUTHORISE)
            Me.columnNAMER = New Global.System.Data.DataColumn("NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMER)
            Me.columnINN = New Global.System.Data.DataColumn("INN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINN)
            Me.columnKPP = New Global.System.Data.DataColumn("KPP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKPP)
            Me.columnOGRN = New Global.System.Data.DataColumn("OGRN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOGRN)
            Me.columnDGR = New Global.System.Data.DataColumn("DGR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDGR)
            Me.columnSUB = New Global.System.Data.DataColumn("SUB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnSUB.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "SUBColumn")
            Me.columnSUB.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnSUB")
            Me.columnSUB.ExtendedProperties.Add("Generator_UserColumnName", "SUB")
            MyBase.Columns.Add(Me.columnSUB)
            Me.columnREGION = New Global.System.Data.DataColumn("REGION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnREGION.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "REGIONColumn")
            Me.columnREGION.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnREGION")
            Me.columnREGION.ExtendedProperties.Add("Generator_UserColumnName", "REGION")
            MyBase.Columns.Add(Me.columnREGION)
            Me.columnCITY = New Global.System.Data.DataColumn("CITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCITY)
            Me.columnPUNKT = New Global.System.Data.DataColumn("PUNKT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNKT)
            Me.columnSTREET = New Global.System.Data.DataColumn("STREET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTREET)
            Me.columnHOUSE = New Global.System.Data.DataColumn("HOUSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOUSE)
            Me.columnKORPUS = New Global.System.Data.DataColumn("KORPUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKORPUS)
            Me.columnOFFICE = New Global.System.Data.DataColumn("OFFICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOFFICE)
            Me.columnVID_USLUG = New Global.System.Data.DataColumn("VID_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVID_USLUG)
            Me.columnMIGRATE_SURROGAT_P = New Global.System.Data.DataColumn("MIGRATE_SURROGAT_P", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIGRATE_SURROGAT_P)
            Me.columnMIGRATE_SURROGAT_K = New Global.System.Data.DataColumn("MIGRATE_SURROGAT_K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIGRATE_SURROGAT_K)
            Me.columnUNI_ID = New Global.System.Data.DataColumn("UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNI_ID)
            Me.columnEVENTKOR = New Global.System.Data.DataColumn("EVENTKOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVENTKOR)
            Me.columnD_CLOSE_DR = New Global.System.Data.DataColumn("D_CLOSE_DR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_CLOSE_DR)
            Me.columnSALDO_SUMK_DR = New Global.System.Data.DataColumn("SALDO_SUMK_DR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_SUMK_DR)
            Me.columnSALDO_VALK_DR = New Global.System.Data.DataColumn("SALDO_VALK_DR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_VALK_DR)
            Me.columnD_PRED = New Global.System.Data.DataColumn("D_PRED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED)
            Me.columnD_UNLOAD_SELNEZO = New Global.System.Data.DataColumn("D_UNLOAD_SELNEZO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_UNLOAD_SELNEZO)
            Me.columnDOG_ID = New Global.System.Data.DataColumn("DOG_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOG_ID)
            Me.columnDOG_NPP = New Global.System.Data.DataColumn("DOG_NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOG_NPP)
            Me.columnF2_R62_G3_DATE___F2_R8_3_G3_DATE = New Global.System.Data.DataColumn("F2_R62_G3_DATE___F2_R8_3_G3_DATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R62_G3_DATE___F2_R8_3_G3_DATE)
            Me.columnPR_CLOSE = New Global.System.Data.DataColumn("PR_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_CLOSE)
            Me.columnD_REC_SEND_FTS = New Global.System.Data.DataColumn("D_REC_SEND_FTS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_REC_SEND_FTS)
            Me.columnPRIM_REC_SEND_FTS = New Global.System.Data.DataColumn("PRIM_REC_SEND_FTS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_REC_SEND_FTS)
            Me.columnTYPE_DOC_PRED = New Global.System.Data.DataColumn("TYPE_DOC_PRED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE_DOC_PRED)
            Me.columnDATE_DOC_PRED = New Global.System.Data.DataColumn("DATE_DOC_PRED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_DOC_PRED)
            Me.columnTYPE_PS_NAPRAV = New Global.System.Data.DataColumn("TYPE_PS_NAPRAV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE_PS_NAPRAV)
            Me.columnDATE_PS_NAPRAV = New Global.System.Data.DataColumn("DATE_PS_NAPRAV", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_PS_NAPRAV)
            Me.columnF2_R8_2 = New Global.System.Data.DataColumn("F2_R8_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R8_2)
            Me.columnF2_R9_1_1 = New Global.System.Data.DataColumn("F2_R9_1_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R9_1_1)
            Me.columnF2_R9_1_2 = New Global.System.Data.DataColumn("F2_R9_1_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF2_R9_1_2)
            Me.columnD_OFORM_PEREVOD = New Global.System.Data.DataColumn("D_OFORM_PEREVOD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_OFORM_PEREVOD)
            Me.columnF1_VBK_R7_2_1_PRIZ = New Global.System.Data.DataColumn("F1_VBK_R7_2_1_PRIZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF1_VBK_R7_2_1_PRIZ)
            Me.columnF1_VBK_R7_2_2_DAYS = New Global.System.Data.DataColumn("F1_VBK_R7_2_2_DAYS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF1_VBK_R7_2_2_DAYS)
            Me.columnNAMEB_OFORM = New Global.System.Data.DataColumn("NAMEB_OFORM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEB_OFORM)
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
            Me.columnD_BEGIN_FIRST = New Global.System.Data.DataColumn("D_BEGIN_FIRST", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_BEGIN_FIRST)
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
            Me.columnCHECK_321P = New Global.System.Data.DataColumn("CHECK_321P", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECK_321P)
            Me.columnBANK_ID1 = New Global.System.Data.DataColumn("BANK_ID1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANK_ID1)
            Me.columnRESIDENT_ID1 = New Global.System.Data.DataColumn("RESIDENT_ID1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESIDENT_ID1)
            Me.columnPARTNER_ID1 = New Global.System.Data.DataColumn("PARTNER_ID1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARTNER_ID1)
            Me.columnNAMEP = New Global.System.Data.DataColumn("NAMEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEP)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS)
            Me.columnINN1 = New Global.System.Data.DataColumn("INN1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINN1)
            Me.columnADRES = New Global.System.Data.DataColumn("ADRES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRES)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnREGION1 = New Global.System.Data.DataColumn("REGION1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGION1)
            Me.columnPUNKT1 = New Global.System.Data.DataColumn("PUNKT1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNKT1)
            Me.columnSTREET1 = New Global.System.Data.DataColumn("STREET1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTREET1)
            Me.columnHOUSE1 = New Global.System.Data.DataColumn("HOUSE1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOUSE1)
            Me.columnKORPUS1 = New Global.System.Data.DataColumn("KORPUS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKORPUS1)
            Me.columnOFFICE1 = New Global.System.Data.DataColumn("OFFICE1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOFFICE1)
            Me.columnOGRNIP = New Global.System.Data.DataColumn("OGRNIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOGRNIP)
            Me.columnKIO = New Global.System.Data.DataColumn("KIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKIO)
            Me.columnOKATO = New Global.System.Data.DataColumn("OKATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOKATO)
            Me.columnDGR1 = New Global.System.Data.DataColumn("DGR1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDGR1)
            Me.columnOKPO = New Global.System.Data.DataColumn("OKPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOKPO)
            Me.columnOKATO_LOC = New Global.System.Data.DataColumn("OKATO_LOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOKATO_LOC)
            Me.columnCHECK321P = New Global.System.Data.DataColumn("CHECK321P", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECK321P)
            Me.columnKODCN0 = New Global.System.Data.DataColumn("KODCN0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODCN0)
            Me.columnADRESS_R0 = New Global.System.Data.DataColumn("ADRESS_R0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_R0)
            Me.columnADRESS_G0 = New Global.System.Data.DataColumn("ADRESS_G0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_G0)
            Me.columnADRESS_U0 = New Global.System.Data.DataColumn("ADRESS_U0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_U0)
            Me.columnADRESS_D0 = New Global.System.Data.DataColumn("ADRESS_D0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_D0)
            Me.columnADRESS_K0 = New Global.System.Data.DataColumn("ADRESS_K0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_K0)
            Me.columnADRESS_O0 = New Global.System.Data.DataColumn("ADRESS_O0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_O0)
            Me.columnKD0 = New Global.System.Data.DataColumn("KD0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKD0)
            Me.columnSD0 = New Global.System.Data.DataColumn("SD0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSD0)
            Me.columnVD01 = New Global.System.Data.DataColumn("VD01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD01)
            Me.columnVD02 = New Global.System.Data.DataColumn("VD02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD02)
            Me.columnVD03 = New Global.System.Data.DataColumn("VD03", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD03)
            Me.columnVD04 = New Global.System.Data.DataColumn("VD04", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD04)
            Me.columnVD05 = New Global.System.Data.DataColumn("VD05", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD05)
            Me.columnVD06 = New Global.System.Data.DataColumn("VD06", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD06)
            Me.columnVD07 = New Global.System.Data.DataColumn("VD07", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD07)
            Me.columnMC_01 = New Global.System.Data.DataColumn("MC_01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMC_01)
            Me.columnMC_02 = New Global.System.Data.DataColumn("MC_02", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMC_02)
            Me.columnMC_03 = New Global.System.Data.DataColumn("MC_03", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMC_03)
            Me.columnGR0 = New Global.System.Data.DataColumn("GR0", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGR0)
            Me.columnBP_0 = New Global.System.Data.DataColumn("BP_0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBP_0)
            Me.columnDEL_FLAG1 = New Global.System.Data.DataColumn("DEL_FLAG1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEL_FLAG1)
            Me.columnPR_CLOSE1 = New Global.System.Data.DataColumn("PR_CLOSE1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_CLOSE1)
            Me.columnPRIZ_AFFILIATED = New Global.System.Data.DataColumn("PRIZ_AFFILIATED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_AFFILIATED)
            Me.columnNAMES = New Global.System.Data.DataColumn("NAMES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMES)
            Me.columnTELEX = New Global.System.Data.DataColumn("TELEX", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTELEX)
            Me.columnVALK_00130 = New Global.System.Data.DataColumn("VALK_00130", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK_00130)
            Me.columnSUMK_00130 = New Global.System.Data.DataColumn("SUMK_00130", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK_00130)
            Me.columnN_PS_MOD_LAST = New Global.System.Data.DataColumn("N_PS_MOD_LAST", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS_MOD_LAST)
            Me.columnD_PS_MOD_LAST = New Global.System.Data.DataColumn("D_PS_MOD_LAST", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PS_MOD_LAST)
            Me.columnD_SIGN_PEREOF_LAST = New Global.System.Data.DataColumn("D_SIGN_PEREOF_LAST", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_SIGN_PEREOF_LAST)
            Me.columnD_PRED_PEREOF_LAST = New Global.System.Data.DataColumn("D_PRED_PEREOF_LAST", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED_PEREOF_LAST)
            Me.columnN_DOC_PEREOF_LAST = New Global.System.Data.DataColumn("N_DOC_PEREOF_LAST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_DOC_PEREOF_LAST)
            Me.columnN_RAZR = New Global.System.Data.DataColumn("N_RAZR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_RAZR)
            Me.columnD_RAZR = New Global.System.Data.DataColumn("D_RAZR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_RAZR)
            Me.columnVALK_RAZR = New Global.System.Data.DataColumn("VALK_RAZR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK_RAZR)
            Me.columnSUMK_RAZR = New Global.System.Data.DataColumn("SUMK_RAZR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK_RAZR)
            Me.columnD_END_RAZR = New Global.System.Data.DataColumn("D_END_RAZR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_END_RAZR)
            Me.columnPRIZ_138 = New Global.System.Data.DataColumn("PRIZ_138", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_138)
            Me.columnPRIZ_NOT_USE = New Global.System.Data.DataColumn("PRIZ_NOT_USE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_NOT_USE)
            Me.columnD_PRED_PROJECT_DOG = New Global.System.Data.DataColumn("D_PRED_PROJECT_DOG", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED_PROJECT_DOG)
            Me.columnD_PRED_SIGNED_DOG = New Global.System.Data.DataColumn("D_PRED_SIGNED_DOG", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED_SIGNED_DOG)
            Me.columnPS_INN = New Global.System.Data.DataColumn("PS_INN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_INN)
            Me.columnPR_SALDO = New Global.System.Data.DataColumn("PR_SALDO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_SALDO)
            Me.columnU_ISB_ID = New Global.System.Data.DataColumn("U_ISB_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnU_ISB_ID)
            Me.columnP_PRIZ_CREDITOR = New Global.System.Data.DataColumn("P_PRIZ_CREDITOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_PRIZ_CREDITOR)
            Me.columnP_NAMER = New Global.System.Data.DataColumn("P_NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_NAMER)
            Me.columnP_SUB = New Global.System.Data.DataColumn("P_SUB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_SUB)
            Me.columnP_REGION = New Global.System.Data.DataColumn("P_REGION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_REGION)
            Me.columnP_CITY = New Global.System.Data.DataColumn("P_CITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_CITY)
            Me.columnP_PUNKT = New Global.System.Data.DataColumn("P_PUNKT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_PUNKT)
            Me.columnP_STREET = New Global.System.Data.DataColumn("P_STREET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_STREET)
            Me.columnP_HOUSE = New Global.System.Data.DataColumn("P_HOUSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_HOUSE)
            Me.columnP_KORPUS = New Global.System.Data.DataColumn("P_KORPUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_KORPUS)
            Me.columnP_OFFICE = New Global.System.Data.DataColumn("P_OFFICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_OFFICE)
            Me.columnP_OGRN = New Global.System.Data.DataColumn("P_OGRN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_OGRN)
            Me.columnP_DGR = New Global.System.Data.DataColumn("P_DGR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_DGR)
            Me.columnP_INN = New Global.System.Data.DataColumn("P_INN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_INN)
            Me.columnP_KPP = New Global.System.Data.DataColumn("P_KPP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_KPP)
            Me.columnP_DOCUMENT_NUMBER = New Global.System.Data.DataColumn("P_DOCUMENT_NUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_DOCUMENT_NUMBER)
            Me.columnP_DOCUMENT_DATE = New Global.System.Data.DataColumn("P_DOCUMENT_DATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_DOCUMENT_DATE)
            Me.columnP_PRIZ_CREDITOR_PRINT = New Global.System.Data.DataColumn("P_PRIZ_CREDITOR_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_PRIZ_CREDITOR_PRINT)
            Me.columnP_NAMER_PRINT = New Global.System.Data.DataColumn("P_NAMER_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_NAMER_PRINT)
            Me.columnP_SUB_PRINT = New Global.System.Data.DataColumn("P_SUB_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_SUB_PRINT)
            Me.columnP_REGION_PRINT = New Global.System.Data.DataColumn("P_REGION_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_REGION_PRINT)
            Me.columnP_CITY_PRINT = New Global.System.Data.DataColumn("P_CITY_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_CITY_PRINT)
            Me.columnP_PUNKT_PRINT = New Global.System.Data.DataColumn("P_PUNKT_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_PUNKT_PRINT)
            Me.columnP_STREET_PRINT = New Global.System.Data.DataColumn("P_STREET_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_STREET_PRINT)
            Me.columnP_HOUSE_PRINT = New Global.System.Data.DataColumn("P_HOUSE_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_HOUSE_PRINT)
            Me.columnP_KORPUS_PRINT = New Global.System.Data.DataColumn("P_KORPUS_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_KORPUS_PRINT)
            Me.columnP_OFFICE_PRINT = New Global.System.Data.DataColumn("P_OFFICE_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_OFFICE_PRINT)
            Me.columnP_OGRN_PRINT = New Global.System.Data.DataColumn("P_OGRN_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_OGRN_PRINT)
            Me.columnP_DGR_PRINT = New Global.System.Data.DataColumn("P_DGR_PRINT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_DGR_PRINT)
            Me.columnP_INN_PRINT = New Global.System.Data.DataColumn("P_INN_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_INN_PRINT)
            Me.columnP_KPP_PRINT = New Global.System.Data.DataColumn("P_KPP_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_KPP_PRINT)
            Me.columnP_DOCUMENT_NUMBER_PRINT = New Global.System.Data.DataColumn("P_DOCUMENT_NUMBER_PRINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_DOCUMENT_NUMBER_PRINT)
            Me.columnP_DOCUMENT_DATE_PRINT = New Global.System.Data.DataColumn("P_DOCUMENT_DATE_PRINT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP_DOCUMENT_DATE_PRINT)
            Me.columnF1_7_2_KOD_DAYS = New Global.System.Data.DataColumn("F1_7_2_KOD_DAYS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF1_7_2_KOD_DAYS)
            Me.columnBANK_ID.AllowDBNull = False
            Me.columnRESIDENT_ID.AllowDBNull = False
            Me.columnPS_ID.AllowDBNull = False
            Me.columnPARTNER_ID.AllowDBNull = False
            Me.columnN_PS.AllowDBNull = False
            Me.columnN_PS.MaxLength = 22
            Me.columnIS_CONTRACT.ReadOnly = True
            Me.columnDKOR.AllowDBNull = False
            Me.columnN_PS_OLD.MaxLength = 100
            Me.columnN_PS_DR.MaxLength = 22
            Me.columnO_CLOSE.MaxLength = 50
            Me.columnF2_R61_G1___F2_R8_1_G1.MaxLength = 250
            Me.columnF2_R61_G2___F2_R8_1_G2.MaxLength = 6
            Me.columnF2_R61_G3___F2_R8_1_G3.MaxLength = 3000
            Me.columnF2_R61_G4___F2_R8_1_G4.MaxLength = 250
            Me.columnF2_R62_G1___F2_R8_3_G1.MaxLength = 3
            Me.columnF2_R63_USL.MaxLength = 3000
            Me.columnF2_R64_USL.MaxLength = 3000
            Me.columnF2_R65_MFK.MaxLength = 1
            Me.columnF2_R65_EBRR.MaxLength = 1
            Me.columnF2_R65_MB.MaxLength = 1
            Me.columnF2_R65_DMFO.MaxLength = 1
            Me.columnF2_R65_KRED.MaxLength = 1
            Me.columnF2_R66_INVEST___F2_R9_3_INVEST.MaxLength = 1
            Me.columnDEL_FLAG.MaxLength = 1
            Me.columnPRIM.MaxLength = 500
            Me.columnF1_R61_USL.MaxLength = 3000
            Me.columnF1_R62_SROK.MaxLength = 4
            Me.columnNAMER.MaxLength = 300
            Me.columnINN.MaxLength = 12
            Me.columnKPP.MaxLength = 9
            Me.columnOGRN.MaxLength = 15
            Me.columnSUB.MaxLength = 250
            Me.columnREGION.MaxLength = 250
            Me.columnCITY.MaxLength = 250
            Me.columnPUNKT.MaxLength = 250
            Me.columnSTREET.MaxLength = 250
            Me.columnHOUSE.MaxLength = 100
            Me.columnKORPUS.MaxLength = 100
            Me.columnOFFICE.MaxLength = 100
            Me.columnVID_USLUG.MaxLength = 7
            Me.columnMIGRATE_SURROGAT_P.MaxLength = 25
            Me.columnMIGRATE_SURROGAT_K.MaxLength = 25
            Me.columnEVENTKOR.MaxLength = 50
            Me.columnSALDO_VALK_DR.MaxLength = 3
            Me.columnDOG_ID.AllowDBNull = False
            Me.columnDOG_NPP.AllowDBNull = False
            Me.columnPR_CLOSE.MaxLength = 1
            Me.columnPRIM_REC_SEND_FTS.MaxLength = 50
            Me.columnTYPE_DOC_PRED.MaxLength = 1
            Me.columnTYPE_PS_NAPRAV.MaxLength = 1
            Me.columnF2_R8_2.MaxLength = 3000
            Me.columnF2_R9_1_1.MaxLength = 1
            Me.columnF2_R9_1_2.MaxLength = 1
            Me.columnF1_VBK_R7_2_1_PRIZ.MaxLength = 1
            Me.columnNAMEB_OFORM.MaxLength = 300
            Me.columnN_KONTR.AllowDBNull = False
            Me.columnN_KONTR.MaxLength = 100
            Me.columnD_KONTR.AllowDBNull = False
            Me.columnN_DOPSOGL.MaxLength = 100
            Me.columnKVALK.AllowDBNull = False
            Me.columnKVALK.MaxLength = 3
            Me.columnSUMK.AllowDBNull = False
            Me.columnF1_R3_G8.MaxLength = 1
            Me.columnF1_R3_G9.MaxLength = 1
            Me.columnF1_R3_G10.MaxLength = 1
            Me.columnF2_R3_G9.MaxLength = 1
            Me.columnF2_R3_G10___F2_R3_1_G9.MaxLength = 1
            Me.columnCHECK_321P.MaxLength = 1
            Me.columnBANK_ID1.AllowDBNull = False
            Me.columnRESIDENT_ID1.AllowDBNull = False
            Me.columnPARTNER_ID1.AllowDBNull = False
            Me.columnNAMEP.AllowDBNull = False
            Me.columnNAMEP.MaxLength = 300
            Me.columnKODS.AllowDBNull = False
            Me.columnKODS.MaxLength = 3
            Me.columnINN1.MaxLength = 12
            Me.columnADRES.MaxLength = 300
            Me.columnTYPE.MaxLength = 1
            Me.columnREGION1.MaxLength = 40
            Me.columnPUNKT1.MaxLength = 40
            Me.columnSTREET1.MaxLength = 40
            Me.columnHOUSE1.MaxLength = 7
            Me.columnKORPUS1.MaxLength = 7
            Me.columnOFFICE1.MaxLength = 7
            Me.columnOGRNIP.MaxLength = 20
            Me.columnKIO.MaxLength = 5
            Me.columnOKATO.MaxLength = 2
            Me.columnOKPO.MaxLength = 10
            Me.columnOKATO_LOC.MaxLength = 2
            Me.columnCHECK321P.MaxLength = 1
            Me.columnKODCN0.MaxLength = 3
            Me.columnADRESS_R0.MaxLength = 40
            Me.columnADRESS_G0.MaxLength = 40
            Me.columnADRESS_U0.MaxLength = 40
            Me.columnADRESS_D0.MaxLength = 7
            Me.columnADRESS_K0.MaxLength = 7
            Me.columnADRESS_O0.MaxLength = 7
            Me.columnKD0.MaxLength = 2
            Me.columnSD0.MaxLength = 20
            Me.columnVD01.MaxLength = 13
            Me.columnVD02.MaxLength = 254
            Me.columnVD04.MaxLength = 2
            Me.columnVD05.MaxLength = 30
            Me.columnMC_01.MaxLength = 15
            Me.columnBP_0.MaxLength = 254
            Me.columnDEL_FLAG1.MaxLength = 1
            Me.columnPR_CLOSE1.MaxLength = 1
            Me.columnPRIZ_AFFILIATED.MaxLength = 1
            Me.columnNAMES.AllowDBNull = False
            Me.columnNAMES.MaxLength = 250
            Me.columnTELEX.AllowDBNull = False
            Me.columnTELEX.MaxLength = 40
            Me.columnVALK_00130.MaxLength = 3
            Me.columnN_DOC_PEREOF_LAST.MaxLength = 100
            Me.columnN_RAZR.MaxLength = 100
            Me.columnVALK_RAZR.MaxLength = 3
            Me.columnPRIZ_138.AllowDBNull = False
            Me.columnPRIZ_138.MaxLength = 1
            Me.columnPRIZ_NOT_USE.MaxLength = 1
            Me.columnPS_INN.MaxLength = 12
            Me.columnPR_SALDO.MaxLength = 1
            Me.columnU_ISB_ID.AllowDBNull = False
            Me.columnU_ISB_ID.MaxLength = 40
            Me.columnP_PRIZ_CREDITOR.MaxLength = 1
            Me.columnP_NAMER.MaxLength = 300
            Me.columnP_SUB.MaxLength = 250
            Me.columnP_REGION.MaxLength = 250
            Me.columnP_CITY.MaxLength = 250
            Me.columnP_PUNKT.MaxLength = 250
            Me.columnP_STREET.MaxLength = 250
            Me.columnP_HOUSE.MaxLength = 100
            Me.columnP_KORPUS.MaxLength = 100
            Me.columnP_OFFICE.MaxLength = 100
            Me.columnP_OGRN.MaxLength = 15
            Me.columnP_INN.MaxLength = 12
            Me.columnP_KPP.MaxLength = 9
            Me.columnP_DOCUMENT_NUMBER.MaxLength = 100
            Me.columnP_PRIZ_CREDITOR_PRINT.ReadOnly = True
            Me.columnP_PRIZ_CREDITOR_PRINT.MaxLength = 1
            Me.columnP_NAMER_PRINT.MaxLength = 300
            Me.columnP_SUB_PRINT.ReadOnly = True
            Me.columnP_SUB_PRINT.MaxLength = 250
            Me.columnP_REGION_PRINT.ReadOnly = True
            Me.columnP_REGION_PRINT.MaxLength = 250
            Me.columnP_CITY_PRINT.ReadOnly = True
            Me.columnP_CITY_PRINT.MaxLength = 250
            Me.columnP_PUNKT_PRINT.ReadOnly = True
            Me.columnP_PUNKT_PRINT.MaxLength = 250
            Me.columnP_STREET_PRINT.ReadOnly = True
            Me.columnP_STREET_PRINT.MaxLength = 250
            Me.columnP_HOUSE_PRINT.ReadOnly = True
            Me.columnP_HOUSE_PRINT.MaxLength = 100
            Me.columnP_KORPUS_PRINT.ReadOnly = True
            Me.columnP_KORPUS_PRINT.MaxLength = 100
            Me.columnP_OFFICE_PRINT.ReadOnly = True
            Me.columnP_OFFICE_PRINT.MaxLength = 100
            Me.columnP_OGRN_PRINT.ReadOnly = True
            Me.columnP_OGRN_PRINT.MaxLength = 15
            Me.columnP_DGR_PRINT.ReadOnly = True
            Me.columnP_INN_PRINT.MaxLength = 12
            Me.columnP_KPP_PRINT.MaxLength = 9
            Me.columnP_DOCUMENT_NUMBER_PRINT.MaxLength = 100
        End Sub

    End Class

End Class
