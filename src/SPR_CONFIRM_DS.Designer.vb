Partial Public Class SPR_CONFIRM_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_CONFIRM_SELECT_BY_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of SPR_CONFIRM_SELECT_BY_IDRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPD_ID = MyBase.Columns("PD_ID")
            Me.columnSPR_ID = MyBase.Columns("SPR_ID")
            Me.columnD_PRED = MyBase.Columns("D_PRED")
            Me.columnD_PRED_BANK = MyBase.Columns("D_PRED_BANK")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnKODD = MyBase.Columns("KODD")
            Me.columnD_DOC = MyBase.Columns("D_DOC")
            Me.columnN_GTD = MyBase.Columns("N_GTD")
            Me.columnVALP = MyBase.Columns("VALP")
            Me.columnSUMP = MyBase.Columns("SUMP")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnKKURS = MyBase.Columns("KKURS")
            Me.columnKOR = MyBase.Columns("KOR")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnDIRECTION = MyBase.Columns("DIRECTION")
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
            Me.columnKONTR_SROK = MyBase.Columns("KONTR_SROK")
            Me.columnPR_NOT_CALC = MyBase.Columns("PR_NOT_CALC")
            Me.columnTYPE_DR_PS = MyBase.Columns("TYPE_DR_PS")
            Me.columnSUMK_RASP = MyBase.Columns("SUMK_RASP")
            Me.columnSUMK_OSTATOK = MyBase.Columns("SUMK_OSTATOK")
            Me.columnPR_CLOSE = MyBase.Columns("PR_CLOSE")
            Me.columnVID_KONTR = MyBase.Columns("VID_KONTR")
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnPRIZ_POST = MyBase.Columns("PRIZ_POST")
            Me.columnD_OZHID = MyBase.Columns("D_OZHID")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnNPP_VBK = MyBase.Columns("NPP_VBK")
            Me.columnD_IZM_FOR_KOR = MyBase.Columns("D_IZM_FOR_KOR")
            Me.columnD_ACCEPT = MyBase.Columns("D_ACCEPT")
            Me.columnNAMEB = MyBase.Columns("NAMEB")
            Me.columnNAMEB_S = MyBase.Columns("NAMEB_S")
            Me.columnNAMEB_B = MyBase.Columns("NAMEB_B")
            Me.columnNAMER = MyBase.Columns("NAMER")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnNAMER_B = MyBase.Columns("NAMER_B")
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
            Me.columnPR_DT = MyBase.Columns("PR_DT")
            Me.columnPRIM_VBK = MyBase.Columns("PRIM_VBK")
            Me.columnVEKSEL = MyBase.Columns("VEKSEL")
            Me.columnPR_PROC_PLAT = MyBase.Columns("PR_PROC_PLAT")
            Me.columnPR_NEVOZVR = MyBase.Columns("PR_NEVOZVR")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPD_ID = New Global.System.Data.DataColumn("PD_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPD_ID)
            Me.columnSPR_ID = New Global.System.Data.DataColumn("SPR_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPR_ID)
            Me.columnD_PRED = New Global.System.Data.DataColumn("D_PRED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED)
            Me.columnD_PRED_BANK = New Global.System.Data.DataColumn("D_PRED_BANK", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED_BANK)
            Me.columnNPP = New Global.System.Data.DataColumn("NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP)
            Me.columnKODD = New Global.System.Data.DataColumn("KODD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODD)
            Me.columnD_DOC = New Global.System.Data.DataColumn("D_DOC", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_DOC)
            Me.columnN_GTD = New Global.System.Data.DataColumn("N_GTD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_GTD)
            Me.columnVALP = New Global.System.Data.DataColumn("VALP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALP)
            Me.columnSUMP = New Global.System.Data.DataColumn("SUMP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMP)
            Me.columnSUMK = New Global.System.Data.DataColumn("SUMK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK)
            Me.columnKKURS = New Global.System.Data.DataColumn("KKURS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKKURS)
            Me.columnKOR = New Global.System.Data.DataColumn("KOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOR)
            Me.columnVALK = New Global.System.Data.DataColumn("VALK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM)
            Me.columnDIRECTION = New Global.System.Data.DataColumn("DIRECTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIRECTION)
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
            Me.columnKONTR_SROK = New Global.System.Data.DataColumn("KONTR_SROK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKONTR_SROK)
            Me.columnPR_NOT_CALC = New Global.System.Data.DataColumn("PR_NOT_CALC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_NOT_CALC)
            Me.columnTYPE_DR_PS = New Global.System.Data.DataColumn("TYPE_DR_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE_DR_PS)
            Me.columnSUMK_RASP = New Global.System.Data.DataColumn("SUMK_RASP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK_RASP)
            Me.columnSUMK_OSTATOK = New Global.System.Data.DataColumn("SUMK_OSTATOK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK_OSTATOK)
            Me.columnPR_CLOSE = New Global.System.Data.DataColumn("PR_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_CLOSE)
            Me.columnVID_KONTR = New Global.System.Data.DataColumn("VID_KONTR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVID_KONTR)
            Me.columnPRIZ_138 = New Global.System.Data.DataColumn("PRIZ_138", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_138)
            Me.columnPRIZ_POST = New Global.System.Data.DataColumn("PRIZ_POST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_POST)
            Me.columnD_OZHID = New Global.System.Data.DataColumn("D_OZHID", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_OZHID)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS)
            Me.columnNPP_VBK = New Global.System.Data.DataColumn("NPP_VBK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP_VBK)
            Me.columnD_IZM_FOR_KOR = New Global.System.Data.DataColumn("D_IZM_FOR_KOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_IZM_FOR_KOR)
            Me.columnD_ACCEPT = New Global.System.Data.DataColumn("D_ACCEPT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_ACCEPT)
            Me.columnNAMEB = New Global.System.Data.DataColumn("NAMEB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEB)
            Me.columnNAMEB_S = New Global.System.Data.DataColumn("NAMEB_S", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEB_S)
            Me.columnNAMEB_B = New Global.System.Data.DataColumn("NAMEB_B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEB_B)
            Me.columnNAMER = New Global.System.Data.DataColumn("NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMER)
            Me.columnN_PS = New Global.System.Data.DataColumn("N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS)
            Me.columnNAMER_B = New Global.System.Data.DataColumn("NAMER_B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMER_B)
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
            Me.columnPR_DT = New Global.System.Data.DataColumn("PR_DT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_DT)
            Me.columnPRIM_VBK = New Global.System.Data.DataColumn("PRIM_VBK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_VBK)
            Me.columnVEKSEL = New Global.System.Data.DataColumn("VEKSEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVEKSEL)
            Me.columnPR_PROC_PLAT = New Global.System.Data.DataColumn("PR_PROC_PLAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_PROC_PLAT)
            Me.columnPR_NEVOZVR = New Global.System.Data.DataColumn("PR_NEVOZVR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_NEVOZVR)
            Me.columnPD_ID.AllowDBNull = false
            Me.columnKODD.AllowDBNull = false
            Me.columnKODD.MaxLength = 4
            Me.columnD_DOC.AllowDBNull = false
            Me.columnN_GTD.MaxLength = 100
            Me.columnVALP.AllowDBNull = false
            Me.columnVALP.MaxLength = 3
            Me.columnSUMP.AllowDBNull = false
            Me.columnSUMK.AllowDBNull = false
            Me.columnKOR.MaxLength = 1
            Me.columnVALK.AllowDBNull = false
            Me.columnVALK.MaxLength = 3
            Me.columnTYPE.MaxLength = 1
            Me.columnPRIM.MaxLength = 500
            Me.columnDIRECTION.MaxLength = 1
            Me.columnFIO_BANK.MaxLength = 100
            Me.columnDOL_BANK.MaxLength = 100
            Me.columnFIO_RES_1.MaxLength = 100
            Me.columnDOL_RES_1.MaxLength = 100
            Me.columnFIO_RES_2.MaxLength = 100
            Me.columnDOL_RES_2.MaxLength = 100
            Me.columnKONTR_SROK.MaxLength = 4
            Me.columnPR_NOT_CALC.MaxLength = 1
            Me.columnTYPE_DR_PS.MaxLength = 1
            Me.columnSUMK_RASP.ReadOnly = true
            Me.columnSUMK_OSTATOK.ReadOnly = true
            Me.columnPR_CLOSE.MaxLength = 1
            Me.columnVID_KONTR.AllowDBNull = false
            Me.columnVID_KONTR.MaxLength = 3
            Me.columnPRIZ_138.AllowDBNull = false
            Me.columnPRIZ_138.MaxLength = 1
            Me.columnPRIZ_POST.MaxLength = 1
            Me.columnKODS.MaxLength = 3
            Me.columnNAMEB.AllowDBNull = false
            Me.columnNAMEB.MaxLength = 300
            Me.columnNAMEB_S.MaxLength = 300
            Me.columnNAMEB_B.MaxLength = 300
            Me.columnNAMER.MaxLength = 300
            Me.columnN_PS.AllowDBNull = false
            Me.columnN_PS.MaxLength = 22
            Me.columnNAMER_B.MaxLength = 300
            Me.columnPR_N_RAZDEL_VBK.ReadOnly = true
            Me.columnPR_N_RAZDEL_VBK.MaxLength = 6
            Me.columnPRIM_VBK_GR12.MaxLength = 2147483647
            Me.columnPR_NOT_SALDO.MaxLength = 1
            Me.columnKOR_GTD.MaxLength = 1
            Me.columnPR_911.MaxLength = 1
            Me.columnPR_134.MaxLength = 1
            Me.columnGTD_ID.MaxLength = 12
            Me.columnPR_PDT.MaxLength = 1
            Me.columnPR_PERERAB.MaxLength = 1
            Me.columnSPR_GUID.MaxLength = 40
            Me.columnU_ISB_ID.AllowDBNull = false
            Me.columnU_ISB_ID.MaxLength = 40
            Me.columnPR_DT.ReadOnly = true
            Me.columnPRIM_VBK.MaxLength = 500
            Me.columnVEKSEL.MaxLength = 100
            Me.columnPR_PROC_PLAT.MaxLength = 1
            Me.columnPR_NEVOZVR.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewSPR_CONFIRM_SELECT_BY_IDRow() As SPR_CONFIRM_SELECT_BY_IDRow
            Return CType(Me.NewRow,SPR_CONFIRM_SELECT_BY_IDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SPR_CONFIRM_SELECT_BY_IDRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SPR_CONFIRM_SELECT_BY_IDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SPR_CONFIRM_SELECT_BY_IDRowChangedEvent) Is Nothing) Then
                RaiseEvent SPR_CONFIRM_SELECT_BY_IDRowChanged(Me, New SPR_CONFIRM_SELECT_BY_IDRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_BY_IDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SPR_CONFIRM_SELECT_BY_IDRowChangingEvent) Is Nothing) Then
                RaiseEvent SPR_CONFIRM_SELECT_BY_IDRowChanging(Me, New SPR_CONFIRM_SELECT_BY_IDRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_BY_IDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SPR_CONFIRM_SELECT_BY_IDRowDeletedEvent) Is Nothing) Then
                RaiseEvent SPR_CONFIRM_SELECT_BY_IDRowDeleted(Me, New SPR_CONFIRM_SELECT_BY_IDRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_BY_IDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SPR_CONFIRM_SELECT_BY_IDRowDeletingEvent) Is Nothing) Then
                RaiseEvent SPR_CONFIRM_SELECT_BY_IDRowDeleting(Me, New SPR_CONFIRM_SELECT_BY_IDRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_BY_IDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveSPR_CONFIRM_SELECT_BY_IDRow(ByVal row As SPR_CONFIRM_SELECT_BY_IDRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As SPR_CONFIRM_DS = New SPR_CONFIRM_DS()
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
            attribute2.FixedValue = "SPR_CONFIRM_SELECT_BY_IDDataTable"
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
    
End Class
