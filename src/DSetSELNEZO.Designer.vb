Option Strict Off
Option Explicit On

Partial Public Class DSetSELNEZO
    Inherits Global.System.Data.DataSet
    
    Partial Public Class U_PSDataTable
        Inherits Global.System.Data.TypedTableBase(Of U_PSRow)
        
        Private columnSELECT_FLAG As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnN_PS As Global.System.Data.DataColumn
        
        Private columnD_PS As Global.System.Data.DataColumn
        
        Private columnN_KONTR As Global.System.Data.DataColumn
        
        Private columnD_KONTR As Global.System.Data.DataColumn
        
        Private columnKVALK As Global.System.Data.DataColumn
        
        Private columnVALW__NAMEV As Global.System.Data.DataColumn
        
        Private columnSUMK As Global.System.Data.DataColumn
        
        Private columnD_END As Global.System.Data.DataColumn
        
        Private columnD_CLOSE As Global.System.Data.DataColumn
        
        Private columnO_CLOSE As Global.System.Data.DataColumn
        
        Private columnDKOR As Global.System.Data.DataColumn
        
        Private columnR3_G7 As Global.System.Data.DataColumn
        
        Private columnF1_R3_G8 As Global.System.Data.DataColumn
        
        Private columnF1_R3_G9 As Global.System.Data.DataColumn
        
        Private columnF1_R3_G10 As Global.System.Data.DataColumn
        
        Private columnF2_R3_G8 As Global.System.Data.DataColumn
        
        Private columnF2_R3_G9 As Global.System.Data.DataColumn
        
        Private columnF2_R3_G10 As Global.System.Data.DataColumn
        
        Private columnN_PS_OLD As Global.System.Data.DataColumn
        
        Private columnN_PS_DR As Global.System.Data.DataColumn
        
        Private columnD_PS_MOD As Global.System.Data.DataColumn
        
        Private columnN_PS_MOD As Global.System.Data.DataColumn
        
        Private columnF2_R61_G1 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G2 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G3 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G4 As Global.System.Data.DataColumn
        
        Private columnF2_R62_G1 As Global.System.Data.DataColumn
        
        Private columnF2_R62_G2 As Global.System.Data.DataColumn
        
        Private columnF2_R63_USL As Global.System.Data.DataColumn
        
        Private columnF2_R64_USL As Global.System.Data.DataColumn
        
        Private columnF2_R65_MFK As Global.System.Data.DataColumn
        
        Private columnF2_R65_EBRR As Global.System.Data.DataColumn
        
        Private columnF2_R65_MB As Global.System.Data.DataColumn
        
        Private columnF2_R65_DMFO As Global.System.Data.DataColumn
        
        Private columnF2_R65_KRED As Global.System.Data.DataColumn
        
        Private columnF2_R66_INVEST As Global.System.Data.DataColumn
        
        Private columnF2_R67_SUM As Global.System.Data.DataColumn
        
        Private columnF1_R61_USL As Global.System.Data.DataColumn
        
        Private columnF1_R62_SROK As Global.System.Data.DataColumn
        
        Private columnF1_R63_D_LIST2 As Global.System.Data.DataColumn
        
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
        
        Private columnDOGOVOR__PRIM As Global.System.Data.DataColumn
        
        Private columnIN_PART__NAMEP As Global.System.Data.DataColumn
        
        Private columnIN_PART__KODS As Global.System.Data.DataColumn
        
        Private columnOKSMT__NAMES As Global.System.Data.DataColumn
        
        Private columnIN_PART__INN As Global.System.Data.DataColumn
        
        Private columnIN_PART__ADRES As Global.System.Data.DataColumn
        
        Private columnIN_PART__TYPE As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMR1 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__FIO_R1 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__DOL_R1 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__PRIM_R1 As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMR2 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__FIO_R2 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__DOL_R2 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__PRIM_R2 As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMB As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB__FIO As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB__DOL As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB__N_PECH As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB__PRIM As Global.System.Data.DataColumn
        
        Private columnUNI_ID As Global.System.Data.DataColumn
        
        Private columnF2_R62_G3_DATE As Global.System.Data.DataColumn
        
        Private columnD_PRED As Global.System.Data.DataColumn
        
        Private columnD_PRED_PEREOF As Global.System.Data.DataColumn
        
        Private columnPRIZ_138 As Global.System.Data.DataColumn
        
        Private columnNAMEB_OFORM As Global.System.Data.DataColumn
        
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
        
        Private columnN_RAZR As Global.System.Data.DataColumn
        
        Private columnD_RAZR As Global.System.Data.DataColumn
        
        Private columnVALK_RAZR As Global.System.Data.DataColumn
        
        Private columnSUMK_RAZR As Global.System.Data.DataColumn
        
        Private columnD_END_RAZR As Global.System.Data.DataColumn
        
        Private columnVID_KONTR As Global.System.Data.DataColumn
        
        Private columnDESCR_VID_KONTR As Global.System.Data.DataColumn
        
        Private columnN_DOPSOGL As Global.System.Data.DataColumn
        
        Private columnD_DOPSOGL As Global.System.Data.DataColumn
        
        Private columnD_BEGIN As Global.System.Data.DataColumn
        
        Private columnKONTR_SROK As Global.System.Data.DataColumn
        
        Private columnPRIM_PREDMET As Global.System.Data.DataColumn
        
        Private columnPRIM_FIO_OTV As Global.System.Data.DataColumn
        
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
        
        Private columnP_INN As Global.System.Data.DataColumn
        
        Private columnP_KPP As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_NUMBER As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_DATE As Global.System.Data.DataColumn
        
        Private columnF1_7_2_KOD_DAYS As Global.System.Data.DataColumn
        
        Private columnP_DGR As Global.System.Data.DataColumn
        
        Private columnP_PRIZ_CREDITOR As Global.System.Data.DataColumn
        
        Private columnIN_PART__PRIZ_AFFILIATED As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSELECT_FLAG = MyBase.Columns("SELECT_FLAG")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnD_PS = MyBase.Columns("D_PS")
            Me.columnN_KONTR = MyBase.Columns("N_KONTR")
            Me.columnD_KONTR = MyBase.Columns("D_KONTR")
            Me.columnKVALK = MyBase.Columns("KVALK")
            Me.columnVALW__NAMEV = MyBase.Columns("VALW__NAMEV")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnD_END = MyBase.Columns("D_END")
            Me.columnD_CLOSE = MyBase.Columns("D_CLOSE")
            Me.columnO_CLOSE = MyBase.Columns("O_CLOSE")
            Me.columnDKOR = MyBase.Columns("DKOR")
            Me.columnR3_G7 = MyBase.Columns("R3_G7")
            Me.columnF1_R3_G8 = MyBase.Columns("F1_R3_G8")
            Me.columnF1_R3_G9 = MyBase.Columns("F1_R3_G9")
            Me.columnF1_R3_G10 = MyBase.Columns("F1_R3_G10")
            Me.columnF2_R3_G8 = MyBase.Columns("F2_R3_G8")
            Me.columnF2_R3_G9 = MyBase.Columns("F2_R3_G9")
            Me.columnF2_R3_G10 = MyBase.Columns("F2_R3_G10")
            Me.columnN_PS_OLD = MyBase.Columns("N_PS_OLD")
            Me.columnN_PS_DR = MyBase.Columns("N_PS_DR")
            Me.columnD_PS_MOD = MyBase.Columns("D_PS_MOD")
            Me.columnN_PS_MOD = MyBase.Columns("N_PS_MOD")
            Me.columnF2_R61_G1 = MyBase.Columns("F2_R61_G1")
            Me.columnF2_R61_G2 = MyBase.Columns("F2_R61_G2")
            Me.columnF2_R61_G3 = MyBase.Columns("F2_R61_G3")
            Me.columnF2_R61_G4 = MyBase.Columns("F2_R61_G4")
            Me.columnF2_R62_G1 = MyBase.Columns("F2_R62_G1")
            Me.columnF2_R62_G2 = MyBase.Columns("F2_R62_G2")
            Me.columnF2_R63_USL = MyBase.Columns("F2_R63_USL")
            Me.columnF2_R64_USL = MyBase.Columns("F2_R64_USL")
            Me.columnF2_R65_MFK = MyBase.Columns("F2_R65_MFK")
            Me.columnF2_R65_EBRR = MyBase.Columns("F2_R65_EBRR")
            Me.columnF2_R65_MB = MyBase.Columns("F2_R65_MB")
            Me.columnF2_R65_DMFO = MyBase.Columns("F2_R65_DMFO")
            Me.columnF2_R65_KRED = MyBase.Columns("F2_R65_KRED")
            Me.columnF2_R66_INVEST = MyBase.Columns("F2_R66_INVEST")
            Me.columnF2_R67_SUM = MyBase.Columns("F2_R67_SUM")
            Me.columnF1_R61_USL = MyBase.Columns("F1_R61_USL")
            Me.columnF1_R62_SROK = MyBase.Columns("F1_R62_SROK")
            Me.columnF1_R63_D_LIST2 = MyBase.Columns("F1_R63_D_LIST2")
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
            Me.columnDOGOVOR__PRIM = MyBase.Columns("DOGOVOR__PRIM")
            Me.columnIN_PART__NAMEP = MyBase.Columns("IN_PART__NAMEP")
            Me.columnIN_PART__KODS = MyBase.Columns("IN_PART__KODS")
            Me.columnOKSMT__NAMES = MyBase.Columns("OKSMT__NAMES")
            Me.columnIN_PART__INN = MyBase.Columns("IN_PART__INN")
            Me.columnIN_PART__ADRES = MyBase.Columns("IN_PART__ADRES")
            Me.columnIN_PART__TYPE = MyBase.Columns("IN_PART__TYPE")
            Me.columnD_UPOLNOMR1 = MyBase.Columns("D_UPOLNOMR1")
            Me.columnUPOLNOMR__FIO_R1 = MyBase.Columns("UPOLNOMR__FIO_R1")
            Me.columnUPOLNOMR__DOL_R1 = MyBase.Columns("UPOLNOMR__DOL_R1")
            Me.columnUPOLNOMR__PRIM_R1 = MyBase.Columns("UPOLNOMR__PRIM_R1")
            Me.columnD_UPOLNOMR2 = MyBase.Columns("D_UPOLNOMR2")
            Me.columnUPOLNOMR__FIO_R2 = MyBase.Columns("UPOLNOMR__FIO_R2")
            Me.columnUPOLNOMR__DOL_R2 = MyBase.Columns("UPOLNOMR__DOL_R2")
            Me.columnUPOLNOMR__PRIM_R2 = MyBase.Columns("UPOLNOMR__PRIM_R2")
            Me.columnD_UPOLNOMB = MyBase.Columns("D_UPOLNOMB")
            Me.columnUPOLNOMB__FIO = MyBase.Columns("UPOLNOMB__FIO")
            Me.columnUPOLNOMB__DOL = MyBase.Columns("UPOLNOMB__DOL")
            Me.columnUPOLNOMB__N_PECH = MyBase.Columns("UPOLNOMB__N_PECH")
            Me.columnUPOLNOMB__PRIM = MyBase.Columns("UPOLNOMB__PRIM")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnF2_R62_G3_DATE = MyBase.Columns("F2_R62_G3_DATE")
            Me.columnD_PRED = MyBase.Columns("D_PRED")
            Me.columnD_PRED_PEREOF = MyBase.Columns("D_PRED_PEREOF")
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnNAMEB_OFORM = MyBase.Columns("NAMEB_OFORM")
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
            Me.columnN_RAZR = MyBase.Columns("N_RAZR")
            Me.columnD_RAZR = MyBase.Columns("D_RAZR")
            Me.columnVALK_RAZR = MyBase.Columns("VALK_RAZR")
            Me.columnSUMK_RAZR = MyBase.Columns("SUMK_RAZR")
            Me.columnD_END_RAZR = MyBase.Columns("D_END_RAZR")
            Me.columnVID_KONTR = MyBase.Columns("VID_KONTR")
            Me.columnDESCR_VID_KONTR = MyBase.Columns("DESCR_VID_KONTR")
            Me.columnN_DOPSOGL = MyBase.Columns("N_DOPSOGL")
            Me.columnD_DOPSOGL = MyBase.Columns("D_DOPSOGL")
            Me.columnD_BEGIN = MyBase.Columns("D_BEGIN")
            Me.columnKONTR_SROK = MyBase.Columns("KONTR_SROK")
            Me.columnPRIM_PREDMET = MyBase.Columns("PRIM_PREDMET")
            Me.columnPRIM_FIO_OTV = MyBase.Columns("PRIM_FIO_OTV")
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
            Me.columnP_INN = MyBase.Columns("P_INN")
            Me.columnP_KPP = MyBase.Columns("P_KPP")
            Me.columnP_DOCUMENT_NUMBER = MyBase.Columns("P_DOCUMENT_NUMBER")
            Me.columnP_DOCUMENT_DATE = MyBase.Columns("P_DOCUMENT_DATE")
            Me.columnF1_7_2_KOD_DAYS = MyBase.Columns("F1_7_2_KOD_DAYS")
            Me.columnP_DGR = MyBase.Columns("P_DGR")
            Me.columnP_PRIZ_CREDITOR = MyBase.Columns("P_PRIZ_CREDITOR")
            Me.columnIN_PART__PRIZ_AFFILIATED = MyBase.Columns("IN_PART__PRIZ_AFFILIATED")
        End Sub
        
    End Class
    
End Class
