Partial Public Class DOGOVOR_NOUK_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_CONFIRM_SELECT_PDDataTable
        Inherits Global.System.Data.TypedTableBase(Of SPR_CONFIRM_SELECT_PDRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSELECT_FLAG = MyBase.Columns("SELECT_FLAG")
            Me.columnRESIDENT_ID = MyBase.Columns("RESIDENT_ID")
            Me.columnPD_ID = MyBase.Columns("PD_ID")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnDOG_ID = MyBase.Columns("DOG_ID")
            Me.columnDOG_NPP = MyBase.Columns("DOG_NPP")
            Me.columnSPR_ID = MyBase.Columns("SPR_ID")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnD_PRED = MyBase.Columns("D_PRED")
            Me.columnD_PRED_BANK = MyBase.Columns("D_PRED_BANK")
            Me.columnD_ACCEPT = MyBase.Columns("D_ACCEPT")
            Me.columnD_DOC = MyBase.Columns("D_DOC")
            Me.columnKODD = MyBase.Columns("KODD")
            Me.columnDIRECTION = MyBase.Columns("DIRECTION")
            Me.columnN_GTD = MyBase.Columns("N_GTD")
            Me.columnVALP = MyBase.Columns("VALP")
            Me.columnSUMP = MyBase.Columns("SUMP")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnSUMK_RASP = MyBase.Columns("SUMK_RASP")
            Me.columnSUMK_OSTATOK = MyBase.Columns("SUMK_OSTATOK")
            Me.columnVID_KONTR = MyBase.Columns("VID_KONTR")
            Me.columnN_KONTR = MyBase.Columns("N_KONTR")
            Me.columnD_KONTR = MyBase.Columns("D_KONTR")
            Me.columnN_DOPSOGL = MyBase.Columns("N_DOPSOGL")
            Me.columnD_DOPSOGL = MyBase.Columns("D_DOPSOGL")
            Me.columnD_END = MyBase.Columns("D_END")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnD_PS = MyBase.Columns("D_PS")
            Me.columnD_CLOSE = MyBase.Columns("D_CLOSE")
            Me.columnO_CLOSE = MyBase.Columns("O_CLOSE")
            Me.columnKKURS = MyBase.Columns("KKURS")
            Me.columnKOR = MyBase.Columns("KOR")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnKONTR_SROK = MyBase.Columns("KONTR_SROK")
            Me.columnPR_NOT_CALC = MyBase.Columns("PR_NOT_CALC")
            Me.columnTYPE_DR_PS = MyBase.Columns("TYPE_DR_PS")
            Me.columnPR_CLOSE = MyBase.Columns("PR_CLOSE")
            Me.columnFIO_BANK = MyBase.Columns("FIO_BANK")
            Me.columnDOL_BANK = MyBase.Columns("DOL_BANK")
            Me.columnFIO_RES_1 = MyBase.Columns("FIO_RES_1")
            Me.columnDOL_RES_1 = MyBase.Columns("DOL_RES_1")
            Me.columnFIO_RES_2 = MyBase.Columns("FIO_RES_2")
            Me.columnDOL_RES_2 = MyBase.Columns("DOL_RES_2")
            Me.columnD_LOAD = MyBase.Columns("D_LOAD")
            Me.columnD_AUTHORISE = MyBase.Columns("D_AUTHORISE")
            Me.columnSPR_ID_SELNEZO = MyBase.Columns("SPR_ID_SELNEZO")
            Me.columnNPP_SELNEZO = MyBase.Columns("NPP_SELNEZO")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnPRIZ_POST = MyBase.Columns("PRIZ_POST")
            Me.columnD_OZHID = MyBase.Columns("D_OZHID")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnD_IZM_FOR_KOR = MyBase.Columns("D_IZM_FOR_KOR")
            Me.columnNPP_VBK = MyBase.Columns("NPP_VBK")
            Me.columnSUMP_OZHID = MyBase.Columns("SUMP_OZHID")
            Me.columnSUMK_OZHID = MyBase.Columns("SUMK_OZHID")
            Me.columnPR_N_RAZDEL_VBK = MyBase.Columns("PR_N_RAZDEL_VBK")
            Me.columnLAST_D_LOAD_GTD = MyBase.Columns("LAST_D_LOAD_GTD")
            Me.columnPRIM_VBK_GR12 = MyBase.Columns("PRIM_VBK_GR12")
            Me.columnPR_NOT_SALDO = MyBase.Columns("PR_NOT_SALDO")
            Me.columnKOR_GTD = MyBase.Columns("KOR_GTD")
            Me.columnPR_911 = MyBase.Columns("PR_911")
            Me.columnPR_134 = MyBase.Columns("PR_134")
            Me.columnGTD_ID = MyBase.Columns("GTD_ID")
            Me.columnD_PRED_TAX = MyBase.Columns("D_PRED_TAX")
            Me.columnD_TAX = MyBase.Columns("D_TAX")
            Me.columnD_VVOZ_TOV = MyBase.Columns("D_VVOZ_TOV")
            Me.columnD_PRED_STAT = MyBase.Columns("D_PRED_STAT")
            Me.columnPR_PDT = MyBase.Columns("PR_PDT")
            Me.columnPR_PERERAB = MyBase.Columns("PR_PERERAB")
            Me.columnN_KOR = MyBase.Columns("N_KOR")
            Me.columnN_KOR_GTD = MyBase.Columns("N_KOR_GTD")
            Me.columnSPR_GUID = MyBase.Columns("SPR_GUID")
            Me.columnU_ISB_ID = MyBase.Columns("U_ISB_ID")
            Me.columnD_SPR_PREV = MyBase.Columns("D_SPR_PREV")
            Me.columnPRIM_VBK = MyBase.Columns("PRIM_VBK")
            Me.columnVEKSEL = MyBase.Columns("VEKSEL")
            Me.columnPR_PROC_PLAT = MyBase.Columns("PR_PROC_PLAT")
            Me.columnPR_NEVOZVR = MyBase.Columns("PR_NEVOZVR")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSELECT_FLAG = New Global.System.Data.DataColumn("SELECT_FLAG", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSELECT_FLAG)
            Me.columnRESIDENT_ID = New Global.System.Data.DataColumn("RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESIDENT_ID)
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
            Me.columnD_ACCEPT = New Global.System.Data.DataColumn("D_ACCEPT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_ACCEPT)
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
            Me.columnSUMK_RASP = New Global.System.Data.DataColumn("SUMK_RASP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK_RASP)
            Me.columnSUMK_OSTATOK = New Global.System.Data.DataColumn("SUMK_OSTATOK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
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
            Me.columnPRIZ_138 = New Global.System.Data.DataColumn("PRIZ_138", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_138)
            Me.columnPRIZ_POST = New Global.System.Data.DataColumn("PRIZ_POST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_POST)
            Me.columnD_OZHID = New Global.System.Data.DataColumn("D_OZHID", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_OZHID)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS)
            Me.columnD_IZM_FOR_KOR = New Global.System.Data.DataColumn("D_IZM_FOR_KOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_IZM_FOR_KOR)
            Me.columnNPP_VBK = New Global.System.Data.DataColumn("NPP_VBK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP_VBK)
            Me.columnSUMP_OZHID = New Global.System.Data.DataColumn("SUMP_OZHID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMP_OZHID)
            Me.columnSUMK_OZHID = New Global.System.Data.DataColumn("SUMK_OZHID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK_OZHID)
            Me.columnPR_N_RAZDEL_VBK = New Global.System.Data.DataColumn("PR_N_RAZDEL_VBK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_N_RAZDEL_VBK)
            Me.columnLAST_D_LOAD_GTD = New Global.System.Data.DataColumn("LAST_D_LOAD_GTD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLAST_D_LOAD_GTD)
            Me.columnPRIM_VBK_GR12 = New Global.System.Data.DataColumn("PRIM_VBK_GR12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_VBK_GR12)
            Me.columnPR_NOT_SALDO = New Global.System.Data.DataColumn("PR_NOT_SALDO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_NOT_SALDO)
            Me.columnKOR_GTD = New Global.System.Data.DataColumn("KOR_GTD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOR_GTD)
            Me.columnPR_911 = New Global.System.Data.DataColumn("PR_911", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_911)
            Me.columnPR_134 = New Global.System.Data.DataColumn("PR_134", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_134)
            Me.columnGTD_ID = New Global.System.Data.DataColumn("GTD_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGTD_ID)
            Me.columnD_PRED_TAX = New Global.System.Data.DataColumn("D_PRED_TAX", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED_TAX)
            Me.columnD_TAX = New Global.System.Data.DataColumn("D_TAX", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_TAX)
            Me.columnD_VVOZ_TOV = New Global.System.Data.DataColumn("D_VVOZ_TOV", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_VVOZ_TOV)
            Me.columnD_PRED_STAT = New Global.System.Data.DataColumn("D_PRED_STAT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED_STAT)
            Me.columnPR_PDT = New Global.System.Data.DataColumn("PR_PDT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_PDT)
            Me.columnPR_PERERAB = New Global.System.Data.DataColumn("PR_PERERAB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_PERERAB)
            Me.columnN_KOR = New Global.System.Data.DataColumn("N_KOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KOR)
            Me.columnN_KOR_GTD = New Global.System.Data.DataColumn("N_KOR_GTD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KOR_GTD)
            Me.columnSPR_GUID = New Global.System.Data.DataColumn("SPR_GUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPR_GUID)
            Me.columnU_ISB_ID = New Global.System.Data.DataColumn("U_ISB_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnU_ISB_ID)
            Me.columnD_SPR_PREV = New Global.System.Data.DataColumn("D_SPR_PREV", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_SPR_PREV)
            Me.columnPRIM_VBK = New Global.System.Data.DataColumn("PRIM_VBK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_VBK)
            Me.columnVEKSEL = New Global.System.Data.DataColumn("VEKSEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVEKSEL)
            Me.columnPR_PROC_PLAT = New Global.System.Data.DataColumn("PR_PROC_PLAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_PROC_PLAT)
            Me.columnPR_NEVOZVR = New Global.System.Data.DataColumn("PR_NEVOZVR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_NEVOZVR)
            Me.columnSELECT_FLAG.ReadOnly = true
            Me.columnRESIDENT_ID.ReadOnly = true
            Me.columnPD_ID.ReadOnly = true
            Me.columnPS_ID.ReadOnly = true
            Me.columnDOG_ID.ReadOnly = true
            Me.columnDOG_NPP.ReadOnly = true
            Me.columnSPR_ID.ReadOnly = true
            Me.columnNPP.ReadOnly = true
            Me.columnD_PRED.ReadOnly = true
            Me.columnD_PRED_BANK.ReadOnly = true
            Me.columnD_ACCEPT.ReadOnly = true
            Me.columnD_DOC.ReadOnly = true
            Me.columnKODD.ReadOnly = true
            Me.columnKODD.MaxLength = 4
            Me.columnDIRECTION.ReadOnly = true
            Me.columnDIRECTION.MaxLength = 1
            Me.columnN_GTD.ReadOnly = true
            Me.columnN_GTD.MaxLength = 100
            Me.columnVALP.ReadOnly = true
            Me.columnVALP.MaxLength = 3
            Me.columnSUMP.ReadOnly = true
            Me.columnVALK.ReadOnly = true
            Me.columnVALK.MaxLength = 3
            Me.columnSUMK.ReadOnly = true
            Me.columnSUMK_RASP.ReadOnly = true
            Me.columnSUMK_OSTATOK.ReadOnly = true
            Me.columnVID_KONTR.ReadOnly = true
            Me.columnVID_KONTR.MaxLength = 3
            Me.columnN_KONTR.ReadOnly = true
            Me.columnN_KONTR.MaxLength = 100
            Me.columnD_KONTR.ReadOnly = true
            Me.columnN_DOPSOGL.ReadOnly = true
            Me.columnN_DOPSOGL.MaxLength = 100
            Me.columnD_DOPSOGL.ReadOnly = true
            Me.columnD_END.ReadOnly = true
            Me.columnN_PS.ReadOnly = true
            Me.columnN_PS.MaxLength = 22
            Me.columnD_PS.ReadOnly = true
            Me.columnD_CLOSE.ReadOnly = true
            Me.columnO_CLOSE.ReadOnly = true
            Me.columnO_CLOSE.MaxLength = 50
            Me.columnKKURS.ReadOnly = true
            Me.columnKOR.ReadOnly = true
            Me.columnKOR.MaxLength = 1
            Me.columnTYPE.ReadOnly = true
            Me.columnTYPE.MaxLength = 1
            Me.columnPRIM.ReadOnly = true
            Me.columnPRIM.MaxLength = 500
            Me.columnKONTR_SROK.ReadOnly = true
            Me.columnKONTR_SROK.MaxLength = 4
            Me.columnPR_NOT_CALC.ReadOnly = true
            Me.columnPR_NOT_CALC.MaxLength = 1
            Me.columnTYPE_DR_PS.ReadOnly = true
            Me.columnTYPE_DR_PS.MaxLength = 1
            Me.columnPR_CLOSE.ReadOnly = true
            Me.columnPR_CLOSE.MaxLength = 1
            Me.columnFIO_BANK.ReadOnly = true
            Me.columnFIO_BANK.MaxLength = 100
            Me.columnDOL_BANK.ReadOnly = true
            Me.columnDOL_BANK.MaxLength = 100
            Me.columnFIO_RES_1.ReadOnly = true
            Me.columnFIO_RES_1.MaxLength = 100
            Me.columnDOL_RES_1.ReadOnly = true
            Me.columnDOL_RES_1.MaxLength = 100
            Me.columnFIO_RES_2.ReadOnly = true
            Me.columnFIO_RES_2.MaxLength = 100
            Me.columnDOL_RES_2.ReadOnly = true
            Me.columnDOL_RES_2.MaxLength = 100
            Me.columnD_LOAD.ReadOnly = true
            Me.columnD_AUTHORISE.ReadOnly = true
            Me.columnSPR_ID_SELNEZO.ReadOnly = true
            Me.columnNPP_SELNEZO.ReadOnly = true
            Me.columnUNI_ID.ReadOnly = true
            Me.columnPRIZ_138.ReadOnly = true
            Me.columnPRIZ_138.MaxLength = 1
            Me.columnPRIZ_POST.ReadOnly = true
            Me.columnPRIZ_POST.MaxLength = 1
            Me.columnD_OZHID.ReadOnly = true
            Me.columnKODS.ReadOnly = true
            Me.columnKODS.MaxLength = 3
            Me.columnD_IZM_FOR_KOR.ReadOnly = true
            Me.columnNPP_VBK.ReadOnly = true
            Me.columnSUMP_OZHID.ReadOnly = true
            Me.columnSUMK_OZHID.ReadOnly = true
            Me.columnPR_N_RAZDEL_VBK.ReadOnly = true
            Me.columnPR_N_RAZDEL_VBK.MaxLength = 6
            Me.columnLAST_D_LOAD_GTD.ReadOnly = true
            Me.columnPRIM_VBK_GR12.ReadOnly = true
            Me.columnPRIM_VBK_GR12.MaxLength = 2147483647
            Me.columnPR_NOT_SALDO.ReadOnly = true
            Me.columnPR_NOT_SALDO.MaxLength = 1
            Me.columnKOR_GTD.ReadOnly = true
            Me.columnKOR_GTD.MaxLength = 1
            Me.columnPR_911.ReadOnly = true
            Me.columnPR_911.MaxLength = 1
            Me.columnPR_134.ReadOnly = true
            Me.columnPR_134.MaxLength = 1
            Me.columnGTD_ID.ReadOnly = true
            Me.columnGTD_ID.MaxLength = 12
            Me.columnD_PRED_TAX.ReadOnly = true
            Me.columnD_TAX.ReadOnly = true
            Me.columnD_VVOZ_TOV.ReadOnly = true
            Me.columnD_PRED_STAT.ReadOnly = true
            Me.columnPR_PDT.ReadOnly = true
            Me.columnPR_PDT.MaxLength = 1
            Me.columnPR_PERERAB.ReadOnly = true
            Me.columnPR_PERERAB.MaxLength = 1
            Me.columnN_KOR.ReadOnly = true
            Me.columnN_KOR_GTD.ReadOnly = true
            Me.columnSPR_GUID.ReadOnly = true
            Me.columnSPR_GUID.MaxLength = 40
            Me.columnU_ISB_ID.ReadOnly = true
            Me.columnU_ISB_ID.MaxLength = 40
            Me.columnD_SPR_PREV.ReadOnly = true
            Me.columnPRIM_VBK.ReadOnly = true
            Me.columnPRIM_VBK.MaxLength = 500
            Me.columnVEKSEL.ReadOnly = true
            Me.columnVEKSEL.MaxLength = 100
            Me.columnPR_PROC_PLAT.ReadOnly = true
            Me.columnPR_PROC_PLAT.MaxLength = 1
            Me.columnPR_NEVOZVR.ReadOnly = true
            Me.columnPR_NEVOZVR.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewSPR_CONFIRM_SELECT_PDRow() As SPR_CONFIRM_SELECT_PDRow
            Return CType(Me.NewRow,SPR_CONFIRM_SELECT_PDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SPR_CONFIRM_SELECT_PDRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SPR_CONFIRM_SELECT_PDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SPR_CONFIRM_SELECT_PDRowChangedEvent) Is Nothing) Then
                RaiseEvent SPR_CONFIRM_SELECT_PDRowChanged(Me, New SPR_CONFIRM_SELECT_PDRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_PDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SPR_CONFIRM_SELECT_PDRowChangingEvent) Is Nothing) Then
                RaiseEvent SPR_CONFIRM_SELECT_PDRowChanging(Me, New SPR_CONFIRM_SELECT_PDRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_PDRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
