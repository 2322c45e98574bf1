Option Strict Off
Option Explicit On

Partial Public Class WARN_173_19_1_3_PROC_DELAILS_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SELECT_BY_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of PS_SELECT_BY_IDRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function AddPS_SELECT_BY_IDRow( _
                    ByVal BANK_ID As Integer,  _
                    ByVal RESIDENT_ID As Integer,  _
                    ByVal PS_ID As Integer,  _
                    ByVal PARTNER_ID As Integer,  _
                    ByVal N_PS As String,  _
                    ByVal IS_CONTRACT As Integer,  _
                    ByVal D_PS As Date,  _
                    ByVal DKOR As Date,  _
                    ByVal N_PS_OLD As String,  _
                    ByVal N_PS_DR As String,  _
                    ByVal N_PS_MOD As Integer,  _
                    ByVal D_PS_MOD As Date,  _
                    ByVal D_CLOSE As Date,  _
                    ByVal O_CLOSE As String,  _
                    ByVal F2_R61_G1___F2_R8_1_G1 As String,  _
                    ByVal F2_R61_G2___F2_R8_1_G2 As String,  _
                    ByVal F2_R61_G3___F2_R8_1_G3 As String,  _
                    ByVal F2_R61_G4___F2_R8_1_G4 As String,  _
                    ByVal F2_R62_G1___F2_R8_3_G1 As String,  _
                    ByVal F2_R62_G2___F2_R8_3_G2 As Decimal,  _
                    ByVal F2_R63_USL As String,  _
                    ByVal F2_R64_USL As String,  _
                    ByVal F2_R65_MFK As String,  _
                    ByVal F2_R65_EBRR As String,  _
                    ByVal F2_R65_MB As String,  _
                    ByVal F2_R65_DMFO As String,  _
                    ByVal F2_R65_KRED As String,  _
                    ByVal F2_R66_INVEST___F2_R9_3_INVEST As String,  _
                    ByVal F2_R67_SUM___F2_R9_4_SUM As Decimal,  _
                    ByVal UPOLNOMR_ID1 As Integer,  _
                    ByVal D_UPOLNOMR1 As Date,  _
                    ByVal UPOLNOMR_ID2 As Integer,  _
                    ByVal D_UPOLNOMR2 As Date,  _
                    ByVal UPOLNOMB_ID As Integer,  _
                    ByVal D_UPOLNOMB As Date,  _
                    ByVal DEL_FLAG As String,  _
                    ByVal PRIM As String,  _
                    ByVal F1_R61_USL As String,  _
                    ByVal F1_R62_SROK As String,  _
                    ByVal F1_R63_D_LIST2 As Date,  _
                    ByVal D_LOAD As Date,  _
                    ByVal D_AUTHORISE As Date,  _
                    ByVal NAMER As String,  _
                    ByVal INN As String,  _
                    ByVal KPP As String,  _
                    ByVal OGRN As String,  _
                    ByVal DGR As Date,  _
                    ByVal _SUB As String,  _
                    ByVal _REGION As String,  _
                    ByVal CITY As String,  _
                    ByVal PUNKT As String,  _
                    ByVal STREET As String,  _
                    ByVal HOUSE As String,  _
                    ByVal KORPUS As String,  _
                    ByVal OFFICE As String,  _
                    ByVal VID_USLUG As String,  _
                    ByVal MIGRATE_SURROGAT_P As String,  _
                    ByVal MIGRATE_SURROGAT_K As String,  _
                    ByVal UNI_ID As Global.System.Guid,  _
                    ByVal EVENTKOR As String,  _
                    ByVal D_CLOSE_DR As Date,  _
                    ByVal SALDO_SUMK_DR As Decimal,  _
                    ByVal SALDO_VALK_DR As String,  _
                    ByVal D_PRED As Date,  _
                    ByVal D_UNLOAD_SELNEZO As Date,  _
                    ByVal DOG_ID As Integer,  _
                    ByVal DOG_NPP As Integer,  _
                    ByVal F2_R62_G3_DATE___F2_R8_3_G3_DATE As Date,  _
                    ByVal PR_CLOSE As String,  _
                    ByVal D_REC_SEND_FTS As Date,  _
                    ByVal PRIM_REC_SEND_FTS As String,  _
                    ByVal TYPE_DOC_PRED As String,  _
                    ByVal DATE_DOC_PRED As Date,  _
                    ByVal TYPE_PS_NAPRAV As String,  _
                    ByVal DATE_PS_NAPRAV As Date,  _
                    ByVal F2_R8_2 As String,  _
                    ByVal F2_R9_1_1 As String,  _
                    ByVal F2_R9_1_2 As String,  _
                    ByVal D_OFORM_PEREVOD As Date,  _
                    ByVal F1_VBK_R7_2_1_PRIZ As String,  _
                    ByVal F1_VBK_R7_2_2_DAYS As Integer,  _
                    ByVal NAMEB_OFORM As String,  _
                    ByVal N_KONTR As String,  _
                    ByVal D_KONTR As Date,  _
                    ByVal N_DOPSOGL As String,  _
                    ByVal D_DOPSOGL As Date,  _
                    ByVal KVALK As String,  _
                    ByVal SUMK As Decimal,  _
                    ByVal D_BEGIN As Date,  _
                    ByVal D_BEGIN_FIRST As Date,  _
                    ByVal D_END As Date,  _
                    ByVal R3_G7 As Decimal,  _
                    ByVal F1_R3_G8 As String,  _
                    ByVal F1_R3_G9 As String,  _
                    ByVal F1_R3_G10 As String,  _
                    ByVal F2_R3_G8 As Decimal,  _
                    ByVal F2_R3_G9 As String,  _
                    ByVal F2_R3_G10___F2_R3_1_G9 As String,  _
                    ByVal CHECK_321P As String,  _
                    ByVal BANK_ID1 As Integer,  _
                    ByVal RESIDENT_ID1 As Integer,  _
                    ByVal PARTNER_ID1 As Integer,  _
                    ByVal NAMEP As String,  _
                    ByVal KODS As String,  _
                    ByVal INN1 As String,  _
                    ByVal ADRES As String,  _
                    ByVal TYPE As String,  _
                    ByVal REGION1 As String,  _
                    ByVal PUNKT1 As String,  _
                    ByVal STREET1 As String,  _
                    ByVal HOUSE1 As String,  _
                    ByVal KORPUS1 As String,  _
                    ByVal OFFICE1 As String,  _
                    ByVal OGRNIP As String,  _
                    ByVal KIO As String,  _
                    ByVal OKATO As String,  _
                    ByVal DGR1 As Date,  _
                    ByVal OKPO As String,  _
                    ByVal OKATO_LOC As String,  _
                    ByVal CHECK321P As String,  _
                    ByVal KODCN0 As String,  _
                    ByVal ADRESS_R0 As String,  _
                    ByVal ADRESS_G0 As String,  _
                    ByVal ADRESS_U0 As String,  _
                    ByVal ADRESS_D0 As String,  _
                    ByVal ADRESS_K0 As String,  _
                    ByVal ADRESS_O0 As String,  _
                    ByVal KD0 As String,  _
                    ByVal SD0 As String,  _
                    ByVal VD01 As String,  _
                    ByVal VD02 As String,  _
                    ByVal VD03 As Date,  _
                    ByVal VD04 As String,  _
                    ByVal VD05 As String,  _
                    ByVal VD06 As Date,  _
                    ByVal VD07 As Date,  _
                    ByVal MC_01 As String,  _
                    ByVal MC_02 As Date,  _
                    ByVal MC_03 As Date,  _
                    ByVal GR0 As Date,  _
                    ByVal BP_0 As String,  _
                    ByVal DEL_FLAG1 As String,  _
                    ByVal PR_CLOSE1 As String,  _
                    ByVal PRIZ_AFFILIATED As String,  _
                    ByVal NAMES As String,  _
                    ByVal TELEX As String,  _
                    ByVal VALK_00130 As String,  _
                    ByVal SUMK_00130 As Decimal,  _
                    ByVal N_PS_MOD_LAST As Integer,  _
                    ByVal D_PS_MOD_LAST As Date,  _
                    ByVal D_SIGN_PEREOF_LAST As Date,  _
                    ByVal D_PRED_PEREOF_LAST As Date,  _
                    ByVal N_DOC_PEREOF_LAST As String,  _
                    ByVal N_RAZR As String,  _
                    ByVal D_RAZR As Date,  _
                    ByVal VALK_RAZR As String,  _
                    ByVal SUMK_RAZR As Decimal,  _
                    ByVal D_END_RAZR As Date,  _
                    ByVal PRIZ_138 As String,  _
                    ByVal PRIZ_NOT_USE As String,  _
                    ByVal D_PRED_PROJECT_DOG As Date,  _
                    ByVal D_PRED_SIGNED_DOG As Date,  _
                    ByVal PS_INN As String,  _
                    ByVal PR_SALDO As String,  _
                    ByVal U_ISB_ID As String,  _
                    ByVal P_PRIZ_CREDITOR As String,  _
                    ByVal P_NAMER As String,  _
                    ByVal P_SUB As String,  _
                    ByVal P_REGION As String,  _
                    ByVal P_CITY As String,  _
                    ByVal P_PUNKT As String,  _
                    ByVal P_STREET As String,  _
                    ByVal P_HOUSE As String,  _
                    ByVal P_KORPUS As String,  _
                    ByVal P_OFFICE As String,  _
                    ByVal P_OGRN As String,  _
                    ByVal P_DGR As Date,  _
                    ByVal P_INN As String,  _
                    ByVal P_KPP As String,  _
                    ByVal P_DOCUMENT_NUMBER As String,  _
                    ByVal P_DOCUMENT_DATE As Date,  _
                    ByVal P_PRIZ_CREDITOR_PRINT As String,  _
                    ByVal P_NAMER_PRINT As String,  _
                    ByVal P_SUB_PRINT As String,  _
                    ByVal P_REGION_PRINT As String,  _
                    ByVal P_CITY_PRINT As String,  _
                    ByVal P_PUNKT_PRINT As String,  _
                    ByVal P_STREET_PRINT As String,  _
                    ByVal P_HOUSE_PRINT As String,  _
                    ByVal P_KORPUS_PRINT As String,  _
                    ByVal P_OFFICE_PRINT As String,  _
                    ByVal P_OGRN_PRINT As String,  _
                    ByVal P_DGR_PRINT As Date,  _
                    ByVal P_INN_PRINT As String,  _
                    ByVal P_KPP_PRINT As String,  _
                    ByVal P_DOCUMENT_NUMBER_PRINT As String,  _
                    ByVal P_DOCUMENT_DATE_PRINT As Date,  _
                    ByVal F1_7_2_KOD_DAYS As Integer) As PS_SELECT_BY_IDRow
            Dim rowPS_SELECT_BY_IDRow As PS_SELECT_BY_IDRow = CType(Me.NewRow,PS_SELECT_BY_IDRow)
            Dim columnValuesArray() As Object = New Object() {BANK_ID, RESIDENT_ID, PS_ID, PARTNER_ID, N_PS, IS_CONTRACT, D_PS, DKOR, N_PS_OLD, N_PS_DR, N_PS_MOD, D_PS_MOD, D_CLOSE, O_CLOSE, F2_R61_G1___F2_R8_1_G1, F2_R61_G2___F2_R8_1_G2, F2_R61_G3___F2_R8_1_G3, F2_R61_G4___F2_R8_1_G4, F2_R62_G1___F2_R8_3_G1, F2_R62_G2___F2_R8_3_G2, F2_R63_USL, F2_R64_USL, F2_R65_MFK, F2_R65_EBRR, F2_R65_MB, F2_R65_DMFO, F2_R65_KRED, F2_R66_INVEST___F2_R9_3_INVEST, F2_R67_SUM___F2_R9_4_SUM, UPOLNOMR_ID1, D_UPOLNOMR1, UPOLNOMR_ID2, D_UPOLNOMR2, UPOLNOMB_ID, D_UPOLNOMB, DEL_FLAG, PRIM, F1_R61_USL, F1_R62_SROK, F1_R63_D_LIST2, D_LOAD, D_AUTHORISE, NAMER, INN, KPP, OGRN, DGR, _SUB, _REGION, CITY, PUNKT, STREET, HOUSE, KORPUS, OFFICE, VID_USLUG, MIGRATE_SURROGAT_P, MIGRATE_SURROGAT_K, UNI_ID, EVENTKOR, D_CLOSE_DR, SALDO_SUMK_DR, SALDO_VALK_DR, D_PRED, D_UNLOAD_SELNEZO, DOG_ID, DOG_NPP, F2_R62_G3_DATE___F2_R8_3_G3_DATE, PR_CLOSE, D_REC_SEND_FTS, PRIM_REC_SEND_FTS, TYPE_DOC_PRED, DATE_DOC_PRED, TYPE_PS_NAPRAV, DATE_PS_NAPRAV, F2_R8_2, F2_R9_1_1, F2_R9_1_2, D_OFORM_PEREVOD, F1_VBK_R7_2_1_PRIZ, F1_VBK_R7_2_2_DAYS, NAMEB_OFORM, N_KONTR, D_KONTR, N_DOPSOGL, D_DOPSOGL, KVALK, SUMK, D_BEGIN, D_BEGIN_FIRST, D_END, R3_G7, F1_R3_G8, F1_R3_G9, F1_R3_G10, F2_R3_G8, F2_R3_G9, F2_R3_G10___F2_R3_1_G9, CHECK_321P, BANK_ID1, RESIDENT_ID1, PARTNER_ID1, NAMEP, KODS, INN1, ADRES, TYPE, REGION1, PUNKT1, STREET1, HOUSE1, KORPUS1, OFFICE1, OGRNIP, KIO, OKATO, DGR1, OKPO, OKATO_LOC, CHECK321P, KODCN0, ADRESS_R0, ADRESS_G0, ADRESS_U0, ADRESS_D0, ADRESS_K0, ADRESS_O0, KD0, SD0, VD01, VD02, VD03, VD04, VD05, VD06, VD07, MC_01, MC_02, MC_03, GR0, BP_0, DEL_FLAG1, PR_CLOSE1, PRIZ_AFFILIATED, NAMES, TELEX, VALK_00130, SUMK_00130, N_PS_MOD_LAST, D_PS_MOD_LAST, D_SIGN_PEREOF_LAST, D_PRED_PEREOF_LAST, N_DOC_PEREOF_LAST, N_RAZR, D_RAZR, VALK_RAZR, SUMK_RAZR, D_END_RAZR, PRIZ_138, PRIZ_NOT_USE, D_PRED_PROJECT_DOG, D_PRED_SIGNED_DOG, PS_INN, PR_SALDO, U_ISB_ID, P_PRIZ_CREDITOR, P_NAMER, P_SUB, P_REGION, P_CITY, P_PUNKT, P_STREET, P_HOUSE, P_KORPUS, P_OFFICE, P_OGRN, P_DGR, P_INN, P_KPP, P_DOCUMENT_NUMBER, P_DOCUMENT_DATE, P_PRIZ_CREDITOR_PRINT, P_NAMER_PRINT, P_SUB_PRINT, P_REGION_PRINT, P_CITY_PRINT, P_PUNKT_PRINT, P_STREET_PRINT, P_HOUSE_PRINT, P_KORPUS_PRINT, P_OFFICE_PRINT, P_OGRN_PRINT, P_DGR_PRINT, P_INN_PRINT, P_KPP_PRINT, P_DOCUMENT_NUMBER_PRINT, P_DOCUMENT_DATE_PRINT, F1_7_2_KOD_DAYS}
            rowPS_SELECT_BY_IDRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPS_SELECT_BY_IDRow)
            Return rowPS_SELECT_BY_IDRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PS_SELECT_BY_IDDataTable = CType(MyBase.Clone,PS_SELECT_BY_IDDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PS_SELECT_BY_IDDataTable()
        End Function
        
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
