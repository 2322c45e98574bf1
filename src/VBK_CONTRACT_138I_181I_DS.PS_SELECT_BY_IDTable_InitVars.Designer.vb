Option Strict Off
Option Explicit On

Partial Public Class VBK_CONTRACT_138I_181I_DS
    Inherits Global.System.Data.DataSet
    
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnRESIDENT_ID = MyBase.Columns("RESIDENT_ID")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnPARTNER_ID = MyBase.Columns("PARTNER_ID")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnIS_CONTRACT = MyBase.Columns("IS_CONTRACT")
            Me.columnD_PS = MyBase.Columns("D_PS")
            Me.columnDKOR = MyBase.Columns("DKOR")
            Me.columnN_PS_OLD = MyBase.Columns("N_PS_OLD")
            Me.columnN_PS_DR = MyBase.Columns("N_PS_DR")
            Me.columnN_PS_MOD = MyBase.Columns("N_PS_MOD")
            Me.columnD_PS_MOD = MyBase.Columns("D_PS_MOD")
            Me.columnD_CLOSE = MyBase.Columns("D_CLOSE")
            Me.columnO_CLOSE = MyBase.Columns("O_CLOSE")
            Me.columnF2_R61_G1___F2_R8_1_G1 = MyBase.Columns("F2_R61_G1___F2_R8_1_G1")
            Me.columnF2_R61_G2___F2_R8_1_G2 = MyBase.Columns("F2_R61_G2___F2_R8_1_G2")
            Me.columnF2_R61_G3___F2_R8_1_G3 = MyBase.Columns("F2_R61_G3___F2_R8_1_G3")
            Me.columnF2_R61_G4___F2_R8_1_G4 = MyBase.Columns("F2_R61_G4___F2_R8_1_G4")
            Me.columnF2_R62_G1___F2_R8_3_G1 = MyBase.Columns("F2_R62_G1___F2_R8_3_G1")
            Me.columnF2_R62_G2___F2_R8_3_G2 = MyBase.Columns("F2_R62_G2___F2_R8_3_G2")
            Me.columnF2_R63_USL = MyBase.Columns("F2_R63_USL")
            Me.columnF2_R64_USL = MyBase.Columns("F2_R64_USL")
            Me.columnF2_R65_MFK = MyBase.Columns("F2_R65_MFK")
            Me.columnF2_R65_EBRR = MyBase.Columns("F2_R65_EBRR")
            Me.columnF2_R65_MB = MyBase.Columns("F2_R65_MB")
            Me.columnF2_R65_DMFO = MyBase.Columns("F2_R65_DMFO")
            Me.columnF2_R65_KRED = MyBase.Columns("F2_R65_KRED")
            Me.columnF2_R66_INVEST___F2_R9_3_INVEST = MyBase.Columns("F2_R66_INVEST___F2_R9_3_INVEST")
            Me.columnF2_R67_SUM___F2_R9_4_SUM = MyBase.Columns("F2_R67_SUM___F2_R9_4_SUM")
            Me.columnUPOLNOMR_ID1 = MyBase.Columns("UPOLNOMR_ID1")
            Me.columnD_UPOLNOMR1 = MyBase.Columns("D_UPOLNOMR1")
            Me.columnUPOLNOMR_ID2 = MyBase.Columns("UPOLNOMR_ID2")
            Me.columnD_UPOLNOMR2 = MyBase.Columns("D_UPOLNOMR2")
            Me.columnUPOLNOMB_ID = MyBase.Columns("UPOLNOMB_ID")
            Me.columnD_UPOLNOMB = MyBase.Columns("D_UPOLNOMB")
            Me.columnDEL_FLAG = MyBase.Columns("DEL_FLAG")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnF1_R61_USL = MyBase.Columns("F1_R61_USL")
            Me.columnF1_R62_SROK = MyBase.Columns("F1_R62_SROK")
            Me.columnF1_R63_D_LIST2 = MyBase.Columns("F1_R63_D_LIST2")
            Me.columnD_LOAD = MyBase.Columns("D_LOAD")
            Me.columnD_AUTHORISE = MyBase.Columns("D_AUTHORISE")
            Me.columnNAMER = MyBase.Columns("NAMER")
            Me.columnINN = MyBase.Columns("INN")
            Me.columnKPP = MyBase.Columns("KPP")
            Me.columnOGRN = MyBase.Columns("OGRN")
            Me.columnDGR = MyBase.Columns("DGR")
            Me.columnSUB = MyBase.Columns("SUB")
            Me.columnREGION = MyBase.Columns("REGION")
            Me.columnCITY = MyBase.Columns("CITY")
            Me.columnPUNKT = MyBase.Columns("PUNKT")
            Me.columnSTREET = MyBase.Columns("STREET")
            Me.columnHOUSE = MyBase.Columns("HOUSE")
            Me.columnKORPUS = MyBase.Columns("KORPUS")
            Me.columnOFFICE = MyBase.Columns("OFFICE")
            Me.columnVID_USLUG = MyBase.Columns("VID_USLUG")
            Me.columnMIGRATE_SURROGAT_P = MyBase.Columns("MIGRATE_SURROGAT_P")
            Me.columnMIGRATE_SURROGAT_K = MyBase.Columns("MIGRATE_SURROGAT_K")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnEVENTKOR = MyBase.Columns("EVENTKOR")
            Me.columnD_CLOSE_DR = MyBase.Columns("D_CLOSE_DR")
            Me.columnSALDO_SUMK_DR = MyBase.Columns("SALDO_SUMK_DR")
            Me.columnSALDO_VALK_DR = MyBase.Columns("SALDO_VALK_DR")
            Me.columnD_PRED = MyBase.Columns("D_PRED")
            Me.columnD_UNLOAD_SELNEZO = MyBase.Columns("D_UNLOAD_SELNEZO")
            Me.columnDOG_ID = MyBase.Columns("DOG_ID")
            Me.columnDOG_NPP = MyBase.Columns("DOG_NPP")
            Me.columnF2_R62_G3_DATE___F2_R8_3_G3_DATE = MyBase.Columns("F2_R62_G3_DATE___F2_R8_3_G3_DATE")
            Me.columnPR_CLOSE = MyBase.Columns("PR_CLOSE")
            Me.columnD_REC_SEND_FTS = MyBase.Columns("D_REC_SEND_FTS")
            Me.columnPRIM_REC_SEND_FTS = MyBase.Columns("PRIM_REC_SEND_FTS")
            Me.columnTYPE_DOC_PRED = MyBase.Columns("TYPE_DOC_PRED")
            Me.columnDATE_DOC_PRED = MyBase.Columns("DATE_DOC_PRED")
            Me.columnTYPE_PS_NAPRAV = MyBase.Columns("TYPE_PS_NAPRAV")
            Me.columnDATE_PS_NAPRAV = MyBase.Columns("DATE_PS_NAPRAV")
            Me.columnF2_R8_2 = MyBase.Columns("F2_R8_2")
            Me.columnF2_R9_1_1 = MyBase.Columns("F2_R9_1_1")
            Me.columnF2_R9_1_2 = MyBase.Columns("F2_R9_1_2")
            Me.columnD_OFORM_PEREVOD = MyBase.Columns("D_OFORM_PEREVOD")
            Me.columnF1_VBK_R7_2_1_PRIZ = MyBase.Columns("F1_VBK_R7_2_1_PRIZ")
            Me.columnF1_VBK_R7_2_2_DAYS = MyBase.Columns("F1_VBK_R7_2_2_DAYS")
            Me.columnNAMEB_OFORM = MyBase.Columns("NAMEB_OFORM")
            Me.columnN_KONTR = MyBase.Columns("N_KONTR")
            Me.columnD_KONTR = MyBase.Columns("D_KONTR")
            Me.columnN_DOPSOGL = MyBase.Columns("N_DOPSOGL")
            Me.columnD_DOPSOGL = MyBase.Columns("D_DOPSOGL")
            Me.columnKVALK = MyBase.Columns("KVALK")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnDOGOVOR_SUMK_CR = MyBase.Columns("DOGOVOR_SUMK_CR")
            Me.columnD_BEGIN = MyBase.Columns("D_BEGIN")
            Me.columnD_BEGIN_FIRST = MyBase.Columns("D_BEGIN_FIRST")
            Me.columnD_END = MyBase.Columns("D_END")
            Me.columnR3_G7 = MyBase.Columns("R3_G7")
            Me.columnF1_R3_G8 = MyBase.Columns("F1_R3_G8")
            Me.columnF1_R3_G9 = MyBase.Columns("F1_R3_G9")
            Me.columnF1_R3_G10 = MyBase.Columns("F1_R3_G10")
            Me.columnF2_R3_G8 = MyBase.Columns("F2_R3_G8")
            Me.columnF2_R3_G9 = MyBase.Columns("F2_R3_G9")
            Me.columnF2_R3_G10___F2_R3_1_G9 = MyBase.Columns("F2_R3_G10___F2_R3_1_G9")
            Me.columnCHECK_321P = MyBase.Columns("CHECK_321P")
            Me.columnBANK_ID1 = MyBase.Columns("BANK_ID1")
            Me.columnRESIDENT_ID1 = MyBase.Columns("RESIDENT_ID1")
            Me.columnPARTNER_ID1 = MyBase.Columns("PARTNER_ID1")
            Me.columnNAMEP = MyBase.Columns("NAMEP")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnINN1 = MyBase.Columns("INN1")
            Me.columnADRES = MyBase.Columns("ADRES")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnREGION1 = MyBase.Columns("REGION1")
            Me.columnPUNKT1 = MyBase.Columns("PUNKT1")
            Me.columnSTREET1 = MyBase.Columns("STREET1")
            Me.columnHOUSE1 = MyBase.Columns("HOUSE1")
            Me.columnKORPUS1 = MyBase.Columns("KORPUS1")
            Me.columnOFFICE1 = MyBase.Columns("OFFICE1")
            Me.columnOGRNIP = MyBase.Columns("OGRNIP")
            Me.columnKIO = MyBase.Columns("KIO")
            Me.columnOKATO = MyBase.Columns("OKATO")
            Me.columnDGR1 = MyBase.Columns("DGR1")
            Me.columnOKPO = MyBase.Columns("OKPO")
            Me.columnOKATO_LOC = MyBase.Columns("OKATO_LOC")
            Me.columnCHECK321P = MyBase.Columns("CHECK321P")
            Me.columnKODCN0 = MyBase.Columns("KODCN0")
            Me.columnADRESS_R0 = MyBase.Columns("ADRESS_R0")
            Me.columnADRESS_G0 = MyBase.Columns("ADRESS_G0")
            Me.columnADRESS_U0 = MyBase.Columns("ADRESS_U0")
            Me.columnADRESS_D0 = MyBase.Columns("ADRESS_D0")
            Me.columnADRESS_K0 = MyBase.Columns("ADRESS_K0")
            Me.columnADRESS_O0 = MyBase.Columns("ADRESS_O0")
            Me.columnKD0 = MyBase.Columns("KD0")
            Me.columnSD0 = MyBase.Columns("SD0")
            Me.columnVD01 = MyBase.Columns("VD01")
            Me.columnVD02 = MyBase.Columns("VD02")
            Me.columnVD03 = MyBase.Columns("VD03")
            Me.columnVD04 = MyBase.Columns("VD04")
            Me.columnVD05 = MyBase.Columns("VD05")
            Me.columnVD06 = MyBase.Columns("VD06")
            Me.columnVD07 = MyBase.Columns("VD07")
            Me.columnMC_01 = MyBase.Columns("MC_01")
            Me.columnMC_02 = MyBase.Columns("MC_02")
            Me.columnMC_03 = MyBase.Columns("MC_03")
            Me.columnGR0 = MyBase.Columns("GR0")
            Me.columnBP_0 = MyBase.Columns("BP_0")
            Me.columnDEL_FLAG1 = MyBase.Columns("DEL_FLAG1")
            Me.columnPR_CLOSE1 = MyBase.Columns("PR_CLOSE1")
            Me.columnPRIZ_AFFILIATED = MyBase.Columns("PRIZ_AFFILIATED")
            Me.columnDKOR1 = MyBase.Columns("DKOR1")
            Me.columnNAMES = MyBase.Columns("NAMES")
            Me.columnTELEX = MyBase.Columns("TELEX")
            Me.columnVALK_00130 = MyBase.Columns("VALK_00130")
            Me.columnSUMK_00130 = MyBase.Columns("SUMK_00130")
            Me.columnN_PS_MOD_LAST = MyBase.Columns("N_PS_MOD_LAST")
            Me.columnD_PS_MOD_LAST = MyBase.Columns("D_PS_MOD_LAST")
            Me.columnD_SIGN_PEREOF_LAST = MyBase.Columns("D_SIGN_PEREOF_LAST")
            Me.columnD_PRED_PEREOF_LAST = MyBase.Columns("D_PRED_PEREOF_LAST")
            Me.columnN_DOC_PEREOF_LAST = MyBase.Columns("N_DOC_PEREOF_LAST")
            Me.columnN_RAZR = MyBase.Columns("N_RAZR")
            Me.columnD_RAZR = MyBase.Columns("D_RAZR")
            Me.columnVALK_RAZR = MyBase.Columns("VALK_RAZR")
            Me.columnSUMK_RAZR = MyBase.Columns("SUMK_RAZR")
            Me.columnD_END_RAZR = MyBase.Columns("D_END_RAZR")
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnPRIZ_NOT_USE = MyBase.Columns("PRIZ_NOT_USE")
            Me.columnD_PRED_PROJECT_DOG = MyBase.Columns("D_PRED_PROJECT_DOG")
            Me.columnD_PRED_SIGNED_DOG = MyBase.Columns("D_PRED_SIGNED_DOG")
            Me.columnPS_INN = MyBase.Columns("PS_INN")
            Me.columnPR_SALDO = MyBase.Columns("PR_SALDO")
            Me.columnU_ISB_ID = MyBase.Columns("U_ISB_ID")
            Me.columnP_PRIZ_CREDITOR = MyBase.Columns("P_PRIZ_CREDITOR")
            Me.columnP_NAMER = MyBase.Columns("P_NAMER")
            Me.columnP_SUB = MyBase.Columns("P_SUB")
            Me.columnP_REGION = MyBase.Columns("P_REGION")
            Me.columnP_CITY = MyBase.Columns("P_CITY")
            Me.columnP_PUNKT = MyBase.Columns("P_PUNKT")
            Me.columnP_STREET = MyBase.Columns("P_STREET")
            Me.columnP_HOUSE = MyBase.Columns("P_HOUSE")
            Me.columnP_KORPUS = MyBase.Columns("P_KORPUS")
            Me.columnP_OFFICE = MyBase.Columns("P_OFFICE")
            Me.columnP_OGRN = MyBase.Columns("P_OGRN")
            Me.columnP_DGR = MyBase.Columns("P_DGR")
            Me.columnP_INN = MyBase.Columns("P_INN")
            Me.columnP_KPP = MyBase.Columns("P_KPP")
            Me.columnP_DOCUMENT_NUMBER = MyBase.Columns("P_DOCUMENT_NUMBER")
            Me.columnP_DOCUMENT_DATE = MyBase.Columns("P_DOCUMENT_DATE")
            Me.columnP_PRIZ_CREDITOR_PRINT = MyBase.Columns("P_PRIZ_CREDITOR_PRINT")
            Me.columnP_NAMER_PRINT = MyBase.Columns("P_NAMER_PRINT")
            Me.columnP_SUB_PRINT = MyBase.Columns("P_SUB_PRINT")
            Me.columnP_REGION_PRINT = MyBase.Columns("P_REGION_PRINT")
            Me.columnP_CITY_PRINT = MyBase.Columns("P_CITY_PRINT")
            Me.columnP_PUNKT_PRINT = MyBase.Columns("P_PUNKT_PRINT")
            Me.columnP_STREET_PRINT = MyBase.Columns("P_STREET_PRINT")
            Me.columnP_HOUSE_PRINT = MyBase.Columns("P_HOUSE_PRINT")
            Me.columnP_KORPUS_PRINT = MyBase.Columns("P_KORPUS_PRINT")
            Me.columnP_OFFICE_PRINT = MyBase.Columns("P_OFFICE_PRINT")
            Me.columnP_OGRN_PRINT = MyBase.Columns("P_OGRN_PRINT")
            Me.columnP_DGR_PRINT = MyBase.Columns("P_DGR_PRINT")
            Me.columnP_INN_PRINT = MyBase.Columns("P_INN_PRINT")
            Me.columnP_KPP_PRINT = MyBase.Columns("P_KPP_PRINT")
            Me.columnP_DOCUMENT_NUMBER_PRINT = MyBase.Columns("P_DOCUMENT_NUMBER_PRINT")
            Me.columnP_DOCUMENT_DATE_PRINT = MyBase.Columns("P_DOCUMENT_DATE_PRINT")
            Me.columnF1_7_2_KOD_DAYS = MyBase.Columns("F1_7_2_KOD_DAYS")
        End Sub
        
    End Class
    
End Class
