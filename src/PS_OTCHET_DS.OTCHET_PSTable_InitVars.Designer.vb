Partial Public Class PS_OTCHET_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OTCHET_PSDataTable
        Inherits Global.System.Data.TypedTableBase(Of OTCHET_PSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddOTCHET_PSRow( _
                    ByVal RESIDENTS_NAMER As String,  _
                    ByVal BANK_ID As Integer,  _
                    ByVal RESIDENT_ID As Integer,  _
                    ByVal PS_ID As Integer,  _
                    ByVal N_PS As String,  _
                    ByVal DKOR As Date,  _
                    ByVal N_PS_OLD As String,  _
                    ByVal N_PS_DR As String,  _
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
                    ByVal D_PS As Date,  _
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
                    ByVal PRIZ_138 As String,  _
                    ByVal N_RAZR As String,  _
                    ByVal D_RAZR As Date,  _
                    ByVal VALK_RAZR As String,  _
                    ByVal SUMK_RAZR As Decimal,  _
                    ByVal D_END_RAZR As Date,  _
                    ByVal SRC_LOAD As String,  _
                    ByVal PRIZ_NOT_USE As String,  _
                    ByVal D_PRED_PROJECT_DOG As Date,  _
                    ByVal D_PRED_SIGNED_DOG As Date,  _
                    ByVal TYPE_LOAD As Integer,  _
                    ByVal U_ISB_ID As String,  _
                    ByVal PR_SALDO As String,  _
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
                    ByVal F1_7_2_KOD_DAYS As Integer,  _
                    ByVal MIGRATE_NOMER_IZM As Integer,  _
                    ByVal P_PRIZ_CREDITOR As String,  _
                    ByVal BANK_ID1 As Integer,  _
                    ByVal RESIDENT_ID1 As Integer,  _
                    ByVal DOG_ID1 As Integer,  _
                    ByVal DOG_NPP1 As Integer,  _
                    ByVal PARTNER_ID As Integer,  _
                    ByVal IN_PART_BANK_ID As Integer,  _
                    ByVal VID_KONTR As String,  _
                    ByVal N_KONTR As String,  _
                    ByVal D_KONTR As Date,  _
                    ByVal N_DOPSOGL As String,  _
                    ByVal D_DOPSOGL As Date,  _
                    ByVal KVALK As String,  _
                    ByVal SUMK As Decimal,  _
                    ByVal D_BEGIN As Date,  _
                    ByVal D_END As Date,  _
                    ByVal R3_G7 As Decimal,  _
                    ByVal F1_R3_G8 As String,  _
                    ByVal F1_R3_G9 As String,  _
                    ByVal F1_R3_G10 As String,  _
                    ByVal F2_R3_G8 As Decimal,  _
                    ByVal F2_R3_G9 As String,  _
                    ByVal F2_R3_G10___F2_R3_1_G9 As String,  _
                    ByVal VID_USLUG1 As String,  _
                    ByVal KONTR_SROK As String,  _
                    ByVal PRIM1 As String,  _
                    ByVal PRIM_PREDMET As String,  _
                    ByVal PRIM_FIO_OTV As String,  _
                    ByVal D_LOAD1 As Date,  _
                    ByVal D_UNLOAD_SELNEZO1 As Date,  _
                    ByVal CHECK_321P As String,  _
                    ByVal UNI_ID1 As Global.System.Guid,  _
                    ByVal DKOR1 As Date,  _
                    ByVal MIGRATE_SURROGAT_P1 As String,  _
                    ByVal MIGRATE_SURROGAT_K1 As String,  _
                    ByVal DEL_FLAG1 As String,  _
                    ByVal PR_CLOSE1 As String,  _
                    ByVal U_ISB_ID1 As String,  _
                    ByVal D_AUTHORISE1 As Date,  _
                    ByVal PRIZ_PROLONG As String,  _
                    ByVal COMMON_GUID As String,  _
                    ByVal BANK_ID2 As Integer,  _
                    ByVal RESIDENT_ID2 As Integer,  _
                    ByVal PS_ID1 As Integer,  _
                    ByVal MOD_ID As Integer,  _
                    ByVal N_PS_MOD As Integer,  _
                    ByVal D_PS_MOD As Date,  _
                    ByVal D_SIGN_PEREOF As Date,  _
                    ByVal D_PRED_PEREOF As Date,  _
                    ByVal DKOR2 As Date,  _
                    ByVal PRIM2 As String,  _
                    ByVal DEL_FLAG2 As String,  _
                    ByVal N_DOC_PEREOF As String,  _
                    ByVal UNI_ID2 As Global.System.Guid,  _
                    ByVal PRIZ_PEREOF As Integer,  _
                    ByVal D_END_PREV As Date,  _
                    ByVal PRIZ_D_SIGN_EQ_D_BEGIN As Integer,  _
                    ByVal TIP_XML As String,  _
                    ByVal MIGRATE_SURROGAT As String,  _
                    ByVal D_MOD_EGRUL As Date) As OTCHET_PSRow
            Dim rowOTCHET_PSRow As OTCHET_PSRow = CType(Me.NewRow,OTCHET_PSRow)
            Dim columnValuesArray() As Object = New Object() {RESIDENTS_NAMER, BANK_ID, RESIDENT_ID, PS_ID, N_PS, DKOR, N_PS_OLD, N_PS_DR, D_CLOSE, O_CLOSE, F2_R61_G1___F2_R8_1_G1, F2_R61_G2___F2_R8_1_G2, F2_R61_G3___F2_R8_1_G3, F2_R61_G4___F2_R8_1_G4, F2_R62_G1___F2_R8_3_G1, F2_R62_G2___F2_R8_3_G2, F2_R63_USL, F2_R64_USL, F2_R65_MFK, F2_R65_EBRR, F2_R65_MB, F2_R65_DMFO, F2_R65_KRED, F2_R66_INVEST___F2_R9_3_INVEST, F2_R67_SUM___F2_R9_4_SUM, UPOLNOMR_ID1, D_UPOLNOMR1, UPOLNOMR_ID2, D_UPOLNOMR2, UPOLNOMB_ID, D_UPOLNOMB, DEL_FLAG, PRIM, D_PS, F1_R61_USL, F1_R62_SROK, F1_R63_D_LIST2, D_LOAD, D_AUTHORISE, NAMER, INN, KPP, OGRN, DGR, _SUB, _REGION, CITY, PUNKT, STREET, HOUSE, KORPUS, OFFICE, VID_USLUG, MIGRATE_SURROGAT_P, MIGRATE_SURROGAT_K, UNI_ID, EVENTKOR, D_CLOSE_DR, SALDO_SUMK_DR, SALDO_VALK_DR, D_PRED, D_UNLOAD_SELNEZO, DOG_ID, DOG_NPP, F2_R62_G3_DATE___F2_R8_3_G3_DATE, PR_CLOSE, D_REC_SEND_FTS, PRIM_REC_SEND_FTS, TYPE_DOC_PRED, DATE_DOC_PRED, TYPE_PS_NAPRAV, DATE_PS_NAPRAV, F2_R8_2, F2_R9_1_1, F2_R9_1_2, D_OFORM_PEREVOD, F1_VBK_R7_2_1_PRIZ, F1_VBK_R7_2_2_DAYS, NAMEB_OFORM, PRIZ_138, N_RAZR, D_RAZR, VALK_RAZR, SUMK_RAZR, D_END_RAZR, SRC_LOAD, PRIZ_NOT_USE, D_PRED_PROJECT_DOG, D_PRED_SIGNED_DOG, TYPE_LOAD, U_ISB_ID, PR_SALDO, P_NAMER, P_SUB, P_REGION, P_CITY, P_PUNKT, P_STREET, P_HOUSE, P_KORPUS, P_OFFICE, P_OGRN, P_DGR, P_INN, P_KPP, P_DOCUMENT_NUMBER, P_DOCUMENT_DATE, F1_7_2_KOD_DAYS, MIGRATE_NOMER_IZM, P_PRIZ_CREDITOR, BANK_ID1, RESIDENT_ID1, DOG_ID1, DOG_NPP1, PARTNER_ID, IN_PART_BANK_ID, VID_KONTR, N_KONTR, D_KONTR, N_DOPSOGL, D_DOPSOGL, KVALK, SUMK, D_BEGIN, D_END, R3_G7, F1_R3_G8, F1_R3_G9, F1_R3_G10, F2_R3_G8, F2_R3_G9, F2_R3_G10___F2_R3_1_G9, VID_USLUG1, KONTR_SROK, PRIM1, PRIM_PREDMET, PRIM_FIO_OTV, D_LOAD1, D_UNLOAD_SELNEZO1, CHECK_321P, UNI_ID1, DKOR1, MIGRATE_SURROGAT_P1, MIGRATE_SURROGAT_K1, DEL_FLAG1, PR_CLOSE1, U_ISB_ID1, D_AUTHORISE1, PRIZ_PROLONG, COMMON_GUID, BANK_ID2, RESIDENT_ID2, PS_ID1, MOD_ID, N_PS_MOD, D_PS_MOD, D_SIGN_PEREOF, D_PRED_PEREOF, DKOR2, PRIM2, DEL_FLAG2, N_DOC_PEREOF, UNI_ID2, PRIZ_PEREOF, D_END_PREV, PRIZ_D_SIGN_EQ_D_BEGIN, TIP_XML, MIGRATE_SURROGAT, D_MOD_EGRUL}
            rowOTCHET_PSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOTCHET_PSRow)
            Return rowOTCHET_PSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OTCHET_PSDataTable = CType(MyBase.Clone,OTCHET_PSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OTCHET_PSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnRESIDENTS_NAMER = MyBase.Columns("RESIDENTS_NAMER")
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnRESIDENT_ID = MyBase.Columns("RESIDENT_ID")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnDKOR = MyBase.Columns("DKOR")
            Me.columnN_PS_OLD = MyBase.Columns("N_PS_OLD")
            Me.columnN_PS_DR = MyBase.Columns("N_PS_DR")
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
            Me.columnD_PS = MyBase.Columns("D_PS")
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
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnN_RAZR = MyBase.Columns("N_RAZR")
            Me.columnD_RAZR = MyBase.Columns("D_RAZR")
            Me.columnVALK_RAZR = MyBase.Columns("VALK_RAZR")
            Me.columnSUMK_RAZR = MyBase.Columns("SUMK_RAZR")
            Me.columnD_END_RAZR = MyBase.Columns("D_END_RAZR")
            Me.columnSRC_LOAD = MyBase.Columns("SRC_LOAD")
            Me.columnPRIZ_NOT_USE = MyBase.Columns("PRIZ_NOT_USE")
            Me.columnD_PRED_PROJECT_DOG = MyBase.Columns("D_PRED_PROJECT_DOG")
            Me.columnD_PRED_SIGNED_DOG = MyBase.Columns("D_PRED_SIGNED_DOG")
            Me.columnTYPE_LOAD = MyBase.Columns("TYPE_LOAD")
            Me.columnU_ISB_ID = MyBase.Columns("U_ISB_ID")
            Me.columnPR_SALDO = MyBase.Columns("PR_SALDO")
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
            Me.columnF1_7_2_KOD_DAYS = MyBase.Columns("F1_7_2_KOD_DAYS")
            Me.columnMIGRATE_NOMER_IZM = MyBase.Columns("MIGRATE_NOMER_IZM")
            Me.columnP_PRIZ_CREDITOR = MyBase.Columns("P_PRIZ_CREDITOR")
            Me.columnBANK_ID1 = MyBase.Columns("BANK_ID1")
            Me.columnRESIDENT_ID1 = MyBase.Columns("RESIDENT_ID1")
            Me.columnDOG_ID1 = MyBase.Columns("DOG_ID1")
            Me.columnDOG_NPP1 = MyBase.Columns("DOG_NPP1")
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
            Me.columnVID_USLUG1 = MyBase.Columns("VID_USLUG1")
            Me.columnKONTR_SROK = MyBase.Columns("KONTR_SROK")
            Me.columnPRIM1 = MyBase.Columns("PRIM1")
            Me.columnPRIM_PREDMET = MyBase.Columns("PRIM_PREDMET")
            Me.columnPRIM_FIO_OTV = MyBase.Columns("PRIM_FIO_OTV")
            Me.columnD_LOAD1 = MyBase.Columns("D_LOAD1")
            Me.columnD_UNLOAD_SELNEZO1 = MyBase.Columns("D_UNLOAD_SELNEZO1")
            Me.columnCHECK_321P = MyBase.Columns("CHECK_321P")
            Me.columnUNI_ID1 = MyBase.Columns("UNI_ID1")
            Me.columnDKOR1 = MyBase.Columns("DKOR1")
            Me.columnMIGRATE_SURROGAT_P1 = MyBase.Columns("MIGRATE_SURROGAT_P1")
            Me.columnMIGRATE_SURROGAT_K1 = MyBase.Columns("MIGRATE_SURROGAT_K1")
            Me.columnDEL_FLAG1 = MyBase.Columns("DEL_FLAG1")
            Me.columnPR_CLOSE1 = MyBase.Columns("PR_CLOSE1")
            Me.columnU_ISB_ID1 = MyBase.Columns("U_ISB_ID1")
            Me.columnD_AUTHORISE1 = MyBase.Columns("D_AUTHORISE1")
            Me.columnPRIZ_PROLONG = MyBase.Columns("PRIZ_PROLONG")
            Me.columnCOMMON_GUID = MyBase.Columns("COMMON_GUID")
            Me.columnBANK_ID2 = MyBase.Columns("BANK_ID2")
            Me.columnRESIDENT_ID2 = MyBase.Columns("RESIDENT_ID2")
            Me.columnPS_ID1 = MyBase.Columns("PS_ID1")
            Me.columnMOD_ID = MyBase.Columns("MOD_ID")
            Me.columnN_PS_MOD = MyBase.Columns("N_PS_MOD")
            Me.columnD_PS_MOD = MyBase.Columns("D_PS_MOD")
            Me.columnD_SIGN_PEREOF = MyBase.Columns("D_SIGN_PEREOF")
            Me.columnD_PRED_PEREOF = MyBase.Columns("D_PRED_PEREOF")
            Me.columnDKOR2 = MyBase.Columns("DKOR2")
            Me.columnPRIM2 = MyBase.Columns("PRIM2")
            Me.columnDEL_FLAG2 = MyBase.Columns("DEL_FLAG2")
            Me.columnN_DOC_PEREOF = MyBase.Columns("N_DOC_PEREOF")
            Me.columnUNI_ID2 = MyBase.Columns("UNI_ID2")
            Me.columnPRIZ_PEREOF = MyBase.Columns("PRIZ_PEREOF")
            Me.columnD_END_PREV = MyBase.Columns("D_END_PREV")
            Me.columnPRIZ_D_SIGN_EQ_D_BEGIN = MyBase.Columns("PRIZ_D_SIGN_EQ_D_BEGIN")
            Me.columnTIP_XML = MyBase.Columns("TIP_XML")
            Me.columnMIGRATE_SURROGAT = MyBase.Columns("MIGRATE_SURROGAT")
            Me.columnD_MOD_EGRUL = MyBase.Columns("D_MOD_EGRUL")
        End Sub
        
    End Class
    
End Class
